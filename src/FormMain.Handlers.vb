' Event handlers and helpers for the main form of a lap-data viewer: they clear or redraw the main
' and reference laps, save and restore display options through My.Settings, and drive a video
' player kept in step with the laps. Each video's start offset is kept in a DataSet that is read
' from and written to Config.xml beside the executable, keyed by file name plus size. Opening a
' video loads its offset, and the start-position button stores and saves it. Playing a lap seeks
' to that offset plus the preceding lap times, and a one-shot timer pauses playback after the lap.
' Dragging on either chart shows a vertical line with the time span since the press and per-series
' readouts, all mapped from pixels to sample indexes by XPos2DataID.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    Private Sub ComboBoxRefLap_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxRefLap.SelectedIndexChanged

        ' Clearing the items sets SelectedIndex to -1, which can raise this event; the guard skips
        ' the redraw in that case.
        If ComboBoxRefLap.SelectedIndex > -1 Then

            DrawChart()

        End If

    End Sub

    Private Sub ComboBoxMainLap_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMainLap.SelectedIndexChanged

        ' As with the reference combo, this skips the redraw that Items.Clear would otherwise
        ' trigger with no lap selected.
        If ComboBoxMainLap.SelectedIndex > -1 Then

            DrawChart()

        End If

    End Sub

    Private Sub PictureBoxClearMain_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxClearMain.MouseClick

        ' Data is cleared before DrawChart so the redraw no longer shows the main lap.
        mainData.ClearData()
        ' The remaining steps blank the file name, lap summary, lap list and header fields, then
        ' redraw and refresh the lap display.
        TextBoxFileNameMain.Text = ""
        TextBoxLapsAndTimeMain.Text = ""
        ComboBoxMainLap.Items.Clear()
        DataInfoClearMain()
        DrawChart()
        UpdateLapsMain()

    End Sub

    ''' <summary>
    ''' Blanks every main-side header and statistics box (logger serial, format and firmware IDs,
    ''' both date/times, average, best and simulated best lap, and the five best sectors) without
    ''' touching the loaded data.
    ''' </summary>
    Private Sub DataInfoClearMain()

        TextBoxLoggerSerialMain.Text = ""
        TextBoxDataFormatIDMain.Text = ""
        TextBoxFirmwareIDMain.Text = ""
        TextBoxHeaderDateTimeMain.Text = ""
        TextBoxFileDateTimeMain.Text = ""
        TextBoxMainAveLap.Text = ""
        TextBoxMainBestLap.Text = ""
        TextBoxMainBestSector1.Text = ""
        TextBoxMainBestSector2.Text = ""
        TextBoxMainBestSector3.Text = ""
        TextBoxMainBestSector4.Text = ""
        TextBoxMainBestSector5.Text = ""
        TextBoxMainSimBestLap.Text = ""

    End Sub

    Private Sub PictureBoxClearRef_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxClearRef.MouseClick

        ' Data is cleared before DrawChart so the redraw no longer shows the reference lap.
        refData.ClearData()
        ' Mirrors the main-side clear, but for the reference lap's file name, lap list, header
        ' fields and lap display.
        TextBoxFileNameRef.Text = ""
        TextBoxLapsAndTimeRef.Text = ""
        ComboBoxRefLap.Items.Clear()
        DataInfoClearRef()
        DrawChart()
        UpdateLapsRef()

    End Sub

    ''' <summary>
    ''' Reference-side counterpart of DataInfoClearMain; it blanks the same set of boxes for the
    ''' reference lap.
    ''' </summary>
    Private Sub DataInfoClearRef()

        TextBoxLoggerSerialRef.Text = ""
        TextBoxDataFormatIDRef.Text = ""
        TextBoxFirmwareIDRef.Text = ""
        TextBoxHeaderDateTimeRef.Text = ""
        TextBoxFileDateTimeRef.Text = ""
        TextBoxRefAveLap.Text = ""
        TextBoxRefBestLap.Text = ""
        TextBoxRefBestSector1.Text = ""
        TextBoxRefBestSector2.Text = ""
        TextBoxRefBestSector3.Text = ""
        TextBoxRefBestSector4.Text = ""
        TextBoxRefBestSector5.Text = ""
        TextBoxRefSimBestLap.Text = ""

    End Sub

    Private Sub Chart1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.SizeChanged

        ' Runs on every resize of Chart1, so the axis titles are placed again for the new size.
        MoveAxisTitle()

    End Sub

    Private Sub TabPageMain_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageMain.Enter

        ' Keyboard focus goes to the main lap selector whenever this tab page is entered.
        ComboBoxMainLap.Focus()

    End Sub

    Private Sub TabPageSub_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageSub.Enter

        ' This tab also gives focus to the main lap selector, not to a selector of its own.
        ComboBoxMainLap.Focus()

    End Sub

    ''' <summary>
    ''' Writes the check boxes, numeric text boxes and range combos into My.Settings and persists
    ''' them with Save; it also refreshes gMaxLong and gMaxLat from the G-range combos.
    ''' FormMain_FormClosing calls it, so these values survive between runs.
    ''' </summary>
    Private Sub SaveConfig()

        With My.Settings
            .AccZ = CheckBoxAccZ.Checked
            .AccVert = CheckBoxAccVect.Checked
            .RecVolt = CheckBoxRecV.Checked
            .GFilter = CheckBoxGFilter.Checked
            .RPMFilter = CheckBoxRpmFilter.Checked
            ' An empty or non-numeric box falls back to a default: 20 for RPM max, 0 for RPM min,
            ' 15 for lap time.
            If IsNumeric(TextBoxRpmRange.Text) Then
                ' CInt rounds a fractional entry, so "12.6" is stored as 13.
                My.Settings.RPMMax = CInt(TextBoxRpmRange.Text)
            Else
                .RPMMax = 20
            End If
            If IsNumeric(TextBoxRpmRangeMin.Text) Then
                My.Settings.RPMMin = CInt(TextBoxRpmRangeMin.Text)
            Else
                .RPMMin = 0
            End If
            If IsNumeric(TextBoxLapTimeMin.Text) Then
                My.Settings.LapTime = CInt(TextBoxLapTimeMin.Text)
            Else
                .LapTime = 15
            End If
            ' An empty G-range combo leaves both the stored index and the in-memory gMaxLong
            ' unchanged.
            If ComboBoxGMaxLong.Text <> "" Then
                .GChartLongMaxIndex = ComboBoxGMaxLong.SelectedIndex
                gMaxLong = CDbl(ComboBoxGMaxLong.Text)
            End If
            If ComboBoxGMaxLat.Text <> "" Then
                .GChartLatMaxIndex = ComboBoxGMaxLat.SelectedIndex
                gMaxLat = CDbl(ComboBoxGMaxLat.Text)
            End If

            ' The three range combos store their SelectedIndex, which is -1 when nothing is
            ' selected; LoadConfig assigns that index straight back.
            .BattRange = ComboBoxBattRange.SelectedIndex
            .CurrentRange = ComboBoxCurrentRange.SelectedIndex
            .TempRange = ComboBoxTempRange.SelectedIndex

            .Save()
        End With

    End Sub

    ''' <summary>
    ''' Restores the controls from My.Settings in the reverse direction of SaveConfig. The stored
    ''' G-range indexes must be valid positions in their combos' Items, because both are indexed
    ''' directly to set gMaxLong and gMaxLat.
    ''' </summary>
    Private Sub LoadConfig()

        With My.Settings
            CheckBoxAccZ.Checked = .AccZ
            CheckBoxAccVect.Checked = .AccVert
            CheckBoxRecV.Checked = .RecVolt
            CheckBoxGFilter.Checked = .GFilter
            CheckBoxRpmFilter.Checked = .RPMFilter
            TextBoxRpmRange.Text = My.Settings.RPMMax.ToString()
            TextBoxRpmRangeMin.Text = My.Settings.RPMMin.ToString()
            TextBoxLapTimeMin.Text = My.Settings.LapTime.ToString()
            ComboBoxGMaxLong.SelectedIndex = .GChartLongMaxIndex
            ' The gMax value is parsed from the item text at the saved index, so it always agrees
            ' with the item the combo now shows.
            gMaxLong = CDbl(ComboBoxGMaxLong.Items(.GChartLongMaxIndex))
            ComboBoxGMaxLat.SelectedIndex = .GChartLatMaxIndex
            gMaxLat = CDbl(ComboBoxGMaxLat.Items(.GChartLatMaxIndex))

            ComboBoxBattRange.SelectedIndex = .BattRange
            ComboBoxCurrentRange.SelectedIndex = .CurrentRange
            ComboBoxTempRange.SelectedIndex = .TempRange

        End With

    End Sub

    Private Sub FormMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The form opens maximized on every start.
        Me.WindowState = FormWindowState.Maximized

    End Sub

    Private Sub FormMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Saving here, on closing, is the only place in this file that persists the display
        ' options.
        SaveConfig()

    End Sub

    Private Sub TextBoxClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBoxRpmRange.MouseClick, TextBoxRpmRangeMin.MouseClick, TextBoxLapTimeMin.MouseClick

        ' Selecting the whole text on a click lets the user type a new number over the old one.
        CType(sender, TextBox).SelectAll()

    End Sub

    ''' <summary>
    ''' Loads the per-video start-offset table from Config.xml next to the executable, or starts an
    ''' empty "CONFIG" DataSet when the file is absent. Either way the FILE_INFO table with name,
    ''' size and start-point columns exists afterwards, which GetStartPoint and UpdateFileInfo rely
    ''' on.
    ''' </summary>
    Private Sub LoadFileInfo()

        Dim filePath As String

        filePath = exeFilePath + "\Config.xml"

        If System.IO.File.Exists(filePath) Then
            ' Tables are cleared before ReadXml so a reload replaces the earlier contents instead
            ' of merging into them.
            dtSetFileInfo.Tables.Clear()
            dtSetFileInfo.ReadXml(filePath)
        Else
            dtSetFileInfo = New DataSet("CONFIG")
        End If

        ' A Config.xml that exists but has no FILE_INFO table gets the table and its columns added
        ' here.
        If dtSetFileInfo.Tables("FILE_INFO") Is Nothing Then
            With dtSetFileInfo.Tables.Add("FILE_INFO")
                .Columns.Add("FILE_NAME", System.Type.GetType("System.String"))
                .Columns.Add("FILE_SIZE", System.Type.GetType("System.UInt64"))
                .Columns.Add("START_POINT", System.Type.GetType("System.Double"))
            End With
        End If


    End Sub

    ''' <summary>
    ''' Writes the whole DataSet, including edits made by UpdateFileInfo, back to Config.xml;
    ''' nothing reaches disk until this runs.
    ''' </summary>
    Private Sub SaveFileInfo()

        Dim filePath As String = exeFilePath + "\Config.xml"

        dtSetFileInfo.WriteXml(filePath)

    End Sub

    ''' <summary>
    ''' Returns the stored start offset for a video identified by file name and byte size, or 0 when
    ''' the table is missing or there is no match. Including the size means a different file saved
    ''' under the same name starts at 0.
    ''' </summary>
    Private Function GetStartPoint(ByVal pFileName As String, ByVal pFileSize As UInt64) As Double

        Dim rowArray() As DataRow

        GetStartPoint = 0
        If Not dtSetFileInfo.Tables("FILE_INFO") Is Nothing Then

            ' Single quotes in the name are doubled so the name stays one string literal inside
            ' the Select filter; for example O'Neil.mp4 becomes 'O''Neil.mp4'.
            rowArray = dtSetFileInfo.Tables("FILE_INFO").Select("FILE_NAME='" + Replace(pFileName, "'", "''") + "' and FILE_SIZE=" + pFileSize.ToString)
            If rowArray.Count > 0 Then
                ' Only the first matching row is used; UpdateFileInfo updates an existing row
                ' rather than adding another, so normally there is one.
                GetStartPoint = CDbl(rowArray(0)("START_POINT"))
            End If

        End If

    End Function

    ''' <summary>
    ''' Inserts or updates the start offset for a (name, size) pair in memory only; SaveFileInfo
    ''' must follow for the change to persist. An empty name, as before any video has been opened,
    ''' makes the call do nothing.
    ''' </summary>
    Private Sub UpdateFileInfo(ByVal pFileName As String, ByVal pFileSize As UInt64, ByVal pStartPoint As Double)

        Dim rowArray() As DataRow
        Dim recFileInfo As DataRow

        If pFileName <> "" Then
            If Not dtSetFileInfo.Tables("FILE_INFO") Is Nothing Then

                ' The same escaped name-and-size filter as GetStartPoint, so a lookup and a later
                ' update address the same row.
                rowArray = dtSetFileInfo.Tables("FILE_INFO").Select("FILE_NAME='" + Replace(pFileName, "'", "''") + "' and FILE_SIZE=" + pFileSize.ToString)
                If rowArray.Count > 0 Then
                    ' update Start Point
                    rowArray(0)("START_POINT") = pStartPoint
                Else
                    ' insert
                    recFileInfo = dtSetFileInfo.Tables("FILE_INFO").NewRow
                    ' New rows take their name, size and start point from the arguments.
                    recFileInfo("FILE_NAME") = pFileName
                    recFileInfo("FILE_SIZE") = pFileSize
                    recFileInfo("START_POINT") = pStartPoint

                    dtSetFileInfo.Tables("FILE_INFO").Rows.Add(recFileInfo)

                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens a video, loads it into the player without starting it, records its identity (name and
    ''' size), reloads Config.xml and seeks to the saved start offset, or to 0 when none is stored.
    ''' </summary>
    Private Sub ButtonMovFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMovFileOpen.Click

        Dim filePath As String
        Dim fileInfo As System.IO.FileInfo

        If OpenFileDialogMovFile.ShowDialog() = Windows.Forms.DialogResult.OK Then

            filePath = OpenFileDialogMovFile.FileName

            TextBoxMovFileName.Text = System.IO.Path.GetFileName(filePath)
            ' autoStart is turned off before URL is set, so assigning the URL loads the video
            ' without playing it.
            AxWindowsMediaPlayer1.settings.autoStart = False
            AxWindowsMediaPlayer1.URL = filePath

            ' Store File ID
            movFileName = System.IO.Path.GetFileName(filePath)
            ' The size in bytes is the second half of the key used for the Config.xml lookup.
            fileInfo = New System.IO.FileInfo(filePath)
            movFileSize = fileInfo.Length

            ' Load Config file
            LoadFileInfo()

            ' Get Start Point from Config file
            TextBoxMovStartPos.Text = GetStartPoint(movFileName, movFileSize).ToString("0.00")
            ' The offset is formatted to two decimals and parsed back, so the seek uses the
            ' rounded value the box shows; for example 12.3456 becomes 12.35.
            AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = CDbl(TextBoxMovStartPos.Text)

        End If

    End Sub

    ''' <summary>
    ''' Takes the player's current position as this video's start offset, shows it, and saves it
    ''' straight away to Config.xml under the current name and size.
    ''' </summary>
    Private Sub ButtonMovStartPos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMovStartPos.Click

        TextBoxMovStartPos.Text = AxWindowsMediaPlayer1.Ctlcontrols.currentPosition.ToString("0.00")

        ' Update Start Point to Config file
        UpdateFileInfo(movFileName, movFileSize, AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
        ' Save Config file
        SaveFileInfo()

    End Sub

    ''' <summary>
    ''' Seeks the player to the start of the selected main lap and sets the stop timer's length. The
    ''' seek target is the start offset plus the lap times of entries 1 to lapIndex-1, minus one
    ''' second. For example, with offset 10.00, lapIndex 3 and lap times 60 and 62 for entries 1 and
    ''' 2, sTime is 132 and the seek goes to 131.
    ''' </summary>
    Private Sub SetMovPos()

        Dim sTime As Double
        Dim lapIndex As Integer
        Dim i As Integer

        sTime = CDbl(TextBoxMovStartPos.Text)
        lapIndex = Me.ComboBoxMainLap.SelectedIndex

        ' The sum starts at entry 1, not 0, so entry 0's lapTime never adds to the offset.
        For i = 1 To lapIndex - 1
            sTime += mainData.LapSumDataList(i).lapTime
        Next

        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = sTime - 1

        ' The timer runs for the lap's length plus 2 seconds. With a 61 s lap this gives 63000 ms,
        ' which covers the 1 s lead-in before the lap and a 1 s tail after it.
        TimerMovStop.Interval = (mainData.LapSumDataList(lapIndex).lapTime * 1000) + 2000

    End Sub

    Private Sub ButtonMovPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMovPlay.Click

        ' SetMovPos indexes LapSumDataList by the selected lap, so it must not run with no
        ' selection, nor for the entry after the last lap, which has no lap time.
        If ComboBoxMainLap.SelectedIndex = -1 Or ComboBoxMainLap.SelectedIndex >= mainData.LapSumDataList.Count Then
            Exit Sub
        End If

        ' The order matters: the seek and the timer interval are set before playing, and the timer
        ' is stopped and started again so a second Play press restarts the countdown instead of
        ' keeping the old one.
        SetMovPos()
        AxWindowsMediaPlayer1.Ctlcontrols.play()
        TimerMovStop.Stop()
        TimerMovStop.Start()

    End Sub

    Private Sub TimerMovStop_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMovStop.Tick

        ' The timer acts once: it pauses the video and stops itself, so each Play gives exactly
        ' one lap-length run.
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
        TimerMovStop.Stop()

    End Sub

    Private Sub TabControl1_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SizeChanged

        ' The drag line is as tall as the tab control, so it spans the charts on any tab after a
        ' resize.
        LabelLine.Height = CType(sender, TabControl).Height

    End Sub

    ''' <summary>
    ''' Starts a measurement drag on either chart. The line's Left is the mouse X converted to form
    ''' coordinates by adding the chart and tab control offsets plus 4, and the sample index under
    ''' that point is kept in lineStartPos as the span's origin.
    ''' </summary>
    Private Sub Chart1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Chart1.MouseDown, Chart2.MouseDown

        LabelLine.Left = e.Location.X + Chart1.Location.X + TabControl1.Location.X + 4

        lineStartPos = XPos2DataID(LabelLine.Left)

        LabelLine.Visible = True

    End Sub

    Private Sub Chart1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Chart1.MouseUp, Chart2.MouseUp

        ' Hides the line and every readout box on release; Chart1_MouseMove only updates them
        ' while LabelLine is visible, so moving the mouse without a button held shows nothing.
        LabelLine.Visible = False
        TextBoxLineTimeSpan1.Visible = False
        TextBoxLineTime1.Visible = False

        TextBoxLineRPMM.Visible = False
        TextBoxLineRPMR.Visible = False

        TextBoxLineLongM.Visible = False
        TextBoxLineLongR.Visible = False

        TextBoxLineLatM.Visible = False
        TextBoxLineLatR.Visible = False

        TextBoxLineTHM.Visible = False
        TextBoxLineTHR.Visible = False

        TextBoxLineSTM.Visible = False
        TextBoxLineSTR.Visible = False

        TextBoxLineTimeSpan2.Visible = False
        TextBoxLineTime2.Visible = False

        TextBoxLineTemp1M.Visible = False
        TextBoxLineTemp1R.Visible = False

        TextBoxLineTemp2M.Visible = False
        TextBoxLineTemp2R.Visible = False

        TextBoxLineBattVM.Visible = False
        TextBoxLineBattVR.Visible = False

        TextBoxLineCurrentM.Visible = False
        TextBoxLineCurrentR.Visible = False

    End Sub

    ''' <summary>
    ''' While dragging, moves the line with the mouse and fills readouts for the sample under it:
    ''' time boxes, one value box per series row, main-lap values at line+3 and reference-lap values
    ''' at line+50, and the span from the press point. Each value box shows the point's Y value, "-"
    ''' past the end of its series, and "" for a negative index.
    ''' </summary>
    Private Sub Chart1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Chart1.MouseMove, Chart2.MouseMove

        Dim mainChartTop As Integer
        Dim mainSectionHeight As Integer
        Dim subChartTop As Integer
        Dim subSectionHeight As Integer
        Dim dispDataId As Integer

        If LabelLine.Visible = True Then

            ' Disply Line
            LabelLine.Left = e.Location.X + Chart1.Location.X + TabControl1.Location.X + 4

            TextBoxLineTimeSpan1.Visible = True
            TextBoxLineTimeSpan1.Left = LabelLine.Left + 3

            TextBoxLineTimeSpan2.Visible = True
            TextBoxLineTimeSpan2.Left = LabelLine.Left + 3

            ' draw position
            dispDataId = XPos2DataID(e.Location.X)

            With TextBoxLineTime1
                .Visible = True
                .Left = LabelLine.Left + 3
                ' Indexes are shown divided by 100 as seconds; index 2500 shows as 25.
                .Text = CStr(dispDataId / 100)
                .Top = LabelLine.Size.Height - 50
            End With

            With TextBoxLineTime2
                .Visible = True
                .Left = LabelLine.Left + 3
                .Text = CStr(dispDataId / 100)
                .Top = LabelLine.Size.Height - 50
            End With

            mainChartTop = 0
            ' Row pitch for the Chart1 readouts is the sum of two rounded fractions of the chart
            ' height. For a 500 px chart that is 78 + 14 = 92, so the five rows sit at 92, 184,
            ' 276, 368 and 460 px.
            mainSectionHeight = CInt(Math.Round(Chart1.Height * 0.1557) + Math.Round(Chart1.Height * 0.0287))
            subChartTop = 0
            ' The same scheme for Chart2 with a larger first fraction; a 400 px chart gives 82 +
            ' 11 = 93 px per row.
            subSectionHeight = CInt(Math.Round(Chart2.Height * 0.2043) + Math.Round(Chart2.Height * 0.0287))

            ' Series 0 to 4 of Chart1 feed the main-lap readouts, in the order RPM, long, lat, TH,
            ' ST.
            If Chart1.Series.Count > 0 Then
                With TextBoxLineRPMM
                    .Visible = True
                    .Left = LabelLine.Left + 3
                    .Top = mainChartTop + mainSectionHeight
                    If dispDataId >= 0 Then
                        If dispDataId < Chart1.Series(0).Points.Count Then
                            .Text = Chart1.Series(0).Points(dispDataId).YValues(0).ToString("0")
                        Else
                            .Text = "-"
                        End If
                    Else
                        .Text = ""
                    End If
                End With
                With TextBoxLineLongM
                    .Visible = True
                    .Left = LabelLine.Left + 3
                    .Top = mainChartTop + mainSectionHeight * 2
                    If dispDataId >= 0 Then
                        If dispDataId < Chart1.Series(1).Points.Count Then
                            .Text = Chart1.Series(1).Points(dispDataId).YValues(0).ToString("0.00")
                        Else
                            .Text = "-"
                        End If
                    Else
                        .Text = ""
                    End If
                End With
                With TextBoxLineLatM
                    .Visible = True
                    .Left = LabelLine.Left + 3
                    .Top = mainChartTop + mainSectionHeight * 3
                    If dispDataId >= 0 Then
                        If dispDataId < Chart1.Series(2).Points.Count Then
                            .Text = Chart1.Series(2).Points(dispDataId).YValues(0).ToString("0.00")
                        Else
                            .Text = "-"
                        End If
                    Else
                        .Text = ""
                    End If
                End With
                With TextBoxLineTHM
                    .Visible = True
                    .Left = LabelLine.Left + 3
                    .Top = mainChartTop + mainSectionHeight * 4
                    If dispDataId >= 0 Then
                        If dispDataId < Chart1.Series(3).Points.Count Then
                            .Text = Chart1.Series(3).Points(dispDataId).YValues(0).ToString("0.0")
                        Else
                            .Text = "-"
                        End If
                    Else
                        .Text = ""
                    End If
                End With
                With TextBoxLineSTM
                    .Visible = True
                    .Left = LabelLine.Left + 3
                    .Top = mainChartTop + mainSectionHeight * 5
                    If dispDataId >= 0 Then
                        If dispDataId < Chart1.Series(4).Points.Count Then
                            .Text = Chart1.Series(4).Points(dispDataId).YValues(0).ToString("0.0")
                        Else
                            .Text = "-"
                        End If
                    Else
                        .Text = ""
                    End If
                End With
            End If

            ' Series 5 to 9 feed the reference readouts, so these boxes appear only when Chart1
            ' holds at least ten series; otherwise they are hidden below.
            If Chart1.Series.Count >= 10 Then
                With TextBoxLineRPMR
                    .Visible = True
                    .Left = LabelLine.Left + 50
                    .Top = mainChartTop + mainSectionHeight
                    If dispDataId >= 0 Then
                        If dispDataId < Chart1.Series(5).Points.Count Then
                            .Text = Chart1.Series(5).Points(dispDataId).YValues(0).ToString("0")
                            Me.Visible = True
                        Else
                            .Text = "-"
                        End If
                    End If
                End With
                With TextBoxLineLongR
                    .Visible = True
                    .Left = LabelLine.Left + 50
                    .Top = mainChartTop + mainSectionHeight * 2
                    If dispDataId >= 0 Then
                        If dispDataId < Chart1.Series(6).Points.Count Then
                            .Text = Chart1.Series(6).Points(dispDataId).YValues(0).ToString("0.00")
                            Me.Visible = True
                        Else
                            .Text = "-"
                        End If
                    End If
                End With
                With TextBoxLineLatR
                    .Visible = True
                    .Left = LabelLine.Left + 50
                    .Top = mainChartTop + mainSectionHeight * 3
                    If dispDataId >= 0 Then
                        If dispDataId < Chart1.Series(7).Points.Count Then
                            .Text = Chart1.Series(7).Points(dispDataId).YValues(0).ToString("0.00")
                            Me.Visible = True
                        Else
                            .Text = "-"
                        End If
                    End If
                End With
                With TextBoxLineTHR
                    .Visible = True
                    .Left = LabelLine.Left + 50
                    .Top = mainChartTop + mainSectionHeight * 4
                    If dispDataId >= 0 Then
                        If dispDataId < Chart1.Series(8).Points.Count Then
                            .Text = Chart1.Series(8).Points(dispDataId).YValues(0).ToString("0.0")
                            Me.Visible = True
                        Else
                            .Text = "-"
                        End If
                    End If
                End With
                With TextBoxLineSTR
                    .Visible = True
                    .Left = LabelLine.Left + 50
                    .Top = mainChartTop + mainSectionHeight * 5
                    If dispDataId >= 0 Then
                        If dispDataId < Chart1.Series(9).Points.Count Then
                            .Text = Chart1.Series(9).Points(dispDataId).YValues(0).ToString("0.0")
                            Me.Visible = True
                        Else
                            .Text = "-"
                        End If
                    End If
                End With
            Else
                TextBoxLineRPMR.Visible = False
                TextBoxLineLongR.Visible = False
                TextBoxLineLatR.Visible = False
                TextBoxLineTHR.Visible = False
                TextBoxLineSTR.Visible = False
            End If

            ' Chart2 series 0 to 3 feed the main-lap Temp1, Temp2, BattV and Current readouts,
            ' placed one sub-row apart.
            If Chart2.Series.Count > 0 Then
                With TextBoxLineTemp1M
                    .Visible = True
                    .Left = LabelLine.Left + 3
                    .Top = subChartTop + subSectionHeight
                    If dispDataId >= 0 Then
                        If dispDataId < Chart2.Series(0).Points.Count Then
                            .Text = Chart2.Series(0).Points(dispDataId).YValues(0).ToString("0")
                        Else
                            .Text = "-"
                        End If
                    Else
                        .Text = ""
                    End If
                End With
                With TextBoxLineTemp2M
                    .Visible = True
                    .Left = LabelLine.Left + 3
                    .Top = subChartTop + subSectionHeight * 2
                    If dispDataId >= 0 Then
                        If dispDataId < Chart2.Series(1).Points.Count Then
                            .Text = Chart2.Series(1).Points(dispDataId).YValues(0).ToString("0")
                        Else
                            .Text = "-"
                        End If
                    Else
                        .Text = ""
                    End If
                End With
                With TextBoxLineBattVM
                    .Visible = True
                    .Left = LabelLine.Left + 3
                    .Top = subChartTop + subSectionHeight * 3
                    If dispDataId >= 0 Then
                        If dispDataId < Chart2.Series(2).Points.Count Then
                            .Text = Chart2.Series(2).Points(dispDataId).YValues(0).ToString("0.00")
                        Else
                            .Text = "-"
                        End If
                    Else
                        .Text = ""
                    End If
                End With
                With TextBoxLineCurrentM
                    .Visible = True
                    .Left = LabelLine.Left + 3
                    .Top = subChartTop + subSectionHeight * 4
                    If dispDataId >= 0 Then
                        If dispDataId < Chart2.Series(3).Points.Count Then
                            .Text = Chart2.Series(3).Points(dispDataId).YValues(0).ToString("0.00")
                        Else
                            .Text = "-"
                        End If
                    Else
                        .Text = ""
                    End If
                End With
            End If

            ' Chart2 series 4 to 7 feed the reference readouts in the same order as series 0 to 3.
            If Chart1.Series.Count >= 8 Then
                With TextBoxLineTemp1R
                    .Visible = True
                    .Left = LabelLine.Left + 50
                    .Top = subChartTop + subSectionHeight
                    If dispDataId >= 0 Then
                        If dispDataId < Chart2.Series(4).Points.Count Then
                            .Text = Chart2.Series(4).Points(dispDataId).YValues(0).ToString("0")
                            Me.Visible = True
                        Else
                            .Text = "-"
                        End If
                    End If
                End With
                With TextBoxLineTemp2R
                    .Visible = True
                    .Left = LabelLine.Left + 50
                    .Top = subChartTop + subSectionHeight * 2
                    If dispDataId >= 0 Then
                        If dispDataId < Chart2.Series(5).Points.Count Then
                            .Text = Chart2.Series(5).Points(dispDataId).YValues(0).ToString("0")
                            Me.Visible = True
                        Else
                            .Text = "-"
                        End If
                    End If
                End With
                With TextBoxLineBattVR
                    .Visible = True
                    .Left = LabelLine.Left + 50
                    .Top = subChartTop + subSectionHeight * 3
                    If dispDataId >= 0 Then
                        If dispDataId < Chart2.Series(6).Points.Count Then
                            .Text = Chart2.Series(6).Points(dispDataId).YValues(0).ToString("0.00")
                        Else
                            .Text = "-"
                        End If
                    Else
                        .Text = ""
                    End If
                End With
                With TextBoxLineCurrentR
                    .Visible = True
                    .Left = LabelLine.Left + 50
                    .Top = subChartTop + subSectionHeight * 4
                    If dispDataId >= 0 Then
                        If dispDataId < Chart2.Series(7).Points.Count Then
                            .Text = Chart2.Series(7).Points(dispDataId).YValues(0).ToString("0.00")
                        Else
                            .Text = "-"
                        End If
                    Else
                        .Text = ""
                    End If
                End With
            Else
                TextBoxLineTemp1R.Visible = False
                TextBoxLineTemp2R.Visible = False
                TextBoxLineBattVR.Visible = False
                TextBoxLineCurrentR.Visible = False
            End If

            ' 作業高速化のため直接記述（0.01秒単位で表示）
            With TextBoxLineTimeSpan1
                ' Both ends of the span come from LabelLine.Left through XPos2DataID, so the value
                ' is the absolute index difference over 100. A press at index 1200 and a current
                ' index of 1575 show 3.75.
                .Text = Math.Abs((XPos2DataID(LabelLine.Left) - lineStartPos) / 100).ToString("0.00")
            End With

            With TextBoxLineTimeSpan2
                .Text = Math.Abs((XPos2DataID(LabelLine.Left) - lineStartPos) / 100).ToString("0.00")
            End With

        End If
    End Sub

    ''' <summary>
    ''' Maps an X pixel to a sample index by scaling linearly across an assumed plot area, from 4%
    ''' of the chart width to the width minus 1% minus 2 px. For a 1000 px chart that area runs from
    ''' 40 to 988, and with 5000 points pX 514 maps to round(474/948*5000) = 2500. It returns -1
    ''' when Chart1 has no series; otherwise the result is clamped to 0..maxPoint-1.
    ''' </summary>
    Private Function XPos2DataID(ByVal pX As Integer) As Integer

        Dim displayX1 As Integer
        Dim displayX2 As Integer
        Dim i As Integer
        Dim maxPoint As Integer = 0

        XPos2DataID = 0

        If Chart1.Series.Count < 1 Then
            Return -1
        End If

        ' チャートの表示範囲
        displayX1 = CInt(Math.Round(Chart1.Width * 0.04))
        displayX2 = CInt(Chart1.Width - Math.Round(Chart1.Width * 0.01) - 2)

        ' The scale uses the largest point count among series 0, 6, 12 and so on, stepping by 6,
        ' so the longer of the sampled series sets the full width.
        For i = 0 To Chart1.Series.Count - 1 Step 6
            If maxPoint < Chart1.Series(i).Points.Count Then
                maxPoint = Chart1.Series(i).Points.Count
            End If
        Next i

        XPos2DataID = CInt(Math.Round((pX - displayX1) / (displayX2 - displayX1) * maxPoint))

        ' An X to the right of the plot area would give an index past the last point; it is pulled
        ' back to the last one.
        If XPos2DataID >= maxPoint Then
            XPos2DataID = maxPoint - 1
        End If

        ' Checked last, so with no points (maxPoint 0) the earlier clamp yields -1 and this sets
        ' it to 0.
        If XPos2DataID < 0 Then
            XPos2DataID = 0
        End If

    End Function


    ''' <summary>
    ''' Sets selectedSector to -1, unlike the 0 that ButtonSect1 stores, then resets all sector
    ''' button colours, highlights this one and redraws the chart.
    ''' </summary>
    Private Sub ButtonSectA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSectA.Click

        selectedSector = -1
        sectorSelectButtonClearAll()
        buttonSelectColor(ButtonSectA)
        DrawChart()

    End Sub

    Private Sub ButtonSect1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSect1.Click

        ' Stores 0 in selectedSector, then clears the sector button highlights, marks this button
        ' and redraws, in the same order as ButtonSectA.
        selectedSector = 0
        sectorSelectButtonClearAll()
        buttonSelectColor(ButtonSect1)
        DrawChart()

    End Sub

End Class
