''' <summary>
''' Lets the user edit lap boundaries as a list of lap times in seconds, one per line. Button1 turns
''' that list into a lap number on each sample of FormMain.mainData and redraws the per-lap RPM
''' chart. Shown saves every sample's lap, fills the text box from LapSumDataList and draws the
''' chart. FormClosed writes the saved laps back unless the dialog ends with OK, so edits last only
''' after OK.
''' </summary>
Public Class FormLapTimeEdit

    ' The records' laps as they were when the dialog was shown.
    Private lapsAtShown() As UShort

    ' ラップタイムをセットする
    Private Sub SetLapTime()
        ' Samples are taken as 0.01 s apart. Each line's seconds times 100 gives a sample count,
        ' and line i (zero-based) labels the run of samples that begins at the previous lap's last
        ' sample.
        Dim txt() As String
        Dim data As CLogData

        data = FormMain.mainData

        '文頭文末の改行とスペースを取り除く
        TextBoxLapTimeList.Text = TextBoxLapTimeList.Text.Trim()
        TextBoxLapTimeList.Text.Trim(ControlChars.CrLf)

        '改行でSplit
        txt = TextBoxLapTimeList.Text.Split({ControlChars.CrLf, ControlChars.Lf}, StringSplitOptions.None)

        'スタート
        Dim initStartIndex As Integer = 0

        '最後のLapの隙間を埋めるため、1つめのデータから0.01を引く
        If IsNumeric(txt(0)) Then
            txt(0) = (CDbl(txt(0)) - 0.01).ToString
        End If

        'SET実行
        For i = 0 To txt.Count - 1
            ' A non-numeric line writes nothing but still uses up its lap index.
            If IsNumeric(txt(i)) Then
                ' The range is inclusive and starts on the previous lap's last sample, so
                ' neighbouring laps share one boundary sample and the later lap overwrites it. For
                ' example, a second line of 3 starting at sample 500 writes Lap 1 to samples 500
                ' through 800.
                For s = initStartIndex To Math.Truncate((CDbl(txt(i)) * 100)) + initStartIndex
                    If s < data.DataDetailList.Count() Then
                        ' This writes straight into FormMain.mainData; closing without OK puts
                        ' back the laps kept when the dialog was shown.
                        data.DataDetailList(s).Lap = i
                        ' Only indexes inside the list move the start, so lap times longer than
                        ' the data leave it at the last sample written.
                        initStartIndex = s
                    End If
                Next
            End If
        Next
        ' Everything from the last lap's end sample to the end of the data becomes lap txt.Count,
        ' one past the last line's index.
        For s = initStartIndex To data.DataDetailList.Count - 1
            data.DataDetailList(s).Lap = txt.Count
        Next


    End Sub


    ' グラフの更新
    Private Sub UpdateChart()
        Dim i As Integer
        Dim data As CLogData
        Dim graphIndex As Integer

        With Chart1
            .Series.Clear()
            .ChartAreas.Clear()

            '共通部分
            .ChartAreas.Add("ChartAreaRPM")
            .ChartAreas("ChartAreaRPM").AxisY.Minimum = 0
            .Series.Add("RPM0")
            .Series("RPM0").ChartType = DataVisualization.Charting.SeriesChartType.Line
            .Series("RPM0").ChartArea = "ChartAreaRPM"

            .Series.Add("RPM1")
            .Series("RPM1").ChartType = DataVisualization.Charting.SeriesChartType.Line
            .Series("RPM1").ChartArea = "ChartAreaRPM"

            .Series.Add("RPM2")
            .Series("RPM2").ChartType = DataVisualization.Charting.SeriesChartType.Line
            .Series("RPM2").ChartArea = "ChartAreaRPM"

            .Series.Add("RPM3")
            .Series("RPM3").ChartType = DataVisualization.Charting.SeriesChartType.Line
            .Series("RPM3").ChartArea = "ChartAreaRPM"

            .Series.Add("RPM4")
            .Series("RPM4").ChartType = DataVisualization.Charting.SeriesChartType.Line
            .Series("RPM4").ChartArea = "ChartAreaRPM"

            .Series.Add("RPM5")
            .Series("RPM5").ChartType = DataVisualization.Charting.SeriesChartType.Line
            .Series("RPM5").ChartArea = "ChartAreaRPM"
        End With

        '乗っ取り用データ
        data = FormMain.mainData

        ' Only laps 1 to 5 are plotted, each on the series with its number. RPM0 stays empty, and
        ' lap 0 and laps above 5 are not drawn.
        For index = 1 To 5
            graphIndex = 0
            '=================
            'RPM   
            For i = 0 To data.DataDetailList.Count - 1
                If data.DataDetailList(i).Lap = index Then
                    graphIndex += 1
                    ' X is the sample's position within its lap divided by 100, which is seconds
                    ' into the lap at 0.01 s per sample. Y is column 5 of RPM for that sample.
                    Chart1.Series("RPM" + index.ToString).Points.AddXY(graphIndex / 100.0, data.RPM(i, 5))
                End If
            Next
        Next

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        SetLapTime()
        UpdateChart()

    End Sub

    Private Sub FormLapTimeEdit_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' This is taken before any edit and is what FormClosed writes back, so it must run before
        ' Button1 can change laps.
        lapsAtShown = FormMain.mainData.DataDetailList.Select(Function(d) d.Lap).ToArray()
        UpdateChart()
        UpdateLapList()
    End Sub

    Private Sub UpdateLapList()
        TextBoxLapTimeList.Text = ""
        For i = 0 To FormMain.mainData.LapSumDataList.Count - 1
            ' Two decimals match the 0.01 s sample step that SetLapTime reads back.
            TextBoxLapTimeList.Text = TextBoxLapTimeList.Text + FormMain.mainData.LapSumDataList(i).lapTime.ToString("0.00") + ControlChars.CrLf
        Next
    End Sub

    Private Sub ButtonOk_Click(sender As Object, e As EventArgs) Handles ButtonOk.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub FormLapTimeEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Any close without OK, including the window's close button, restores every sample's lap
        ' from the saved copy.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            For s = 0 To lapsAtShown.Count - 1
                FormMain.mainData.DataDetailList(s).Lap = lapsAtShown(s)
            Next
        End If
    End Sub
End Class
