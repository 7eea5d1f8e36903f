''' <summary>
''' Lets the user load up to five log data files, one per slot, and keeps each in a public CLogData
''' field so that code holding the dialog can read them after it closes. Each of the five open
''' buttons shows the shared file picker, imports the chosen file into its own slot and shows that
''' slot's file name in the matching text box. The clear button empties all five boxes and slots,
''' while OK and Cancel set the dialog result and close.
''' </summary>
Public Class DialogSummary

    ''' <summary>
    ''' Created with the form, so each slot is never Nothing; slot N pairs with ButtonOpenN and
    ''' TextBoxFileNameN.
    ''' </summary>
    Public data1 As New CLogData
    Public data2 As New CLogData
    Public data3 As New CLogData
    Public data4 As New CLogData
    Public data5 As New CLogData

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' ShowDialog hands this value back to the caller, which tells it whether to use the loaded
        ' slots.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ButtonOpen1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpen1.Click
        ' Cancelling the picker leaves data1 and its text box unchanged.
        If OpenFileDialogDatFile.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        data1.ImportFromRawData(OpenFileDialogDatFile.FileName)
        ' The box shows the name reported by the data object, not the raw picked path, and is
        ' reached only if the import returns without throwing.
        TextBoxFileName1.Text = data1.FileNameWithDirName
    End Sub

    Private Sub ButtonOpen2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpen2.Click
        ' Same steps as slot 1, applied to data2 and its box.
        If OpenFileDialogDatFile.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        data2.ImportFromRawData(OpenFileDialogDatFile.FileName)
        TextBoxFileName2.Text = data2.FileNameWithDirName
    End Sub

    Private Sub ButtonOpen3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpen3.Click
        If OpenFileDialogDatFile.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        data3.ImportFromRawData(OpenFileDialogDatFile.FileName)
        TextBoxFileName3.Text = data3.FileNameWithDirName
    End Sub

    Private Sub ButtonOpen4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpen4.Click
        If OpenFileDialogDatFile.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        data4.ImportFromRawData(OpenFileDialogDatFile.FileName)
        TextBoxFileName4.Text = data4.FileNameWithDirName
    End Sub

    Private Sub ButtonOpen5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpen5.Click
        If OpenFileDialogDatFile.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        data5.ImportFromRawData(OpenFileDialogDatFile.FileName)
        TextBoxFileName5.Text = data5.FileNameWithDirName
    End Sub

    ''' <summary>
    ''' Resets both the visible names and the stored data, so no slot keeps data whose name is no
    ''' longer shown.
    ''' </summary>
    Private Sub ButtonClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClear.Click
        TextBoxFileName1.Text = ""
        TextBoxFileName2.Text = ""
        TextBoxFileName3.Text = ""
        TextBoxFileName4.Text = ""
        TextBoxFileName5.Text = ""
        data1.ClearData()
        data2.ClearData()
        data3.ClearData()
        data4.ClearData()
        data5.ClearData()
    End Sub
End Class
