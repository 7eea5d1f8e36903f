''' <summary>
''' The rules the charts, boxes and lap values rest on.
''' </summary>
Public Class RuleTests

    ''' <summary>
    ''' Zero-g offsets of 100 and -50 turn raw 1100 and 450 into 1000 and 500 before the mounting
    ''' direction rotates them, and steering and throttle get 1024 counts on each side of 2048.
    ''' </summary>
    Private Shared Function Detail(Optional pDirection As Integer = 1) As CLogDataDetail
        Dim header As New CLogDataHeader With {.AX0G = 100, .AY0G = -50, .LoggerMountedDirection = pDirection,
            .NumberOfPulsesPerRevolution = 2, .STNeutral = 2048, .STLeft = 1024, .STRight = 3072,
            .THNeutral = 2048, .THHi = 3072, .THBreak = 1024}
        Return New CLogDataDetail With {.Header = header, .DataFormat = 2, .rawAccX = 1100, .rawAccY = 450}
    End Function

    ''' <summary>
    ''' Direction 2 reads Y as X and minus X as Y, and direction 3 negates both axes.
    ''' </summary>
    <Theory>
    <InlineData(1, 1000, 500)>
    <InlineData(2, 500, -1000)>
    <InlineData(3, -1000, -500)>
    <InlineData(4, -500, 1000)>
    Public Sub MountingDirectionTurnsTheSensorAxesToTheCar(pDirection As Integer, pX As Integer, pY As Integer)
        Dim d = Detail(pDirection)

        Assert.Equal(pX, d.rawAccX)
        Assert.Equal(pY, d.rawAccY)
        ' Each axis is negated and scaled to 8 g at 32767, so 1000 counts give about -0.244 g.
        Assert.Equal(-pX / 32767.0 * 8.0, d.LongAcc, 9)
        Assert.Equal(-pY / 32767.0 * 8.0, d.LatAcc, 9)
    End Sub

    <Fact>
    Public Sub SteeringAndThrottleArePercentagesOfTheirCalibratedHalfRanges()
        Dim d = Detail()

        ' The raw value is divided by 16, which drops the low four bits. 2560 lies 512 toward
        ' STRight, half that range, and reads as negative.
        d.rawST = 2560 * 16 + 15
        Assert.Equal(-50.0, d.ST)
        d.rawST = 1536 * 16
        Assert.Equal(50.0, d.ST)
        d.rawTH = 2560 * 16
        Assert.Equal(50.0, d.TH)
        d.rawTH = 1536 * 16
        Assert.Equal(-50.0, d.TH)
        ' 3840 lies 175% of the range above neutral and gives NaN.
        d.rawTH = 3840 * 16
        Assert.True(Double.IsNaN(d.TH))

        d.Header.STLeft = 3072
        d.Header.STRight = 1024
        d.rawST = 2560 * 16
        Assert.Equal(50.0, d.ST)

        ' With THNeutral at zero, both properties return the raw value over 16 rather than a
        ' percentage.
        d.Header.THNeutral = 0
        Assert.Equal(2560.0, d.ST)
        Assert.Equal(3840.0, d.TH)
    End Sub

    <Fact>
    Public Sub RpmMarksNoPulseAndTheDefaultValueWithNegativeMarkers()
        Dim d = Detail()

        ' 0 marks no pulse and 0xFFFF the default value. 1500 at 2 pulses a revolution reads
        ' 20000.
        d.rawRPM = 0
        Assert.Equal(-2, d.RPM)
        d.rawRPM = &HFFFFUS
        Assert.Equal(-1, d.RPM)
        d.rawRPM = 1500
        Assert.Equal(20000, d.RPM)
    End Sub

    <Fact>
    Public Sub TheAveragingWindowIsClippedAtBothEnds()
        Dim data As New CLogData
        Dim header As New CLogDataHeader With {.NumberOfPulsesPerRevolution = 2}
        For i = 0 To 9
            data.DataDetailList.Add(New CLogDataDetail With {.Header = header, .DataFormat = 2, .rawAccX = i * 1000, .rawRPM = CUShort(1000 + 100 * i)})
        Next
        Dim longAcc = Function(pFirst As Integer, pCount As Integer) Enumerable.Range(pFirst, pCount).Average(Function(i) data.DataDetailList(i).LongAcc)

        Assert.Equal(data.DataDetailList(5).LongAcc, data.LongAcc(5), 9)
        ' A window of n spans n records on each side and is clipped to the list, so index 1 covers
        ' 0 to 4 and index 9 covers 6 to 9.
        Assert.Equal(longAcc(0, 4), data.LongAcc(0, 3), 9)
        Assert.Equal(longAcc(0, 5), data.LongAcc(1, 3), 9)
        Assert.Equal(longAcc(6, 4), data.LongAcc(9, 3), 9)
        Assert.Equal(longAcc(2, 7), data.LongAcc(5, 3), 9)
        Assert.Equal(CInt(Enumerable.Range(6, 4).Average(Function(i) data.DataDetailList(i).RPM)), data.RPM(9, 3))
    End Sub

    <Fact>
    Public Sub Volt2TempInterpolatesBetweenRowsOfTheTable()
        v2t.init()

        Assert.Equal(25.0, v2t.Volt2Temp(1.2500001), 4)
        ' In this segment the temperature falls 1 degree for every 0.024 V.
        Assert.Equal(25.0 - 0.01 / 0.024, v2t.Volt2Temp(1.26), 9)
        Assert.Equal(-21.0, v2t.Volt2Temp(2.223), 9)
        ' The slope is that of the segment the reading lies in, also where two rows share a voltage.
        Assert.Equal(140.0, v2t.Volt2Temp(0.1), 9)
        Assert.Equal(178.5, v2t.Volt2Temp(0.0505), 6)
        ' Zero, NaN and 0.04 V all give 0, while 0.0505 V still converts.
        Assert.Equal(0.0, v2t.Volt2Temp(0))
        Assert.Equal(0.0, v2t.Volt2Temp(Double.NaN))
        Assert.Equal(0.0, v2t.Volt2Temp(0.04))
    End Sub

End Class
