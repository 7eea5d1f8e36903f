Imports System.Drawing
Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>
''' One test for each job of the viewer, through FormMain as the program shows it.
''' </summary>
Public Class JobTests
    Implements IDisposable

    Private ReadOnly form As FormMain

    Public Sub New()
        Settings.Reset()
        form = ShowMainForm()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Global.SmartLogger.My.MyProject.Forms.FormMain = Nothing
        Settings.Reset()
    End Sub

    Private Sub OpenMain(pFileName As String)
        AnswerDialogs(AddressOf form.ButtonOpenMain.PerformClick, PickFile(pFileName))
    End Sub

    Private Shared Function Items(pCombo As ComboBox) As IEnumerable(Of String)
        Return pCombo.Items.Cast(Of String)
    End Function

    Private Shared Function IsYellow(pGrid As DataGridView, pColumn As String, pRow As Integer) As Boolean
        Return pGrid.Item(pColumn, pRow).Style.BackColor = Color.Yellow
    End Function

    <Fact>
    Public Sub OpenMainLogFillsTheBoxesTheLapListAndTheLapTable()
        Dim fileName = ThreeLapFile()

        OpenMain(fileName)

        Assert.EndsWith("run.dat", form.TextBoxFileNameMain.Text)
        Assert.Equal("3L 0min 37.00", form.TextBoxLapsAndTimeMain.Text)
        Assert.Equal("4321", form.TextBoxLoggerSerialMain.Text)
        Assert.Equal("2", form.TextBoxDataFomatIDMain.Text)
        Assert.Equal("7", form.TextBoxFirmwareIDMain.Text)
        Assert.Equal(New DateTime(2026, 5, 1, 10, 20, 30).ToString, form.TextBoxHeaderDateTimeMain.Text)
        Assert.Equal(File.GetLastWriteTime(fileName).ToString, form.TextBoxFileDateTimeMain.Text)
        Assert.Equal("41", form.TextBoxRecTimeMain.Text)
        Assert.Equal("11.50", form.TextBoxMainBestLap.Text)
        Assert.Equal("12.33", form.TextBoxMainAveLap.Text)
        Assert.Equal("11.00", form.TextBoxMainSimBestLap.Text)
        Assert.Equal("5.00", form.TextBoxMainBestSector1.Text)
        Assert.Equal("6.00", form.TextBoxMainBestSector2.Text)
        Assert.Equal("", form.TextBoxMainBestSector3.Text)
        Assert.Equal({"00L 1.00", "01L 12.00", "02L 11.50 *", "03L 13.50", "04L "}, Items(form.ComboBoxMainLap))

        Dim grid = form.DataGridViewMain
        Assert.Equal(4, grid.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        Assert.Equal(13.5D, grid.Item("Time", 3).Value)
        Assert.True(IsYellow(grid, "Time", 2))
        Assert.True(IsYellow(grid, "Sect.1", 2))
        Assert.True(IsYellow(grid, "Sect.2", 1))
        Assert.False(IsYellow(grid, "Time", 1))
        Assert.Equal(Color.Red, form.Chart1.Series("RPM").Color)
    End Sub

    <Fact>
    Public Sub OpenReferenceLogFillsItsSideAndDrawsItInGreyBesideTheMainRun()
        OpenMain(ThreeLapFile())
        AnswerDialogs(AddressOf form.ButtonOpenRef.PerformClick, PickFile(ThreeLapFile("ref.dat")))
        form.ComboBoxMainLap.SelectedIndex = 2
        form.ComboBoxRefLap.SelectedIndex = 1

        Assert.EndsWith("ref.dat", form.TextBoxFileNameRef.Text)
        Assert.Equal("3L 0min 37.00", form.TextBoxLapsAndTimeRef.Text)
        Assert.Equal("4321", form.TextBoxLoggerSerialRef.Text)
        Assert.Equal("11.50", form.TextBoxRefBestLap.Text)
        Assert.Equal("11.00", form.TextBoxRefSimBestLap.Text)
        Assert.Equal("02L 11.50 *", form.ComboBoxRefLap.Items(2))
        Assert.Equal(5, form.ComboBoxRefLap.Items.Count)
        Assert.True(IsYellow(form.DataGridViewRef, "Time", 2))

        Dim ref = form.Chart1.Series("RPMRef")
        Assert.Equal(Color.Gray, ref.Color)
        Assert.Equal(1200, ref.Points.Count)
        Assert.Equal(1150, form.Chart1.Series("RPM").Points.Count)
        Assert.Equal(0.01, ref.Points(0).XValue, 6)
        Assert.Equal(0.01, form.Chart1.Series("RPM").Points(0).XValue, 6)
        Assert.Equal(1200, form.Chart2.Series("CurrentRef").Points.Count)
    End Sub

    <Fact>
    Public Sub ChoosingALapRedrawsBothChartsAndTheSideBoxes()
        OpenMain(ThreeLapFile())

        form.ComboBoxMainLap.SelectedIndex = 2

        Dim rpm = form.Chart1.Series("RPM")
        Assert.Equal(1150, rpm.Points.Count)
        Assert.Equal(13.01, rpm.Points(0).XValue, 6)
        Assert.Equal(20000.0, rpm.Points(0).YValues(0))
        Assert.Equal(1150, form.Chart1.Series("TH").Points.Count)
        Assert.Equal(1150, form.Chart2.Series("Temp1").Points.Count)
        Assert.Equal(1150, form.Chart2.Series("Current").Points.Count)
        Assert.Equal("20000", form.TextBoxRpmMax.Text)
        Assert.Equal("20000", form.TextBoxRpmMin.Text)
        Assert.Equal("20000", form.TextBoxRpmAve.Text)
        Assert.Equal("43.5", form.TextBoxTHPer.Text)
        Assert.Equal("7.50", form.TextBoxVoltS.Text)
        Assert.Equal("7.50", form.TextBoxVoltE.Text)
        Assert.Equal("7.50", form.TextBoxVoltAve.Text)
        Assert.Equal("18.00", form.TextBoxCurAve.Text)
        Assert.Equal("57.5", form.TextBoxMAH.Text)

        form.ComboBoxMainLap.SelectedIndex = 4

        Assert.Equal(300, form.Chart1.Series("RPM").Points.Count)
        Assert.Equal(38.01, form.Chart1.Series("RPM").Points(0).XValue, 6)
        Assert.Equal("0.0", form.TextBoxTHPer.Text)
    End Sub

    <Fact>
    Public Sub SectorButtonsDrawJustThatSectorOfTheChosenLap()
        OpenMain(ThreeLapFile())
        form.ComboBoxMainLap.SelectedIndex = 2

        form.ButtonSect2.PerformClick()
        Assert.Equal(650, form.Chart1.Series("RPM").Points.Count)
        Assert.Equal(18.01, form.Chart1.Series("RPM").Points(0).XValue, 6)
        Assert.Equal("0.0", form.TextBoxTHPer.Text)

        form.ButtonSect1.PerformClick()
        Assert.Equal(500, form.Chart2.Series("Volt").Points.Count)
        Assert.Equal("100.0", form.TextBoxTHPer.Text)

        form.ButtonSect3.PerformClick()
        Assert.Equal(0, form.Chart1.Series("RPM").Points.Count)

        form.ButtonSectA.PerformClick()
        Assert.Equal(1150, form.Chart1.Series("RPM").Points.Count)
    End Sub

    <Fact>
    Public Sub ConfigIsSavedOnATabChangeAndOnCloseAndUsedByTheNextDrawingAndStart()
        OpenMain(ThreeLapFile())
        form.TabControl1.SelectedIndex = 3
        form.TextBoxRpmRange.Text = "30"
        form.CheckBoxAccZ.Checked = True
        form.ComboBoxTempRange.SelectedIndex = 2

        form.TabControl1.SelectedIndex = 0

        Assert.Equal(30, Settings.RPMMax)
        Assert.True(Settings.AccZ)
        Assert.Equal(2, Settings.TempRange)
        Assert.Equal(30000.0, form.Chart1.ChartAreas("ChartAreaRPM").AxisY.Maximum)
        Assert.Equal("ChartAreaAccLong", form.Chart1.Series("VertAcc").ChartArea)

        form.TextBoxLapTimeMin.Text = "20"
        form.Close()
        Assert.Equal(20, Settings.LapTime)

        Dim nextStart = ShowMainForm()
        Assert.Equal("30", nextStart.TextBoxRpmRange.Text)
        Assert.Equal("20", nextStart.TextBoxLapTimeMin.Text)
        Assert.True(nextStart.CheckBoxAccZ.Checked)
        Assert.Equal(2, nextStart.ComboBoxTempRange.SelectedIndex)
    End Sub

    <Fact>
    Public Sub AnEmptyConfigFieldFallsBackToItsDefault()
        Settings.RPMMax = 25
        Settings.RPMMin = 5
        Settings.LapTime = 30
        form.TabControl1.SelectedIndex = 3
        form.TextBoxRpmRange.Text = ""
        form.TextBoxRpmRangeMin.Text = ""
        form.TextBoxLapTimeMin.Text = ""

        form.TabControl1.SelectedIndex = 0

        Assert.Equal(20, Settings.RPMMax)
        Assert.Equal(0, Settings.RPMMin)
        Assert.Equal(15, Settings.LapTime)
        Assert.Equal(20000.0, form.Chart1.ChartAreas("ChartAreaRPM").AxisY.Maximum)
    End Sub

End Class
