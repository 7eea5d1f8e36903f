' Sector buttons store the chosen sector index, reset every sector button's colours, highlight the
' clicked button, then redraw the chart. Clearing all buttons before highlighting leaves only the
' clicked one dark.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The sector index is one less than the button's number: ButtonSect2 gives 1 and ButtonSect5
    ''' gives 4.
    ''' </summary>
    Private Sub ButtonSect2_Click(sender As Object, e As EventArgs) Handles ButtonSect2.Click
        ' Assigned before DrawChart runs, so a redraw that reads it sees the new sector.
        selectedSector = 1
        sectorSelectButtonClearAll()
        buttonSelectColor(ButtonSect2)
        DrawChart()
    End Sub


    Private Sub ButtonSect3_Click(sender As Object, e As EventArgs) Handles ButtonSect3.Click
        selectedSector = 2
        sectorSelectButtonClearAll()
        buttonSelectColor(ButtonSect3)
        DrawChart()
    End Sub


    Private Sub ButtonSect4_Click(sender As Object, e As EventArgs) Handles ButtonSect4.Click
        selectedSector = 3
        sectorSelectButtonClearAll()
        buttonSelectColor(ButtonSect4)
      
        DrawChart()
    End Sub


    Private Sub ButtonSect5_Click(sender As Object, e As EventArgs) Handles ButtonSect5.Click
        selectedSector = 4
        sectorSelectButtonClearAll()
        buttonSelectColor(ButtonSect5)
        
        DrawChart()
    End Sub
    ''' <summary>
    ''' Resets all six sector buttons, including ButtonSectA and ButtonSect1, whichever of them was
    ''' highlighted before.
    ''' </summary>
    Private Sub sectorSelectButtonClearAll()

        buttonClearColor(ButtonSectA)
        buttonClearColor(ButtonSect1)
        buttonClearColor(ButtonSect2)
        buttonClearColor(ButtonSect3)
        buttonClearColor(ButtonSect4)
        buttonClearColor(ButtonSect5)

    End Sub
    ''' <summary>
    ''' Restores the default system look set aside by buttonSelectColor.
    ''' </summary>
    Private Sub buttonClearColor(ByVal pButton As Button)
        pButton.BackColor = SystemColors.Control
        pButton.ForeColor = SystemColors.ControlText
    End Sub

    ''' <summary>
    ''' A dark background with white text marks the selected sector.
    ''' </summary>
    Private Sub buttonSelectColor(ByVal pButton As Button)

        pButton.BackColor = SystemColors.ControlDarkDark
        pButton.ForeColor = Color.White
    End Sub
End Class
