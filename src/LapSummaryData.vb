''' <summary>
''' Per-lap summary. Only lapTime is computed here; every other value is stored exactly as the
''' caller sets it.
''' </summary>
Public Class CLapSummaryData
    ''' <summary>
    ''' Only the sector list gets a starting value here; every other field keeps its type's default
    ''' of zero until the caller sets it.
    ''' </summary>
    Public Sub New()
        ' The list starts empty so sectors can be added without a null check, though the setter
        ' can still replace it with Nothing.
        sectorTimeList = New List(Of SectorTimeData)
    End Sub

    ''' <summary>
    ''' Stored as given, with no range check, so any Integer, including zero or a negative, is
    ''' accepted.
    ''' </summary>
    Public Property lapNo As Integer
        Get
            Return _lapNo
        End Get
        Set(ByVal value As Integer)
            _lapNo = value
        End Set
    End Property
    Private _lapNo As Integer
    ''' <summary>
    ''' StartRecNo and EndRecNo together mark the inclusive record range that lapTime reads on each
    ''' get, so changing either one changes lapTime at once, with no cached value to refresh.
    ''' </summary>
    Public Property StartRecNo As Integer
        Get
            Return _StartRecNo
        End Get
        Set(ByVal value As Integer)
            _StartRecNo = value
        End Set
    End Property
    Private _StartRecNo As Integer

    ''' <summary>
    ''' Nothing checks this against StartRecNo, so the caller is the one who keeps the end at or
    ''' after the start.
    ''' </summary>
    Public Property EndRecNo As Integer
        Get
            Return _EndRecNo
        End Get
        Set(ByVal value As Integer)
            _EndRecNo = value
        End Set
    End Property
    Private _EndRecNo As Integer

    ''' <summary>
    ''' The time is worked out on every read rather than stored. Visual Basic's / operator divides
    ''' as Double, so the result is not rounded to whole seconds: StartRecNo 0 and EndRecNo 1500
    ''' give 1501 records, which is 15.01 seconds.
    ''' </summary>
    Public ReadOnly Property lapTime As Double
        Get
            ' Record numbers are inclusive, at 100 records per second. StartRecNo 1000 and
            ' EndRecNo 2499 give 1500 records, which is 15.00 seconds. An EndRecNo below
            ' StartRecNo gives a zero or negative time.
            Return (EndRecNo - StartRecNo + 1) / 100 ' 10 millisecs
        End Get
    End Property

    ''' <summary>
    ''' The start, end and average voltages are three independent stored values, and the class never
    ''' works out the average from the other two.
    ''' </summary>
    Public Property battVStart As Double
        Get
            Return _battVStart
        End Get
        Set(ByVal value As Double)
            _battVStart = value
        End Set
    End Property
    Private _battVStart As Double

    Public Property battVEnd As Double
        Get
            Return _battVEnd
        End Get
        Set(ByVal value As Double)
            _battVEnd = value
        End Set
    End Property
    Private _battVEnd As Double

    Public Property battVAve As Double
        Get
            Return _battVAve
        End Get
        Set(ByVal value As Double)
            _battVAve = value
        End Set
    End Property
    Private _battVAve As Double

    ''' <summary>
    ''' Maximum, minimum and average are set separately, so nothing here keeps rpmMin at or below
    ''' rpmMax or keeps rpmAve between them.
    ''' </summary>
    Public Property rpmMax As Integer
        Get
            Return _rpmMax
        End Get
        Set(ByVal value As Integer)
            _rpmMax = value
        End Set
    End Property
    Private _rpmMax As Integer
    Public Property rpmMin As Integer
        Get
            Return _rpmMin
        End Get
        Set(ByVal value As Integer)
            _rpmMin = value
        End Set
    End Property
    Private _rpmMin As Integer
    Public Property rpmAve As Double
        Get
            Return _rpmAve
        End Get
        Set(ByVal value As Double)
            _rpmAve = value
        End Set
    End Property
    Private _rpmAve As Double

    ''' <summary>
    ''' This second group of rpm values is stored apart from rpmMax, rpmMin and rpmAve and is never
    ''' derived from them.
    ''' </summary>
    Public Property rpmFMax As Integer
        Get
            Return _rpmFMax
        End Get
        Set(ByVal value As Integer)
            _rpmFMax = value
        End Set
    End Property
    Private _rpmFMax As Integer
    Public Property rpmFMin As Integer
        Get
            Return _rpmFMin
        End Get
        Set(ByVal value As Integer)
            _rpmFMin = value
        End Set
    End Property
    Private _rpmFMin As Integer
    Public Property rpmFAve As Double
        Get
            Return _rpmFAve
        End Get
        Set(ByVal value As Double)
            _rpmFAve = value
        End Set
    End Property
    Private _rpmFAve As Double

    ''' <summary>
    ''' curAve and mAH are both kept as the caller sets them; neither is computed from the other or
    ''' from lapTime.
    ''' </summary>
    Public Property curAve As Double
        Get
            Return _curAve
        End Get
        Set(ByVal value As Double)
            _curAve = value
        End Set
    End Property
    Private _curAve As Double
    Public Property mAH As Double
        Get
            Return _mAH
        End Get
        Set(ByVal value As Double)
            _mAH = value
        End Set
    End Property
    Private _mAH As Double
    Public Property thP As Double
        Get
            Return _thP
        End Get
        Set(ByVal value As Double)
            _thP = value
        End Set
    End Property
    Private _thP As Double
    ''' <summary>
    ''' The two temperature averages are independent fields with no link between them.
    ''' </summary>
    Public Property temp1Ave As Double
        Get
            Return _temp1Ave
        End Get
        Set(ByVal value As Double)
            _temp1Ave = value
        End Set
    End Property
    Private _temp1Ave As Double
    Public Property temp2Ave As Double
        Get
            Return _temp2Ave
        End Get
        Set(ByVal value As Double)
            _temp2Ave = value
        End Set
    End Property
    Private _temp2Ave As Double
    ''' <summary>
    ''' Held as set, with no sign or range check.
    ''' </summary>
    Public Property gMax As Double
        Get
            Return _gMax
        End Get
        Set(ByVal value As Double)
            _gMax = value
        End Set
    End Property
    Private _gMax As Double

    ''' <summary>
    ''' The setter keeps the reference it is given without copying it, so the caller and this object
    ''' share one list, and a change made through either is seen by both. Nothing here checks that
    ''' the sectors' record ranges fall inside the lap's own range.
    ''' </summary>
    Public Property sectorTimeList As List(Of SectorTimeData)
        Get
            Return _sectorTimeList
        End Get
        Set(ByVal value As List(Of SectorTimeData))
            _sectorTimeList = value
        End Set
    End Property
    Private _sectorTimeList As List(Of SectorTimeData)

End Class
''' <summary>
''' One sector within a lap, timed from an inclusive record range in the same way as the lap.
''' </summary>
Public Class SectorTimeData
    ''' <summary>
    ''' Stored as given, and nothing checks it for uniqueness against the other sectors in a lap's
    ''' list.
    ''' </summary>
    Public Property sectorNo As Integer
        Get
            Return _sectorNo
        End Get
        Set(ByVal value As Integer)
            _sectorNo = value
        End Set
    End Property
    Private _sectorNo As Integer
    ''' <summary>
    ''' Like the lap's fields, these two bounds feed sectorTime on every read and are not checked
    ''' against each other.
    ''' </summary>
    Public Property StartRecNo As Integer
        Get
            Return _StartRecNo
        End Get
        Set(ByVal value As Integer)
            _StartRecNo = value
        End Set
    End Property
    Private _StartRecNo As Integer

    Public Property EndRecNo As Integer
        Get
            Return _EndRecNo
        End Get
        Set(ByVal value As Integer)
            _EndRecNo = value
        End Set
    End Property
    Private _EndRecNo As Integer

    Public ReadOnly Property sectorTime As Double
        Get
            ' This follows the same rule as lapTime, so a single-record sector, with StartRecNo
            ' equal to EndRecNo, lasts 0.01 seconds.
            Return (EndRecNo - StartRecNo + 1) / 100 ' 10 millisecs
        End Get
    End Property

End Class
