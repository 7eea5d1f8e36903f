' Sets up the axes, scales and layout of two multi-area charts on the main form, and lines up five
' picture boxes beside Chart1's bands. The axis methods take each area's Y range and grid spacing
' from My.Settings, the gMaxLong and gMaxLat fields, mainData.PropoSetuped and the selected
' indexes of three range combo boxes. They give every X axis the same grid: a major step of 5 and
' a dashed minor step of 1. The position methods place all areas of a chart over one shared outer
' rectangle and separate them only by the vertical offset of each inner plot, so the areas read as
' one column of bands. MoveAxisTitle turns Chart1's pixel height into tops for five picture boxes,
' one per band, in the same top-to-bottom order.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    '--------------------------------------------------------------------------
    'チャートエリアについて
    'この辺りがないと動かない　値取り出しているので削ると処理に失敗する
    '--------------------------------------------------------------------------

    'グラフの各軸の属性設定
    Private Sub DrawChartInitAxisChart1()
        ' Every ChartArea is looked up by its name string, so these strings must match the area
        ' names the chart holds. Only axis appearance, range and spacing are set here; where each
        ' band sits comes from DrawChartInitPosChart1.
        With Me.Chart1
            With .ChartAreas("ChartAreaRPM").AxisY
                .LineColor = Color.LightGray
                .MajorGrid.LineColor = Color.LightGray
                .MajorTickMark.Enabled = False
                ' The settings hold the RPM range in thousands, so RPMMin 2 and RPMMax 12 give an
                ' axis from 2000 to 12000.
                .Minimum = My.Settings.RPMMin * 1000
                .Maximum = My.Settings.RPMMax * 1000

                Dim rpmScale As Integer
                ' This is the span of the axis in the same units as Minimum and Maximum, and it
                ' alone decides the step chosen below.
                rpmScale = (My.Settings.RPMMax - My.Settings.RPMMin) * 1000

                ' Label, tick and grid steps are kept equal and chosen so the span shows at most
                ' ten steps. A span of 15000 (settings 0 to 15) falls in the second branch and
                ' gets a 2000 step, which is 7.5 steps. A span above 50000 matches no branch, and
                ' the three interval properties keep whatever values they already held.
                If rpmScale <= 10000 Then
                    .Interval = 1000
                    .MajorTickMark.Interval = 1000
                    .MajorGrid.Interval = 1000

                ElseIf rpmScale <= 20000 Then
                    .Interval = 2000
                    .MajorTickMark.Interval = 2000
                    .MajorGrid.Interval = 2000

                ElseIf rpmScale <= 50000 Then
                    .Interval = 5000
                    .MajorTickMark.Interval = 5000
                    .MajorGrid.Interval = 5000

                End If

            End With

            ' The same major step of 5 and dashed minor step of 1 are used on every X axis in both
            ' charts, so bands with the same X range show vertical grid lines at the same
            ' positions. Labels stay hidden here, so the Format has no effect unless they are
            ' turned on.
            With .ChartAreas("ChartAreaRPM").AxisX
                .LineColor = Color.LightGray
                .MajorTickMark.Enabled = False
                .Interval = 5
                .LabelStyle.Enabled = False
                .LabelStyle.Format = "0.00"
                .MajorGrid.LineColor = Color.LightGray
                .MinorGrid.Enabled = True
                .MinorGrid.Interval = 1
                .MinorGrid.LineColor = Color.LightGray
                .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
            End With

            With .ChartAreas("ChartAreaAccLong").AxisY
                .LineColor = Color.LightGray
                .MajorTickMark.Enabled = False

                ' The range is symmetric about zero: gMaxLong 2 gives an axis from -2 to 2.
                .Minimum = gMaxLong * -1
                .Maximum = gMaxLong
                .Crossing = 0
                .MajorGrid.LineColor = Color.LightGray
                .MinorGrid.LineColor = Color.LightGray
                .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash

                ' The major step is half of gMaxLong and the dashed minor step is a quarter, which
                ' gives five major lines. For example, gMaxLong 3 spans -3 to 3 with lines at -3,
                ' -1.5, 0, 1.5 and 3, and minor lines every 0.75. Only 1 to 5 and 8 are handled;
                ' any other value still sets Minimum and Maximum but keeps the intervals and
                ' minor-grid state already on the axis.
                Select Case gMaxLong
                    Case 1
                        .Interval = 0.5
                        .MajorTickMark.Interval = 0.5
                        .MajorGrid.Interval = 0.5
                        .MinorGrid.Enabled = True
                        .MinorGrid.Interval = 0.25
                    Case 2
                        .Interval = 1
                        .MajorTickMark.Interval = 1
                        .MajorGrid.Interval = 1
                        .MinorGrid.Enabled = True
                        .MinorGrid.Interval = 0.5
                    Case 3
                        .Interval = 1.5
                        .MajorTickMark.Interval = 1.5
                        .MajorGrid.Interval = 1.5
                        .MinorGrid.Enabled = True
                        .MinorGrid.Interval = 0.75
                    Case 4
                        .Interval = 2
                        .MajorTickMark.Interval = 2
                        .MajorGrid.Interval = 2
                        .MinorGrid.Enabled = True
                        .MinorGrid.Interval = 1
                    Case 5
                        .Interval = 2.5
                        .MajorTickMark.Interval = 2.5
                        .MajorGrid.Interval = 2.5
                        .MinorGrid.Enabled = True
                        .MinorGrid.Interval = 1.25
                    Case 8
                        .Interval = 4
                        .MajorTickMark.Interval = 4
                        .MajorGrid.Interval = 4
                        .MinorGrid.Enabled = True
                        .MinorGrid.Interval = 2
                End Select
            End With

            ' This band uses the same scheme as the ChartAreaAccLong band but is driven by
            ' gMaxLat. The two Select blocks are separate copies, so edit both if the two bands
            ' should stay spaced alike.
            With .ChartAreas("ChartAreaAccLat").AxisY
                .LineColor = Color.LightGray
                .MajorTickMark.Enabled = False
                .Minimum = gMaxLat * -1
                .Maximum = gMaxLat
                .Crossing = 0
                .MajorGrid.LineColor = Color.LightGray
                .MinorGrid.LineColor = Color.LightGray
                .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash

                ' For example, gMaxLat 8 gives -8 to 8 with major lines every 4 and minor lines
                ' every 2.
                Select Case gMaxLat
                    Case 1
                        .Interval = 0.5
                        .MajorTickMark.Interval = 0.5
                        .MajorGrid.Interval = 0.5
                        .MinorGrid.Enabled = True
                        .MinorGrid.Interval = 0.25
                    Case 2
                        .Interval = 1
                        .MajorTickMark.Interval = 1
                        .MajorGrid.Interval = 1
                        .MinorGrid.Enabled = True
                        .MinorGrid.Interval = 0.5
                    Case 3
                        .Interval = 1.5
                        .MajorTickMark.Interval = 1.5
                        .MajorGrid.Interval = 1.5
                        .MinorGrid.Enabled = True
                        .MinorGrid.Interval = 0.75
                    Case 4
                        .Interval = 2
                        .MajorTickMark.Interval = 2
                        .MajorGrid.Interval = 2
                        .MinorGrid.Enabled = True
                        .MinorGrid.Interval = 1
                    Case 5
                        .Interval = 2.5
                        .MajorTickMark.Interval = 2.5
                        .MajorGrid.Interval = 2.5
                        .MinorGrid.Enabled = True
                        .MinorGrid.Interval = 1.25
                    Case 8
                        .Interval = 4
                        .MajorTickMark.Interval = 4
                        .MajorGrid.Interval = 4
                        .MinorGrid.Enabled = True
                        .MinorGrid.Interval = 2
                End Select
            End With

            ' This X axis matches the RPM band's X axis. Its labels are off because only the
            ' lowest band of the chart shows X labels.
            With .ChartAreas("ChartAreaAccLong").AxisX
                .LineColor = Color.LightGray
                .MajorTickMark.Enabled = False
                .LabelStyle.Enabled = False
                .Interval = 5
                .MajorGrid.LineColor = Color.LightGray
                .MinorGrid.Enabled = True
                .MinorGrid.Interval = 1
                .MinorGrid.LineColor = Color.LightGray
                .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
            End With
            With .ChartAreas("ChartAreaAccLat").AxisX
                .LineColor = Color.LightGray
                .MajorTickMark.Enabled = False
                .LabelStyle.Enabled = False
                .Interval = 5
                .MajorGrid.LineColor = Color.LightGray
                .MinorGrid.Enabled = True
                .MinorGrid.Interval = 1
                .MinorGrid.LineColor = Color.LightGray
                .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
            End With

            With .ChartAreas("ChartAreaRadioTH").AxisY
                .LineColor = Color.LightGray
                .MajorTickMark.Enabled = False
                .Crossing = 0
                ' When mainData.PropoSetuped is true, the band gets a fixed scale from -100 to
                ' 100, with major lines at -100, -50, 0, 50 and 100 and dashed minor lines every
                ' 25.
                If mainData.PropoSetuped Then
                    .Minimum = -100
                    .Maximum = 100
                    .Interval = 50
                    .MajorTickMark.Interval = 50
                    .MajorGrid.Interval = 50
                    .MajorGrid.LineColor = Color.LightGray
                    .MinorGrid.Enabled = True
                    .MinorGrid.Interval = 25
                    .MinorGrid.LineColor = Color.LightGray
                    .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                Else
                    ' NaN lets the chart pick the range from the data. Only the range and the
                    ' minor grid are reset in this branch; Interval and the major tick and grid
                    ' intervals keep any value set by an earlier call that took the other branch.
                    .Minimum = Double.NaN
                    .Maximum = Double.NaN

                    .MinorGrid.Enabled = False
                End If
            End With

            With .ChartAreas("ChartAreaRadioTH").AxisX
                .LineColor = Color.LightGray
                .MajorTickMark.Enabled = False
                .LabelStyle.Enabled = False
                .Interval = 5
                .MajorGrid.LineColor = Color.LightGray
                .MinorGrid.Enabled = True
                .MinorGrid.Interval = 1
                .MinorGrid.LineColor = Color.LightGray
                .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
            End With

            ' This is the same two-way choice as the RadioTH band, keyed on the same flag, so both
            ' bands switch between the fixed and the automatic scale together.
            With .ChartAreas("ChartAreaRadioST").AxisY
                .LineColor = Color.LightGray
                .MajorTickMark.Enabled = False
                If mainData.PropoSetuped Then
                    .Minimum = -100
                    .Maximum = 100
                    .Interval = 50
                    .MajorTickMark.Interval = 50
                    .MajorGrid.Interval = 50
                    .MajorGrid.LineColor = Color.LightGray
                    .MinorGrid.Enabled = True
                    .MinorGrid.Interval = 25
                    .MinorGrid.LineColor = Color.LightGray
                    .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                Else
                    .Minimum = Double.NaN
                    .Maximum = Double.NaN
                    .MinorGrid.Enabled = False

                End If
            End With

            ' ChartAreaRadioST is the lowest band of Chart1, so it is the only X axis in that
            ' chart with labels turned on; values print with two decimals, for example 12.50.
            With .ChartAreas("ChartAreaRadioST").AxisX
                .LineColor = Color.LightGray
                .MajorTickMark.Enabled = False
                .LabelStyle.Enabled = True
                .LabelStyle.Format = "0.00"
                .Interval = 5
                .MajorGrid.LineColor = Color.LightGray
                .MinorGrid.Enabled = True
                .MinorGrid.Interval = 1
                .MinorGrid.LineColor = Color.LightGray
                .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash

            End With
        End With
    End Sub


    '各グラフの位置設定
    Private Sub DrawChartInitPosChart1()

        ' All five areas get the same outer Position, which covers nearly the whole chart and
        ' starts 3 percent down. They are told apart only by InnerPlotPosition, whose values are
        ' percentages of that shared area. The stacking therefore depends on every Position
        ' staying identical; changing one area's Position moves its band out of line with the
        ' rest.
        With Me.Chart1
            Dim LengthY As Double '作図単位長　Graph1をベースにFontsizeは１に近いほどよい pixel
            Dim LengthX As Double '作図単位長 Graph1をベースにFontsizeは１に近いほどよい pixel

            ' With LengthY 19 and LengthX 16, band n starts at 19·n percent and is 16 percent
            ' tall: 0–16, 19–35, 38–54, 57–73 and 76–92. This leaves a 3-percent gap between
            ' bands, and the last 8 percent of the area below the RadioST plot, whose X labels are
            ' the only ones shown.
            LengthY = 20 - 1 'pixel
            LengthX = LengthY - 3
            Dim LeftEdge As Integer = 0
            ' Every inner plot starts 4 percent in from the area's left edge, which leaves a strip
            ' to the left of each plot.
            Dim LeftSpace As Integer = 4

            ' These are the shared outer size of every area, in percent of the chart.
            Dim gWidth As Integer = 99
            Dim gHeight As Integer = 100

            ' Y 0 puts the top band flush with the top of the shared area, which itself sits 3
            ' percent below the top of the chart.
            With .ChartAreas("ChartAreaRPM").InnerPlotPosition
                .Auto = False
                .Width = 100 'パーセント
                .Height = LengthX 'LengthXなのは、左のRPM,Long,Latと並び位置をそろえたいから
                .X = LeftSpace
                .Y = 0
            End With
            With .ChartAreas("ChartAreaRPM").Position
                .Auto = False
                .Width = gWidth 'パーセント
                .Height = gHeight
                .X = LeftEdge
                .Y = 3
            End With
            ' The second band starts one LengthY (19 percent) down, and each later band adds
            ' another 19.
            With .ChartAreas("ChartAreaAccLong").InnerPlotPosition
                .Auto = False
                .Width = 100 'パーセント
                .Height = LengthX
                .X = LeftSpace
                .Y = LengthY
            End With
            With .ChartAreas("ChartAreaAccLong").Position
                .Auto = False
                .Width = gWidth 'パーセント
                .Height = gHeight
                .X = LeftEdge
                .Y = 3
            End With
            With .ChartAreas("ChartAreaAccLat").InnerPlotPosition
                .Auto = False
                .Width = 100 'パーセント
                .Height = LengthX
                .X = LeftSpace
                .Y = LengthY * 2
            End With
            With .ChartAreas("ChartAreaAccLat").Position
                .Auto = False
                .Width = gWidth 'パーセント
                .Height = gHeight
                .X = LeftEdge
                .Y = 3
            End With
            With .ChartAreas("ChartAreaRadioTH").InnerPlotPosition
                .Auto = False
                .Width = 100 'パーセント
                .Height = LengthX
                .X = LeftSpace
                .Y = LengthY * 3
            End With
            With .ChartAreas("ChartAreaRadioTH").Position
                .Auto = False
                .Width = gWidth 'パーセント
                .Height = gHeight
                .X = LeftEdge
                .Y = 3
            End With
            ' This last band runs from 76 to 92 percent. The band order here, multipliers 0 to 4,
            ' is the same order MoveAxisTitle uses for its picture boxes.
            With .ChartAreas("ChartAreaRadioST").InnerPlotPosition
                .Auto = False
                .Width = 100 'パーセント
                .Height = LengthX
                .X = LeftSpace
                .Y = LengthY * 4
            End With
            With .ChartAreas("ChartAreaRadioST").Position
                .Auto = False
                .Width = gWidth 'パーセント
                .Height = gHeight
                .X = LeftEdge
                .Y = 3
            End With
        End With
    End Sub
    ''' <summary>
    ''' Chart2 uses the same overlay scheme as DrawChartInitPosChart1, but with four bands instead
    ''' of five, so each band can be taller.
    ''' </summary>
    Private Sub DrawChartInitPosChart2()
        With Me.Chart2
            Dim LengthY As Double '作図単位長　Fontsizeは１に近いほどよい pixel
            Dim LengthX As Double '作図単位長 Fontsizeは１に近いほどよい pixel
            ' LengthY 24 and LengthX 21 give bands at 0–21, 24–45, 48–69 and 72–93 percent, again
            ' with 3-percent gaps, and leave 7 percent under the Current plot.
            LengthY = 25 - 1 'pixel
            LengthX = LengthY - 3
            Dim LeftEdge As Integer = 0
            Dim LeftSpace As Integer = 4

            Dim gWidth As Integer = 99
            Dim gHeight As Integer = 100

            With .ChartAreas("ChartAreaTemp1").InnerPlotPosition
                .Auto = False
                .Width = 100 'パーセント
                .Height = LengthX 'LengthXなのは、左のRPM,Long,Latと並び位置をそろえたいから
                .X = LeftSpace
                .Y = 0
            End With
            With .ChartAreas("ChartAreaTemp1").Position
                .Auto = False
                .Width = gWidth 'パーセント
                .Height = gHeight
                .X = LeftEdge
                .Y = 3
            End With
            'ChartAreaTemp2
            With .ChartAreas("ChartAreaTemp2").InnerPlotPosition
                .Auto = False
                .Width = 100 'パーセント
                .Height = LengthX
                .X = LeftSpace
                .Y = LengthY
            End With
            With .ChartAreas("ChartAreaTemp2").Position
                .Auto = False
                .Width = gWidth 'パーセント
                .Height = gHeight
                .X = LeftEdge
                .Y = 3
            End With
            With .ChartAreas("ChartAreaVOLT").InnerPlotPosition
                .Auto = False
                .Width = 100 'パーセント
                .Height = LengthX
                .X = LeftSpace
                .Y = LengthY * 2
            End With
            With .ChartAreas("ChartAreaVOLT").Position
                .Auto = False
                .Width = gWidth 'パーセント
                .Height = gHeight
                .X = LeftEdge
                .Y = 3
            End With
            ' This area name has no ChartArea prefix, and the lookup string must stay exactly as
            ' written here and in DrawChartInitAxisChart2.
            With .ChartAreas("Current").InnerPlotPosition
                .Auto = False
                .Width = 100 'パーセント
                .Height = LengthX
                .X = LeftSpace
                .Y = LengthY * 3
            End With
            With .ChartAreas("Current").Position
                .Auto = False
                .Width = gWidth 'パーセント
                .Height = gHeight
                .X = LeftEdge
                .Y = 3
            End With
        End With
    End Sub

    ''' <summary>
    ''' Chart2's Y scales depend on the selected indexes of three combo boxes, so a change of
    ''' selection only shows once this method runs again.
    ''' </summary>
    Private Sub DrawChartInitAxisChart2()
        With Me.Chart2
            With .ChartAreas("ChartAreaTemp1").AxisY
                .LineColor = Color.LightGray
                .MajorGrid.LineColor = Color.LightGray
                .MajorTickMark.Enabled = False
                ' Because this line comes before the Select, an index that matches no case (-1
                ' when nothing is selected, or above 4) still leaves the minimum at 0. In that
                ' case the maximum and the intervals stay as they were.
                .Minimum = 0
                ' Index 0 leaves the range and spacing to the chart. Indexes 1 to 4 fix a range
                ' starting at zero with a maximum of 60, 80, 100 or 120, and major steps of 10,
                ' 20, 20 and 20. Only indexes 2 to 4 draw the dashed minor grid, at half the major
                ' step.
                Select Case ComboBoxTempRange.SelectedIndex
                    Case 0
                        .Minimum = Double.NaN
                        .Maximum = Double.NaN
                        .Interval = Double.NaN
                        .MajorTickMark.Interval = Double.NaN
                        .MajorGrid.Interval = Double.NaN
                        .MinorGrid.Enabled = False
                    Case 1
                        .Minimum = 0
                        .Maximum = 60
                        .Interval = 10
                        .MajorTickMark.Interval = 10
                        .MajorGrid.Interval = 10
                        .MinorGrid.Enabled = False

                    Case 2
                        .Minimum = 0
                        .Maximum = 80
                        .Interval = 20
                        .MajorTickMark.Interval = 20
                        .MajorGrid.Interval = 20
                        .MinorGrid.Enabled = True
                        .MinorGrid.Interval = 10
                        .MinorGrid.LineColor = Color.LightGray
                        .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                    ' For example, index 3 draws major lines at 0, 20, 40, 60, 80 and 100, with
                    ' dashed lines at 10, 30, 50, 70 and 90.
                    Case 3
                        .Minimum = 0
                        .Maximum = 100
                        .Interval = 20
                        .MajorTickMark.Interval = 20
                        .MajorGrid.Interval = 20
                        .MinorGrid.Enabled = True
                        .MinorGrid.Interval = 10
                        .MinorGrid.LineColor = Color.LightGray
                        .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                    Case 4
                        .Minimum = 0
                        .Maximum = 120
                        .Interval = 20
                        .MajorTickMark.Interval = 20
                        .MajorGrid.Interval = 20
                        .MinorGrid.Enabled = True
                        .MinorGrid.Interval = 10
                        .MinorGrid.LineColor = Color.LightGray
                        .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                End Select
            End With

            ' The labels are hidden, and the X grid is the common 5 and 1 grid, as on every band
            ' above the lowest one.
            With .ChartAreas("ChartAreaTemp1").AxisX
                .LineColor = Color.LightGray
                .MajorTickMark.Enabled = False
                .LabelStyle.Enabled = False
                .Interval = 5
                .MajorGrid.LineColor = Color.LightGray
                .MinorGrid.Enabled = True
                .MinorGrid.Interval = 1
                .MinorGrid.LineColor = Color.LightGray
                .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
            End With

            ' The second temperature band reads the same ComboBoxTempRange, so both bands share
            ' one scale each time this runs. The two Select blocks are copies and should change
            ' together to keep that.
            With .ChartAreas("ChartAreaTemp2").AxisY

                .LineColor = Color.LightGray
                .MajorGrid.LineColor = Color.LightGray
                .MajorTickMark.Enabled = False
                .Minimum = 0
                Select Case ComboBoxTempRange.SelectedIndex
                    Case 0
                        .Minimum = Double.NaN
                        .Maximum = Double.NaN
                        .Interval = Double.NaN
                        .MajorTickMark.Interval = Double.NaN
                        .MajorGrid.Interval = Double.NaN
                        .MinorGrid.Enabled = False
                    Case 1
                        .Minimum = 0
                        .Maximum = 60
                        .Interval = 10
                        .MajorTickMark.Interval = 10
                        .MajorGrid.Interval = 10
                        .MinorGrid.Enabled = False

                    Case 2
                        .Minimum = 0
                        .Maximum = 80
                        .Interval = 20
                        .MajorTickMark.Interval = 20
                        .MajorGrid.Interval = 20
                        .MinorGrid.Enabled = True
                        .MinorGrid.Interval = 10
                        .MinorGrid.LineColor = Color.LightGray
                        .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                    Case 3
                        .Minimum = 0
                        .Maximum = 100
                        .Interval = 20
                        .MajorTickMark.Interval = 20
                        .MajorGrid.Interval = 20
                        .MinorGrid.Enabled = True
                        .MinorGrid.Interval = 10
                        .MinorGrid.LineColor = Color.LightGray
                        .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                    Case 4
                        .Minimum = 0
                        .Maximum = 120
                        .Interval = 20
                        .MajorTickMark.Interval = 20
                        .MajorGrid.Interval = 20
                        .MinorGrid.Enabled = True
                        .MinorGrid.Interval = 10
                        .MinorGrid.LineColor = Color.LightGray
                        .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                End Select

            End With
            With .ChartAreas("ChartAreaTemp2").AxisX
                .LineColor = Color.LightGray
                .MajorTickMark.Enabled = False
                .LabelStyle.Enabled = False
                .LabelStyle.Format = "0.00"
                .Interval = 5
                .MajorGrid.LineColor = Color.LightGray
                .MinorGrid.Enabled = True
                .MinorGrid.Interval = 1
                .MinorGrid.LineColor = Color.LightGray
                .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash

            End With
            ' ChartAreaVOLT's range comes from ComboBoxBattRange, but its spacing is the same for
            ' every index.
            With .ChartAreas("ChartAreaVOLT")
                With .AxisY
                    .LineColor = Color.LightGray
                    .MajorGrid.LineColor = Color.LightGray
                    .MajorTickMark.Enabled = False
                    ' Indexes 1 to 4 each pick a window exactly 2 wide: 2.5–4.5, 6.5–8.5, 1.5–3.5
                    ' and 5.5–7.5. Index 0 sets both ends to NaN, so the chart picks the range;
                    ' any other index leaves the previous range in place.
                    Select Case ComboBoxBattRange.SelectedIndex
                        Case 0
                            .Minimum = Double.NaN
                            .Maximum = Double.NaN
                        Case 1
                            .Minimum = 2.5
                            .Maximum = 4.5
                        Case 2
                            .Minimum = 6.5
                            .Maximum = 8.5
                        Case 3
                            .Minimum = 1.5
                            .Maximum = 3.5
                        Case 4
                            .Minimum = 5.5
                            .Maximum = 7.5
                    End Select
                    ' The spacing is set after the Select for every index, so each 2-wide window
                    ' shows five labels, for example 2.5, 3, 3.5, 4 and 4.5 for index 1, with
                    ' dashed lines at the quarter marks. Under index 0 the automatic range still
                    ' uses this 0.5 step.
                    .MajorTickMark.Interval = 0.5
                    .MajorGrid.Interval = 0.5
                    .Interval = 0.5
                    .MinorGrid.Enabled = True
                    .MinorGrid.Interval = 0.25
                    .MinorGrid.LineColor = Color.LightGray
                    .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                End With
                With .AxisX
                    .LineColor = Color.LightGray
                    .MajorTickMark.Enabled = False
                    .LabelStyle.Enabled = False
                    .Interval = 5
                    .MajorGrid.LineColor = Color.LightGray
                    .MinorGrid.Enabled = True
                    .MinorGrid.Interval = 1
                    .MinorGrid.LineColor = Color.LightGray
                    .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                End With
            End With
            With .ChartAreas("Current")
                With .AxisY
                    .LineColor = Color.LightGray
                    .MajorGrid.LineColor = Color.LightGray
                    .MajorTickMark.Enabled = False
                    ' Index 0 is automatic. Indexes 1 to 6 widen the range step by step, each with
                    ' a dashed minor grid at half the major step: 0–5 by 1, 0–10 by 2, -5–15 by 5,
                    ' -10–30 by 10, -10–60 by 10 and -20–120 by 20. From index 3 on, the range
                    ' reaches below zero, so negative values stay on the plot.
                    Select Case ComboBoxCurrentRange.SelectedIndex
                        Case 0
                            .Minimum = Double.NaN
                            .Maximum = Double.NaN
                            .MajorTickMark.Interval = Double.NaN
                            .MajorGrid.Interval = Double.NaN
                            .Interval = Double.NaN
                            .MinorGrid.Enabled = False
                        Case 1
                            .Minimum = 0
                            .Maximum = 5
                            .MajorTickMark.Interval = 1
                            .MajorGrid.Interval = 1
                            .Interval = 1
                            .MinorGrid.Enabled = True
                            .MinorGrid.Interval = 0.5
                            .MinorGrid.LineColor = Color.LightGray

                            .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                        Case 2
                            .Minimum = 0
                            .Maximum = 10
                            .MajorTickMark.Interval = 2
                            .MajorGrid.Interval = 2
                            .Interval = 2
                            .MinorGrid.Enabled = True
                            .MinorGrid.Interval = 1
                            .MinorGrid.LineColor = Color.LightGray

                            .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                        Case 3
                            .Minimum = -5
                            .Maximum = 15
                            .MajorTickMark.Interval = 5
                            .MajorGrid.Interval = 5
                            .Interval = 5
                            .MinorGrid.Enabled = True
                            .MinorGrid.Interval = 2.5
                            .MinorGrid.LineColor = Color.LightGray

                            .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                        Case 4
                            .Minimum = -10
                            .MajorTickMark.Interval = 10
                            .MajorGrid.Interval = 10
                            .Interval = 10
                            .Maximum = 30
                            .MinorGrid.Enabled = True
                            .MinorGrid.Interval = 5
                            .MinorGrid.LineColor = Color.LightGray
                            .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                        ' Indexes 5 and 6 give seven major steps (70/10 and 140/20), against four
                        ' or five steps for the narrower ranges.
                        Case 5
                            .Minimum = -10
                            .Maximum = 60
                            .MajorTickMark.Interval = 10
                            .MajorGrid.Interval = 10
                            .Interval = 10
                            .MinorGrid.Enabled = True
                            .MinorGrid.Interval = 5
                            .MinorGrid.LineColor = Color.LightGray
                            .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash

                        Case 6
                            .Minimum = -20
                            .Maximum = 120
                            .MajorTickMark.Interval = 20
                            .MajorGrid.Interval = 20
                            .Interval = 20
                            .MinorGrid.Enabled = True
                            .MinorGrid.Interval = 10
                            .MinorGrid.LineColor = Color.LightGray
                            .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash

                    End Select
                End With
                ' Current is the lowest band of Chart2, so it is the only X axis in that chart
                ' with labels on, formatted to two decimals like the RadioST axis in Chart1.
                With .AxisX
                    .LineColor = Color.LightGray
                    .MajorTickMark.Enabled = False
                    .LabelStyle.Enabled = True
                    .LabelStyle.Format = "0.00"
                    .Interval = 5
                    .MajorGrid.LineColor = Color.LightGray
                    .MinorGrid.Enabled = True
                    .MinorGrid.Interval = 1
                    .MinorGrid.LineColor = Color.LightGray
                    .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash

                End With
            End With
        End With

    End Sub

    '各グラフごとに軸の名前を移動
    Private Sub MoveAxisTitle()
        ' The pixel positions come from Chart1.Height at the moment of the call, so the images
        ' follow a resize of Chart1 only if this runs again. The 0.04 and 0.95 factors are fixed
        ' here and are not read from the percentages in DrawChartInitPosChart1, so changing that
        ' layout does not move the images.
        Dim LeftSpace As Double
        Dim LengthY As Double '作図単位長　Graph1をベースにFontsizeは小さい１がいい pixel = 5
        ' This is the top offset in whole pixels, truncated: a chart height of 400 gives 16.
        LeftSpace = Math.Truncate(Chart1.Height * 0.04)
        ' This is the pixel height per band: the height below the offset is split five ways,
        ' shrunk by 5 percent and truncated. A chart height of 400 gives Truncate(384 / 5 * 0.95)
        ' = Truncate(72.96) = 72.
        LengthY = Math.Truncate((Chart1.Height - LeftSpace) / 5 * 0.95)

        ' The multipliers 0.5 to 4.5 put each image's bottom edge at the middle of band 0 to 4,
        ' matching the order RPM, Long, Lat, TH, ST in which DrawChartInitPosChart1 stacks the
        ' areas. With height 500, a 30-pixel-high PictureBoxRpm gets Top CInt(20 + 45.5 - 30) =
        ' 36, since CInt rounds halves to even.
        PictureBoxRpm.Top = CInt(LeftSpace + LengthY * 0.5 - PictureBoxRpm.Height)
        ' With a chart height of 400 and a 30-pixel image, PictureBoxLong gets Top 16 + 108 - 30 =
        ' 94; a taller image rises by its extra height.
        PictureBoxLong.Top = CInt(LeftSpace + LengthY * 1.5 - PictureBoxLong.Height)
        PictureBoxLat.Top = CInt(LeftSpace + LengthY * 2.5 - PictureBoxLat.Height)
        PictureBoxTH.Top = CInt(LeftSpace + LengthY * 3.5 - PictureBoxTH.Height)
        ' PictureBoxST lands lowest, at 16 + 324 minus its own height for a 400-pixel chart.
        PictureBoxST.Top = CInt(LeftSpace + LengthY * 4.5 - PictureBoxST.Height)
    End Sub

End Class
