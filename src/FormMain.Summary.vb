' Rebuilds the eight lap-summary charts on the main form so that up to five logged files can be
' compared lap by lap. DrawSummary first clears each chart and recreates its chart areas. It then
' creates one named series per file slot (three per slot for RPM, two for temperature), taking
' legend text from the five file-name boxes on DialogSummary and a colour fixed to each slot. Axis
' ranges come from the lap-time text box, gMaxLat, the RPM settings and three range combo boxes.
' Only after every series exists do five loops read DialogSummary.data1 through data5 and append
' one point per lap, so the series names built in the first half are the exact keys the loops look
' up later.
Option Strict On
Option Explicit On

Imports System.Data.OleDb
Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class FormMain
    Inherits Form

    ''' <summary>
    ''' Builds every chart from scratch on each call rather than updating it, so calling it again
    ''' after the user picks other files or ranges gives the same result as the first call. The only
    ''' inputs are the DialogSummary file names and lap lists, TextBoxLapTimeMin, gMaxLat, the two
    ''' RPM settings and the three range combo boxes.
    ''' </summary>
    Private Sub DrawSummary()

        ' One colour per file slot, reused by the matching series in all eight charts, so file 3
        ' is always SaddleBrown whichever chart the user reads. Changing a colour here changes it
        ' everywhere at once.
        Dim cSeries1 As Color = Color.Navy
        Dim cSeries2 As Color = Color.ForestGreen
        Dim cSeries3 As Color = Color.SaddleBrown
        Dim cSeries4 As Color = Color.Tomato
        Dim cSeries5 As Color = Color.Gold


        ' Lap-time chart: one line per file, with lap number on X and lap time on Y.
        With ChartSum1
            ' Clearing series and areas first matters because the chart library rejects a second
            ' series or area with a name already present, so a repeat call would fail on Add.
            ' Clearing also drops the points from the previous draw instead of appending to them.
            .Series.Clear()
            .ChartAreas.Clear()
            ' A freshly added area starts with default axis settings, so any axis property not set
            ' below falls back to the library's automatic behaviour. No range from an earlier call
            ' survives.
            .ChartAreas.Add("LapTime")

            ' Series names follow the pattern prefix plus slot number; the point loops at the end
            ' of the method look them up by these exact strings, so a renamed series must be
            ' renamed there too or the lookup fails at run time.
            .Series.Add("Time1")
            .Series("Time1").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            ' The legend shows the slot number and the file name typed or chosen in DialogSummary;
            ' an empty slot still gets an entry, reading just "1: ".
            .Series("Time1").LegendText = "1: " + DialogSummary.TextBoxFileName1.Text
            .Series("Time1").Color = cSeries1
            ' Width 3 is applied to every series in every chart, keeping all lines equally heavy
            ' so only colour and legend text tell them apart.
            .Series("Time1").BorderWidth = 3

            .Series.Add("Time2")
            .Series("Time2").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Time2").LegendText = "2: " + DialogSummary.TextBoxFileName2.Text
            .Series("Time2").Color = cSeries2
            .Series("Time2").BorderWidth = 3

            .Series.Add("Time3")
            .Series("Time3").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Time3").LegendText = "3: " + DialogSummary.TextBoxFileName3.Text
            .Series("Time3").Color = cSeries3
            .Series("Time3").BorderWidth = 3

            .Series.Add("Time4")
            .Series("Time4").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Time4").LegendText = "4: " + DialogSummary.TextBoxFileName4.Text
            .Series("Time4").Color = cSeries4
            .Series("Time4").BorderWidth = 3

            .Series.Add("Time5")
            .Series("Time5").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Time5").LegendText = "5: " + DialogSummary.TextBoxFileName5.Text
            .Series("Time5").Color = cSeries5
            .Series("Time5").BorderWidth = 3

            With .ChartAreas("LapTime").AxisY
                ' Empty or non-numeric text in the lap time box falls back to 15, as SaveConfig does.
                .Minimum = If(IsNumeric(TextBoxLapTimeMin.Text), CDbl(TextBoxLapTimeMin.Text), 15)
                ' The visible window is always 2.5 wide, starting at the entered minimum: a box
                ' holding 16.2 gives an axis from 16.2 to 18.7. A box that fails the check gives
                ' 15 to 17.5. Laps outside the window are drawn off the plotted range.
                .Maximum = .Minimum + 2.5
                ' Reversing the axis puts smaller values at the top, so faster laps plot higher
                ' than slower ones.
                .IsReversed = True

            End With
        End With

        ' G-max chart: one line per file showing each lap's gMax value, on an axis whose top is
        ' taken from gMaxLat.
        With ChartSum2
            .Series.Clear()
            .ChartAreas.Clear()
            .ChartAreas.Add("GMax")

            .Series.Add("GMax1")
            .Series("GMax1").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("GMax1").LegendText = "1: " + DialogSummary.TextBoxFileName1.Text
            .Series("GMax1").Color = cSeries1
            .Series("GMax1").BorderWidth = 3

            .Series.Add("GMax2")
            .Series("GMax2").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("GMax2").LegendText = "2: " + DialogSummary.TextBoxFileName2.Text
            .Series("GMax2").Color = cSeries2
            .Series("GMax2").BorderWidth = 3

            .Series.Add("GMax3")
            .Series("GMax3").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("GMax3").LegendText = "3: " + DialogSummary.TextBoxFileName3.Text
            .Series("GMax3").Color = cSeries3
            .Series("GMax3").BorderWidth = 3

            .Series.Add("GMax4")
            .Series("GMax4").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("GMax4").LegendText = "4: " + DialogSummary.TextBoxFileName4.Text
            .Series("GMax4").Color = cSeries4
            .Series("GMax4").BorderWidth = 3

            .Series.Add("GMax5")
            .Series("GMax5").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("GMax5").LegendText = "5: " + DialogSummary.TextBoxFileName5.Text
            .Series("GMax5").Color = cSeries5
            .Series("GMax5").BorderWidth = 3

            ' The lower limit is pinned to 0 and the upper limit follows gMaxLat directly, so the
            ' scale is fixed rather than fitted to the data.
            With .ChartAreas("GMax").AxisY
                .Minimum = 0
                .Maximum = gMaxLat

                ' Each listed value splits the axis into two labelled steps with minor lines at
                ' quarters. For example, gMaxLat 3 gives labels at 0, 1.5 and 3 with minor lines
                ' every 0.75. Any other value (6 or 7, say) matches no case, so the new area keeps
                ' its automatic label spacing while the limits still apply.
                Select Case gMaxLat
                    Case 1
                        .Interval = 0.5
                        .MajorTickMark.Interval = 0.5
                        .MajorGrid.Interval = 0.5
                        ' The minor grid is switched on inside each case, so an unmatched gMaxLat
                        ' value leaves it at the fresh area's default.
                        .MinorGrid.Enabled = True
                        .MinorGrid.Interval = 0.25
                    Case 2
                        .Interval = 1.0
                        .MajorTickMark.Interval = 1.0
                        .MajorGrid.Interval = 1.0
                        .MinorGrid.Enabled = True
                        .MinorGrid.Interval = 0.5
                    Case 3
                        .Interval = 1.5
                        .MajorTickMark.Interval = 1.5
                        .MajorGrid.Interval = 1.5
                        .MinorGrid.Enabled = True
                        .MinorGrid.Interval = 0.75
                    Case 4
                        .Interval = 2.0
                        .MajorTickMark.Interval = 2.0
                        .MajorGrid.Interval = 2.0
                        .MinorGrid.Enabled = True
                        .MinorGrid.Interval = 1.0
                    Case 5
                        .Interval = 2.5
                        .MajorTickMark.Interval = 2.5
                        .MajorGrid.Interval = 2.5
                        .MinorGrid.Enabled = True
                        .MinorGrid.Interval = 1.25
                    ' 8 follows the same half and quarter rule: labels at 0, 4 and 8, and minor
                    ' lines every 2.
                    Case 8
                        .Interval = 4.0
                        .MajorTickMark.Interval = 4.0
                        .MajorGrid.Interval = 4.0
                        .MinorGrid.Enabled = True
                        .MinorGrid.Interval = 2.0
                End Select


            End With
        End With

        ' RPM chart: three lines per file (per-lap maximum, minimum and average), fifteen series
        ' in one area.
        With ChartSum3
            .Series.Clear()
            .ChartAreas.Clear()
            .ChartAreas.Add("RPM")

            .Series.Add("Max1")
            ' Every RPM series is tied by name to the single area created above.
            .Series("Max1").ChartArea = "RPM"
            .Series("Max1").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            ' The three series of a file share its colour, so the Max, Min and Ave prefixes in the
            ' legend are the only way to tell which line is which.
            .Series("Max1").LegendText = "Max1: " + DialogSummary.TextBoxFileName1.Text
            .Series("Max1").Color = cSeries1
            .Series("Max1").BorderWidth = 3

            .Series.Add("Max2")
            .Series("Max2").ChartArea = "RPM"
            .Series("Max2").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Max2").LegendText = "Max2: " + DialogSummary.TextBoxFileName2.Text
            .Series("Max2").Color = cSeries2
            .Series("Max2").BorderWidth = 3

            .Series.Add("Max3")
            .Series("Max3").ChartArea = "RPM"
            .Series("Max3").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Max3").LegendText = "Max3: " + DialogSummary.TextBoxFileName3.Text
            .Series("Max3").Color = cSeries3
            .Series("Max3").BorderWidth = 3

            .Series.Add("Max4")
            .Series("Max4").ChartArea = "RPM"
            .Series("Max4").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Max4").LegendText = "Max4: " + DialogSummary.TextBoxFileName4.Text
            .Series("Max4").Color = cSeries4
            .Series("Max4").BorderWidth = 3

            .Series.Add("Max5")
            .Series("Max5").ChartArea = "RPM"
            .Series("Max5").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Max5").LegendText = "Max5: " + DialogSummary.TextBoxFileName5.Text
            .Series("Max5").Color = cSeries5
            .Series("Max5").BorderWidth = 3

            ' Min
            .Series.Add("Min1")
            ' Min series mirror the Max ones slot for slot; they are fed rpmFMin in the point
            ' loops.
            .Series("Min1").ChartArea = "RPM"
            .Series("Min1").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Min1").LegendText = "Min1: " + DialogSummary.TextBoxFileName1.Text
            .Series("Min1").Color = cSeries1
            .Series("Min1").BorderWidth = 3

            .Series.Add("Min2")
            .Series("Min2").ChartArea = "RPM"
            .Series("Min2").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Min2").LegendText = "Min2: " + DialogSummary.TextBoxFileName2.Text
            .Series("Min2").Color = cSeries2
            .Series("Min2").BorderWidth = 3

            .Series.Add("Min3")
            .Series("Min3").ChartArea = "RPM"
            .Series("Min3").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Min3").LegendText = "Min3: " + DialogSummary.TextBoxFileName3.Text
            .Series("Min3").Color = cSeries3
            .Series("Min3").BorderWidth = 3

            .Series.Add("Min4")
            .Series("Min4").ChartArea = "RPM"
            .Series("Min4").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Min4").LegendText = "Min4: " + DialogSummary.TextBoxFileName4.Text
            .Series("Min4").Color = cSeries4
            .Series("Min4").BorderWidth = 3

            .Series.Add("Min5")
            .Series("Min5").ChartArea = "RPM"
            .Series("Min5").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Min5").LegendText = "Min5: " + DialogSummary.TextBoxFileName5.Text
            .Series("Min5").Color = cSeries5
            .Series("Min5").BorderWidth = 3

            ' Ave series complete the trio for each slot and receive rpmFAve in the point loops.
            .Series.Add("Ave1")
            .Series("Ave1").ChartArea = "RPM"
            .Series("Ave1").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Ave1").LegendText = "Ave1: " + DialogSummary.TextBoxFileName1.Text
            .Series("Ave1").Color = cSeries1
            .Series("Ave1").BorderWidth = 3

            .Series.Add("Ave2")
            .Series("Ave2").ChartArea = "RPM"
            .Series("Ave2").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Ave2").LegendText = "Ave2: " + DialogSummary.TextBoxFileName2.Text
            .Series("Ave2").Color = cSeries2
            .Series("Ave2").BorderWidth = 3

            .Series.Add("Ave3")
            .Series("Ave3").ChartArea = "RPM"
            .Series("Ave3").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Ave3").LegendText = "Ave3: " + DialogSummary.TextBoxFileName3.Text
            .Series("Ave3").Color = cSeries3
            .Series("Ave3").BorderWidth = 3

            .Series.Add("Ave4")
            .Series("Ave4").ChartArea = "RPM"
            .Series("Ave4").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Ave4").LegendText = "Ave4: " + DialogSummary.TextBoxFileName4.Text
            .Series("Ave4").Color = cSeries4
            .Series("Ave4").BorderWidth = 3

            .Series.Add("Ave5")
            .Series("Ave5").ChartArea = "RPM"
            .Series("Ave5").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Ave5").LegendText = "Ave5: " + DialogSummary.TextBoxFileName5.Text
            .Series("Ave5").Color = cSeries5
            .Series("Ave5").BorderWidth = 3

            With .ChartAreas("RPM").AxisY
                ' RPMMin and RPMMax are multiplied by 1000 before use, so a setting of 3 and 12
                ' gives an axis from 3000 to 12000.
                .Minimum = My.Settings.RPMMin * 1000
                .Maximum = My.Settings.RPMMax * 1000

                ' The first matching case wins, so the thresholds must stay in rising order.
                ' RPMMax 12 becomes 12000, skips the 10000 case and gets steps of 2000; RPMMax 8
                ' gets steps of 1000. A value above 50, giving more than 50000, matches nothing
                ' and leaves the spacing automatic.
                Select Case My.Settings.RPMMax * 1000
                    Case Is <= 10000
                        .Interval = 1000
                        .MajorTickMark.Interval = 1000
                        .MajorGrid.Interval = 1000
                    Case Is <= 20000
                        .Interval = 2000
                        .MajorTickMark.Interval = 2000
                        .MajorGrid.Interval = 2000
                    Case Is <= 50000
                        .Interval = 5000
                        .MajorTickMark.Interval = 5000
                        .MajorGrid.Interval = 5000
                End Select
                ' The light grey major grid is applied after the Select, so it holds for every
                ' case, including when no case matched.
                .MajorGrid.LineColor = Color.LightGray

            End With

        End With

        ' Throttle chart: one line per file showing each lap's thP value. No axis settings are
        ' made, so both axes scale automatically to the plotted data.
        With ChartSum4
            .Series.Clear()
            .ChartAreas.Clear()
            .ChartAreas.Add("THP")

            .Series.Add("THP1")
            .Series("THP1").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("THP1").LegendText = "1: " + DialogSummary.TextBoxFileName1.Text
            .Series("THP1").Color = cSeries1
            .Series("THP1").BorderWidth = 3

            .Series.Add("THP2")
            .Series("THP2").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("THP2").LegendText = "2: " + DialogSummary.TextBoxFileName2.Text
            .Series("THP2").Color = cSeries2
            .Series("THP2").BorderWidth = 3

            .Series.Add("THP3")
            .Series("THP3").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("THP3").LegendText = "3: " + DialogSummary.TextBoxFileName3.Text
            .Series("THP3").Color = cSeries3
            .Series("THP3").BorderWidth = 3

            .Series.Add("THP4")
            .Series("THP4").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("THP4").LegendText = "4: " + DialogSummary.TextBoxFileName4.Text
            .Series("THP4").Color = cSeries4
            .Series("THP4").BorderWidth = 3

            .Series.Add("THP5")
            .Series("THP5").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("THP5").LegendText = "5: " + DialogSummary.TextBoxFileName5.Text
            .Series("THP5").Color = cSeries5
            .Series("THP5").BorderWidth = 3

        End With

        ' Temperature chart: two stacked areas, Temp for the first sensor average and Temp2 for
        ' the second, with one line per file in each.
        With ChartSum5
            .Series.Clear()
            .ChartAreas.Clear()
            .ChartAreas.Add("Temp")
            ' Adding the second area gives the chart two plotting regions; only series that name
            ' Temp2 below are drawn there.
            .ChartAreas.Add("Temp2")

            ' The "-1" suffix marks the first-sensor series, fed temp1Ave in the point loops;
            ' these series name no chart area.
            .Series.Add("Temp1-1")
            .Series("Temp1-1").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Temp1-1").LegendText = "1-1: " + DialogSummary.TextBoxFileName1.Text
            .Series("Temp1-1").Color = cSeries1
            .Series("Temp1-1").BorderWidth = 3

            .Series.Add("Temp2-1")
            .Series("Temp2-1").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Temp2-1").LegendText = "2-1: " + DialogSummary.TextBoxFileName2.Text
            .Series("Temp2-1").Color = cSeries2
            .Series("Temp2-1").BorderWidth = 3

            .Series.Add("Temp3-1")
            .Series("Temp3-1").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Temp3-1").LegendText = "3-1: " + DialogSummary.TextBoxFileName3.Text
            .Series("Temp3-1").Color = cSeries3
            .Series("Temp3-1").BorderWidth = 3

            .Series.Add("Temp4-1")
            .Series("Temp4-1").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Temp4-1").LegendText = "4-1: " + DialogSummary.TextBoxFileName4.Text
            .Series("Temp4-1").Color = cSeries4
            .Series("Temp4-1").BorderWidth = 3

            .Series.Add("Temp5-1")
            .Series("Temp5-1").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Temp5-1").LegendText = "5-1: " + DialogSummary.TextBoxFileName5.Text
            .Series("Temp5-1").Color = cSeries5
            .Series("Temp5-1").BorderWidth = 3

            ' "-2" series carry temp2Ave and are the ones assigned to the Temp2 area.
            .Series.Add("Temp1-2")
            .Series("Temp1-2").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Temp1-2").LegendText = "1-2: " + DialogSummary.TextBoxFileName1.Text
            .Series("Temp1-2").Color = cSeries1
            .Series("Temp1-2").ChartArea = "Temp2"
            .Series("Temp1-2").BorderWidth = 3

            .Series.Add("Temp2-2")
            .Series("Temp2-2").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Temp2-2").LegendText = "2-2: " + DialogSummary.TextBoxFileName2.Text
            .Series("Temp2-2").Color = cSeries2
            .Series("Temp2-2").ChartArea = "Temp2"
            .Series("Temp2-2").BorderWidth = 3

            .Series.Add("Temp3-2")
            .Series("Temp3-2").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Temp3-2").LegendText = "3-2: " + DialogSummary.TextBoxFileName3.Text
            .Series("Temp3-2").Color = cSeries3
            .Series("Temp3-2").ChartArea = "Temp2"
            .Series("Temp3-2").BorderWidth = 3

            .Series.Add("Temp4-2")
            .Series("Temp4-2").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Temp4-2").LegendText = "4-2: " + DialogSummary.TextBoxFileName4.Text
            .Series("Temp4-2").Color = cSeries4
            .Series("Temp4-2").ChartArea = "Temp2"
            .Series("Temp4-2").BorderWidth = 3


            .Series.Add("Temp5-2")
            .Series("Temp5-2").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Temp5-2").LegendText = "5-2: " + DialogSummary.TextBoxFileName5.Text
            .Series("Temp5-2").Color = cSeries5
            .Series("Temp5-2").ChartArea = "Temp2"
            .Series("Temp5-2").BorderWidth = 3

            ' Both areas read the same combo box index in the same call, so the two temperature
            ' panels always share one scale and can be compared directly. An index outside 0 to 4,
            ' such as -1 with nothing selected, matches no case and leaves the fresh areas on
            ' automatic scaling.
            Select Case ComboBoxTempRange.SelectedIndex
                Case 0 ' Temp
                    ' Assigning NaN to the limits hands them back to automatic scaling, fitted to
                    ' whatever points are plotted; the minor grid is turned off to match.
                    .ChartAreas("Temp").AxisY.Minimum = Double.NaN
                    .ChartAreas("Temp").AxisY.Maximum = Double.NaN
                    .ChartAreas("Temp").AxisY.Interval = Double.NaN
                    .ChartAreas("Temp").AxisY.MajorTickMark.Interval = Double.NaN
                    .ChartAreas("Temp").AxisY.MajorGrid.Interval = Double.NaN
                    .ChartAreas("Temp").AxisY.MinorGrid.Enabled = False
                ' Fixed ranges all start at 0 with labels every 10 and dashed light grey minor
                ' lines every 5. For example, index 1 gives 0 to 60, which is six labelled steps
                ' and twelve minor steps.
                Case 1 ' Temp 60
                    .ChartAreas("Temp").AxisY.Minimum = 0
                    .ChartAreas("Temp").AxisY.Maximum = 60
                    .ChartAreas("Temp").AxisY.Interval = 10
                    .ChartAreas("Temp").AxisY.MajorTickMark.Interval = 10
                    .ChartAreas("Temp").AxisY.MajorGrid.Interval = 10
                    .ChartAreas("Temp").AxisY.MinorGrid.Enabled = True
                    .ChartAreas("Temp").AxisY.MinorGrid.Interval = 5
                    .ChartAreas("Temp").AxisY.MinorGrid.LineColor = Color.LightGray
                    .ChartAreas("Temp").AxisY.MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                Case 2 ' Temp 80
                    .ChartAreas("Temp").AxisY.Minimum = 0
                    .ChartAreas("Temp").AxisY.Maximum = 80
                    .ChartAreas("Temp").AxisY.Interval = 10
                    .ChartAreas("Temp").AxisY.MajorTickMark.Interval = 10
                    .ChartAreas("Temp").AxisY.MajorGrid.Interval = 10
                    .ChartAreas("Temp").AxisY.MinorGrid.Enabled = True
                    .ChartAreas("Temp").AxisY.MinorGrid.Interval = 5
                    .ChartAreas("Temp").AxisY.MinorGrid.LineColor = Color.LightGray
                    .ChartAreas("Temp").AxisY.MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                Case 3  ' Temp 100
                    .ChartAreas("Temp").AxisY.Minimum = 0
                    .ChartAreas("Temp").AxisY.Maximum = 100
                    .ChartAreas("Temp").AxisY.Interval = 10
                    .ChartAreas("Temp").AxisY.MajorTickMark.Interval = 10
                    .ChartAreas("Temp").AxisY.MajorGrid.Interval = 10
                    .ChartAreas("Temp").AxisY.MinorGrid.Enabled = True
                    .ChartAreas("Temp").AxisY.MinorGrid.Interval = 5
                    .ChartAreas("Temp").AxisY.MinorGrid.LineColor = Color.LightGray
                    .ChartAreas("Temp").AxisY.MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                Case 4  ' Temp 120
                    .ChartAreas("Temp").AxisY.Minimum = 0
                    .ChartAreas("Temp").AxisY.Maximum = 120
                    .ChartAreas("Temp").AxisY.Interval = 10
                    .ChartAreas("Temp").AxisY.MajorTickMark.Interval = 10
                    .ChartAreas("Temp").AxisY.MajorGrid.Interval = 10
                    .ChartAreas("Temp").AxisY.MinorGrid.Enabled = True
                    .ChartAreas("Temp").AxisY.MinorGrid.Interval = 5
                    .ChartAreas("Temp").AxisY.MinorGrid.LineColor = Color.LightGray
                    .ChartAreas("Temp").AxisY.MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
            End Select

            ' Same table as for Temp, repeated for Temp2; a change to one range must be copied
            ' here or the two panels drift apart.
            Select Case ComboBoxTempRange.SelectedIndex
                Case 0 ' Temp
                    .ChartAreas("Temp2").AxisY.Minimum = Double.NaN
                    .ChartAreas("Temp2").AxisY.Maximum = Double.NaN
                    .ChartAreas("Temp2").AxisY.Interval = Double.NaN
                    .ChartAreas("Temp2").AxisY.MajorTickMark.Interval = Double.NaN
                    .ChartAreas("Temp2").AxisY.MajorGrid.Interval = Double.NaN
                    .ChartAreas("Temp2").AxisY.MinorGrid.Enabled = False
                Case 1 ' Temp 60
                    .ChartAreas("Temp2").AxisY.Minimum = 0
                    .ChartAreas("Temp2").AxisY.Maximum = 60
                    .ChartAreas("Temp2").AxisY.Interval = 10
                    .ChartAreas("Temp2").AxisY.MajorTickMark.Interval = 10
                    .ChartAreas("Temp2").AxisY.MajorGrid.Interval = 10
                    .ChartAreas("Temp2").AxisY.MinorGrid.Enabled = True
                    .ChartAreas("Temp2").AxisY.MinorGrid.Interval = 5
                    .ChartAreas("Temp2").AxisY.MinorGrid.LineColor = Color.LightGray
                    .ChartAreas("Temp2").AxisY.MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                Case 2 ' Temp 80
                    .ChartAreas("Temp2").AxisY.Minimum = 0
                    .ChartAreas("Temp2").AxisY.Maximum = 80
                    .ChartAreas("Temp2").AxisY.Interval = 10
                    .ChartAreas("Temp2").AxisY.MajorTickMark.Interval = 10
                    .ChartAreas("Temp2").AxisY.MajorGrid.Interval = 10
                    .ChartAreas("Temp2").AxisY.MinorGrid.Enabled = True
                    .ChartAreas("Temp2").AxisY.MinorGrid.Interval = 5
                    .ChartAreas("Temp2").AxisY.MinorGrid.LineColor = Color.LightGray
                    .ChartAreas("Temp2").AxisY.MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                Case 3  ' Temp 100
                    .ChartAreas("Temp2").AxisY.Minimum = 0
                    .ChartAreas("Temp2").AxisY.Maximum = 100
                    .ChartAreas("Temp2").AxisY.Interval = 10
                    .ChartAreas("Temp2").AxisY.MajorTickMark.Interval = 10
                    .ChartAreas("Temp2").AxisY.MajorGrid.Interval = 10
                    .ChartAreas("Temp2").AxisY.MinorGrid.Enabled = True
                    .ChartAreas("Temp2").AxisY.MinorGrid.Interval = 5
                    .ChartAreas("Temp2").AxisY.MinorGrid.LineColor = Color.LightGray
                    .ChartAreas("Temp2").AxisY.MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                Case 4  ' Temp 120
                    .ChartAreas("Temp2").AxisY.Minimum = 0
                    .ChartAreas("Temp2").AxisY.Maximum = 120
                    .ChartAreas("Temp2").AxisY.Interval = 10
                    .ChartAreas("Temp2").AxisY.MajorTickMark.Interval = 10
                    .ChartAreas("Temp2").AxisY.MajorGrid.Interval = 10
                    .ChartAreas("Temp2").AxisY.MinorGrid.Enabled = True
                    .ChartAreas("Temp2").AxisY.MinorGrid.Interval = 5
                    .ChartAreas("Temp2").AxisY.MinorGrid.LineColor = Color.LightGray
                    .ChartAreas("Temp2").AxisY.MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
            End Select


        End With

        ' Battery voltage chart: one line per file showing each lap's battVAve value.
        With ChartSum6
            .Series.Clear()
            .ChartAreas.Clear()
            .ChartAreas.Add("Volt")

            .Series.Add("BattV1")
            .Series("BattV1").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("BattV1").LegendText = "1: " + DialogSummary.TextBoxFileName1.Text
            .Series("BattV1").Color = cSeries1
            .Series("BattV1").BorderWidth = 3

            .Series.Add("BattV2")
            .Series("BattV2").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("BattV2").LegendText = "2: " + DialogSummary.TextBoxFileName2.Text
            .Series("BattV2").Color = cSeries2
            .Series("BattV2").BorderWidth = 3

            .Series.Add("BattV3")
            .Series("BattV3").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("BattV3").LegendText = "3: " + DialogSummary.TextBoxFileName3.Text
            .Series("BattV3").Color = cSeries3
            .Series("BattV3").BorderWidth = 3

            .Series.Add("BattV4")
            .Series("BattV4").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("BattV4").LegendText = "4: " + DialogSummary.TextBoxFileName4.Text
            .Series("BattV4").Color = cSeries4
            .Series("BattV4").BorderWidth = 3

            .Series.Add("BattV5")
            .Series("BattV5").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("BattV5").LegendText = "5: " + DialogSummary.TextBoxFileName5.Text
            .Series("BattV5").Color = cSeries5
            .Series("BattV5").BorderWidth = 3

            With .ChartAreas("Volt").AxisY
                ' Index 0 lets the chart fit the limits, while 1 and 2 select fixed 2.0-wide
                ' windows. Any other index leaves the new area's default limits.
                Select Case ComboBoxBattRange.SelectedIndex
                    Case 0  ' AutoScale
                        .Minimum = Double.NaN
                        .Maximum = Double.NaN
                    Case 1
                        ' The window from 2.5 to 4.5 with the 0.5 spacing below gives labels at
                        ' 2.5, 3.0, 3.5, 4.0 and 4.5.
                        .Minimum = 2.5
                        .Maximum = 4.5
                    Case 2
                        .Minimum = 6.5
                        .Maximum = 8.5
                End Select

                ' Label, tick and grid spacing of 0.5 is set after the Select, so it applies to
                ' every range, including the automatic one.
                .MajorTickMark.Interval = 0.5
                .MajorGrid.Interval = 0.5
                .Interval = 0.5

                ' Dashed minor lines every 0.1 give 20 minor steps across either fixed 2.0-wide
                ' window; like the spacing above, they are set outside the Select and stay on in
                ' automatic mode.
                .MinorGrid.Enabled = True
                .MinorGrid.Interval = 0.1
                .MinorGrid.LineColor = Color.LightGray
                .MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
            End With

        End With

        ' Current chart: one line per file showing each lap's curAve value, with the range picked
        ' from ComboBoxCurrentRange.
        With ChartSum7
            .Series.Clear()
            .ChartAreas.Clear()
            .ChartAreas.Add("Current")

            .Series.Add("Cur1")
            .Series("Cur1").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Cur1").LegendText = "1: " + DialogSummary.TextBoxFileName1.Text
            .Series("Cur1").Color = cSeries1
            .Series("Cur1").BorderWidth = 3

            .Series.Add("Cur2")
            .Series("Cur2").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Cur2").LegendText = "2: " + DialogSummary.TextBoxFileName2.Text
            .Series("Cur2").Color = cSeries2
            .Series("Cur2").BorderWidth = 3

            .Series.Add("Cur3")
            .Series("Cur3").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Cur3").LegendText = "3: " + DialogSummary.TextBoxFileName3.Text
            .Series("Cur3").Color = cSeries3
            .Series("Cur3").BorderWidth = 3

            .Series.Add("Cur4")
            .Series("Cur4").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Cur4").LegendText = "4: " + DialogSummary.TextBoxFileName4.Text
            .Series("Cur4").Color = cSeries4
            .Series("Cur4").BorderWidth = 3

            .Series.Add("Cur5")
            .Series("Cur5").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("Cur5").LegendText = "5: " + DialogSummary.TextBoxFileName5.Text
            .Series("Cur5").Color = cSeries5
            .Series("Cur5").BorderWidth = 3

            ' Each fixed range starts at 0 and places labelled steps at a round fraction of the
            ' top, with minor lines halfway between. For example, index 3 gives 0 to 15 with
            ' labels every 5 and minor lines every 2.5. An index outside 0 to 6 leaves the fresh
            ' area unchanged.
            Select Case ComboBoxCurrentRange.SelectedIndex
                Case 0 ' AutoScale
                    ' Automatic mode resets the limits and all three intervals to NaN and turns
                    ' the minor grid off, so none of a fixed range's settings carry into it.
                    .ChartAreas("Current").AxisY.Minimum = Double.NaN
                    .ChartAreas("Current").AxisY.Maximum = Double.NaN
                    .ChartAreas("Current").AxisY.MajorTickMark.Interval = Double.NaN
                    .ChartAreas("Current").AxisY.MajorGrid.Interval = Double.NaN
                    .ChartAreas("Current").AxisY.Interval = Double.NaN
                    .ChartAreas("Current").AxisY.MinorGrid.Enabled = False
                Case 1 ' 0-5A
                    .ChartAreas("Current").AxisY.Minimum = 0
                    .ChartAreas("Current").AxisY.Maximum = 5
                    .ChartAreas("Current").AxisY.MajorTickMark.Interval = 1
                    .ChartAreas("Current").AxisY.MajorGrid.Interval = 1
                    .ChartAreas("Current").AxisY.Interval = 1
                    .ChartAreas("Current").AxisY.MinorGrid.Enabled = True
                    .ChartAreas("Current").AxisY.MinorGrid.Interval = 0.5
                    .ChartAreas("Current").AxisY.MinorGrid.LineColor = Color.LightGray
                    .ChartAreas("Current").AxisY.MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                Case 2 ' 0-10A
                    .ChartAreas("Current").AxisY.Minimum = 0
                    .ChartAreas("Current").AxisY.Maximum = 10
                    .ChartAreas("Current").AxisY.MajorTickMark.Interval = 2
                    .ChartAreas("Current").AxisY.MajorGrid.Interval = 2
                    .ChartAreas("Current").AxisY.Interval = 2
                    .ChartAreas("Current").AxisY.MinorGrid.Enabled = True
                    .ChartAreas("Current").AxisY.MinorGrid.Interval = 1
                    .ChartAreas("Current").AxisY.MinorGrid.LineColor = Color.LightGray
                    .ChartAreas("Current").AxisY.MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                Case 3  ' 0-15A
                    .ChartAreas("Current").AxisY.Minimum = 0
                    .ChartAreas("Current").AxisY.Maximum = 15
                    .ChartAreas("Current").AxisY.MajorTickMark.Interval = 5
                    .ChartAreas("Current").AxisY.MajorGrid.Interval = 5
                    .ChartAreas("Current").AxisY.Interval = 5
                    .ChartAreas("Current").AxisY.MinorGrid.Enabled = True
                    .ChartAreas("Current").AxisY.MinorGrid.Interval = 2.5
                    .ChartAreas("Current").AxisY.MinorGrid.LineColor = Color.LightGray
                    .ChartAreas("Current").AxisY.MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                ' Here the maximum is set after the intervals, unlike the other cases; the
                ' resulting axis is the same 0 to 30 with labels every 10 and minor lines every 5.
                Case 4  ' 0-30A
                    .ChartAreas("Current").AxisY.Minimum = 0
                    .ChartAreas("Current").AxisY.MajorTickMark.Interval = 10
                    .ChartAreas("Current").AxisY.MajorGrid.Interval = 10
                    .ChartAreas("Current").AxisY.Interval = 10
                    .ChartAreas("Current").AxisY.Maximum = 30
                    .ChartAreas("Current").AxisY.MinorGrid.Enabled = True
                    .ChartAreas("Current").AxisY.MinorGrid.Interval = 5
                    .ChartAreas("Current").AxisY.MinorGrid.LineColor = Color.LightGray
                    .ChartAreas("Current").AxisY.MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                Case 5 ' 0-60A
                    .ChartAreas("Current").AxisY.Minimum = 0
                    .ChartAreas("Current").AxisY.Maximum = 60
                    .ChartAreas("Current").AxisY.MajorTickMark.Interval = 10
                    .ChartAreas("Current").AxisY.MajorGrid.Interval = 10
                    .ChartAreas("Current").AxisY.Interval = 10
                    .ChartAreas("Current").AxisY.MinorGrid.Enabled = True
                    .ChartAreas("Current").AxisY.MinorGrid.Interval = 5
                    .ChartAreas("Current").AxisY.MinorGrid.LineColor = Color.LightGray
                    .ChartAreas("Current").AxisY.MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                ' The largest range, 0 to 120, labels every 20 and draws minor lines every 10.
                Case 6  ' 0-120A
                    .ChartAreas("Current").AxisY.Minimum = 0
                    .ChartAreas("Current").AxisY.Maximum = 120
                    .ChartAreas("Current").AxisY.MajorTickMark.Interval = 20
                    .ChartAreas("Current").AxisY.MajorGrid.Interval = 20
                    .ChartAreas("Current").AxisY.Interval = 20
                    .ChartAreas("Current").AxisY.MinorGrid.Enabled = True
                    .ChartAreas("Current").AxisY.MinorGrid.Interval = 10
                    .ChartAreas("Current").AxisY.MinorGrid.LineColor = Color.LightGray
                    .ChartAreas("Current").AxisY.MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
            End Select

        End With

        ' Capacity chart: one line per file showing each lap's mAH value, with both axes left to
        ' automatic scaling.
        With ChartSum8
            .Series.Clear()
            .ChartAreas.Clear()
            .ChartAreas.Add("mAh")

            .Series.Add("mAh1")
            .Series("mAh1").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("mAh1").LegendText = "1: " + DialogSummary.TextBoxFileName1.Text
            .Series("mAh1").Color = cSeries1
            .Series("mAh1").BorderWidth = 3

            .Series.Add("mAh2")
            .Series("mAh2").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("mAh2").LegendText = "2: " + DialogSummary.TextBoxFileName2.Text
            .Series("mAh2").Color = cSeries2
            .Series("mAh2").BorderWidth = 3

            .Series.Add("mAh3")
            .Series("mAh3").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("mAh3").LegendText = "3: " + DialogSummary.TextBoxFileName3.Text
            .Series("mAh3").Color = cSeries3
            .Series("mAh3").BorderWidth = 3

            .Series.Add("mAh4")
            .Series("mAh4").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("mAh4").LegendText = "4: " + DialogSummary.TextBoxFileName4.Text
            .Series("mAh4").Color = cSeries4
            .Series("mAh4").BorderWidth = 3

            .Series.Add("mAh5")
            .Series("mAh5").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            .Series("mAh5").LegendText = "5: " + DialogSummary.TextBoxFileName5.Text
            .Series("mAh5").Color = cSeries5
            .Series("mAh5").BorderWidth = 3
        End With

        ' The loop starts at index 1, so the first entry of LapSumDataList is never plotted, and
        ' the index itself is the X value: a list of 6 entries gives points at laps 1 to 5. A list
        ' with 0 or 1 entries gives an upper bound below 1, the body never runs, and the slot's
        ' series stay empty.
        For i As Integer = 1 To DialogSummary.data1.LapSumDataList.Count - 1
            ' Each entry supplies all of the per-lap values for one lap of file 1; every chart
            ' gets exactly one point from it, so all eight charts show the same lap numbers.
            Dim DrawData As CLapSummaryData = DialogSummary.data1.LapSumDataList(i)

            ' Each AddXY appends to a series found by name; the name must match one created
            ' earlier in this method, or the lookup fails and the rest of the drawing stops.
            ChartSum1.Series("Time1").Points.AddXY(i, DrawData.lapTime)
            ChartSum2.Series("GMax1").Points.AddXY(i, DrawData.gMax)
            ' One lap feeds three RPM series at the same X, so the maximum, minimum and average
            ' lines of a file always share lap positions.
            ChartSum3.Series("Max1").Points.AddXY(i, DrawData.rpmFMax)
            ChartSum3.Series("Min1").Points.AddXY(i, DrawData.rpmFMin)
            ChartSum3.Series("Ave1").Points.AddXY(i, DrawData.rpmFAve)
            ChartSum4.Series("THP1").Points.AddXY(i, DrawData.thP)
            ' The two sensor averages go to different areas of the same chart: Temp1-1 carries
            ' temp1Ave and Temp1-2, placed in Temp2, carries temp2Ave.
            ChartSum5.Series("Temp1-1").Points.AddXY(i, DrawData.temp1Ave)
            ChartSum5.Series("Temp1-2").Points.AddXY(i, DrawData.temp2Ave)
            ChartSum6.Series("BattV1").Points.AddXY(i, DrawData.battVAve)
            ChartSum7.Series("Cur1").Points.AddXY(i, DrawData.curAve)
            ChartSum8.Series("mAh1").Points.AddXY(i, DrawData.mAH)

        Next i

        ' File 2 repeats the same mapping into the series ending in 2; each file's list is walked
        ' separately, so files with different lap counts simply produce lines of different length.
        For i As Integer = 1 To DialogSummary.data2.LapSumDataList.Count - 1
            Dim DrawData As CLapSummaryData = DialogSummary.data2.LapSumDataList(i)

            ChartSum1.Series("Time2").Points.AddXY(i, DrawData.lapTime)
            ChartSum2.Series("GMax2").Points.AddXY(i, DrawData.gMax)
            ChartSum3.Series("Max2").Points.AddXY(i, DrawData.rpmFMax)
            ChartSum3.Series("Min2").Points.AddXY(i, DrawData.rpmFMin)
            ChartSum3.Series("Ave2").Points.AddXY(i, DrawData.rpmFAve)
            ChartSum4.Series("THP2").Points.AddXY(i, DrawData.thP)
            ChartSum5.Series("Temp2-1").Points.AddXY(i, DrawData.temp1Ave)
            ChartSum5.Series("Temp2-2").Points.AddXY(i, DrawData.temp2Ave)
            ChartSum6.Series("BattV2").Points.AddXY(i, DrawData.battVAve)
            ChartSum7.Series("Cur2").Points.AddXY(i, DrawData.curAve)
            ChartSum8.Series("mAh2").Points.AddXY(i, DrawData.mAH)

        Next i

        ' File 3, fed into the slot-3 series with the same index-as-lap rule.
        For i As Integer = 1 To DialogSummary.data3.LapSumDataList.Count - 1
            Dim DrawData As CLapSummaryData = DialogSummary.data3.LapSumDataList(i)

            ChartSum1.Series("Time3").Points.AddXY(i, DrawData.lapTime)
            ChartSum2.Series("GMax3").Points.AddXY(i, DrawData.gMax)
            ChartSum3.Series("Max3").Points.AddXY(i, DrawData.rpmFMax)
            ChartSum3.Series("Min3").Points.AddXY(i, DrawData.rpmFMin)
            ChartSum3.Series("Ave3").Points.AddXY(i, DrawData.rpmFAve)
            ChartSum4.Series("THP3").Points.AddXY(i, DrawData.thP)
            ChartSum5.Series("Temp3-1").Points.AddXY(i, DrawData.temp1Ave)
            ChartSum5.Series("Temp3-2").Points.AddXY(i, DrawData.temp2Ave)
            ChartSum6.Series("BattV3").Points.AddXY(i, DrawData.battVAve)
            ChartSum7.Series("Cur3").Points.AddXY(i, DrawData.curAve)
            ChartSum8.Series("mAh3").Points.AddXY(i, DrawData.mAH)

        Next i

        ' File 4, fed into the slot-4 series with the same index-as-lap rule.
        For i As Integer = 1 To DialogSummary.data4.LapSumDataList.Count - 1
            Dim DrawData As CLapSummaryData = DialogSummary.data4.LapSumDataList(i)

            ChartSum1.Series("Time4").Points.AddXY(i, DrawData.lapTime)
            ChartSum2.Series("GMax4").Points.AddXY(i, DrawData.gMax)
            ChartSum3.Series("Max4").Points.AddXY(i, DrawData.rpmFMax)
            ChartSum3.Series("Min4").Points.AddXY(i, DrawData.rpmFMin)
            ChartSum3.Series("Ave4").Points.AddXY(i, DrawData.rpmFAve)
            ChartSum4.Series("THP4").Points.AddXY(i, DrawData.thP)
            ChartSum5.Series("Temp4-1").Points.AddXY(i, DrawData.temp1Ave)
            ChartSum5.Series("Temp4-2").Points.AddXY(i, DrawData.temp2Ave)
            ChartSum6.Series("BattV4").Points.AddXY(i, DrawData.battVAve)
            ChartSum7.Series("Cur4").Points.AddXY(i, DrawData.curAve)
            ChartSum8.Series("mAh4").Points.AddXY(i, DrawData.mAH)

        Next i

        ' File 5 is the last slot; a sixth file would need its own series in every chart above as
        ' well as a loop here.
        For i As Integer = 1 To DialogSummary.data5.LapSumDataList.Count - 1
            Dim DrawData As CLapSummaryData = DialogSummary.data5.LapSumDataList(i)

            ChartSum1.Series("Time5").Points.AddXY(i, DrawData.lapTime)
            ChartSum2.Series("GMax5").Points.AddXY(i, DrawData.gMax)
            ChartSum3.Series("Max5").Points.AddXY(i, DrawData.rpmFMax)
            ChartSum3.Series("Min5").Points.AddXY(i, DrawData.rpmFMin)
            ChartSum3.Series("Ave5").Points.AddXY(i, DrawData.rpmFAve)
            ChartSum4.Series("THP5").Points.AddXY(i, DrawData.thP)
            ChartSum5.Series("Temp5-1").Points.AddXY(i, DrawData.temp1Ave)
            ChartSum5.Series("Temp5-2").Points.AddXY(i, DrawData.temp2Ave)
            ChartSum6.Series("BattV5").Points.AddXY(i, DrawData.battVAve)
            ChartSum7.Series("Cur5").Points.AddXY(i, DrawData.curAve)
            ' This is the final point added; after this loop every chart holds all of its series
            ' and points for the current selection.
            ChartSum8.Series("mAh5").Points.AddXY(i, DrawData.mAH)

        Next i

    End Sub
End Class
