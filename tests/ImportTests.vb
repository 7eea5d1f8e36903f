''' <summary>
''' Checks CLogData.ImportFromRawData on log files the tests write themselves: each test builds
''' records lap by lap, imports them into a new CLogData and asserts the header, the records, the
''' per-lap summaries and the best times. Record counts are picked so every expected boundary,
''' average and best time can be worked out by hand at 0.01 s per record.
''' </summary>
Public Class ImportTests

    Private Shared Function Import(pFileName As String) As CLogData
        Dim data As New CLogData
        data.ImportFromRawData(pFileName)
        Return data
    End Function

    <Fact>
    Public Sub ImportsHeaderRecordsLapsSectorsValuesAndBestTimes()
        ' out lap, lap 1 (4.00 + 3.00), lap 2 (2.50 + 3.50), lap 3 under way
        Dim recs = Run(0, 1, 50).Concat(Run(1, 1, 400)).Concat(Run(1, 2, 300)) _
            .Concat(Run(2, 1, 250, Sub(r) r.TH = 3072 * 16)).Concat(Run(2, 2, 350, Sub(r) r.AccX = 4096)) _
            .Concat(Run(3, 1, 100)).ToList()
        ' Record 50 opens lap 1 and record 749 closes it, so these two readings give its start and
        ' end voltage, 8.0 V and 7.0 V. Its other 698 records give the 7.5 in the average.
        recs(50).BattV = 2976
        recs(749).BattV = 2604
        ' Record 300 lies in lap 1, so it alone gives the 30000 maximum against 20000 in the other
        ' 699 records.
        recs(300).RPM = 1000
        Dim fileName = WriteDat(2, recs)

        Dim data = Import(fileName)

        With data.DataHeader
            Assert.Equal(New DateTime(2026, 5, 1, 10, 20, 30), .DataDate)
            Assert.Equal(File.GetLastWriteTime(fileName), .FileDate)
            Assert.Equal(4321, .LoggerID)
            Assert.Equal(7US, .LoggerFirmVer)
            Assert.Equal(2US, .DataFormatVer)
            Assert.Equal(2, .NumberOfPulsesPerRevolution)
            Assert.Equal(1024, .STLeft)
            Assert.Equal(1024, .THBreak)
            Assert.Equal(2, .AccChartRange)
        End With
        Assert.Equal(fileName, data.FileName)
        ' 50 + 400 + 300 + 250 + 350 + 100 = 1450 records.
        Assert.Equal(1450, data.DataDetailList.Count)
        Assert.Equal(2, data.DataDetailList(0).DataFormat)
        Assert.Same(data.DataHeader, data.DataDetailList(0).Header)

        ' Lap 3 has no end in the file, so Laps counts just laps 1 and 2.
        Assert.Equal(2, data.Laps)
        Assert.Equal({0, 1, 2}, data.LapSumDataList.Select(Function(l) l.lapNo))
        Assert.Equal({0, 50, 750}, data.LapSumDataList.Select(Function(l) l.StartRecNo))
        Assert.Equal({49, 749, 1349}, data.LapSumDataList.Select(Function(l) l.EndRecNo))
        Dim lap1 = data.LapSumDataList(1)
        Assert.Equal({1, 2}, lap1.sectorTimeList.Select(Function(s) s.sectorNo))
        Assert.Equal({50, 450}, lap1.sectorTimeList.Select(Function(s) s.StartRecNo))
        Assert.Equal({449, 749}, lap1.sectorTimeList.Select(Function(s) s.EndRecNo))

        Assert.Equal(8.0, lap1.battVStart, 2)
        Assert.Equal(7.0, lap1.battVEnd, 2)
        Assert.Equal((7.5 * 698 + 8.0 + 7.0) / 700, lap1.battVAve, 3)
        Assert.Equal(30000, lap1.rpmMax)
        Assert.Equal(20000, lap1.rpmMin)
        Assert.Equal((20000.0 * 699 + 30000) / 700, lap1.rpmAve, 6)
        Assert.Equal(20000, lap1.rpmFMin)
        Assert.InRange(lap1.rpmFMax, 20001, 29999)
        Assert.Equal(18.0, lap1.curAve, 6)
        ' 7 s at 18 A: 18 × 7 / 3600 = 0.035 Ah, or 35 mAh.
        Assert.Equal(18.0 * 7 / 3600 * 1000, lap1.mAH, 6)
        Assert.Equal(0.0, lap1.thP)
        Assert.Equal(data.DataDetailList(60).Temp1, lap1.temp1Ave, 6)
        Assert.Equal(0.0, lap1.gMax)
        Dim lap2 = data.LapSumDataList(2)
        ' Only the 250 sector-1 records of lap 2's 600 carry the changed TH, so the share is 250 /
        ' 600 × 100 ≈ 41.67 %.
        Assert.Equal(250 / 600 * 100, lap2.thP, 6)
        Assert.Equal(4096 / 32767 * 8, lap2.gMax, 6)

        With data.bestTimeData
            ' Laps take 7.00 and 6.00 s, so lap 2 is best, and the average (7 + 6) / 2 = 6.5
            ' leaves out the out lap. The simulated best joins lap 2's sector 1 (2.5) with lap 1's
            ' sector 2 (3.0).
            Assert.Equal(6.0, .lapBest, 6)
            Assert.Equal(2, .lapBestAt)
            Assert.Equal(6.5, .lapAve, 6)
            Assert.Equal(2.5, .sector1Best, 6)
            Assert.Equal(2, .sector1BestAt)
            Assert.Equal(3.0, .sector2Best, 6)
            Assert.Equal(1, .sector2BestAt)
            Assert.Equal(0, .sector3BestAt)
            Assert.Equal(5.5, .simLapBest, 6)
        End With
    End Sub

    <Fact>
    Public Sub ReadsTheFiftyByteLayoutWithBeaconBitsAndLeavesOutATrailingPart()
        Dim recs = Run(0, 0, 3).Concat(Run(1, 0, 2)).ToList()
        ' Each of the six beacon words comes back as 16 binary digits, most significant first, so
        ' 5 and &H8000 give the first and last groups asserted below.
        recs(4).Beacon = {5, 0, 0, 0, 0, &H8000US}
        recs(4).Current = 2000
        Dim fileName = WriteDat(3, recs)
        ' The 49 extra bytes make less than one 50-byte record and must be dropped, leaving 5
        ' records.
        Using fs = File.Open(fileName, FileMode.Append)
            fs.Write(New Byte(48) {}, 0, 49)
        End Using

        Dim data = Import(fileName)

        Assert.Equal(5, data.DataDetailList.Count)
        Dim last = data.DataDetailList(4)
        Assert.Equal(2, last.DataFormat)
        Assert.Equal(1US, last.Lap)
        Assert.Equal(36.0, last.Current, 6)
        Assert.Equal("0000000000000101 " & String.Join(" ", Enumerable.Repeat(New String("0"c, 16), 4)) & " 1000000000000000", last.BeaconBitStr)
        Assert.Equal(0, data.Laps)
    End Sub

    <Fact>
    Public Sub ReadsTheTwentyByteLayoutAndKeepsNaNOutOfAverages()
        Dim recs = Run(0, 0, 10).Concat(Run(1, 0, 10, Sub(r) r.BattV = 14000)).Concat(Run(2, 0, 5))
        Dim data = Import(WriteDat(1, recs))

        Assert.Equal(25, data.DataDetailList.Count)
        Dim rec = data.DataDetailList(10)
        Assert.Equal(1, rec.DataFormat)
        Assert.Equal(1US, rec.Lap)
        Assert.Equal(20000, rec.RPM)
        ' The 20-byte layout has no current, so Current is NaN, and the lap's current average and
        ' mAh stay 0 instead of becoming NaN.
        Assert.True(Double.IsNaN(rec.Current))
        Dim lap1 = data.LapSumDataList(1)
        Assert.Equal(14000 * 0.0005554, lap1.battVAve, 6)
        Assert.Equal(0.0, lap1.curAve)
        Assert.Equal(0.0, lap1.mAH)
        Assert.Equal(20000, lap1.rpmMax)
    End Sub

    <Fact>
    Public Sub AFileWhoseLapNeverChangesHasNoLaps()
        Dim data = Import(WriteDat(2, Run(0, 0, 120)))

        Assert.Equal(120, data.DataDetailList.Count)
        ' With one lap number throughout, Laps is -1, no summary exists and the best times keep
        ' 99.99.
        Assert.Equal(-1, data.Laps)
        Assert.Empty(data.LapSumDataList)
        Assert.Equal(99.99, data.bestTimeData.lapAve)
        Assert.Equal(99.99, data.bestTimeData.lapBest)
    End Sub

    <Fact>
    Public Sub RpmMarkersAreLeftOut()
        ' RPM 0 and &HFFFF are left out. The all-zero out lap reports 0 for max, min and average,
        ' and the two markers at records 25 and 30, inside lap 1, leave its 20000 unchanged.
        Dim recs = Run(0, 0, 20, Sub(r) r.RPM = 0).Concat(Run(1, 0, 20)).Concat(Run(2, 0, 1)).ToList()
        recs(25).RPM = &HFFFFUS
        recs(30).RPM = 0
        Dim data = Import(WriteDat(2, recs))

        Dim outLap = data.LapSumDataList(0)
        Assert.Equal({0, 0, 0.0}, {outLap.rpmMax, outLap.rpmMin, outLap.rpmAve})
        Dim lap1 = data.LapSumDataList(1)
        Assert.Equal(20000, lap1.rpmMin)
        Assert.Equal(20000.0, lap1.rpmAve)
        Assert.Equal(20000, lap1.rpmMax)
    End Sub

    <Fact>
    Public Sub ASecondImportReplacesTheFirst()
        Dim data = Import(ThreeLapFile())
        ' The second file has one full lap of 40 records, 0.4 s, and no sectors, so nothing from
        ' the three-lap file may remain.
        data.ImportFromRawData(WriteDat(2, Run(0, 0, 30).Concat(Run(1, 0, 40)).Concat(Run(2, 0, 5)), "second.dat"))

        Assert.EndsWith("second.dat", data.FileName)
        Assert.Equal(75, data.DataDetailList.Count)
        Assert.Equal(1, data.Laps)
        Assert.Equal(0.4, data.bestTimeData.lapBest, 6)
        Assert.Equal(1, data.bestTimeData.lapBestAt)
        Assert.Equal(0, data.bestTimeData.sector2BestAt)
    End Sub

End Class
