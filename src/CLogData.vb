' Turns one binary logger file into per-record samples, groups them into lap summaries and keeps
' the best lap and sector times. ImportFromRawData drives the flow: it clears the state, reads the
' header, decodes each fixed-size record, splits records into runs of equal Lap through Runs,
' summarizes each run with SummarizeLap and then picks the bests. The detail list, lap list and
' best-time object are shared by every other member. The exports, lap rewriting and the Acc and
' RPM helpers therefore work on whatever the last import left there.
Option Strict Off
Imports System.IO
Imports System.Text
Public Class CLogData
    Private _ID As Integer
    Private _DataHeader As CLogDataHeader
    ''' <summary>
    ''' Decoded records in file order; index i is record i after the 512-byte header, which
    ''' UpdateLapData relies on to find each record's bytes.
    ''' </summary>
    Private _DataDetailList As List(Of CLogDataDetail)
    ''' <summary>
    ''' Entry 0 covers the records before the first lap line; entries 1 and up are completed laps.
    ''' </summary>
    Private _LapSumDataList As List(Of CLapSummaryData)

    Public Property ID As Integer
        Get
            Return _ID
        End Get
        Set(ByVal value As Integer)
            _ID = value
        End Set
    End Property
    Public Property FileName As String = ""
    ''' <summary>
    ''' Declared without a type, so it yields Object. Keeps only the last folder of the path:
    ''' C:\logs\run1.bin gives logs\run1.bin.
    ''' </summary>
    Public ReadOnly Property FileNameWithDirName
        Get
            Dim fnameStr As String
            Dim dirStr As String
            Dim tmpStr() As String
            fnameStr = ""
            dirStr = Path.GetDirectoryName(FileName)
            fnameStr = Path.GetFileName(FileName)
            tmpStr = dirStr.Split("\")
            If tmpStr.Count > 0 Then fnameStr = tmpStr(tmpStr.Count - 1) + "\" + fnameStr
            Return fnameStr
        End Get
    End Property
    Public Property PropoSetuped As Boolean = True
    ''' <summary>
    ''' Forwards to bestTimeData, so the best lap is kept in the same object as the sector bests.
    ''' </summary>
    Public Property BestLap As Double
        Get
            Return bestTimeData.lapBest
        End Get
        Set(ByVal value As Double)
            bestTimeData.lapBest = value
        End Set
    End Property
    Public Property BestLapAt As Integer
        Get
            Return bestTimeData.lapBestAt
        End Get
        Set(ByVal value As Integer)
            bestTimeData.lapBestAt = value
        End Set
    End Property
    Public bestTimeData As CBestTimeData = New CBestTimeData

    Public ReadOnly Property Laps As Integer
        Get
            ' Minus one because entry 0 is not a lap; with no entries this is -1, so loops from 1
            ' to Laps run zero times.
            Return LapSumDataList.Count - 1
        End Get
    End Property
    Public ReadOnly Property Time As Double
        Get
            Dim t As Double
            ' Sums laps 1 to Laps only, leaving out the pre-lap entry 0.
            For i = 1 To Laps
                t += LapSumDataList(i).lapTime
            Next
            Return t
        End Get
    End Property
    Public ReadOnly Property TimeStr As String
        Get
            ' Example: Time 125.3 gives Floor(2.088) = 2 and 125.3 Mod 60 = 5.3, so 2min 05.30.
            Return CInt(Math.Floor(Time / 60)).ToString & "min " & (Time Mod 60).ToString("00.00")
        End Get
    End Property
    Public ReadOnly Property DataHeader As CLogDataHeader
        Get
            Return _DataHeader
        End Get
    End Property
    Public ReadOnly Property DataDetailList As List(Of CLogDataDetail)
        Get
            Return _DataDetailList
        End Get
    End Property

    Public ReadOnly Property LapSumDataList As List(Of CLapSummaryData)
        Get
            Return _LapSumDataList
        End Get
    End Property
    ''' <summary>
    ''' Creates the header and lists once; the read-only properties hand out these same objects, and
    ''' ClearData and the import empty or fill them in place instead of replacing them.
    ''' </summary>
    Public Sub New()
        _DataHeader = New CLogDataHeader
        _DataDetailList = New List(Of CLogDataDetail)
        _LapSumDataList = New List(Of CLapSummaryData)
        v2t.init()

    End Sub

    Public Sub Load(ByVal pID As Integer)
        _DataDetailList.Clear()
    End Sub

    ''' <summary>
    ''' Writes three files beside pLogDataFileName, overwriting existing ones: name.csv with
    ''' converted values, name-raw.csv with raw counts and name-laps.csv with lap times. A pLap of
    ''' -1 exports every record. Any other pLap adds -N to the name and limits the two record files
    ''' to that lap's record range.
    ''' </summary>
    Public Sub ExportRawdata(ByVal pLogDataFileName As String, ByVal pLap As Integer)
        Dim fname As String
        Dim dir As String
        Dim sbeg, send As Integer
        dir = Path.GetDirectoryName(pLogDataFileName)
        fname = Path.GetFileNameWithoutExtension(pLogDataFileName)
        If pLap <> -1 Then
            fname = fname & "-" & pLap.ToString
            ' A pLap equal to the summary count picks the records after the last summarized lap,
            ' the lap still under way when logging stopped. Example: entries ending at record 900
            ' in a 1000-record list give the range 901 to 999.
            If pLap >= LapSumDataList.Count Then
                sbeg = LapSumDataList(pLap - 1).EndRecNo + 1
                send = DataDetailList.Count - 1
            Else
                sbeg = LapSumDataList(pLap).StartRecNo
                send = LapSumDataList(pLap).EndRecNo
            End If
        Else
            sbeg = 0
            send = _DataDetailList.Count - 1
        End If
        ' Both record files use Shift-JIS; every header line and data row ends with a trailing
        ' comma, so the column counts match.
        Dim sw As New StreamWriter(dir + "\" + fname + ".csv", False, System.Text.Encoding.GetEncoding("shift_jis"))
        Dim sw2 As StreamWriter
        Dim sw_raw As New StreamWriter(dir + "\" + fname + "-raw.csv", False, System.Text.Encoding.GetEncoding("shift_jis"))
        sw.Write("#")
        sw.Write(",")
        sw.Write("AccX")
        sw.Write(",")
        sw.Write("AccY")
        sw.Write(",")
        sw.Write("AccZ")
        sw.Write(",")
        sw.Write("AngVX")
        sw.Write(",")
        sw.Write("AngVY")
        sw.Write(",")
        sw.Write("AngVZ")
        sw.Write(",")
        sw.Write("GyroTemp")
        sw.Write(",")
        sw.Write("ST")
        sw.Write(",")
        sw.Write("TH")
        sw.Write(",")
        sw.Write("BattV")
        sw.Write(",")
        sw.Write("RecV")
        sw.Write(",")
        sw.Write("Current")
        sw.Write(",")
        sw.Write("RPM")
        sw.Write(",")
        sw.Write("Temp1")
        sw.Write(",")
        sw.Write("Temp2")
        sw.Write(",")
        sw.Write("Lap")
        sw.Write(",")
        sw.Write("Sector")
        sw.WriteLine(",")

        sw_raw.Write("#")
        sw_raw.Write(",")
        sw_raw.Write("rawAccX")
        sw_raw.Write(",")
        sw_raw.Write("rawAccY")
        sw_raw.Write(",")
        sw_raw.Write("rawAccZ")
        sw_raw.Write(",")
        sw_raw.Write("rawAngVX")
        sw_raw.Write(",")
        sw_raw.Write("rawAngVY")
        sw_raw.Write(",")
        sw_raw.Write("rawAngVZ")
        sw_raw.Write(",")
        sw_raw.Write("rawGyroTemp")
        sw_raw.Write(",")
        sw_raw.Write("rawST")
        sw_raw.Write(",")
        sw_raw.Write("rawTH")
        sw_raw.Write(",")
        sw_raw.Write("rawBattV")
        sw_raw.Write(",")
        sw_raw.Write("rawRecV")
        sw_raw.Write(",")
        sw_raw.Write("rawCurrent")
        sw_raw.Write(",")
        sw_raw.Write("rawRPM")
        sw_raw.Write(",")
        sw_raw.Write("rawTemp1")
        sw_raw.Write(",")
        sw_raw.Write("rawTemp2")
        sw_raw.Write(",")
        sw_raw.Write("Lap")
        sw_raw.Write(",")
        sw_raw.Write("Sector")
        sw_raw.Write(",")
        sw_raw.Write("Beacon")
        sw_raw.WriteLine(",")

        ' i indexes the whole detail list, so the # column keeps the absolute record number even
        ' when one lap is exported.
        For i As Integer = sbeg To send
            sw.Write(i.ToString)
            sw.Write(",")

            sw_raw.Write(i.ToString)
            sw_raw.Write(",")

            With _DataDetailList.Item(i)
                sw.Write(.AccX.ToString("0.00"))
                sw.Write(",")
                sw.Write(.AccY.ToString("0.00"))
                sw.Write(",")
                sw.Write(.AccZ.ToString("0.00"))
                sw.Write(",")
                sw.Write(.AngVX.ToString("0.00"))
                sw.Write(",")
                sw.Write(.AngVY.ToString("0.00"))
                sw.Write(",")
                sw.Write(.AngVZ.ToString("0.00"))
                sw.Write(",")
                sw.Write(.GyroTemp.ToString("0"))
                sw.Write(",")
                sw.Write(.ST.ToString("0.0"))
                sw.Write(",")
                sw.Write(.TH.ToString("0.0"))
                sw.Write(",")
                sw.Write(.BattV.ToString("0.000"))
                sw.Write(",")
                sw.Write(.RecV.ToString("0.000"))
                sw.Write(",")
                sw.Write(.Current.ToString("0.000"))
                sw.Write(",")
                sw.Write(.RPM.ToString)
                sw.Write(",")
                sw.Write(.Temp1.ToString("0.0"))
                sw.Write(",")
                sw.Write(.Temp2.ToString("0.0"))
                sw.Write(",")
                sw.Write(.Lap.ToString)
                sw.Write(",")
                sw.Write(.Sector.ToString)
                sw.Write(",")

                sw_raw.Write(.rawAccX.ToString)
                sw_raw.Write(",")
                sw_raw.Write(.rawAccY.ToString)
                sw_raw.Write(",")
                sw_raw.Write(.rawAccZ.ToString)
                sw_raw.Write(",")
                sw_raw.Write(.rawAngVX.ToString)
                sw_raw.Write(",")
                sw_raw.Write(.rawAngVY.ToString)
                sw_raw.Write(",")
                sw_raw.Write(.rawAngVZ.ToString)
                sw_raw.Write(",")
                sw_raw.Write(.rawGyroTemp.ToString("0"))
                sw_raw.Write(",")
                sw_raw.Write(.rawST.ToString)
                sw_raw.Write(",")
                sw_raw.Write(.rawTH.ToString)
                sw_raw.Write(",")
                sw_raw.Write(.rawBattV.ToString)
                sw_raw.Write(",")
                sw_raw.Write(.rawRecV.ToString)
                sw_raw.Write(",")
                sw_raw.Write(.rawCurrent.ToString)
                sw_raw.Write(",")
                sw_raw.Write(.rawRPM.ToString)
                sw_raw.Write(",")
                sw_raw.Write(.rawTemp1.ToString)
                sw_raw.Write(",")
                sw_raw.Write(.rawTemp2.ToString)
                sw_raw.Write(",")
                sw_raw.Write(.Lap.ToString)
                sw_raw.Write(",")
                sw_raw.Write(.Sector.ToString)
                sw_raw.Write(",")
                sw_raw.Write(.BeaconBitStr)
                sw_raw.Write(",")
            End With
            sw.WriteLine("")
            sw_raw.WriteLine("")
        Next i
        sw.Close()
        sw_raw.Close()

        ' Lists every summary entry, including entry 0, whatever pLap was, as index, tab, lap
        ' time.
        sw2 = New StreamWriter(dir + "\" + fname + "-laps.csv", False, System.Text.Encoding.GetEncoding("shift_jis"))
        For i = 0 To LapSumDataList.Count - 1
            sw2.WriteLine(i.ToString & vbTab & LapSumDataList(i).lapTime.ToString("0.00"))
        Next i
        sw2.Close()

    End Sub

    ''' <summary>
    ''' Resets all import state; ImportFromRawData calls this first, so a second import replaces the
    ''' data instead of appending to it.
    ''' </summary>
    Public Sub ClearData()
        _DataDetailList.Clear()
        _LapSumDataList.Clear()
        FileName = ""
        PropoSetuped = True
        BestLap = 99.999
        BestLapAt = 0
        bestTimeData.Clear()
    End Sub

    ''' <summary>
    ''' Reads a logger file: a 512-byte header, then records back to back whose size DataFormatVer
    ''' selects (38 bytes for version 2, 50 for version 3, 20 for any other). The records then fall
    ''' into laps and sectors by their Lap and Sector values.
    ''' </summary>
    Public Sub ImportFromRawData(ByVal pFileName As String)
        ClearData()
        FileName = pFileName
        ' FileDate is the file system's last write time, while DataDate below is read from the
        ' header bytes.
        DataHeader.FileDate = File.GetLastWriteTime(pFileName)

        ' The whole file is read into memory, and one reader over that array serves both header
        ' and records.
        Dim bytelist() As Byte = File.ReadAllBytes(pFileName)
        Dim br As New BinaryReader(New MemoryStream(bytelist))
        With DataHeader
            ' The six values go to DateTime's constructor as year, month, day, hour, minute and
            ' second; an out-of-range value throws. The header fields read here fill the first 138
            ' bytes, and the rest up to byte 512 is skipped.
            .DataDate = New DateTime(br.ReadUInt16, br.ReadUInt16, br.ReadUInt16, br.ReadUInt16, br.ReadUInt16, br.ReadUInt16)
            .LoggerID = br.ReadInt32
            .LoggerFirmVer = br.ReadUInt16
            .DataFormatVer = br.ReadUInt16
            .AX0G = br.ReadInt16
            .AX1GP = br.ReadInt16
            .AX1GM = br.ReadInt16
            .AY0G = br.ReadInt16
            .AY1GP = br.ReadInt16
            .AY1GM = br.ReadInt16
            .AZ0G = br.ReadInt16
            .AZ1GP = br.ReadInt16
            .AZ1GM = br.ReadInt16
            .BattOffset = br.ReadDouble
            .BattSlope = br.ReadDouble
            .Temp1Offset = br.ReadDouble
            .Temp1Slope = br.ReadDouble
            .Temp2Offset = br.ReadDouble
            .Temp2Slope = br.ReadDouble
            .CurrentOffset = br.ReadDouble
            .CurrentSlope = br.ReadDouble
            .LoggerMountedDirection = br.ReadInt32
            .NumberOfPulsesPerRevolution = br.ReadInt32
            .STNeutral = br.ReadInt32
            .STLeft = br.ReadInt32
            .STRight = br.ReadInt32
            .THNeutral = br.ReadInt32
            .THHi = br.ReadInt32
            .THBreak = br.ReadInt32
            .AccChartRange = br.ReadInt32
        End With

        ' Version 2 records have 36 bytes read and version 3 records 48, each leaving 2 trailing
        ' bytes unread; other versions read all 20 bytes.
        Dim recSize As Integer
        Select Case DataHeader.DataFormatVer
            Case 2
                recSize = 38
            Case 3
                recSize = 50
            Case Else
                recSize = 20
        End Select
        ' A trailing part shorter than one record is left out.
        For pos As Integer = 512 To bytelist.Length - recSize Step recSize
            ' Seeking to each record's offset skips the 2 unread trailing bytes. Example: a
            ' 636-byte version 2 file gives records at 512, 550 and 588, and its last 10 bytes are
            ' dropped.
            br.BaseStream.Position = pos
            Dim detail As New CLogDataDetail
            With detail
                ' Every record refers to the same header object, so a change to the header is seen
                ' by all records.
                .Header = DataHeader
                .rawAccX = br.ReadInt16
                .rawAccY = br.ReadInt16
                .rawAccZ = br.ReadInt16
                Select Case DataHeader.DataFormatVer
                    Case 2, 3
                        ' Versions 2 and 3 share layout 2 up to Sector; version 3 then adds six
                        ' beacon words.
                        .DataFormat = 2
                        .rawAngVX = br.ReadInt16
                        .rawAngVY = br.ReadInt16
                        .rawAngVZ = br.ReadInt16
                        .rawGyroTemp = br.ReadUInt16
                        .rawST = br.ReadUInt16
                        .rawTH = br.ReadUInt16
                        .rawBattV = br.ReadUInt16
                        .rawRecV = br.ReadUInt16
                        .rawCurrent = br.ReadUInt16
                        .rawRPM = br.ReadUInt16
                        .rawTemp1 = br.ReadUInt16
                        .rawTemp2 = br.ReadUInt16
                        br.ReadUInt16() ' unused
                        .Lap = br.ReadUInt16
                        .Sector = br.ReadUInt16
                        If DataHeader.DataFormatVer = 3 Then
                            .beaconRaw1 = br.ReadUInt16
                            .beaconRaw2 = br.ReadUInt16
                            .beaconRaw3 = br.ReadUInt16
                            .beaconRaw4 = br.ReadUInt16
                            .beaconRaw5 = br.ReadUInt16
                            .beaconRaw6 = br.ReadUInt16
                        End If
                    Case Else
                        ' Any version other than 2 or 3 is read as layout 1, with no gyro,
                        ' receiver voltage, current or second temperature.
                        .DataFormat = 1
                        .rawST = br.ReadUInt16
                        .rawTH = br.ReadUInt16
                        .rawBattV = br.ReadUInt16
                        .rawRPM = br.ReadUInt16
                        .rawTemp1 = br.ReadUInt16
                        .Lap = br.ReadUInt16
                        .Sector = br.ReadUInt16
                End Select
            End With
            _DataDetailList.Add(detail)
        Next
        br.Close()

        ' The last run of equal Lap is the lap still under way when logging stopped, so it gets no
        ' entry. Entry 0 is the run before the first lap line.
        Dim lapRuns As List(Of Integer()) = Runs(0, _DataDetailList.Count - 1, Function(d) d.Lap)
        For n As Integer = 0 To lapRuns.Count - 2
            _LapSumDataList.Add(SummarizeLap(lapRuns(n)(0), lapRuns(n)(1)))
        Next

        ' Entry 0 is not a lap, so the best times are taken from entry 1 on.
        With bestTimeData
            For i As Integer = 1 To Laps
                Dim sectors As List(Of SectorTimeData) = LapSumDataList(i).sectorTimeList
                ' The lap and each of up to five sectors are compared separately, so the best
                ' sector 2 can come from a different lap than the best sector 1. Sectors past the
                ' fifth are not tracked.
                TakeBest(LapSumDataList(i).lapTime, i, .lapBest, .lapBestAt)
                If sectors.Count > 0 Then TakeBest(sectors(0).sectorTime, i, .sector1Best, .sector1BestAt)
                If sectors.Count > 1 Then TakeBest(sectors(1).sectorTime, i, .sector2Best, .sector2BestAt)
                If sectors.Count > 2 Then TakeBest(sectors(2).sectorTime, i, .sector3Best, .sector3BestAt)
                If sectors.Count > 3 Then TakeBest(sectors(3).sectorTime, i, .sector4Best, .sector4BestAt)
                If sectors.Count > 4 Then TakeBest(sectors(4).sectorTime, i, .sector5Best, .sector5BestAt)
            Next
            ' lapAve covers completed laps only; with no laps it is not set.
            If Laps > 0 Then .lapAve = Time / Laps
        End With
    End Sub

    ''' <summary>
    ''' BestAt 0 marks a best not yet taken, so the first time given is always taken.
    ''' </summary>
    Private Shared Sub TakeBest(ByVal pTime As Double, ByVal pAt As Integer, ByRef pBest As Double, ByRef pBestAt As Integer)
        ' Strict less-than keeps the earlier lap when two times tie.
        If pBestAt = 0 OrElse pTime < pBest Then
            pBest = pTime
            pBestAt = pAt
        End If
    End Sub

    ''' <summary>
    ''' Splits records pStart to pEnd into runs of equal key, in file order: {first, last} each.
    ''' </summary>
    Private Function Runs(ByVal pStart As Integer, ByVal pEnd As Integer, ByVal pKey As Func(Of CLogDataDetail, Integer)) As List(Of Integer())
        Dim ret As New List(Of Integer())
        Dim runStart As Integer = pStart
        ' The extra pass at pEnd + 1 closes the last run, and OrElse keeps it from reading past
        ' pEnd. Example: keys 0,0,1,1,1,2 over 0 to 5 give {0,1}, {2,4}, {5,5}. With pStart
        ' greater than pEnd the loop does not run and the result is empty.
        For i As Integer = pStart + 1 To pEnd + 1
            If i > pEnd OrElse pKey(_DataDetailList(i)) <> pKey(_DataDetailList(i - 1)) Then
                ret.Add({runStart, i - 1})
                runStart = i
            End If
        Next
        Return ret
    End Function

    ''' <summary>
    ''' One lap's sectors and values over records pStart to pEnd. RPM markers (negative values) and
    ''' NaN values are left out, and a value with nothing left is 0.
    ''' </summary>
    Private Function SummarizeLap(ByVal pStart As Integer, ByVal pEnd As Integer) As CLapSummaryData
        Dim lap As New CLapSummaryData
        ' Every run holds at least one record, so recs is never empty and the thP division is
        ' never by zero.
        Dim recs As List(Of Integer) = Enumerable.Range(pStart, pEnd - pStart + 1).ToList
        With lap
            .lapNo = _DataDetailList(pStart).Lap
            .StartRecNo = pStart
            .EndRecNo = pEnd
            ' Sectors are runs of equal Sector inside this lap only, so a sector that crosses a
            ' lap line starts again in the next lap.
            For Each run As Integer() In Runs(pStart, pEnd, Function(d) d.Sector)
                .sectorTimeList.Add(New SectorTimeData With {.sectorNo = _DataDetailList(run(0)).Sector, .StartRecNo = run(0), .EndRecNo = run(1)})
            Next

            .battVStart = _DataDetailList(pStart).BattV
            .battVEnd = _DataDetailList(pEnd).BattV
            .battVAve = Average(recs.Select(Function(i) _DataDetailList(i).BattV))
            ' RPM(i, 0) takes each record alone. The F values use RPM(i, 5), which averages up to
            ' 5 records on either side and can reach into neighbouring laps.
            Dim rpms As List(Of Integer) = recs.Select(Function(i) RPM(i, 0)).Where(Function(r) r >= 0).ToList
            If rpms.Count > 0 Then
                .rpmMax = rpms.Max
                .rpmMin = rpms.Min
                .rpmAve = rpms.Average
            End If
            rpms = recs.Select(Function(i) RPM(i, 5)).Where(Function(r) r >= 0).ToList
            If rpms.Count > 0 Then
                .rpmFMax = rpms.Max
                .rpmFMin = rpms.Min
                .rpmFAve = rpms.Average
            End If
            .curAve = Average(recs.Select(Function(i) _DataDetailList(i).Current))
            ' Example: curAve 10 over 3600 records gives 10 * 3600 / 100 / 3600 * 1000 = 100.
            .mAH = .curAve * recs.Count / 100 / 3600 * 1000
            ' Percent of records with TH above 98: 50 of 200 records gives 25.
            .thP = recs.Where(Function(i) _DataDetailList(i).TH > 98).Count / recs.Count * 100
            .temp1Ave = Average(recs.Select(Function(i) _DataDetailList(i).Temp1))
            .temp2Ave = Average(recs.Select(Function(i) _DataDetailList(i).Temp2))
            ' Peak of the 5-sample smoothed horizontal magnitude; its window spans the whole list,
            ' not just this lap.
            .gMax = recs.Max(Function(i) VectAcc(i, 5))
        End With
        Return lap
    End Function

    ''' <summary>
    ''' Used by SummarizeLap for battery voltage, current and both temperatures.
    ''' </summary>
    Private Shared Function Average(ByVal pValues As IEnumerable(Of Double)) As Double
        Dim values As List(Of Double) = pValues.Where(Function(v) Not Double.IsNaN(v)).ToList
        If values.Count = 0 Then Return 0
        Return values.Average
    End Function

    Public Sub SetDataV1(ByVal pByteStream() As Byte)

    End Sub

    Public Sub SetDataV2()

    End Sub

    ''' <summary>
    ''' Writes every record's in-memory Lap back into the file and sets every Sector to 0, after
    ''' saving the old file as .bak. The list must come from an import of this same file, because
    ''' record i is found by its index. File.Delete does not fail when no .bak exists. The new file
    ''' holds all the original bytes with only those fields changed.
    ''' </summary>
    Public Sub UpdateLapData(ByVal pLogDataFileName As String)
        Dim fs As FileStream
        Dim bytelist() As Byte
        fs = New FileStream(pLogDataFileName, FileMode.Open, FileAccess.Read)
        ReDim bytelist(fs.Length - 1)
        fs.Read(bytelist, 0, bytelist.Length)
        fs.Close()

        File.Delete(pLogDataFileName + ".bak")
        File.Move(pLogDataFileName, pLogDataFileName + ".bak")

        Dim offset As Integer = 512
        Dim j As Integer = offset
        Dim k As Integer = 0
        ' Follows the import's layout: Lap sits at byte 32 of a 38-byte version 2 record, at 32 of
        ' 50 for version 3, and at 16 of 20 otherwise. Example: record 1 in version 2 has its Lap
        ' at 512 + 38 + 32 = 582.
        For i As Integer = 0 To DataDetailList.Count - 1
            'データ行数分繰り返す
            Select Case DataHeader.DataFormatVer
                Case 2
                    j += 32
                Case 3
                    j += 32
                Case Else
                    j += 16
            End Select
            Dim lap As UInt16 = DataDetailList(i).Lap
            ' BitConverter uses the machine's byte order, which on little-endian hardware matches
            ' what BinaryReader reads back.
            Array.Copy(BitConverter.GetBytes(lap), 0, bytelist, j, 2)
            j += 2
            ' Every Sector becomes 0, so a later import sees each lap as a single sector.
            Dim sec As UInt16 = 0
            Array.Copy(BitConverter.GetBytes(sec), 0, bytelist, j, 2)
            j += 2
            ' These skips move j past the beacon words and the trailing 2 bytes, so j lands on the
            ' next record's start.
            Select Case DataHeader.DataFormatVer
                Case 2
                Case 3
                    j += 12
            End Select
            Select Case DataHeader.DataFormatVer
                Case 2, 3
                    j += 2
                Case Else

            End Select
        Next
        Dim fs2 As FileStream
        ' FileMode.Create writes a new file under the original name; the previous contents remain
        ' only in the .bak copy.
        fs2 = New FileStream(pLogDataFileName, FileMode.Create, FileAccess.Write)
        fs2.Write(bytelist, 0, bytelist.Length)
        fs2.Close()

    End Sub

    ''' <summary>
    ''' Each wrapper passes one channel code to Acc: 0 longitudinal, 1 lateral, 2 vertical, 3
    ''' horizontal magnitude.
    ''' </summary>
    Public Function LongAcc(ByVal pIndex As Integer, Optional ByVal pSamples As Integer = 0) As Double
        Return Acc(0, pIndex, pSamples)
    End Function

    Public Function LatAcc(ByVal pIndex As Integer, Optional ByVal pSamples As Integer = 0) As Double
        Return Acc(1, pIndex, pSamples)
    End Function

    Public Function VertAcc(ByVal pIndex As Integer, Optional ByVal pSamples As Integer = 0) As Double
        Return Acc(2, pIndex, pSamples)
    End Function

    Public Function VectAcc(ByVal pIndex As Integer, Optional ByVal pSamples As Integer = 0) As Double
        Return Acc(3, pIndex, pSamples)
    End Function


    ''' <summary>
    ''' Averages the channel over pSamples records on either side of pIndex, shrinking the window at
    ''' the list ends. Example: 10 records, pIndex 2, pSamples 5 gives back 2 and forward 5, so
    ''' records 0 to 7 and cnt 8. Channel 3 averages each record's magnitude, and an unknown channel
    ''' returns 0.
    ''' </summary>
    Private Function Acc(ByVal pCh As Integer, ByVal pIndex As Integer, Optional ByVal pSamples As Integer = 0) As Double
        Dim smp_forw As Integer
        Dim smp_back As Integer
        Dim res As Double = 0
        If pIndex - pSamples >= 0 Then
            smp_back = pSamples
        Else
            smp_back = pIndex
        End If
        If pIndex + pSamples < DataDetailList.Count Then
            smp_forw = pSamples
        Else
            smp_forw = DataDetailList.Count - pIndex - 1
        End If
        Dim cnt As Integer = 0
        For i As Integer = pIndex - smp_back To pIndex + smp_forw
            Select Case pCh
                Case 0
                    res += DataDetailList.Item(i).LongAcc
                Case 1
                    res += DataDetailList.Item(i).LatAcc
                Case 2
                    res += DataDetailList.Item(i).VertAcc
                Case 3
                    res += Math.Sqrt((DataDetailList.Item(i).LongAcc ^ 2) + (DataDetailList.Item(i).LatAcc ^ 2))
            End Select
            cnt += 1
        Next
        res /= cnt
        Return res
    End Function
    ''' <summary>
    ''' Uses the same clipped window as Acc over each record's RPM, and CInt then rounds the mean,
    ''' with halves going to the nearest even number.
    ''' </summary>
    Public Function RPM(ByVal pIndex As Integer, Optional ByVal pSamples As Integer = 0) As Integer
        Dim smp_forw As Integer
        Dim smp_back As Integer
        Dim res As Double = 0
        If pIndex - pSamples >= 0 Then
            smp_back = pSamples
        Else
            smp_back = pIndex
        End If
        If pIndex + pSamples < DataDetailList.Count Then
            smp_forw = pSamples
        Else
            smp_forw = DataDetailList.Count - pIndex - 1
        End If
        Dim cnt As Integer = 0
        For i As Integer = pIndex - smp_back To pIndex + smp_forw
            res += DataDetailList.Item(i).RPM
            cnt += 1
        Next
        res /= cnt
        Return CInt(res)

    End Function

End Class
