' Loads a logger run into mainData, shows its header values and best times, and draws the chosen
' lap or sector as time series on Chart1 and Chart2. ImportFromRawDataMain fills ComboBoxMainLap
' with one entry per completed lap plus one trailing entry, then calls DrawChart and
' UpdateLapsMain. DrawChartMain turns the combo index and the shared selectedSector field into a
' record range, plots every record in it, and totals RPM, throttle, voltage and current for the
' summary boxes. UpdateLapsMain and UpdateLapsRef build fresh lap tables from mainData and
' refData, bind them to their grids and mark the best cells. Records are counted as 100 per second
' throughout, so counts and indexes are divided by 100 to give seconds.
Imports System.Reflection
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Security
Imports System.Security.Permissions

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    Dim lap As Integer = 1

    Dim gMaxLong As Double = 2.5
    Dim gMaxLat As Double = 2.5

    ''' <summary>
    ''' Run shown in the main grid and charts; DrawChartMain, UpdateLapsMain and ButtonSave_Click
    ''' all read it, and DrawChartMain can clear its PropoSetuped flag.
    ''' </summary>
    Friend mainData As New CLogData
    ''' <summary>
    ''' Comparison run for the second grid; DrawChartMain only checks whether its FileName is set,
    ''' to choose how x values are numbered.
    ''' </summary>
    Private refData As New CLogData

    Private graphBackColor As Color = System.Drawing.Color.FromArgb(69, 69, 72)

    Private lineStartPos As Integer = 0

    ''' <summary>
    ''' Otherwise a zero-based index into the selected lap's sectorTimeList; DrawChartMain draws
    ''' nothing when the index is past that list or the trailing combo entry is picked.
    ''' </summary>
    Private selectedSector As Integer = -1 ' -1 Lap all

    Private changeConfig As Boolean = False

    Private dtSetFileInfo As New DataSet

    ''' <summary>
    ''' Folder holding the running assembly, taken once when the form is built.
    ''' </summary>
    Private exeFilePath As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)


    ''' <summary>
    ''' Loads the file into mainData, then copies header fields, best times and lap entries into the
    ''' controls before redrawing, so the chart and lap table both see the new run.
    ''' </summary>
    Private Sub ImportFromRawDataMain(ByVal pFileName As String)
        Dim i As Integer
        With mainData
            .ImportFromRawData(pFileName)
            TextBoxFileNameMain.Text = .FileNameWithDirName
            TextBoxLapsAndTimeMain.Text = .Laps.ToString + "L " + .TimeStr

            TextBoxDataFormatIDMain.Text = .DataHeader.DataFormatVer.ToString
            TextBoxFirmwareIDMain.Text = .DataHeader.LoggerFirmVer.ToString
            TextBoxHeaderDateTimeMain.Text = .DataHeader.DataDate.ToString
            TextBoxFileDateTimeMain.Text = .DataHeader.FileDate.ToString
            TextBoxLoggerSerialMain.Text = .DataHeader.LoggerID.ToString
            ' Record count divided by 100 gives seconds, e.g. 12345 records show as 123.45.
            TextBoxRecTimeMain.Text = (.DataDetailList.Count / 100).ToString

            With .bestTimeData
                TextBoxMainBestLap.Text = .lapBest.ToString("0.00")
                TextBoxMainAveLap.Text = .lapAve.ToString("0.00")
                TextBoxMainSimBestLap.Text = .simLapBest.ToString("0.00")

                ' Sector 1 is always shown, while sectors 2 to 5 are blanked when their best index
                ' is 0, which the code uses to mean no best.
                TextBoxMainBestSector1.Text = .sector1Best.ToString("0.00")

                If .sector2BestAt > 0 Then
                    TextBoxMainBestSector2.Text = .sector2Best.ToString("0.00")
                Else
                    TextBoxMainBestSector2.Text = ""
                End If

                If .sector3BestAt > 0 Then
                    TextBoxMainBestSector3.Text = .sector3Best.ToString("0.00")
                Else
                    TextBoxMainBestSector3.Text = ""
                End If

                If .sector4BestAt > 0 Then
                    TextBoxMainBestSector4.Text = .sector4Best.ToString("0.00")
                Else
                    TextBoxMainBestSector4.Text = ""
                End If

                If .sector5BestAt > 0 Then
                    TextBoxMainBestSector5.Text = .sector5Best.ToString("0.00")
                Else
                    TextBoxMainBestSector5.Text = ""
                End If


            End With

            Dim strBest As String
            ' Clearing the list also drops the selection, so SelectedIndex is -1 until a lap is
            ' picked; DrawChartMain and ButtonSave_Click both treat -1 as no lap.
            ComboBoxMainLap.Items.Clear()
            strBest = ""
            For i = 0 To .LapSumDataList.Count - 1
                ' Only the lap whose index equals BestLapAt gets the star, e.g. lap 3 at 45.678 s
                ' reads "03L 45.68 *".
                If .BestLapAt = i Then
                    strBest = " *"
                Else
                    strBest = ""
                End If
                With .LapSumDataList(i)
                    ComboBoxMainLap.Items.Add(i.ToString("00") + "L " + .lapTime.ToString("0.00") + strBest)
                End With
            Next
            ' This extra entry stands for the part of the run after the last completed lap. It has
            ' no time. DrawChartMain treats index = LapSumDataList.Count as that part.
            ComboBoxMainLap.Items.Add(.LapSumDataList.Count.ToString("00") + "L ")

        End With
        DrawChart()
        UpdateLapsMain()
    End Sub

    ''' <summary>
    ''' Builds a new table from mainData's lap summaries, one row per lap in index order, binds it
    ''' to DataGridViewMain, then sets widths, formats and best-time highlights.
    ''' </summary>
    Private Sub UpdateLapsMain()
        Static dtListMain As New DataTable
        Dim dtTable As New DataTable

        Dim i, j As Integer

        With dtTable
            'ヘッダー行作成
            .Columns.Add("Lap", System.Type.GetType("System.String"))
            .Columns.Add("Time", System.Type.GetType("System.Decimal"))
            .Columns.Add("Sect.1", System.Type.GetType("System.Decimal"))
            .Columns.Add("Sect.2", System.Type.GetType("System.Decimal"))
            .Columns.Add("Sect.3", System.Type.GetType("System.Decimal"))
            .Columns.Add("Sect.4", System.Type.GetType("System.Decimal"))
            .Columns.Add("Sect.5", System.Type.GetType("System.Decimal"))
            .Columns.Add("rpmMax", System.Type.GetType("System.Decimal"))
            .Columns.Add("rpmAve", System.Type.GetType("System.Decimal"))
            .Columns.Add("rpmMin", System.Type.GetType("System.Decimal"))
            .Columns.Add("TH%", System.Type.GetType("System.Decimal"))
            .Columns.Add("BatAve", System.Type.GetType("System.Decimal"))
            .Columns.Add("CurAve", System.Type.GetType("System.Decimal"))
            .Columns.Add("mAh", System.Type.GetType("System.Decimal"))
            .Columns.Add("Tmp1", System.Type.GetType("System.Decimal"))
            .Columns.Add("Tmp2", System.Type.GetType("System.Decimal"))
            .Columns.Add("gMax", System.Type.GetType("System.Decimal"))



            Dim dtListMainRow As DataRow

            ' Row i holds lap i, so a grid row index equals a lap index and the best-at indexes
            ' below can address rows directly.
            For i = 0 To mainData.LapSumDataList.Count - 1
                With mainData.LapSumDataList(i)
                    dtListMainRow = dtTable.NewRow
                    dtListMainRow("Lap") = i
                    dtListMainRow("Time") = .lapTime
                    dtListMainRow("rpmMax") = .rpmFMax
                    dtListMainRow("rpmAve") = .rpmFAve
                    dtListMainRow("rpmMin") = .rpmFMin
                    dtListMainRow("TH%") = .thP
                    dtListMainRow("BatAve") = .battVAve
                    dtListMainRow("CurAve") = .curAve
                    dtListMainRow("mAh") = .mAH
                    dtListMainRow("Tmp1") = .temp1Ave
                    dtListMainRow("Tmp2") = .temp2Ave
                    dtListMainRow("gMax") = .gMax

                    ' Sector j goes to column "Sect." + (j + 1); columns for sectors a lap does
                    ' not have stay DBNull and show blank.
                    For j = 0 To .sectorTimeList.Count - 1
                        dtListMainRow("Sect." + (j + 1).ToString) = .sectorTimeList(j).sectorTime
                    Next

                    dtTable.Rows.Add(dtListMainRow)
                End With
            Next
        End With

        '参照
        DataGridViewMain.DataSource = dtTable

        ' Columns are looked up by name after binding, so every name here must match one added to
        ' the table above.
        With DataGridViewMain
            .RowHeadersWidth = 20

            .Columns("Lap").Width = 40
            .Columns("Lap").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Lap").DefaultCellStyle.Format = "##0"

            .Columns("Time").Width = 50
            .Columns("Time").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Time").DefaultCellStyle.Format = "##0.00"

            .Columns("Sect.1").Width = 50
            .Columns("Sect.1").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Sect.1").DefaultCellStyle.Format = "##0.00"

            .Columns("Sect.2").Width = 50
            .Columns("Sect.2").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Sect.2").DefaultCellStyle.Format = "##0.00"

            .Columns("Sect.3").Width = 50
            .Columns("Sect.3").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Sect.3").DefaultCellStyle.Format = "##0.00"

            .Columns("Sect.4").Width = 50
            .Columns("Sect.4").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Sect.4").DefaultCellStyle.Format = "##0.00"

            .Columns("Sect.5").Width = 50
            .Columns("Sect.5").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Sect.5").DefaultCellStyle.Format = "##0.00"

            .Columns("rpmMax").Width = 50
            .Columns("rpmMax").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' "#,0" rounds to whole numbers with thousands separators, e.g. 12345.6 shows as
            ' "12,346".
            .Columns("rpmMax").DefaultCellStyle.Format = "#,0"

            .Columns("rpmAve").Width = 50
            .Columns("rpmAve").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("rpmAve").DefaultCellStyle.Format = "#,0"

            .Columns("rpmMin").Width = 50
            .Columns("rpmMin").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("rpmMin").DefaultCellStyle.Format = "#,0"

            .Columns("TH%").Width = 50
            .Columns("TH%").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("TH%").DefaultCellStyle.Format = "##0.0"

            .Columns("BatAve").Width = 50
            .Columns("BatAve").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("BatAve").DefaultCellStyle.Format = "##0.00"

            .Columns("CurAve").Width = 50
            .Columns("CurAve").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("CurAve").DefaultCellStyle.Format = "##0.0"

            .Columns("mAh").Width = 50
            .Columns("mAh").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("mAh").DefaultCellStyle.Format = "##0"

            .Columns("Tmp1").Width = 40
            .Columns("Tmp1").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Tmp1").DefaultCellStyle.Format = "##0.0"

            .Columns("Tmp2").Width = 40
            .Columns("Tmp2").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Tmp2").DefaultCellStyle.Format = "##0.0"

            .Columns("gMax").Width = 40
            .Columns("gMax").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("gMax").DefaultCellStyle.Format = "##0.0"

            ' The grid is refreshed before cells are colored, so the highlights are applied to the
            ' bound rows.
            DataGridViewMain.Refresh()

            With mainData.bestTimeData
                ' Each highlight needs an index above 0, so a best time in row 0 is never colored.
                If .lapBestAt > 0 Then
                    DataGridViewMain.Item("Time", .lapBestAt).Style.BackColor = Color.Yellow
                End If
                If .sector1BestAt > 0 Then
                    DataGridViewMain.Item("Sect.1", .sector1BestAt).Style.BackColor = Color.Yellow
                End If
                If .sector2BestAt > 0 Then
                    DataGridViewMain.Item("Sect.2", .sector2BestAt).Style.BackColor = Color.Yellow
                End If
                If .sector3BestAt > 0 Then
                    DataGridViewMain.Item("Sect.3", .sector3BestAt).Style.BackColor = Color.Yellow
                End If
                If .sector4BestAt > 0 Then
                    DataGridViewMain.Item("Sect.4", .sector4BestAt).Style.BackColor = Color.Yellow
                End If
                If .sector5BestAt > 0 Then
                    DataGridViewMain.Item("Sect.5", .sector5BestAt).Style.BackColor = Color.Yellow
                End If

            End With
        End With

        ' Sorting is turned off so rows keep lap order; the yellow cells and the lap numbers rely
        ' on row index matching lap index.
        For Each column As DataGridViewColumn In DataGridViewMain.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        dtListMain.Dispose()

    End Sub


    ''' <summary>
    ''' Same steps as UpdateLapsMain, but reads refData and fills DataGridViewRef; it colors cells
    ''' without refreshing the grid first.
    ''' </summary>
    Private Sub UpdateLapsRef()
        Static dtList As New DataTable
        Dim dtTable As New DataTable

        Dim i, j As Integer

        With dtTable
            'ヘッダー行作成
            .Columns.Add("Lap", System.Type.GetType("System.String"))
            .Columns.Add("Time", System.Type.GetType("System.Decimal"))
            .Columns.Add("Sect.1", System.Type.GetType("System.Decimal"))
            .Columns.Add("Sect.2", System.Type.GetType("System.Decimal"))
            .Columns.Add("Sect.3", System.Type.GetType("System.Decimal"))
            .Columns.Add("Sect.4", System.Type.GetType("System.Decimal"))
            .Columns.Add("Sect.5", System.Type.GetType("System.Decimal"))
            .Columns.Add("rpmMax", System.Type.GetType("System.Decimal"))
            .Columns.Add("rpmAve", System.Type.GetType("System.Decimal"))
            .Columns.Add("rpmMin", System.Type.GetType("System.Decimal"))
            .Columns.Add("TH%", System.Type.GetType("System.Decimal"))
            .Columns.Add("BatAve", System.Type.GetType("System.Decimal"))
            .Columns.Add("CurAve", System.Type.GetType("System.Decimal"))
            .Columns.Add("mAh", System.Type.GetType("System.Decimal"))
            .Columns.Add("Tmp1", System.Type.GetType("System.Decimal"))
            .Columns.Add("Tmp2", System.Type.GetType("System.Decimal"))
            .Columns.Add("gMax", System.Type.GetType("System.Decimal"))


            Dim dtListRow As DataRow

            ' One row per reference lap, with row i holding lap i as in the main table.
            For i = 0 To refData.LapSumDataList.Count - 1
                With refData.LapSumDataList(i)
                    dtListRow = dtTable.NewRow
                    dtListRow("Lap") = i
                    dtListRow("Time") = .lapTime
                    dtListRow("rpmMax") = .rpmFMax
                    dtListRow("rpmAve") = .rpmFAve
                    dtListRow("rpmMin") = .rpmFMin
                    dtListRow("TH%") = .thP
                    dtListRow("BatAve") = .battVAve
                    dtListRow("CurAve") = .curAve
                    dtListRow("mAh") = .mAH
                    dtListRow("Tmp1") = .temp1Ave
                    dtListRow("Tmp2") = .temp2Ave
                    dtListRow("gMax") = .gMax

                    ' Missing sectors leave their Sect. cells empty, as in the main table.
                    For j = 0 To .sectorTimeList.Count - 1
                        dtListRow("Sect." + (j + 1).ToString) = .sectorTimeList(j).sectorTime
                    Next

                    dtTable.Rows.Add(dtListRow)
                End With
            Next
        End With

        '参照
        DataGridViewRef.DataSource = dtTable

        With DataGridViewRef
            .RowHeadersWidth = 20

            .Columns("Lap").Width = 40
            .Columns("Lap").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Lap").DefaultCellStyle.Format = "##0"

            .Columns("Time").Width = 50
            .Columns("Time").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Time").DefaultCellStyle.Format = "##0.00"

            .Columns("Sect.1").Width = 50
            .Columns("Sect.1").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Sect.1").DefaultCellStyle.Format = "##0.00"

            .Columns("Sect.2").Width = 50
            .Columns("Sect.2").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Sect.2").DefaultCellStyle.Format = "##0.00"

            .Columns("Sect.3").Width = 50
            .Columns("Sect.3").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Sect.3").DefaultCellStyle.Format = "##0.00"

            .Columns("Sect.4").Width = 50
            .Columns("Sect.4").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Sect.4").DefaultCellStyle.Format = "##0.00"

            .Columns("Sect.5").Width = 50
            .Columns("Sect.5").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Sect.5").DefaultCellStyle.Format = "##0.00"

            .Columns("rpmMax").Width = 50
            .Columns("rpmMax").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("rpmMax").DefaultCellStyle.Format = "#,0"

            .Columns("rpmAve").Width = 50
            .Columns("rpmAve").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("rpmAve").DefaultCellStyle.Format = "#,0"

            .Columns("rpmMin").Width = 50
            .Columns("rpmMin").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("rpmMin").DefaultCellStyle.Format = "#,0"

            .Columns("TH%").Width = 50
            .Columns("TH%").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("TH%").DefaultCellStyle.Format = "##0.0"

            .Columns("BatAve").Width = 50
            .Columns("BatAve").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("BatAve").DefaultCellStyle.Format = "##0.00"

            .Columns("CurAve").Width = 50
            .Columns("CurAve").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("CurAve").DefaultCellStyle.Format = "##0.0"

            .Columns("mAh").Width = 50
            .Columns("mAh").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("mAh").DefaultCellStyle.Format = "##0"

            .Columns("Tmp1").Width = 40
            .Columns("Tmp1").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Tmp1").DefaultCellStyle.Format = "##0.0"

            .Columns("Tmp2").Width = 40
            .Columns("Tmp2").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Tmp2").DefaultCellStyle.Format = "##0.0"

            .Columns("gMax").Width = 40
            .Columns("gMax").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("gMax").DefaultCellStyle.Format = "##0.0"

            ' Row 0 is never highlighted, because an index of 0 counts as no best.
            With refData.bestTimeData
                If .lapBestAt > 0 Then
                    DataGridViewRef.Item("Time", .lapBestAt).Style.BackColor = Color.Yellow
                End If
                If .sector1BestAt > 0 Then
                    DataGridViewRef.Item("Sect.1", .sector1BestAt).Style.BackColor = Color.Yellow
                End If
                If .sector2BestAt > 0 Then
                    DataGridViewRef.Item("Sect.2", .sector2BestAt).Style.BackColor = Color.Yellow
                End If
                If .sector3BestAt > 0 Then
                    DataGridViewRef.Item("Sect.3", .sector3BestAt).Style.BackColor = Color.Yellow
                End If
                If .sector4BestAt > 0 Then
                    DataGridViewRef.Item("Sect.4", .sector4BestAt).Style.BackColor = Color.Yellow
                End If
                If .sector5BestAt > 0 Then
                    DataGridViewRef.Item("Sect.5", .sector5BestAt).Style.BackColor = Color.Yellow
                End If

            End With
        End With


        ' Fixed row order keeps lap rows and highlighted cells aligned with their lap indexes.
        For Each column As DataGridViewColumn In DataGridViewRef.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        dtList.Dispose()

    End Sub

    ''' <summary>
    ''' Picks a record range from the lap combo and selectedSector, appends one point per record to
    ''' each series, and writes min, max and average summaries for that range into the text boxes.
    ''' </summary>
    Private Sub DrawChartMain()

        ' With no file loaded, the summary boxes are cleared and nothing is plotted.
        If mainData.FileName = "" Then
            TextBoxRpmMax.Text = ""
            TextBoxRpmMin.Text = ""
            TextBoxRpmAve.Text = ""
            TextBoxTHPer.Text = ""
            TextBoxVoltS.Text = ""
            TextBoxVoltE.Text = ""
            TextBoxVoltAve.Text = ""
            TextBoxCurAve.Text = ""
            TextBoxMAH.Text = ""

            Exit Sub
        End If

        Dim i As Integer
        Dim st, ed As Integer
        Dim dX As Double
        Dim indexX As Integer = 0

        Dim voltStart As Double = -1
        Dim voltEnd As Double = -1
        Dim voltSum As Double = 0

        Dim recCount As Integer = 0

        Dim rpm As Integer

        Dim currSum As Double = 0

        Dim rpmMax, rpmMin As Integer
        rpmMax = -1
        rpmMin = -1

        Dim rpmSum As Integer = 0
        Dim THSum As Integer = 0

        Dim selectedLap As Integer = 0

        ' Nothing is drawn until a lap is picked in the combo.
        selectedLap = Me.ComboBoxMainLap.SelectedIndex
        If selectedLap < 0 Then
            Exit Sub
        End If

        ' A run with no completed laps is drawn whole, from the first record to the last.
        If mainData.LapSumDataList.Count = 0 Then
            st = 0
            ed = mainData.DataDetailList.Count - 1
        Else

            If selectedSector = -1 Then
                If selectedLap < mainData.LapSumDataList.Count Then
                    st = mainData.LapSumDataList(selectedLap).StartRecNo
                    ed = mainData.LapSumDataList(selectedLap).EndRecNo
                Else
                    ' The trailing combo entry has index LapSumDataList.Count; e.g. with 3 laps,
                    ' index 3 runs from lap 2's EndRecNo + 1 to the last record.
                    st = mainData.LapSumDataList(selectedLap - 1).EndRecNo + 1
                    ed = mainData.DataDetailList.Count - 1
                End If
            Else
                If selectedLap < mainData.LapSumDataList.Count Then
                    ' A sector index past this lap's list draws nothing and leaves the summaries
                    ' as they were.
                    If selectedSector >= mainData.LapSumDataList(selectedLap).sectorTimeList.Count Then
                        Exit Sub
                    End If
                    st = mainData.LapSumDataList(selectedLap).sectorTimeList(selectedSector).StartRecNo
                    ed = mainData.LapSumDataList(selectedLap).sectorTimeList(selectedSector).EndRecNo
                Else
                    ' The trailing entry has no sectors, so it is skipped too.
                    Exit Sub
                End If
            End If

        End If
        Dim dispXIndex As Integer = 0


        For i = st To ed
            ' With both runs loaded, x restarts at 0.01 s from the range start so the two can be
            ' overlaid; otherwise x is the absolute time, e.g. record 1200 plots at 12.01 s.
            If (mainData.FileName <> "") And (refData.FileName <> "") Then
                dispXIndex += 1
            Else
                dispXIndex = i + 1
            End If

            ' Stops early if the range ends past the loaded records.
            If i >= mainData.DataDetailList.Count Then
                Exit For
            End If

            With mainData.DataDetailList(i)
                ' -1 marks no reading yet, so the first record in the range sets the start
                ' voltage.
                If voltStart = -1 Then
                    voltStart = mainData.DataDetailList(i).BattV
                End If

                voltSum += mainData.DataDetailList(i).BattV
                currSum += mainData.DataDetailList(i).Current
                recCount += 1

                rpm = 0

                ' The second argument to RPM is 5 when the filter box is checked and 0 otherwise;
                ' the same choice is used for the acceleration series below.
                If CheckBoxRpmFilter.Checked Then
                    rpm = mainData.RPM(i, 5)
                Else
                    rpm = mainData.RPM(i, 0)
                End If
                Chart1.Series("RPM").Points.AddXY(dispXIndex / 100, rpm)
                rpmSum += rpm
                ' -1 seeds max and min from the first value, so a range of one record gives equal
                ' max and min.
                If rpmMax = -1 Then
                    rpmMax = rpm
                End If
                If rpmMax < rpm Then
                    rpmMax = rpm
                End If
                If rpmMin = -1 Then
                    rpmMin = rpm
                End If
                If rpmMin > rpm Then
                    rpmMin = rpm
                End If


                ' Vertical and vector acceleration are plotted only when their boxes are checked;
                ' longitudinal and lateral always are.
                If CheckBoxGFilter.Checked Then
                    Chart1.Series("LongAcc").Points.AddXY(dispXIndex / 100, mainData.LongAcc(i, 5))
                    Chart1.Series("LatAcc").Points.AddXY(dispXIndex / 100, mainData.LatAcc(i, 5))
                    If CheckBoxAccZ.Checked Then
                        Chart1.Series("VertAcc").Points.AddXY(dispXIndex / 100, mainData.VertAcc(i, 5))
                    End If
                    If CheckBoxAccVect.Checked Then
                        Chart1.Series("VectAcc").Points.AddXY(dispXIndex / 100, mainData.VectAcc(i, 5))
                    End If
                Else
                    Chart1.Series("LongAcc").Points.AddXY(dispXIndex / 100, mainData.LongAcc(i, 0))
                    Chart1.Series("LatAcc").Points.AddXY(dispXIndex / 100, mainData.LatAcc(i, 0))
                    If CheckBoxAccZ.Checked Then
                        Chart1.Series("VertAcc").Points.AddXY(dispXIndex / 100, mainData.VertAcc(i, 0))
                    End If
                    If CheckBoxAccVect.Checked Then
                        Chart1.Series("VectAcc").Points.AddXY(dispXIndex / 100, mainData.VectAcc(i, 0))
                    End If
                End If

                Chart1.Series("ST").Points.AddXY(dispXIndex / 100, mainData.DataDetailList(i).ST)
                Chart1.Series("TH").Points.AddXY(dispXIndex / 100, mainData.DataDetailList(i).TH)
                ' One record with ST or TH above 150 clears PropoSetuped on mainData, and it stays
                ' cleared for later draws, so throttle percent then reads 0.
                If (.ST > 150) Or (.TH > 150) Then
                    mainData.PropoSetuped = False
                End If
                ' Each record with TH above 98 adds 100, so THSum / recCount is the percent of
                ' records above 98; e.g. 250 of 1000 records gives 25.0.
                If mainData.PropoSetuped Then
                    If mainData.DataDetailList(i).TH > 98 Then
                        THSum += 100
                    End If
                End If

                Chart2.Series("Temp1").Points.AddXY(dispXIndex / 100, mainData.DataDetailList(i).Temp1)
                Chart2.Series("Temp2").Points.AddXY(dispXIndex / 100, mainData.DataDetailList(i).Temp2)
                Chart2.Series("Volt").Points.AddXY(dispXIndex / 100, mainData.DataDetailList(i).BattV)
                ' Receiver voltage is plotted only when its box is checked.
                If CheckBoxRecV.Checked Then
                    Chart2.Series("RecV").Points.AddXY(dispXIndex / 100, mainData.DataDetailList(i).RecV)
                End If
                Chart2.Series("Current").Points.AddXY(dispXIndex / 100, mainData.DataDetailList(i).Current)

                ' Overwritten each record, so it ends up as the voltage of the last record drawn.
                voltEnd = mainData.DataDetailList(i).BattV
            End With
        Next

        ' If the range holds no records, max and min stay -1 and the averages come from dividing
        ' by zero, giving NaN.
        TextBoxRpmMax.Text = rpmMax.ToString("0")
        TextBoxRpmMin.Text = rpmMin.ToString("0")
        TextBoxRpmAve.Text = (rpmSum / recCount).ToString("0")
        TextBoxTHPer.Text = (THSum / recCount).ToString("0.0")

        TextBoxVoltS.Text = voltStart.ToString("0.00")
        TextBoxVoltE.Text = voltEnd.ToString("0.00")
        TextBoxVoltAve.Text = (voltSum / recCount).ToString("0.00")
        TextBoxCurAve.Text = (currSum / recCount).ToString("0.00")

        ' Average current times hours (recCount / 100 / 3600) times 1000; e.g. an average of 20
        ' over 6000 records (60 s) gives 333.3.
        TextBoxMAH.Text = (currSum / recCount * (recCount / 100.0 / 60 / 60) * 1000).ToString("0.0")

    End Sub

    ''' <summary>
    ''' Redraws the charts; it has no Handles clause, so it runs only if wired to the scroll bar
    ''' elsewhere.
    ''' </summary>
    Private Sub HScrollBarLap_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        DrawChart()

    End Sub

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        ' The lap tables lie on tabs that are not shown at first. Their handles are made here, so a
        ' table filled before its tab is shown keeps its column formats and yellow cells.
        Dim handle As IntPtr = DataGridViewMain.Handle
        handle = DataGridViewRef.Handle

    End Sub

    ''' <summary>
    ''' Exports mainData as raw data, either all records or the selected lap, chosen in
    ''' DialogCSVType.
    ''' </summary>
    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If TextBoxFileNameMain.Text = "" Then
            Exit Sub
        End If

        ' With no lap selected or no laps recorded, the whole run is exported without showing the
        ' dialog.
        If (ComboBoxMainLap.SelectedIndex = -1) Or (mainData.LapSumDataList.Count = 0) Then
            DialogCSVType.RadioButtonAll.Checked = True
        Else
            ' Lap export is preset, and the dialog lets the user switch to all records or cancel
            ' the save.
            DialogCSVType.RadioButtonLap.Checked = True
            If DialogCSVType.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        End If
        Dim lapNo As Integer
        If DialogCSVType.RadioButtonAll.Checked Then
            lapNo = -1
        Else
            ' The combo index is passed as the lap number, and -1 stands for all records; the
            ' trailing entry passes LapSumDataList.Count.
            lapNo = ComboBoxMainLap.SelectedIndex
        End If

        mainData.ExportRawdata(mainData.FileName, lapNo)

        MsgBox("OK")
    End Sub

    ''' <summary>
    ''' Runs once the form is first shown: appends the assembly's file version to the title, then
    ''' calls LoadConfig, FormColorSet, MoveAxisTitle and buttonSelectColor in that order.
    ''' </summary>
    Private Sub FormMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim verInfo As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location)
        Me.Text += " " + verInfo.FileVersion
        LoadConfig()
        FormColorSet()
        MoveAxisTitle()

        buttonSelectColor(ButtonSectA)

    End Sub

End Class
