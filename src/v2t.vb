''' <summary>
''' Converts a voltage to a temperature by scanning a 201-row table that runs from 2.2090 at -20
''' down to 0.0500 at 180 and interpolating inside the matched one-degree segment. init must run
''' first, because the table lives in one module-level list that starts empty, and an empty list
''' makes every lookup return 0. Inputs above the top row extrapolate below -20 from the first gap,
''' while 0, negative, NaN and anything at or below 0.0500 return 0. The table is shared by every
''' caller, including the Temp1 and Temp2 properties of CLogDataDetail.
''' </summary>
Public Module v2t
    ''' <summary>
    ''' Holds one table row; instances are created only by init and only read by Volt2Temp.
    ''' </summary>
    Private Class voltAndTemp
        Public volt As Double
        Public temp As Double
        Public Sub New(ByVal pVolt As Double, ByVal pTemp As Double)
            volt = pVolt
            temp = pTemp
        End Sub
    End Class

    ''' <summary>
    ''' Module-level, so one table serves every caller for the life of the program, and it stays
    ''' empty until init runs.
    ''' </summary>
    Private v2tMap As New List(Of voltAndTemp)

    ''' <summary>
    ''' Expects init to have filled the map. A zero input returns at once, which covers the 0 that
    ''' the vTemp getters give for an unhandled DataFormat.
    ''' </summary>
    Public Function Volt2Temp(ByVal pVolt As Double) As Double
        ' The map holds the voltages in descending order.
        '  Searching from the front, find the first entry whose voltage is lower than pVolt
        '  and interpolate from it to pinpoint the temperature.

        If pVolt = 0 Then Return 0
        ' Stays 0 when no row lies below pVolt, which covers an empty table, NaN and any voltage
        ' at or below 0.0500.
        Dim ret As Double = 0.0

        ' A linear scan from the highest voltage, the coldest row, downward, with at most 201
        ' comparisons.
        For n As Integer = 0 To v2tMap.Count - 1
            ' The comparison is strict, so a voltage equal to a row falls to the next row and
            ' interpolates back onto it exactly. For 1.2500, the 26 row at 1.2260 matches, and 26
            ' - 0.0240 / 0.0240 gives 25.0.
            If pVolt > v2tMap(n).volt Then
                ' Starts at the warmer bound of the segment, and the correction below only
                ' subtracts, so the result lands between this temperature and one degree colder.
                ret = v2tMap(n).temp
                ' A match on the final row has no lower neighbour, so its temperature is returned
                ' unadjusted.
                If n >= v2tMap.Count - 1 Then Return ret
                ' The slope comes from the gap between row n and the row above it, the segment
                ' pVolt lies in. The result is moved one degree down for each deltaV that pVolt
                ' lies above row n. Example: pVolt 1.2600 matches 1.2500 at 25.0, and deltaV =
                ' 1.2740 - 1.2500 = 0.0240, so ret = 25.0 - 0.0100 / 0.0240, about 24.58.
                Dim deltaV As Double = If(n > 0, v2tMap(n - 1).volt - v2tMap(n).volt, v2tMap(n).volt - v2tMap(n + 1).volt)
                ' Above the first row there is no row above, so the gap to the next lower row
                ' extrapolates below -20. For 2.2230, ret = -20.0 - 0.0140 / 0.0140 = -21.0.
                ret -= 1.0 * (pVolt - v2tMap(n).volt) / deltaV
                ' Every later row is lower, so without leaving here each would match again and
                ' overwrite the result, ending at the last row.
                Exit For
            End If
        Next
        Return ret
    End Function

    ''' <summary>
    ''' Voltages must stay non-increasing and temperatures must rise by exactly one degree per row,
    ''' because Volt2Temp subtracts a flat 1.0 across each row gap.
    ''' </summary>
    Public Sub init()
        ' Clearing first makes repeated calls rebuild the same 201 rows instead of appending a
        ' second copy.
        v2tMap.Clear()
        ' Gaps shrink as the temperature rises: 0.0140 per degree here, 0.0240 around 25, 0.0050
        ' near 100 and 0.0010 near 150. The same voltage error therefore shifts the result far
        ' more at the hot end.
        v2tMap.Add(New voltAndTemp(2.2090, -20.0))
        v2tMap.Add(New voltAndTemp(2.1950, -19.0))
        v2tMap.Add(New voltAndTemp(2.1810, -18.0))
        v2tMap.Add(New voltAndTemp(2.1660, -17.0))
        v2tMap.Add(New voltAndTemp(2.1510, -16.0))
        v2tMap.Add(New voltAndTemp(2.1350, -15.0))
        v2tMap.Add(New voltAndTemp(2.1190, -14.0))
        v2tMap.Add(New voltAndTemp(2.1020, -13.0))
        v2tMap.Add(New voltAndTemp(2.0850, -12.0))
        v2tMap.Add(New voltAndTemp(2.0680, -11.0))
        v2tMap.Add(New voltAndTemp(2.0500, -10.0))
        v2tMap.Add(New voltAndTemp(2.0320, -9.0))
        v2tMap.Add(New voltAndTemp(2.0130, -8.0))
        v2tMap.Add(New voltAndTemp(1.9940, -7.0))
        v2tMap.Add(New voltAndTemp(1.9740, -6.0))
        v2tMap.Add(New voltAndTemp(1.9540, -5.0))
        v2tMap.Add(New voltAndTemp(1.9340, -4.0))
        v2tMap.Add(New voltAndTemp(1.9130, -3.0))
        v2tMap.Add(New voltAndTemp(1.8920, -2.0))
        v2tMap.Add(New voltAndTemp(1.8710, -1.0))
        ' Zero degrees sits at 1.8490, with neighbours 0.0220 above and below it, so a reading of
        ' 1.8600 interpolates to -0.5.
        v2tMap.Add(New voltAndTemp(1.8490, 0.0))
        v2tMap.Add(New voltAndTemp(1.8270, 1.0))
        v2tMap.Add(New voltAndTemp(1.8040, 2.0))
        v2tMap.Add(New voltAndTemp(1.7820, 3.0))
        v2tMap.Add(New voltAndTemp(1.7590, 4.0))
        v2tMap.Add(New voltAndTemp(1.7350, 5.0))
        v2tMap.Add(New voltAndTemp(1.7120, 6.0))
        v2tMap.Add(New voltAndTemp(1.6880, 7.0))
        v2tMap.Add(New voltAndTemp(1.6650, 8.0))
        v2tMap.Add(New voltAndTemp(1.6410, 9.0))
        v2tMap.Add(New voltAndTemp(1.6160, 10.0))
        v2tMap.Add(New voltAndTemp(1.5920, 11.0))
        v2tMap.Add(New voltAndTemp(1.5680, 12.0))
        v2tMap.Add(New voltAndTemp(1.5430, 13.0))
        v2tMap.Add(New voltAndTemp(1.5190, 14.0))
        v2tMap.Add(New voltAndTemp(1.4940, 15.0))
        v2tMap.Add(New voltAndTemp(1.4690, 16.0))
        v2tMap.Add(New voltAndTemp(1.4450, 17.0))
        v2tMap.Add(New voltAndTemp(1.4200, 18.0))
        v2tMap.Add(New voltAndTemp(1.3960, 19.0))
        v2tMap.Add(New voltAndTemp(1.3710, 20.0))
        v2tMap.Add(New voltAndTemp(1.3470, 21.0))
        v2tMap.Add(New voltAndTemp(1.3220, 22.0))
        v2tMap.Add(New voltAndTemp(1.2980, 23.0))
        v2tMap.Add(New voltAndTemp(1.2740, 24.0))
        v2tMap.Add(New voltAndTemp(1.2500, 25.0))
        v2tMap.Add(New voltAndTemp(1.2260, 26.0))
        v2tMap.Add(New voltAndTemp(1.2030, 27.0))
        v2tMap.Add(New voltAndTemp(1.1790, 28.0))
        v2tMap.Add(New voltAndTemp(1.1560, 29.0))
        v2tMap.Add(New voltAndTemp(1.1330, 30.0))
        v2tMap.Add(New voltAndTemp(1.1100, 31.0))
        v2tMap.Add(New voltAndTemp(1.0870, 32.0))
        v2tMap.Add(New voltAndTemp(1.0650, 33.0))
        v2tMap.Add(New voltAndTemp(1.0430, 34.0))
        v2tMap.Add(New voltAndTemp(1.0210, 35.0))
        v2tMap.Add(New voltAndTemp(1.0000, 36.0))
        v2tMap.Add(New voltAndTemp(0.9790, 37.0))
        v2tMap.Add(New voltAndTemp(0.9580, 38.0))
        v2tMap.Add(New voltAndTemp(0.9370, 39.0))
        v2tMap.Add(New voltAndTemp(0.9170, 40.0))
        v2tMap.Add(New voltAndTemp(0.8970, 41.0))
        v2tMap.Add(New voltAndTemp(0.8770, 42.0))
        v2tMap.Add(New voltAndTemp(0.8580, 43.0))
        v2tMap.Add(New voltAndTemp(0.8390, 44.0))
        v2tMap.Add(New voltAndTemp(0.8200, 45.0))
        v2tMap.Add(New voltAndTemp(0.8020, 46.0))
        v2tMap.Add(New voltAndTemp(0.7840, 47.0))
        v2tMap.Add(New voltAndTemp(0.7660, 48.0))
        v2tMap.Add(New voltAndTemp(0.7490, 49.0))
        v2tMap.Add(New voltAndTemp(0.7320, 50.0))
        v2tMap.Add(New voltAndTemp(0.7150, 51.0))
        v2tMap.Add(New voltAndTemp(0.6990, 52.0))
        v2tMap.Add(New voltAndTemp(0.6830, 53.0))
        v2tMap.Add(New voltAndTemp(0.6670, 54.0))
        v2tMap.Add(New voltAndTemp(0.6520, 55.0))
        v2tMap.Add(New voltAndTemp(0.6370, 56.0))
        v2tMap.Add(New voltAndTemp(0.6220, 57.0))
        v2tMap.Add(New voltAndTemp(0.6080, 58.0))
        v2tMap.Add(New voltAndTemp(0.5940, 59.0))
        v2tMap.Add(New voltAndTemp(0.5800, 60.0))
        v2tMap.Add(New voltAndTemp(0.5660, 61.0))
        v2tMap.Add(New voltAndTemp(0.5530, 62.0))
        v2tMap.Add(New voltAndTemp(0.5400, 63.0))
        v2tMap.Add(New voltAndTemp(0.5280, 64.0))
        v2tMap.Add(New voltAndTemp(0.5150, 65.0))
        v2tMap.Add(New voltAndTemp(0.5030, 66.0))
        v2tMap.Add(New voltAndTemp(0.4920, 67.0))
        v2tMap.Add(New voltAndTemp(0.4800, 68.0))
        v2tMap.Add(New voltAndTemp(0.4690, 69.0))
        v2tMap.Add(New voltAndTemp(0.4580, 70.0))
        v2tMap.Add(New voltAndTemp(0.4470, 71.0))
        v2tMap.Add(New voltAndTemp(0.4370, 72.0))
        v2tMap.Add(New voltAndTemp(0.4270, 73.0))
        v2tMap.Add(New voltAndTemp(0.4170, 74.0))
        v2tMap.Add(New voltAndTemp(0.4070, 75.0))
        v2tMap.Add(New voltAndTemp(0.3980, 76.0))
        v2tMap.Add(New voltAndTemp(0.3880, 77.0))
        v2tMap.Add(New voltAndTemp(0.3790, 78.0))
        v2tMap.Add(New voltAndTemp(0.3710, 79.0))
        v2tMap.Add(New voltAndTemp(0.3620, 80.0))
        v2tMap.Add(New voltAndTemp(0.3540, 81.0))
        v2tMap.Add(New voltAndTemp(0.3460, 82.0))
        v2tMap.Add(New voltAndTemp(0.3380, 83.0))
        v2tMap.Add(New voltAndTemp(0.3300, 84.0))
        v2tMap.Add(New voltAndTemp(0.3220, 85.0))
        v2tMap.Add(New voltAndTemp(0.3150, 86.0))
        v2tMap.Add(New voltAndTemp(0.3080, 87.0))
        v2tMap.Add(New voltAndTemp(0.3010, 88.0))
        v2tMap.Add(New voltAndTemp(0.2940, 89.0))
        v2tMap.Add(New voltAndTemp(0.2880, 90.0))
        v2tMap.Add(New voltAndTemp(0.2810, 91.0))
        v2tMap.Add(New voltAndTemp(0.2750, 92.0))
        v2tMap.Add(New voltAndTemp(0.2690, 93.0))
        v2tMap.Add(New voltAndTemp(0.2630, 94.0))
        v2tMap.Add(New voltAndTemp(0.2570, 95.0))
        v2tMap.Add(New voltAndTemp(0.2510, 96.0))
        v2tMap.Add(New voltAndTemp(0.2450, 97.0))
        v2tMap.Add(New voltAndTemp(0.2400, 98.0))
        v2tMap.Add(New voltAndTemp(0.2350, 99.0))
        ' Near 100 the rows are 0.0050 apart, so an input error of 0.0010 moves the result by 0.2
        ' degrees, against about 0.04 degrees at 25, where the gap is 0.0240.
        v2tMap.Add(New voltAndTemp(0.2300, 100.0))
        v2tMap.Add(New voltAndTemp(0.2250, 101.0))
        v2tMap.Add(New voltAndTemp(0.2200, 102.0))
        v2tMap.Add(New voltAndTemp(0.2150, 103.0))
        v2tMap.Add(New voltAndTemp(0.2100, 104.0))
        v2tMap.Add(New voltAndTemp(0.2060, 105.0))
        v2tMap.Add(New voltAndTemp(0.2010, 106.0))
        v2tMap.Add(New voltAndTemp(0.1970, 107.0))
        v2tMap.Add(New voltAndTemp(0.1930, 108.0))
        v2tMap.Add(New voltAndTemp(0.1890, 109.0))
        v2tMap.Add(New voltAndTemp(0.1850, 110.0))
        v2tMap.Add(New voltAndTemp(0.1810, 111.0))
        v2tMap.Add(New voltAndTemp(0.1770, 112.0))
        v2tMap.Add(New voltAndTemp(0.1730, 113.0))
        v2tMap.Add(New voltAndTemp(0.1700, 114.0))
        v2tMap.Add(New voltAndTemp(0.1660, 115.0))
        v2tMap.Add(New voltAndTemp(0.1630, 116.0))
        v2tMap.Add(New voltAndTemp(0.1590, 117.0))
        v2tMap.Add(New voltAndTemp(0.1560, 118.0))
        v2tMap.Add(New voltAndTemp(0.1530, 119.0))
        v2tMap.Add(New voltAndTemp(0.1500, 120.0))
        v2tMap.Add(New voltAndTemp(0.1460, 121.0))
        v2tMap.Add(New voltAndTemp(0.1440, 122.0))
        v2tMap.Add(New voltAndTemp(0.1410, 123.0))
        v2tMap.Add(New voltAndTemp(0.1380, 124.0))
        v2tMap.Add(New voltAndTemp(0.1350, 125.0))
        v2tMap.Add(New voltAndTemp(0.1320, 126.0))
        v2tMap.Add(New voltAndTemp(0.1300, 127.0))
        v2tMap.Add(New voltAndTemp(0.1270, 128.0))
        v2tMap.Add(New voltAndTemp(0.1250, 129.0))
        v2tMap.Add(New voltAndTemp(0.1220, 130.0))
        v2tMap.Add(New voltAndTemp(0.1200, 131.0))
        v2tMap.Add(New voltAndTemp(0.1170, 132.0))
        v2tMap.Add(New voltAndTemp(0.1150, 133.0))
        v2tMap.Add(New voltAndTemp(0.1130, 134.0))
        v2tMap.Add(New voltAndTemp(0.1110, 135.0))
        v2tMap.Add(New voltAndTemp(0.1090, 136.0))
        v2tMap.Add(New voltAndTemp(0.1060, 137.0))
        v2tMap.Add(New voltAndTemp(0.1040, 138.0))
        v2tMap.Add(New voltAndTemp(0.1020, 139.0))
        ' From here the steps alternate between 0.0010 and 0.0020 at the table's four-decimal
        ' resolution, so the interpolation slope jumps between one degree and half a degree per
        ' 0.0010 from one row to the next.
        v2tMap.Add(New voltAndTemp(0.1000, 140.0))
        v2tMap.Add(New voltAndTemp(0.0990, 141.0))
        v2tMap.Add(New voltAndTemp(0.0970, 142.0))
        v2tMap.Add(New voltAndTemp(0.0950, 143.0))
        v2tMap.Add(New voltAndTemp(0.0930, 144.0))
        v2tMap.Add(New voltAndTemp(0.0910, 145.0))
        v2tMap.Add(New voltAndTemp(0.0900, 146.0))
        v2tMap.Add(New voltAndTemp(0.0880, 147.0))
        v2tMap.Add(New voltAndTemp(0.0860, 148.0))
        v2tMap.Add(New voltAndTemp(0.0850, 149.0))
        v2tMap.Add(New voltAndTemp(0.0830, 150.0))
        v2tMap.Add(New voltAndTemp(0.0820, 151.0))
        v2tMap.Add(New voltAndTemp(0.0800, 152.0))
        v2tMap.Add(New voltAndTemp(0.0790, 153.0))
        v2tMap.Add(New voltAndTemp(0.0770, 154.0))
        v2tMap.Add(New voltAndTemp(0.0760, 155.0))
        v2tMap.Add(New voltAndTemp(0.0750, 156.0))
        v2tMap.Add(New voltAndTemp(0.0730, 157.0))
        v2tMap.Add(New voltAndTemp(0.0720, 158.0))
        v2tMap.Add(New voltAndTemp(0.0710, 159.0))
        v2tMap.Add(New voltAndTemp(0.0700, 160.0))
        v2tMap.Add(New voltAndTemp(0.0680, 161.0))
        v2tMap.Add(New voltAndTemp(0.0670, 162.0))
        v2tMap.Add(New voltAndTemp(0.0660, 163.0))
        v2tMap.Add(New voltAndTemp(0.0650, 164.0))
        v2tMap.Add(New voltAndTemp(0.0640, 165.0))
        v2tMap.Add(New voltAndTemp(0.0630, 166.0))
        v2tMap.Add(New voltAndTemp(0.0620, 167.0))
        v2tMap.Add(New voltAndTemp(0.0610, 168.0))
        v2tMap.Add(New voltAndTemp(0.0600, 169.0))
        v2tMap.Add(New voltAndTemp(0.0590, 170.0))
        v2tMap.Add(New voltAndTemp(0.0580, 171.0))
        v2tMap.Add(New voltAndTemp(0.0570, 172.0))
        v2tMap.Add(New voltAndTemp(0.0560, 173.0))
        v2tMap.Add(New voltAndTemp(0.0550, 174.0))
        v2tMap.Add(New voltAndTemp(0.0540, 175.0))
        v2tMap.Add(New voltAndTemp(0.0530, 176.0))
        v2tMap.Add(New voltAndTemp(0.0520, 177.0))
        v2tMap.Add(New voltAndTemp(0.0510, 178.0))
        v2tMap.Add(New voltAndTemp(0.0500, 179.0))
        ' Row 180 repeats 0.0500. Because matching needs pVolt strictly above a row, anything
        ' above 0.0500 stops at the 179 row first, and 0.0500 or less matches neither row and
        ' returns 0.
        v2tMap.Add(New voltAndTemp(0.0500, 180.0))

    End Sub
End Module
