''' <summary>
''' Holds a best lap time, an average and five sector best times in seconds, each best paired with
''' an integer At value. Clear resets every time to 99.99 and every At to 0. simLapBest adds up the
''' sector bests that have a nonzero At.
''' </summary>
Public Class CBestTimeData
    Property lapBest As Double 'BestLapTime (sec)
    Property lapBestAt As Integer

    Property lapAve As Double

    ReadOnly Property simLapBest As Double
        Get
            ' Sector 1 is always counted, whatever its At value. For example, sector 1 at 30.5 and
            ' sector 2 at 31.2 with At 3, with the rest cleared, gives 61.7.
            Dim ret As Double = sector1Best
            If sector2BestAt > 0 Then ret += sector2Best
            If sector3BestAt > 0 Then ret += sector3Best
            If sector4BestAt > 0 Then ret += sector4Best
            If sector5BestAt > 0 Then ret += sector5Best
            Return ret
        End Get
    End Property

    Property sector1Best As Double
    Property sector1BestAt As Integer

    Property sector2Best As Double
    Property sector2BestAt As Integer

    Property sector3Best As Double
    Property sector3BestAt As Integer

    Property sector4Best As Double
    Property sector4BestAt As Integer

    Property sector5Best As Double
    Property sector5BestAt As Integer

    Sub Clear()
        lapBest = 99.99
        lapBestAt = 0

        lapAve = 99.99

        sector1Best = 99.99
        sector1BestAt = 0

        sector2Best = 99.99
        sector2BestAt = 0

        sector3Best = 99.99
        sector3BestAt = 0

        sector4Best = 99.99
        sector4BestAt = 0

        sector5Best = 99.99
        sector5BestAt = 0

    End Sub

End Class
