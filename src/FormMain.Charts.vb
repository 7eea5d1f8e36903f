' Loads logger data files for a main run and a reference run and plots them on two charts, with
' main series in red and reference series in gray. Opening a file imports it into mainData or
' refData, fills the header and best-time boxes, rebuilds that run's lap list and redraws.
' DrawChart runs DrawChartInit first, which clears both charts and creates named series only for
' loaded runs and checked options. DrawChartRef and then DrawChartMain are called after it, and
' DrawChartRef adds points to those series by name. CheckBoxAccZ, CheckBoxAccVect and CheckBoxRecV
' must read the same during init and plotting, because a series that was never created cannot be
' looked up.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region "DECLARATIONS"
#End Region

    ''' <summary>
    ''' Cancelling the dialog exits before anything changes, so the main data already loaded stays
    ''' on screen.
    ''' </summary>
    Private Sub ButtonOpenMain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpenMain.Click


        If OpenFileDialogDatFile.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        ImportFromRawDataMain(OpenFileDialogDatFile.FileName)

        ' This text is reset only when a main file is loaded; loading a reference file leaves it
        ' as it is.
        FormLapTimeEdit.TextBoxLapTimeList.Text = ""

        ComboBoxMainLap.Focus()

    End Sub
    ''' <summary>
    ''' Uses the same OpenFileDialogDatFile as the main button, and imports into refData instead of
    ''' mainData.
    ''' </summary>
    Private Sub ButtonOpenRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpenRef.Click

        If OpenFileDialogDatFile.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        ImportFromRawDataRef(OpenFileDialogDatFile.FileName)

        ComboBoxRefLap.Focus()
    End Sub
    ''' <summary>
    ''' Imports the file into refData, copies its header and best-time values into the text boxes,
    ''' rebuilds ComboBoxRefLap, redraws both charts and then calls UpdateLapsRef.
    ''' </summary>
    Private Sub ImportFromRawDataRef(ByVal pFileName As String)

        With refData

            .ImportFromRawData(pFileName)

            TextBoxFileNameRef.Text = .FileNameWithDirName

            TextBoxLapsAndTimeRef.Text = .Laps.ToString & "L " & .TimeStr
            TextBoxDataFormatIDRef.Text = .DataHeader.DataFormatVer.ToString
            TextBoxFirmwareIDRef.Text = .DataHeader.LoggerFirmVer.ToString
            TextBoxHeaderDateTimeRef.Text = .DataHeader.DataDate.ToString
            TextBoxFileDateTimeRef.Text = .DataHeader.FileDate.ToString
            TextBoxLoggerSerialRef.Text = .DataHeader.LoggerID.ToString
            ' Count and 100 are both integers, but VB's / returns a Double, so 12345 records show
            ' as "123.45". The chart X axis uses the same divide by 100.
            TextBoxRecTimeRef.Text = (.DataDetailList.Count / 100).ToString

            With .bestTimeData

                TextBoxRefBestLap.Text = .lapBest.ToString("0.00")
                TextBoxRefAveLap.Text = .lapAve.ToString("0.00")
                TextBoxRefSimBestLap.Text = .simLapBest.ToString("0.00")

                TextBoxRefBestSector1.Text = .sector1Best.ToString("0.00")
                ' Sector 1 is always shown. Sectors 2 to 5 show a value only when their BestAt is
                ' above zero, and stay blank otherwise.
                If .sector2BestAt > 0 Then
                    TextBoxRefBestSector2.Text = .sector2Best.ToString("0.00")
                Else
                    TextBoxRefBestSector2.Text = ""
                End If
                If .sector3BestAt > 0 Then
                    TextBoxRefBestSector3.Text = .sector3Best.ToString("0.00")
                Else
                    TextBoxRefBestSector3.Text = ""
                End If
                If .sector4BestAt > 0 Then
                    TextBoxRefBestSector4.Text = .sector4Best.ToString("0.00")
                Else
                    TextBoxRefBestSector4.Text = ""
                End If
                If .sector5BestAt > 0 Then
                    TextBoxRefBestSector5.Text = .sector5Best.ToString("0.00")
                Else
                    TextBoxRefBestSector5.Text = ""
                End If

            End With

            ComboBoxRefLap.Items.Clear()

            ' mark is set on every pass, so only the item whose index equals BestLapAt gets " *".
            Dim mark As String = ""
            For ii As Integer = 0 To .LapSumDataList.Count - 1
                If .BestLapAt = ii Then
                    mark = " *"
                Else
                    mark = ""
                End If
                ' Each item reads as index, "L " and lap time. For example, index 3 with lapTime
                ' 45.678 gives "03L 45.68", and "03L 45.68 *" if it is the best lap. The "00"
                ' format pads to two digits, and 100 or more laps give three.
                ComboBoxRefLap.Items.Add(ii.ToString("00") & "L " & .LapSumDataList(ii).lapTime.ToString("0.00") & mark)
            Next
            ' One extra item is added after the laps, at index equal to the lap count.
            ' DrawChartRef treats it as the data after the last lap. With no laps this is the only
            ' item, "00L ".
            ComboBoxRefLap.Items.Add(.LapSumDataList.Count.ToString("00") & "L ")

        End With

        ' The lap list was just cleared, so DrawChartRef finds no selection and the reference
        ' series stay empty until a lap is chosen.
        DrawChart()

        ' Runs after DrawChart, once the new lap list and the redrawn charts are in place.
        UpdateLapsRef()

    End Sub
    ''' <summary>
    ''' Plots the selected lap or sector of the reference run into the "...Ref" series created by
    ''' DrawChartInit.
    ''' </summary>
    Private Sub DrawChartRef()

        ' With no reference file loaded, DrawChartInit creates no "...Ref" series, so adding
        ' points here would fail on the name lookup.
        If refData.FileName = "" Then Exit Sub

        ' The combo index is the lap index. The extra last item has an index equal to
        ' LapSumDataList.Count.
        Dim selectedLap As Integer = ComboBoxRefLap.SelectedIndex
        If selectedLap < 0 Then Exit Sub

        Dim startAt, endAt As Integer
        Dim recNo As Integer

        ' A recording with no laps is plotted whole, from the first record to the last, whatever
        ' sector is selected.
        If refData.LapSumDataList.Count = 0 Then

            startAt = 0
            endAt = refData.DataDetailList.Count - 1

        Else

            ' selectedSector = -1 selects the whole lap. Any other value indexes that lap's
            ' sectorTimeList.
            If selectedSector = -1 Then

                If selectedLap < refData.LapSumDataList.Count Then

                    startAt = refData.LapSumDataList(selectedLap).StartRecNo
                    endAt = refData.LapSumDataList(selectedLap).EndRecNo

                Else


                    ' Example: with 5 laps, the extra item has index 5. It plots from lap 4's
                    ' EndRecNo + 1 to the last record, which is the data after the final lap.
                    startAt = refData.LapSumDataList(selectedLap - 1).EndRecNo + 1
                    endAt = refData.DataDetailList.Count - 1

                End If

            Else

                ' The extra item after the laps has no sectors, so nothing is plotted for it.
                If selectedLap < refData.LapSumDataList.Count Then
                    ' A sector index past this lap's sector list plots nothing and leaves the
                    ' reference series empty.
                    If selectedSector >= refData.LapSumDataList(selectedLap).sectorTimeList.Count Then Exit Sub
                    startAt = refData.LapSumDataList(selectedLap).sectorTimeList(selectedSector).StartRecNo

                    endAt = refData.LapSumDataList(selectedLap).sectorTimeList(selectedSector).EndRecNo

                Else
                    Exit Sub
                End If
            End If
        End If

        ' recNo sets the X position of each point and restarts for every redraw.
        recNo = 0
        For ii As Integer = startAt To endAt

            ' With both files loaded, recNo counts from 1, so the reference slice starts at X =
            ' 0.01 and lines up with the main run. Otherwise X follows the record's own position:
            ' startAt = 2000 puts the first point at 2001 / 100 = 20.01. This branch runs only
            ' when main is not loaded, because the method already exits when ref is missing.
            If mainData.FileName <> "" And refData.FileName <> "" Then
                recNo += 1
            Else
                recNo = ii + 1
            End If

            Dim RPM As Integer = 0
            ' The second argument is 5 when the filter box is checked and 0 when it is not. The
            ' acceleration series below follow the same pattern with CheckBoxGFilter.
            If CheckBoxRpmFilter.Checked Then
                RPM = refData.RPM(ii, 5)
            Else
                RPM = refData.RPM(ii, 0)
            End If
            ' X is recNo / 100, the same scale as the recording time shown in TextBoxRecTimeRef.
            Chart1.Series("RPMRef").Points.AddXY(recNo / 100, RPM)

            If CheckBoxGFilter.Checked Then
                Chart1.Series("LongAccRef").Points.AddXY(recNo / 100, refData.LongAcc(ii, 5))
                Chart1.Series("LatAccRef").Points.AddXY(recNo / 100, refData.LatAcc(ii, 5))
                ' "VertAccRef" and "VectAccRef" are only added when these boxes were checked in
                ' DrawChartInit. These conditions must match those, or the series lookup by name
                ' fails.
                If CheckBoxAccZ.Checked Then
                    Chart1.Series("VertAccRef").Points.AddXY(recNo / 100, refData.VertAcc(ii, 5))
                End If
                If CheckBoxAccVect.Checked Then
                    Chart1.Series("VectAccRef").Points.AddXY(recNo / 100, refData.VectAcc(ii, 5))
                End If

            Else
                Chart1.Series("LongAccRef").Points.AddXY(recNo / 100, refData.LongAcc(ii, 0))
                Chart1.Series("LatAccRef").Points.AddXY(recNo / 100, refData.LatAcc(ii, 0))
                If CheckBoxAccZ.Checked Then
                    Chart1.Series("VertAccRef").Points.AddXY(recNo / 100, refData.VertAcc(ii, 0))
                End If
                If CheckBoxAccVect.Checked Then
                    Chart1.Series("VectAccRef").Points.AddXY(recNo / 100, refData.VectAcc(ii, 0))
                End If
            End If

            ' Steering, throttle, temperatures, voltages and current are plotted from the raw
            ' records, and neither filter box affects them.
            Chart1.Series("STRef").Points.AddXY(recNo / 100, refData.DataDetailList(ii).ST)
            Chart1.Series("THRef").Points.AddXY(recNo / 100, refData.DataDetailList(ii).TH)

            ' These series belong to Chart2, so they are looked up in Chart2.Series and not in
            ' Chart1.
            Chart2.Series("Temp1Ref").Points.AddXY(recNo / 100, refData.DataDetailList(ii).Temp1)
            Chart2.Series("Temp2Ref").Points.AddXY(recNo / 100, refData.DataDetailList(ii).Temp2)

            Chart2.Series("VoltRef").Points.AddXY(recNo / 100, refData.DataDetailList(ii).BattV)
            ' "RecVRef" exists only under the same check in DrawChartInit.
            If CheckBoxRecV.Checked Then Chart2.Series("RecVRef").Points.AddXY(recNo / 100, refData.DataDetailList(ii).RecV)
            Chart2.Series("CurrentRef").Points.AddXY(recNo / 100, refData.DataDetailList(ii).Current)

        Next

    End Sub

    Private Sub FormColorSet()


    End Sub

    Private Sub DrawChart()

        ' The wait cursor covers the full clear and re-plot, which walks every record in the
        ' selected range.
        Cursor.Current = Cursors.WaitCursor

        ' Init must come first. It clears every series and creates the named ones that
        ' DrawChartRef and DrawChartMain add points to.
        DrawChartInit()
        DrawChartRef()
        DrawChartMain()

        ' Runs after all series are filled, once both charts have their final areas and series.
        MoveAxisTitle()

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Chart areas are removed as well as series, so every call rebuilds the full layout: five
    ''' areas on Chart1 and four on Chart2. Series then bind to those areas by name.
    ''' </summary>
    Private Sub DrawChartInit()

        With Chart1
            .Series.Clear()
            .ChartAreas.Clear()

            .ChartAreas.Add("ChartAreaRPM")
            .ChartAreas.Add("ChartAreaAccLong")
            .ChartAreas.Add("ChartAreaAccLat")
            .ChartAreas.Add("ChartAreaRadioTH")
            .ChartAreas.Add("ChartAreaRadioST")

        End With

        With Chart2
            .Series.Clear()
            .ChartAreas.Clear()

            .ChartAreas.Add("ChartAreaTemp1")
            .ChartAreas.Add("ChartAreaTemp2")
            .ChartAreas.Add("ChartAreaVOLT")
            .ChartAreas.Add("Current")

        End With

        ' Main series are created only when a main file is loaded, and all of them are red.
        If mainData.FileName <> "" Then
            With Chart1
                .Series.Add("RPM")
                .Series("RPM").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                .Series("RPM").ChartArea = "ChartAreaRPM"
                .Series("RPM").Color = Color.Red


                .Series.Add("LongAcc")
                .Series("LongAcc").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                .Series("LongAcc").ChartArea = "ChartAreaAccLong"
                .Series("LongAcc").Color = Color.Red

                .Series.Add("LatAcc")
                .Series("LatAcc").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                .Series("LatAcc").ChartArea = "ChartAreaAccLat"
                .Series("LatAcc").Color = Color.Red

                ' Vertical acceleration shares the longitudinal area and vector acceleration
                ' shares the lateral area, both drawn in orange to tell them apart from the red
                ' lines.
                If CheckBoxAccZ.Checked Then
                    .Series.Add("VertAcc")
                    .Series("VertAcc").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                    .Series("VertAcc").ChartArea = "ChartAreaAccLong"
                    .Series("VertAcc").Color = Color.Orange
                End If

                If CheckBoxAccVect.Checked Then
                    .Series.Add("VectAcc")
                    .Series("VectAcc").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                    .Series("VectAcc").ChartArea = "ChartAreaAccLat"
                    .Series("VectAcc").Color = Color.Orange
                End If

                .Series.Add("TH")
                .Series("TH").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                .Series("TH").ChartArea = "ChartAreaRadioTH"
                .Series("TH").Color = Color.Red

                .Series.Add("ST")
                .Series("ST").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                .Series("ST").ChartArea = "ChartAreaRadioST"
                .Series("ST").Color = Color.Red

            End With


            With Chart2
                .Series.Add("Temp1")
                With .Series("Temp1")
                    .ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                    .ChartArea = "ChartAreaTemp1"
                    .Color = Color.Red
                End With

                .Series.Add("Temp2")
                With .Series("Temp2")
                    .ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                    .ChartArea = "ChartAreaTemp2"
                    .Color = Color.Red
                End With


                .Series.Add("Volt")
                With .Series("Volt")
                    .ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                    .ChartArea = "ChartAreaVOLT"
                    .Color = Color.Red
                End With

                ' RecV shares the "ChartAreaVOLT" area with the battery voltage series.
                If CheckBoxRecV.Checked Then
                    .Series.Add("RecV")
                    With .Series("RecV")
                        .ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                        .ChartArea = "ChartAreaVOLT"
                        .Color = Color.Red
                    End With
                End If

                .Series.Add("Current")
                With .Series("Current")
                    .ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                    .ChartArea = "Current"
                    .Color = Color.Red
                End With

            End With

        End If
        ' Reference series use the same chart areas as the main ones, so the gray lines overlay
        ' the red lines in each panel.
        If refData.FileName <> "" Then

            With Chart1

                .Series.Add("RPMRef")
                .Series("RPMRef").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                .Series("RPMRef").ChartArea = "ChartAreaRPM"
                .Series("RPMRef").Color = Color.Gray

                .Series.Add("LongAccRef")
                .Series("LongAccRef").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                .Series("LongAccRef").ChartArea = "ChartAreaAccLong"
                .Series("LongAccRef").Color = Color.Gray

                .Series.Add("LatAccRef")
                .Series("LatAccRef").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                .Series("LatAccRef").ChartArea = "ChartAreaAccLat"
                .Series("LatAccRef").Color = Color.Gray

                If CheckBoxAccZ.Checked Then
                    .Series.Add("VertAccRef")
                    .Series("VertAccRef").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                    .Series("VertAccRef").ChartArea = "ChartAreaAccLong"
                    .Series("VertAccRef").Color = Color.Gray
                End If

                If CheckBoxAccVect.Checked Then
                    .Series.Add("VectAccRef")
                    .Series("VectAccRef").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                    .Series("VectAccRef").ChartArea = "ChartAreaAccLat"
                    .Series("VectAccRef").Color = Color.Gray
                End If

                .Series.Add("THRef")
                .Series("THRef").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                .Series("THRef").ChartArea = "ChartAreaRadioTH"
                .Series("THRef").Color = Color.Gray

                .Series.Add("STRef")
                .Series("STRef").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                .Series("STRef").ChartArea = "ChartAreaRadioST"
                .Series("STRef").Color = Color.Gray

            End With


            With Chart2

                .Series.Add("Temp1Ref")
                .Series("Temp1Ref").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                .Series("Temp1Ref").ChartArea = "ChartAreaTemp1"
                .Series("Temp1Ref").Color = Color.Gray

                .Series.Add("Temp2Ref")
                .Series("Temp2Ref").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                .Series("Temp2Ref").ChartArea = "ChartAreaTemp2"
                .Series("Temp2Ref").Color = Color.Gray

                .Series.Add("VoltRef")
                .Series("VoltRef").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                .Series("VoltRef").ChartArea = "ChartAreaVOLT"
                .Series("VoltRef").Color = Color.Gray

                If CheckBoxRecV.Checked Then
                    .Series.Add("RecVRef")
                    .Series("RecVRef").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                    .Series("RecVRef").ChartArea = "ChartAreaVOLT"
                    .Series("RecVRef").Color = Color.Gray
                End If

                .Series.Add("CurrentRef")
                .Series("CurrentRef").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                .Series("CurrentRef").ChartArea = "Current"
                .Series("CurrentRef").Color = Color.Gray

            End With

        End If

        ' Axis and position setup runs after every area and series exists, once the rebuild for
        ' this call is complete.
        DrawChartInitAxisChart1()
        DrawChartInitAxisChart2()

        DrawChartInitPosChart1()
        DrawChartInitPosChart2()

    End Sub

End Class
