' Tracks whether chart or summary settings were edited, and on tab changes saves them and redraws
' the affected view. Each settings handler only sets the shared changeConfig flag.
' TabControl1_SelectedIndexChanged is the one place that reads the flag: it calls SaveConfig, then
' DrawChart or DrawSummary. Lap-time edits and summary data loads trigger their own refresh once
' their dialogs return OK.
Option Explicit On
Option Strict On

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region "Config Handling"
    Private Sub ComboBoxGMaxLong_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxGMaxLong.SelectedIndexChanged
        changeConfig = True
    End Sub

    Private Sub ComboBoxGMaxLat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxGMaxLat.SelectedIndexChanged
        changeConfig = True
    End Sub

    Private Sub TextBoxRpmRange_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxRpmRange.TextChanged
        changeConfig = True
    End Sub

    Private Sub TextBoxRpmRangeMin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxRpmRangeMin.TextChanged
        changeConfig = True
    End Sub

    ''' <summary>
    ''' Leaving any of these controls sets the flag even if its value is unchanged, so the next
    ''' switch to tab 0, 1 or 4 always saves and redraws.
    ''' </summary>
    Private Sub LeaveFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxGFilter.Leave, CheckBoxAccZ.Leave, CheckBoxAccVect.Leave, TextBoxRpmRange.Leave, ComboBoxGMaxLong.Leave, ComboBoxBattRange.Leave, CheckBoxRpmFilter.Leave, TextBoxRpmRangeMin.Leave, ComboBoxGMaxLat.Leave
        changeConfig = True
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Tabs 0 and 1 save and redraw only when the flag is set. Tabs 2 and 3 do nothing. Tab 4
        ' saves when flagged and redraws the summary every time.
        Select Case DirectCast(sender, TabControl).SelectedIndex
            Case 0, 1
                If changeConfig Then
                    SaveConfig()
                End If
                If changeConfig Then
                    DrawChart()
                    ' Reset only after DrawChart, and only on tabs 0 and 1. A save from tab 4
                    ' leaves the flag set, so the chart is still redrawn on the next switch to tab
                    ' 0 or 1.
                    changeConfig = False
                End If
            Case 2, 3
            Case 4
                If changeConfig Then
                    SaveConfig()
                End If
                DrawSummary()
        End Select
    End Sub

#End Region

#Region "DataList"
    Private Sub ButtonLapTimeEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLapTimeEdit.Click
        ' On OK, the edited lap data is written for the current file, and that same file is then
        ' re-imported so the views reflect the edits.
        If FormLapTimeEdit.ShowDialog() = Windows.Forms.DialogResult.OK Then
            mainData.UpdateLapData(mainData.FileName)
            ImportFromRawDataMain(mainData.FileName)
        End If
    End Sub
#End Region

#Region "Summary"
    Private Sub ComboBoxBattRange_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxBattRange.SelectedIndexChanged
        changeConfig = True
    End Sub

    Private Sub ComboBoxCurrentRange_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCurrentRange.SelectedIndexChanged
        changeConfig = True
    End Sub

    Private Sub ComboBoxTempRange_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxTempRange.SelectedIndexChanged
        changeConfig = True
    End Sub

    Private Sub ButtonSummaryDataLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSummaryDataLoad.Click
        ' The summary is redrawn only when the dialog returns OK.
        If DialogSummary.ShowDialog() = Windows.Forms.DialogResult.OK Then
            DrawSummary()
        End If
    End Sub


#End Region
End Class
