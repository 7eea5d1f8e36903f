''' <summary>
''' Holds one logged sample as raw sensor counts and turns them into calibrated readings on demand,
''' using the calibration and layout values in Header, which must be set before any property that
''' reads it. Setters and public fields store counts untouched, and every derived property
''' recomputes from them on each read, so later changes to Header or DataFormat change all results.
''' Acceleration is rotated into the car's frame by mounting direction, analog channels are scaled
''' according to DataFormat, and temperatures go through v2t.Volt2Temp, which returns 0 until
''' v2t.init has filled its table.
''' </summary>
Public Class CLogDataDetail
    Public Header As CLogDataHeader
    ''' <summary>
    ''' Only formats 1 and 2 are handled. At the default 0, BattV, RecV, Current, vTemp1 and vTemp2
    ''' reach the end of their getters and return 0.
    ''' </summary>
    Public DataFormat As Integer = 0
    Public ID As Integer
    Public RowID As Integer

    Public Property rawAccX As Integer
        Get
            ' Each mounting step rotates the offset-corrected (X, Y) pair by 90 degrees: 1 gives
            ' (X, Y), 2 gives (Y, -X), 3 gives (-X, -Y) and 4 gives (-Y, X). rawAccY follows the
            ' same table, so the two axes stay consistent.
            Select Case Header.LoggerMountedDirection
                Case 1 ' from DASH  of the car facing forawrd
                    Return _rawAccX - Header.AX0G
                Case 2 ' from LEFT of the car facing forawrd
                    Return _rawAccY - Header.AY0G
                Case 3 ' from REAR  of the car facing forawrd
                    Return (_rawAccX - Header.AX0G) * -1
                Case 4 ' from RIGHT of the car facing forawrd
                    Return (_rawAccY - Header.AY0G) * -1
                Case Else
                    Return _rawAccX - Header.AX0G
            End Select
        End Get
        Set(ByVal value As Integer)
            ' Stores the uncorrected count, so a read returns the offset-subtracted and possibly
            ' swapped value, not what was written.
            _rawAccX = value
        End Set
    End Property
    Private _rawAccX As Short
    Public ReadOnly Property AccX As Double
        Get
            ' A count of 32767 maps to 8.0, so a corrected count of 4096 reads about 1.0001.
            Return rawAccX / 32767.0 * 8.0
        End Get
    End Property

    Public Property rawAccY As Integer
        Get
            Select Case Header.LoggerMountedDirection
                Case 1 ' from DASH  of the car facing forawrd
                    Return _rawAccY - Header.AY0G
                Case 2 ' from LEFT of the car facing forawrd
                    Return (_rawAccX - Header.AX0G) * -1
                Case 3 ' from REAR  of the car facing forawrd
                    Return (_rawAccY - Header.AY0G) * -1
                Case 4 ' from RIGHT of the car facing forawrd
                    Return _rawAccX - Header.AX0G
                Case Else
                    Return _rawAccY - Header.AY0G
            End Select
        End Get
        Set(ByVal value As Integer)
            _rawAccY = value
        End Set
    End Property
    Private _rawAccY As Short
    Public ReadOnly Property AccY As Double
        Get
            Return rawAccY / 32767.0 * 8.0
        End Get
    End Property

    Public Property rawAccZ As Integer
        Get
            ' Z takes no mounting rotation. Format version 0 keeps the sign, and every other
            ' version inverts it.
            Select Case Header.DataFormatVer
                Case 0
                    Return _rawAccZ - Header.AZ0G
                Case Else
                    Return (_rawAccZ - Header.AZ0G) * -1
            End Select
        End Get
        Set(ByVal value As Integer)
            _rawAccZ = value
        End Set
    End Property
    Private _rawAccZ As Short
    Public ReadOnly Property AccZ As Double
        Get
            Return rawAccZ / 32767.0 * 8.0
        End Get
    End Property

    Public ReadOnly Property LongAcc As Double
        Get
            Return AccX * (-1)
        End Get
    End Property
    Public ReadOnly Property LatAcc As Double
        Get
            Return AccY * (-1)
        End Get
    End Property
    Public ReadOnly Property VertAcc As Double
        Get
            Return AccZ * (-1)
        End Get
    End Property

    Public rawAngVX As Short
    Public rawAngVY As Short
    Public rawAngVZ As Short
    Public ReadOnly Property AngVX As Double
        Get
            ' 0.07 per count: 1000 reads 70.0, and the Short limit of 32767 reads about 2293.7.
            Return rawAngVX * 0.07
        End Get
    End Property
    Public ReadOnly Property AngVY As Double
        Get
            Return rawAngVY * 0.07
        End Get
    End Property
    Public ReadOnly Property AngVZ As Double
        Get
            Return rawAngVZ * 0.07
        End Get
    End Property

    Public rawGyroTemp As UShort
    Public ReadOnly Property GyroTemp As Integer
        Get
            Return rawGyroTemp
        End Get
    End Property

    Public Property rawST As UShort
        Get
            ' The setter keeps all 16 bits, but the getter divides by 16 and truncates. Storing
            ' 4660 reads back 291, and rawTH behaves the same way.
            Return Math.Truncate(_rawST / 16)
        End Get
        Set(ByVal value As UShort)
            _rawST = value
        End Set
    End Property
    Private _rawST As UShort
    Public ReadOnly Property ST As Double
        Get
            Dim stRotationRange As Integer = 1
            With Header
                ' In both layouts, movement toward STLeft comes out positive and movement toward
                ' STRight negative. With STLeft 100, STNeutral 200 and STRight 300, rawST 250
                ' takes range 200 - 300 = -100, giving 50 / -100 * 100 = -50, while rawST 150
                ' gives +50.
                If .STLeft < .STRight Then ' typical config. for ALL cars
                    If rawST >= .STNeutral Then stRotationRange = .STNeutral - .STRight Else stRotationRange = .STLeft - .STNeutral
                Else ' typically not used
                    If rawST >= .STNeutral Then stRotationRange = (.STNeutral - .STLeft) * -1 Else stRotationRange = (.STRight - .STNeutral) * -1
                End If
                If .THNeutral = 0 Then Return rawST   ' assume if .THNeutral is zero then the config is not set

                Dim stVal As Double = (rawST - .STNeutral) / stRotationRange * 100
                ' A zero range also ends as NaN: a non-zero offset divides to infinity and fails
                ' this test, and a zero offset gives 0/0.
                If Math.Abs(stVal) > 150 Then Return Double.NaN
                Return stVal
            End With
        End Get
    End Property

    Public Property rawTH As UShort
        Get
            Return Math.Truncate(_rawTH / 16)
        End Get
        Set(ByVal value As UShort)
            _rawTH = value
        End Set
    End Property
    Private _rawTH As UShort
    Public ReadOnly Property TH As Double
        Get
            Dim thRotationRange As Integer = 1
            With Header
                ' In both layouts, movement toward THHi is positive and movement toward THBreak
                ' negative. With THBreak 100, THNeutral 200 and THHi 400, rawTH 300 gives 100 /
                ' 200 * 100 = 50, and rawTH 150 gives -50 / 100 * 100 = -50.
                If .THBreak < .THHi Then
                    If rawTH >= .THNeutral Then thRotationRange = .THHi - .THNeutral Else thRotationRange = .THNeutral - .THBreak
                    ' if neutral equals or lower than THBreak, the uncalibrated value would take a drastically big portion of the throttle range unless all the THBreak is zero
                Else
                    If rawTH >= .THNeutral Then thRotationRange = (.THBreak - .THNeutral) * -1 Else thRotationRange = (.THNeutral - .THHi) * -1
                End If
                If .THNeutral = 0 Then Return rawTH

                Dim thVal As Double = (rawTH - .THNeutral) / thRotationRange * 100
                If Math.Abs(thVal) > 150 Then Return Double.NaN
                Return thVal
            End With
        End Get
    End Property

    Public rawBattV As UShort
    Public ReadOnly Property BattV As Double
        Get
            Select Case DataFormat
                Case 1
                    ' For format 2 with raw 5000, slope 1 and offset 0, the result is 5000 *
                    ' 0.002688172 = 13.44.
                    Return rawBattV * 0.0005554 * Header.BattSlope + Header.BattOffset
                Case 2
                    Return rawBattV * 0.002688172 * Header.BattSlope + Header.BattOffset
            End Select
        End Get
    End Property

    Public rawRecV As UShort
    Public ReadOnly Property RecV As Double
        Get
            Select Case DataFormat
                Case 1
                    ' Format 1 has no such reading and reports NaN. Format 2 reuses the battery
                    ' slope and offset.
                    Return Double.NaN
                Case 2
                    Return rawRecV * 0.002688172 * Header.BattSlope + Header.BattOffset
            End Select
        End Get
    End Property

    Public rawCurrent As UShort
    Public ReadOnly Property Current As Double
        Get
            Select Case DataFormat
                Case 1
                    Return Double.NaN
                Case 2
                    If Header.CurrentSlope = 0 Then
                        Return rawCurrent * 0.0180000 ' for old FW, old logger, this new formula won't work for default data
                    Else
                        Return rawCurrent * 0.0180000 * Header.CurrentSlope + Header.CurrentOffset
                    End If
            End Select
        End Get
    End Property

    Public rawRPM As UShort
    Public ReadOnly Property RPM As Integer
        Get
            ' rawRPM acts as a period: RPM = 15,000,000 * pulses / rawRPM, truncated. With 2
            ' pulses per revolution, raw 7500 gives 4000. The negative sentinels keep the two
            ' reserved counts apart from real speeds.
            If rawRPM = 0 Then
                Return -2 ' invalid 
            ElseIf rawRPM = &HFFFF Then ' default value is NOT an error
                Return -1
            Else
                Return Math.Truncate(15000000.0 / (rawRPM / Header.NumberOfPulsesPerRevolution))
            End If
        End Get
    End Property

    Public rawTemp1 As UShort
    Public ReadOnly Property vTemp1 As Double
        Get
            Select Case DataFormat
                Case 1
                    Return rawTemp1 * 0.000050354 * Header.Temp1Slope + Header.Temp1Offset
                Case 2
                    Return rawTemp1 * 0.00024438 * Header.Temp1Slope + Header.Temp1Offset
            End Select
        End Get
    End Property
    Public ReadOnly Property Temp1 As Double
        Get
            ' For format 2 with raw 4095, slope 1 and offset 0, vTemp1 is about 1.0007. That lies
            ' just above the 1.0000 row for 36, so the result is about 35.96.
            Return v2t.Volt2Temp(vTemp1)
        End Get
    End Property

    Public rawTemp2 As UShort
    Public ReadOnly Property vTemp2 As Double
        Get
            Select Case DataFormat
                Case 1
                    Return Double.NaN
                Case 2
                    Return rawTemp2 * 0.00024438 * Header.Temp2Slope + Header.Temp2Offset
            End Select
        End Get
    End Property
    Public ReadOnly Property Temp2 As Double
        Get
            ' In format 1 vTemp2 is NaN, which fails every comparison in Volt2Temp, so Temp2 comes
            ' out as 0.
            Return v2t.Volt2Temp(vTemp2)
        End Get
    End Property

    Public Lap As UShort
    Public Sector As UShort
    Public beaconRaw1 As UShort
    Public beaconRaw2 As UShort
    Public beaconRaw3 As UShort
    Public beaconRaw4 As UShort
    Public beaconRaw5 As UShort
    Public beaconRaw6 As UShort
    Public ReadOnly Property BeaconBitStr As String
        Get
            ' Gives six 16-digit groups joined by single spaces, 101 characters in all. A
            ' beaconRaw1 of 5 shows as 0000000000000101.
            Return Convert.ToString(beaconRaw1, 2).PadLeft(16, "0"c) + " " _
                + Convert.ToString(beaconRaw2, 2).PadLeft(16, "0"c) + " " _
                + Convert.ToString(beaconRaw3, 2).PadLeft(16, "0"c) + " " _
                + Convert.ToString(beaconRaw4, 2).PadLeft(16, "0"c) + " " _
                + Convert.ToString(beaconRaw5, 2).PadLeft(16, "0"c) + " " _
                + Convert.ToString(beaconRaw6, 2).PadLeft(16, "0"c)
        End Get
    End Property

End Class
