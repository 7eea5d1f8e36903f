''' <summary>
''' Writes known settings, opens the main form as the application does, and checks its tab pages,
''' the file version at the end of the title, and that each setting shows in its control. Settings
''' are reset before and after, so other tests start from defaults.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainWindowOpensWithItsTabsTheSettingsAndTheVersion()
        Settings.Reset()
        Settings.RPMMax = 25
        Settings.LapTime = 18
        Settings.AccZ = True
        Settings.GChartLongMaxIndex = 2
        Settings.TempRange = 1

        Dim form = ShowMainForm()

        Assert.Equal({"Main", "Temp Volt", "Info", "Config", "Summary", "Mov"}, form.TabControl1.TabPages.Cast(Of TabPage).Select(Function(t) t.Text))
        Assert.EndsWith(" " & FileVersionInfo.GetVersionInfo(GetType(FormMain).Assembly.Location).FileVersion, form.Text)
        Assert.Equal("25", form.TextBoxRpmRange.Text)
        Assert.Equal("0", form.TextBoxRpmRangeMin.Text)
        Assert.Equal("18", form.TextBoxLapTimeMin.Text)
        Assert.True(form.CheckBoxAccZ.Checked)
        Assert.False(form.CheckBoxAccVect.Checked)
        Assert.True(form.CheckBoxGFilter.Checked)
        ' Index 2 shows the item "3".
        Assert.Equal("3", form.ComboBoxGMaxLong.Text)
        Assert.Equal(1, form.ComboBoxTempRange.SelectedIndex)
        form.Close()
        Settings.Reset()
    End Sub

End Class
