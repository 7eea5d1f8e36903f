Imports System.Drawing
Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>
''' One test for each job of the viewer, through FormMain as the program shows it.
''' </summary>
Public Class JobTests
    Implements IDisposable

    Private ReadOnly form As FormMain

    ''' <summary>
    ''' Settings are reset before the form is shown, so each test starts from the defaults and not
    ''' from what another test saved.
    ''' </summary>
    Public Sub New()
        Settings.Reset()
        form = ShowMainForm()
    End Sub

    ''' <summary>
    ''' Setting the My.Forms default instance to Nothing disposes the form this test used. Settings
    ''' are reset again so nothing a test stored is left behind.
    ''' </summary>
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

    ''' <summary>
    ''' Best laps and best sectors are marked in the lap tables by a yellow cell background.
    ''' </summary>
    Private Shared Function IsYellow(pGrid As DataGridView, pColumn As String, pRow As Integer) As Boolean
        Return pGrid.Item(pColumn, pRow).Style.BackColor = Color.Yellow
    End Function

    <Fact>
    Public Sub OpenMainLogFillsTheBoxesTheLapListAndTheLapTable()
        Dim fileName = ThreeLapFile()

        OpenMain(fileName)

        Assert.EndsWith("run.dat", form.TextBoxFileNameMain.Text)
        ' From the lap list below, laps 1–3 take 12.00 + 11.50 + 13.50 = 37.00 s; the out lap's
        ' 1.00 is not counted.
        Assert.Equal("3L 0min 37.00", form.TextBoxLapsAndTimeMain.Text)
        Assert.Equal("4321", form.TextBoxLoggerSerialMain.Text)
        Assert.Equal("2", form.TextBoxDataFormatIDMain.Text)
        Assert.Equal("7", form.TextBoxFirmwareIDMain.Text)
        Assert.Equal(New DateTime(2026, 5, 1, 10, 20, 30).ToString, form.TextBoxHeaderDateTimeMain.Text)
        Assert.Equal(File.GetLastWriteTime(fileName).ToString, form.TextBoxFileDateTimeMain.Text)
        ' 4100 records at 0.01 s each give 41 s of recording.
        Assert.Equal("41", form.TextBoxRecTimeMain.Text)
        Assert.Equal("11.50", form.TextBoxMainBestLap.Text)
        ' 12.33 is 37.00 / 3. The simulated best 11.00 joins lap 2's 5.00 sector 1 with lap 1's
        ' 6.00 sector 2, and no lap has a third sector.
        Assert.Equal("12.33", form.TextBoxMainAveLap.Text)
        Assert.Equal("11.00", form.TextBoxMainSimBestLap.Text)
        Assert.Equal("5.00", form.TextBoxMainBestSector1.Text)
        Assert.Equal("6.00", form.TextBoxMainBestSector2.Text)
        Assert.Equal("", form.TextBoxMainBestSector3.Text)
        ' There is one entry per lap from the out lap on, with * on the best lap. The fifth entry
        ' is the part after the last lap and shows no time.
        Assert.Equal({"00L 1.00", "01L 12.00", "02L 11.50 *", "03L 13.50", "04L "}, Items(form.ComboBoxMainLap))

        form.TabControl1.SelectedTab = form.TabPageInfo
        Application.DoEvents()
        Dim grid = form.DataGridViewMain
        ' Rows 0 to 3 are laps 0 to 3; the trailing part gets no row.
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
        form.TabControl1.SelectedTab = form.TabPageInfo
        form.TabControlDataGrid.SelectedTab = form.TabPageDataGridRef
        Application.DoEvents()
        Assert.True(IsYellow(form.DataGridViewRef, "Time", 2))
        Assert.Equal("##0.00", form.DataGridViewRef.Columns("Time").DefaultCellStyle.Format)

        Dim ref = form.Chart1.Series("RPMRef")
        Assert.Equal(Color.Gray, ref.Color)
        ' With a reference run loaded, both runs start at 0.01 s so they overlay: main lap 2 gives
        ' 1150 points and reference lap 1 gives 1200. Drawn alone, lap 2 starts at 13.01 s.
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
        ' Lap 2 runs from record 1300 to 2449, 1150 records. Its first X is 13.01, so a record's X
        ' is its index plus one, in hundredths of a second.
        Assert.Equal(13.01, rpm.Points(0).XValue, 6)
        Assert.Equal(20000.0, rpm.Points(0).YValues(0))
        Assert.Equal(1150, form.Chart1.Series("TH").Points.Count)
        Assert.Equal(1150, form.Chart2.Series("Temp1").Points.Count)
        Assert.Equal(1150, form.Chart2.Series("Current").Points.Count)
        Assert.Equal("20000", form.TextBoxRpmMax.Text)
        Assert.Equal("20000", form.TextBoxRpmMin.Text)
        Assert.Equal("20000", form.TextBoxRpmAve.Text)
        ' Sector 1 of lap 2 is at 100 % throttle for 500 records and sector 2 at 0 % for 650, so
        ' the lap shows 500 / 1150 ≈ 43.5 %.
        Assert.Equal("43.5", form.TextBoxTHPer.Text)
        Assert.Equal("7.50", form.TextBoxVoltS.Text)
        Assert.Equal("7.50", form.TextBoxVoltE.Text)
        Assert.Equal("7.50", form.TextBoxVoltAve.Text)
        Assert.Equal("18.00", form.TextBoxCurAve.Text)
        ' 18 A over 11.50 s: 18 × 11.5 / 3600 × 1000 = 57.5 mAh.
        Assert.Equal("57.5", form.TextBoxMAH.Text)

        form.ComboBoxMainLap.SelectedIndex = 4

        ' The entry after the last lap covers records 3800–4099, 300 points from 38.01 s.
        Assert.Equal(300, form.Chart1.Series("RPM").Points.Count)
        Assert.Equal(38.01, form.Chart1.Series("RPM").Points(0).XValue, 6)
        Assert.Equal("0.0", form.TextBoxTHPer.Text)
    End Sub

    <Fact>
    Public Sub SectorButtonsDrawJustThatSectorOfTheChosenLap()
        OpenMain(ThreeLapFile())
        form.ComboBoxMainLap.SelectedIndex = 2

        form.ButtonSect2.PerformClick()
        ' Sector 2 of lap 2 starts at record 1800, 500 records after the lap's start, and runs 650
        ' records to the lap's end.
        Assert.Equal(650, form.Chart1.Series("RPM").Points.Count)
        Assert.Equal(18.01, form.Chart1.Series("RPM").Points(0).XValue, 6)
        Assert.Equal("0.0", form.TextBoxTHPer.Text)

        form.ButtonSect1.PerformClick()
        Assert.Equal(500, form.Chart2.Series("Volt").Points.Count)
        Assert.Equal("100.0", form.TextBoxTHPer.Text)

        form.ButtonSect3.PerformClick()
        ' Lap 2 has no third sector, so sector 3 draws nothing; A goes back to the whole lap.
        Assert.Equal(0, form.Chart1.Series("RPM").Points.Count)

        form.ButtonSectA.PerformClick()
        Assert.Equal(1150, form.Chart1.Series("RPM").Points.Count)

        ' The entry after the last lap has no sectors.
        form.ButtonSect1.PerformClick()
        ' Sector 1 stays chosen across the lap change, so the trailing entry draws an empty chart.
        form.ComboBoxMainLap.SelectedIndex = 4
        Assert.Equal(0, form.Chart1.Series("RPM").Points.Count)
    End Sub

    <Fact>
    Public Sub ConfigIsSavedOnATabChangeAndOnCloseAndUsedByTheNextDrawingAndStart()
        OpenMain(ThreeLapFile())
        ' The fields are edited on tab 3; leaving it for tab 0 stores them in Settings and redraws
        ' the charts with them.
        form.TabControl1.SelectedIndex = 3
        form.TextBoxRpmRange.Text = "30"
        form.CheckBoxAccZ.Checked = True
        form.ComboBoxTempRange.SelectedIndex = 2

        form.TabControl1.SelectedIndex = 0

        Assert.Equal(30, Settings.RPMMax)
        Assert.True(Settings.AccZ)
        Assert.Equal(2, Settings.TempRange)
        ' An RPM range of 30 becomes an axis maximum of 30000, the setting × 1000.
        Assert.Equal(30000.0, form.Chart1.ChartAreas("ChartAreaRPM").AxisY.Maximum)
        Assert.Equal("ChartAreaAccLong", form.Chart1.Series("VertAcc").ChartArea)

        form.TextBoxLapTimeMin.Text = "20"
        form.Close()
        ' Closing the form stores the fields too, without a tab change.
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

        ' Empty fields take 20, 0 and 15 whatever was stored before, and the RPM axis follows: 20
        ' × 1000 = 20000.
        Assert.Equal(20, Settings.RPMMax)
        Assert.Equal(0, Settings.RPMMin)
        Assert.Equal(15, Settings.LapTime)
        Assert.Equal(20000.0, form.Chart1.ChartAreas("ChartAreaRPM").AxisY.Maximum)

        ' Non-numeric text falls back too, and the summary takes the default lap time.
        form.TextBoxRpmRange.Text = "abc"
        form.TabControl1.SelectedTab = form.TabPageSummary
        Assert.Equal(15.0, form.ChartSum1.ChartAreas("LapTime").AxisY.Minimum)
        form.CheckBoxAccZ.Checked = True
        form.Close()
        Assert.True(Settings.AccZ)
        ' Closing stored AccZ but still gives 20 for the non-numeric RPM range.
        Assert.Equal(20, Settings.RPMMax)
    End Sub

    <Fact>
    Public Sub DraggingOnAChartShowsTheValuesUnderTheLineAndTheTimeSpan()
        Dim recs = Run(0, 0, 100).Concat(Run(1, 0, 1000)).Concat(Run(2, 0, 10)).ToList()
        For i = 0 To recs.Count - 1
            ' Every record gets its own RPM and Temp1, so the values read under the line tell
            ' which point was picked.
            recs(i).RPM = CUShort(1000 + i)
            recs(i).Temp1 = CUShort(4000 + i)
        Next
        OpenMain(WriteDat(2, recs))
        form.ComboBoxMainLap.SelectedIndex = 1
        Dim chart = form.Chart1
        ' The plot is taken to run from 4 % of the chart's width to 1 % plus 2 pixels short of its
        ' right edge. idAt maps a pixel across it onto lap 1's 1000 points, clamped to 0–999.
        Dim left = CInt(Math.Round(chart.Width * 0.04))
        Dim right = CInt(chart.Width - Math.Round(chart.Width * 0.01) - 2)
        Dim idAt = Function(x As Integer) Math.Max(0, Math.Min(999, CInt(Math.Round((x - left) / (right - left) * 1000))))
        ' The offset turns a chart position into a form position, since LabelLine sits on the
        ' form.
        Dim offset = chart.Location.X + form.TabControl1.Location.X + 4
        Dim x1 = left + (right - left) \ 4
        Dim x2 = left + (right - left) \ 2

        Invoke(form, "Chart1_MouseDown", chart, New MouseEventArgs(MouseButtons.Left, 1, x1, 100, 0))
        Invoke(form, "Chart1_MouseMove", chart, New MouseEventArgs(MouseButtons.Left, 0, x2, 100, 0))

        Assert.True(form.LabelLine.Visible)
        Assert.Equal(x2 + offset, form.LabelLine.Left)
        Dim id = idAt(x2)
        Assert.Equal(chart.Series("RPM").Points(id).YValues(0).ToString("0"), form.TextBoxLineRPMM.Text)
        Assert.Equal(form.Chart2.Series("Temp1").Points(id).YValues(0).ToString("0"), form.TextBoxLineTemp1M.Text)
        ' The time is the point's index within the lap, in hundredths of a second.
        Assert.Equal(CStr(id / 100), form.TextBoxLineTime1.Text)
        ' The expected span is the index difference of the two positions, each shifted by offset,
        ' in hundredths. The NotEqual check makes sure the quarter and half positions did not land
        ' on the same point.
        Assert.Equal((Math.Abs(idAt(x2 + offset) - idAt(x1 + offset)) / 100).ToString("0.00"), form.TextBoxLineTimeSpan1.Text)
        Assert.NotEqual("0.00", form.TextBoxLineTimeSpan1.Text)

        Invoke(form, "Chart1_MouseUp", chart, New MouseEventArgs(MouseButtons.Left, 1, x2, 100, 0))
        ' Releasing the button hides the line and its value boxes.
        Assert.False(form.LabelLine.Visible)
        Assert.False(form.TextBoxLineRPMM.Visible)
    End Sub

    <Fact>
    Public Sub ClearingTheMainRunEmptiesItsBoxesListAndTable()
        OpenMain(ThreeLapFile())
        form.ComboBoxMainLap.SelectedIndex = 1

        Invoke(form, "PictureBoxClearMain_MouseClick", form.PictureBoxClearMain, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))

        Assert.Equal("", form.TextBoxFileNameMain.Text)
        Assert.Equal("", form.TextBoxLapsAndTimeMain.Text)
        Assert.Equal("", form.TextBoxLoggerSerialMain.Text)
        Assert.Equal("", form.TextBoxMainBestLap.Text)
        Assert.Equal("", form.TextBoxRpmAve.Text)
        Assert.Empty(form.ComboBoxMainLap.Items)
        Assert.Equal(0, form.DataGridViewMain.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        ' Clearing removes every chart series, not just their points.
        Assert.Empty(form.Chart1.Series)
        Assert.Equal("", form.mainData.FileName)
    End Sub

    <Fact>
    Public Sub CsvExportWritesThreeFilesBesideTheLogForAllDataOrOneLap()
        Dim fileName = ThreeLapFile()
        Dim dir = Path.GetDirectoryName(fileName)
        OpenMain(fileName)

        AnswerDialogs(AddressOf form.ButtonSave.PerformClick, CloseIt)

        Dim values = File.ReadAllLines(Path.Combine(dir, "run.csv"))
        Assert.Equal(4101, values.Length)
        Assert.StartsWith("#,AccX,AccY,AccZ,", values(0))
        Assert.StartsWith("1300,0.00,0.00,0.00,0.00,0.00,0.00,30,0.0,100.0,7.500,6.000,18.000,20000,", values(1301))
        Dim raw = File.ReadAllLines(Path.Combine(dir, "run-raw.csv"))
        Assert.Equal(4101, raw.Length)
        ' The raw line of record 1300 ends with its lap 2, its sector 1 and six all-zero beacon
        ' words in binary.
        Assert.EndsWith(",2,1," & String.Join(" ", Enumerable.Repeat(New String("0"c, 16), 6)) & ",", raw(1301))
        ' The lap file has one tab-separated line per lap 0–3 with its time, and no line for the
        ' trailing part.
        Assert.Equal({"0" & vbTab & "1.00", "1" & vbTab & "12.00", "2" & vbTab & "11.50", "3" & vbTab & "13.50"},
                     File.ReadAllLines(Path.Combine(dir, "run-laps.csv")))

        form.ComboBoxMainLap.SelectedIndex = 2
        ' With lap 2 chosen, the save first asks for the CSV type. The files then get -2 in their
        ' names and hold the header plus that lap's 1150 records, 1300–2449, while the lap file
        ' keeps all four laps.
        AnswerDialogs(AddressOf form.ButtonSave.PerformClick,
                      Sub(dialog) DirectCast(dialog, DialogCSVType).OK_Button.PerformClick(), CloseIt)

        Dim lap = File.ReadAllLines(Path.Combine(dir, "run-2.csv"))
        Assert.Equal(1151, lap.Length)
        Assert.StartsWith("1300,", lap(1))
        Assert.StartsWith("2449,", lap(1150))
        Assert.Equal(1151, File.ReadAllLines(Path.Combine(dir, "run-2-raw.csv")).Length)
        Assert.Equal(4, File.ReadAllLines(Path.Combine(dir, "run-2-laps.csv")).Length)
    End Sub

    <Fact>
    Public Sub LapTimeEditOffsetsTheRecordsAndOkWritesTheLapsIntoTheFile()
        Dim fileName = ThreeLapFile()
        Dim original = File.ReadAllBytes(fileName)
        OpenMain(fileName)
        form.TabControl1.SelectedTab = form.TabPageInfo

        AnswerDialogs(AddressOf form.ButtonLapTimeEdit.PerformClick,
            Sub(dialog)
                Dim edit = DirectCast(dialog, FormLapTimeEdit)
                ' Button1 applies the typed times to the records in memory, and Cancel must throw
                ' them away: the records keep their lap numbers and no backup is written.
                edit.TextBoxLapTimeList.Text = "2.00" & vbLf & "10.00"
                edit.Button1.PerformClick()
                edit.ButtonCancel.PerformClick()
            End Sub)
        Assert.Equal(1US, form.mainData.DataDetailList(198).Lap)
        Assert.Equal(4US, form.mainData.DataDetailList(3800).Lap)
        Assert.False(File.Exists(fileName & ".bak"))

        AnswerDialogs(AddressOf form.ButtonLapTimeEdit.PerformClick,
            Sub(dialog)
                Dim edit = DirectCast(dialog, FormLapTimeEdit)
                ' The list opens with the current lap times, each ended by CR LF, and RPM2 draws
                ' lap 2's 1150 records.
                Assert.Equal("1.00" & vbCrLf & "12.00" & vbCrLf & "11.50" & vbCrLf & "13.50" & vbCrLf, edit.TextBoxLapTimeList.Text)
                Assert.Equal(1150, edit.Chart1.Series("RPM2").Points.Count)
                ' Enter in a text box gives a bare line feed under Mono.
                edit.TextBoxLapTimeList.Text = "2.00" & vbLf & "10.00" & vbLf & "10.00" & vbCrLf & "10.00"

                edit.Button1.PerformClick()

                ' A typed 2.00 moves the first lap change to record 199, so lap 0 covers records
                ' 0–198. Each 10.00 lap is then 1000 records, leaving 4100 − 199 − 3000 = 901 for
                ' the part after.
                Assert.Equal(0US, form.mainData.DataDetailList(198).Lap)
                Assert.Equal(1US, form.mainData.DataDetailList(199).Lap)
                Assert.Equal(1000, edit.Chart1.Series("RPM1").Points.Count)
                Assert.Equal(1000, edit.Chart1.Series("RPM3").Points.Count)
                Assert.Equal(901, edit.Chart1.Series("RPM4").Points.Count)
                edit.ButtonOk.PerformClick()
            End Sub)

        ' OK keeps the old file as .bak, byte for byte, and writes the new laps into the log.
        Assert.Equal(original, File.ReadAllBytes(fileName & ".bak"))
        ' Lap 0 reads 1.99 s for its 199 records, and the three 10.00 laps make 30.00.
        Assert.Equal({1.99, 10.0, 10.0, 10.0}, form.mainData.LapSumDataList.Select(Function(l) l.lapTime))
        Assert.Equal("3L 0min 30.00", form.TextBoxLapsAndTimeMain.Text)
        Dim reread As New CLogData
        reread.ImportFromRawData(fileName)
        Assert.Equal(3, reread.Laps)
        ' Rewritten records carry sector 0 throughout, so the file read again has three laps and
        ' no sectors.
        Assert.All(reread.DataDetailList, Sub(d) Assert.Equal(0US, d.Sector))
    End Sub

    <Fact>
    Public Sub SummaryDrawsOnePointPerLapForEachOfFiveFilesAndClearEmptiesThem()
        Dim files = Enumerable.Range(1, 5).Select(
            Function(k) WriteDat(2, Enumerable.Range(0, k + 2).SelectMany(Function(lap) Run(lap, 0, 100 + 10 * lap)), "s" & k & ".dat")).ToList()
        form.TabControl1.SelectedTab = form.TabPageSummary

        AnswerDialogs(AddressOf form.ButtonSummaryDataLoad.PerformClick,
            New Action(Of Form)() {Sub(dialog)
                 Dim summary = DirectCast(dialog, DialogSummary)
                 For Each button In {summary.ButtonOpen1, summary.ButtonOpen2, summary.ButtonOpen3, summary.ButtonOpen4, summary.ButtonOpen5}
                     button.PerformClick()
                 Next
                 summary.OK_Button.PerformClick()
             End Sub}.Concat(files.Select(AddressOf PickFile)).ToArray())

        Dim dialogSummary = Global.SmartLogger.My.MyProject.Forms.DialogSummary
        Assert.EndsWith("s3.dat", dialogSummary.TextBoxFileName3.Text)
        For k = 1 To 5
            Assert.Equal(k, form.ChartSum1.Series("Time" & k).Points.Count)
            Assert.Equal(k, form.ChartSum8.Series("mAh" & k).Points.Count)
        Next
        Assert.Equal({1.1, 1.2, 1.3}, form.ChartSum1.Series("Time3").Points.Select(Function(p) p.YValues(0)))
        Assert.Equal({1.0, 2.0, 3.0}, form.ChartSum1.Series("Time3").Points.Select(Function(p) p.XValue))
        Assert.Equal(20000.0, form.ChartSum3.Series("Max2").Points(0).YValues(0))
        Assert.Equal(4, form.ChartSum5.Series("Temp4-2").Points.Count)
        Assert.Equal(18.0, form.ChartSum7.Series("Cur5").Points(4).YValues(0), 6)
        Assert.Equal(3, form.ChartSum2.Series("GMax3").Points.Count)
        Assert.Equal(3, form.ChartSum4.Series("THP3").Points.Count)
        Assert.Equal(3, form.ChartSum6.Series("BattV3").Points.Count)

        AnswerDialogs(AddressOf form.ButtonSummaryDataLoad.PerformClick,
            Sub(dialog)
                Dim summary = DirectCast(dialog, DialogSummary)
                summary.ButtonClear.PerformClick()
                summary.OK_Button.PerformClick()
            End Sub)

        ' Clear empties the file names, and OK then leaves every series without points.
        Assert.Equal("", dialogSummary.TextBoxFileName3.Text)
        Assert.All(form.ChartSum1.Series, Sub(s) Assert.Empty(s.Points))
    End Sub

    <Fact>
    Public Sub MovieStartIsStoredBesideTheProgramAndPlayPlaysTheChosenLap()
        ' Config.xml sits beside the assembly. Deleting it first, and again at the end, keeps a
        ' stored movie start from reaching another test.
        Dim configFile = Path.Combine(Path.GetDirectoryName(GetType(FormMain).Assembly.Location), "Config.xml")
        File.Delete(configFile)
        Dim log = ThreeLapFile()
        Dim movie = Path.Combine(Path.GetDirectoryName(log), "onboard.mp4")
        ' A thousand zero bytes do for the movie, since the player control here only keeps its URL
        ' and position.
        File.WriteAllBytes(movie, New Byte(999) {})
        Dim player = form.AxWindowsMediaPlayer1
        form.TabControl1.SelectedTab = form.TabPageMov

        AnswerDialogs(AddressOf form.ButtonMovFileOpen.PerformClick, PickFile(movie))
        Assert.Equal("onboard.mp4", form.TextBoxMovFileName.Text)
        Assert.Equal("0.00", form.TextBoxMovStartPos.Text)
        Assert.Equal(movie, player.URL)

        ' The stored start is taken from the player's current position, shown with two decimals,
        ' and written to Config.xml with the movie's name.
        player.Ctlcontrols.currentPosition = 12.5
        form.ButtonMovStartPos.PerformClick()
        Assert.Equal("12.50", form.TextBoxMovStartPos.Text)
        Assert.Contains("onboard.mp4", File.ReadAllText(configFile))

        Dim nextStart = ShowMainForm()
        AnswerDialogs(AddressOf nextStart.ButtonOpenMain.PerformClick, PickFile(log))
        nextStart.TabControl1.SelectedTab = nextStart.TabPageMov
        AnswerDialogs(AddressOf nextStart.ButtonMovFileOpen.PerformClick, PickFile(movie))
        ' Opening the same movie again in a new form brings back the stored 12.50 and moves the
        ' player there.
        Assert.Equal("12.50", nextStart.TextBoxMovStartPos.Text)
        player = nextStart.AxWindowsMediaPlayer1
        Assert.Equal(12.5, player.Ctlcontrols.currentPosition, 1)

        ' Play leaves the stop timer off in this state, and also for the trailing entry, which has
        ' no lap time.
        nextStart.ButtonMovPlay.PerformClick()
        Assert.False(nextStart.TimerMovStop.Enabled)
        nextStart.ComboBoxMainLap.SelectedIndex = 4
        nextStart.ButtonMovPlay.PerformClick()
        Assert.False(nextStart.TimerMovStop.Enabled)

        nextStart.ComboBoxMainLap.SelectedIndex = 2
        nextStart.ButtonMovPlay.PerformClick()
        Assert.InRange(player.Ctlcontrols.currentPosition, 23.5, 24.5)
        Assert.True(nextStart.TimerMovStop.Enabled)
        Assert.Equal(13500, nextStart.TimerMovStop.Interval)

        ' The tick stops the timer and pauses the player, so its position no longer advances over
        ' 50 ms.
        Invoke(nextStart, "TimerMovStop_Tick", nextStart.TimerMovStop, EventArgs.Empty)
        Assert.False(nextStart.TimerMovStop.Enabled)
        Dim paused = player.Ctlcontrols.currentPosition
        Threading.Thread.Sleep(50)
        Assert.Equal(paused, player.Ctlcontrols.currentPosition)
        File.Delete(configFile)
    End Sub

End Class
