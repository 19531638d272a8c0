' Takes a two-dimensional array of x/y trace pairs and plots it on one of ten chart tabs of the
' form. Even rows of the input hold x values (time, amplitude bin or frequency), and the next odd
' row holds the matching y values. The x rows are rescaled into a readable unit, while the y rows
' are copied unchanged. The extents returned by MaxOf, MinOf, RangeMinOf and RangeMaxOf decide
' both the unit and the fixed axis limits. The routine updates DataName, the tab captions and the
' chosen chNarr field, then calls ShowLegend when the array holds more than one pair.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices.Marshal
Imports System
Imports MSChart20Lib
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' tabno picks Chart1 to Chart10; any other value updates only DataName and touches no chart.
	''' axis must be "volts", "hist" or "fft" for the chart to get data and labels. arr itself is
	''' not modified here.
	''' </summary>
	Function NewGraphData(ByRef arr(,) As Single, ByRef tabno As Integer, ByRef tabname As String, ByRef axis As String, ByRef add As Boolean) As Boolean
    Dim isTrace As Boolean
    ' chrtarr is the scaled copy handed to the chart, and ReDim fills it with zeros, so any row or
    ' column the copy loops skip plots as 0.
    Dim chrtarr(,) As Single
    Dim rowMax As Integer
    Dim barcount As Short
    Dim guess As Single
    Dim j, i As Integer
    Dim m, Values, yrange As Single
    Dim tbxOut As String = ""
    Dim amplitudeOut As String = ""
    barcount = 0
    Dim temp As Single
    guess = 0
    ' These are upper bounds, so the array has rowMax + 1 rows and colMax + 1 columns; a single
    ' x/y pair gives rowMax = 1.
    rowMax = UBound(arr, 1)
    Dim colMax As Integer = UBound(arr, 2)
    ReDim chrtarr(rowMax, colMax)
    Dim chrt2(1, 1) As Single
    chrt2(0, 0) = 0
    ' All four extents come from the unscaled input, so the x-axis limits below multiply them by
    ' scalef to match the scaled chart data.
    yrange = MaxOf(arr, guess) 'get maximum amplitude
    m = MinOf(arr, guess) 'get minimum amplitude
    Values = RangeMinOf(arr, guess) 'get minimum time value
    temp = RangeMaxOf(arr, guess) 'get maximum time value

    ' Only the x span chooses the display unit; amprange is used solely to pad the y-axis limits.
    Dim range As Single = temp - Values
    Dim amprange As Single = yrange - m
    ' scalef stays 1 when no unit change applies, and also when axis matches none of the three
    ' modes.
    Dim scalef As Single = 1.0

    ' Adding keeps the names already set for this tab and writes this one at the index of the
    ' last pair, (rowMax - 1) \ 2.
    If (add) Then
      ' For example, rowMax = 5 (three pairs) writes the name at index 2.
      DataName(tabno, (rowMax - 1) \ 2) = tabname
    End If
    'name the traces
    If add = False Then
      ' A fresh plot clears slots 0 to 9 and names only slot 0, so DataName's second dimension
      ' must reach at least 9.
      For j = 0 To 9
        DataName(tabno, j) = ""
      Next
      DataName(tabno, 0) = tabname
    End If

    'assign the appropriate value for graphing units and also scale the data if required
    If axis = "volts" Then
      tbxOut = "Time (seconds)"
      ' The tests run in order, so the microsecond test overrides the millisecond one: a span of
      ' 0.00005 s passes both, scalef ends at 1000000 and the axis shows 0 to 50 microseconds.
      If range < 0.1 Then
        tbxOut = "Time (milliseconds)"
        scalef = 1000
      End If
      If range < 0.0001 Then
        tbxOut = "Time (microseconds)"
        scalef = 1000000
      End If
      ' j runs over whole pairs. rowMax = 3 gives j = 0 to 1 and covers rows 0 to 3, while an even
      ' rowMax leaves the last, unpaired row at zero. i stops at colMax - 1, so the last column of
      ' chrtarr is never copied.
      For j = 0 To (rowMax + 1) \ 2 - 1
        For i = 0 To colMax - 1
          ' Only the x row of each pair is scaled; the y row is copied as is.
          chrtarr(2 * j, i) = arr(2 * j, i) * scalef
          chrtarr(2 * j + 1, i) = arr(2 * j + 1, i)
        Next
      Next
      amplitudeOut = "Amplitude (Volts)"
    End If
    ' Uses the same thresholds as "volts", but applied to the span of the bin positions; the y
    ' rows hold counts and are not scaled.
    If axis = "hist" Then
      tbxOut = "Amplitude Bins (volts)"
      If range < 0.1 Then
        tbxOut = "Amplitude Bins (millivolts)"
        scalef = 1000
      End If
      If range < 0.0001 Then
        tbxOut = "Amplitude Bins (microvolts)"
        scalef = 1000000
      End If
      For j = 0 To (rowMax + 1) \ 2 - 1
        For i = 0 To colMax - 1
          chrtarr(2 * j, i) = arr(2 * j, i) * scalef
          chrtarr(2 * j + 1, i) = arr(2 * j + 1, i)
        Next
      Next
      amplitudeOut = "Counts"
    End If
    ' Here the scaling runs the other way and large spans are divided down: a span of 250000 Hz
    ' passes both tests, scalef becomes 0.000001 and the axis spans 0.25 MHz.
    If axis = "fft" Then
      tbxOut = "Frequency (Hz)"
      If range > 100 Then
        tbxOut = "Frequency (kHz)"
        scalef = 0.001
      End If
      If range > 100000 Then
        tbxOut = "Frequency (MHz)"
        scalef = 0.000001
      End If
      For j = 0 To (rowMax + 1) \ 2 - 1
        For i = 0 To colMax - 1
          chrtarr(2 * j, i) = arr(2 * j, i) * scalef
          chrtarr(2 * j + 1, i) = arr(2 * j + 1, i)
        Next
      Next
      amplitudeOut = "Amplitude"
    End If

    ' Every tab block follows one pattern: load the scaled copy into the chart, keep the raw input
    ' in that tab's chNarr field, then fix both axes by hand.
    If tabno = 1 Then

      With Chart1
        .chartType = VtChChartType.VtChChartType2dXY
        .Plot.UniformAxis = False
        .Plot.DataSeriesInRow = True
        .Plot.Axis(VtChAxisId.VtChAxisIdX).Intersection.Auto = False
        ' The chart gets the scaled copy, while ch1arr is set to the caller's unscaled array, not
        ' to chrtarr.
        .ChartData = chrtarr
        ch1arr = arr
        ' With 1001 columns (colMax = 1000), ColumnCount becomes 999.
        .ColumnCount = (colMax - 1)
        ' This y-axis title is replaced by amplitudeOut in the y-axis block below, so that later
        ' text is the one that stays.
        .Plot.Axis(VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Channel 1"
      End With

      With Me.Chart1.Plot.Axis(VtChAxisId.VtChAxisIdX)
        .AxisTitle.Text = tbxOut
        .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
        .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
        ' Turning Auto off makes the chart use the limits and divisions set here instead of
        ' computing its own.
        .ValueScale.Auto = False
        .Intersection.Auto = False
        ' The limits use the same scalef as the data: input times of 0 to 0.00005 with scalef
        ' 1000000 give an axis from 0 to 50.
        .ValueScale.Maximum = temp * scalef
        .ValueScale.Minimum = Values * scalef
        .ValueScale.MajorDivision = 8
        .ValueScale.MinorDivision = 2
      End With
      With Me.Chart1.Plot.Axis(VtChAxisId.VtChAxisIdY)
        .AxisTitle.Text = amplitudeOut
        .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
        .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
        .ValueScale.Auto = False
        ' Adds 5% of the amplitude span above and below the data: max 2 and min -1 give amprange 3
        ' and limits 2.15 and -1.15. A flat trace (amprange 0) gives equal limits.
        .ValueScale.Maximum = yrange + 0.05 * amprange
        .ValueScale.Minimum = m - 0.05 * amprange
        .ValueScale.MajorDivision = 4
        .ValueScale.MinorDivision = 2
      End With
    End If
    If tabno = 2 Then

      With Me.Chart2

        ' Chart2 colours its first series before the data is loaded; Chart1 sets no pen colour and
        ' keeps whatever the chart already has.
        .Plot.SeriesCollection(1).Pen.VtColor.Set(0, 0, 255)
        .chartType = VtChChartType.VtChChartType2dXY
        .Plot.DataSeriesInRow = True
        .Plot.UniformAxis = False
        .Plot.Axis(VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Channel 2"
        .ChartData = chrtarr
        ch2arr = arr
        .ColumnCount = (colMax - 1)
      End With
      With Me.Chart2.Plot.Axis(VtChAxisId.VtChAxisIdX)
        .AxisTitle.Text = tbxOut
        .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
        .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
        .ValueScale.Auto = False
        .Intersection.Auto = False
        .ValueScale.Maximum = temp * scalef
        .ValueScale.Minimum = Values * scalef
        .ValueScale.MajorDivision = 8
        .ValueScale.MinorDivision = 2
      End With
      With Me.Chart2.Plot.Axis(VtChAxisId.VtChAxisIdY)
        .AxisTitle.Text = amplitudeOut
        .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
        .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
        .ValueScale.Auto = False
        .ValueScale.Maximum = yrange + 0.05 * amprange
        .ValueScale.Minimum = m - 0.05 * amprange
        .ValueScale.MajorDivision = 4
        .ValueScale.MinorDivision = 2
      End With
    End If
    If tabno = 3 Then
      If Not add Then
        ' TabPages is zero-based, so tab 3 is index 2. Only tabs 3 to 10 take the trace name as
        ' their caption, and only on a fresh plot; adding a trace leaves the caption unchanged.
        Tab1.TabPages(tabno - 1).Text = tabname
      End If
      With Me.Chart3
        .Plot.SeriesCollection(1).Pen.VtColor.Set(0, 255, 0)
        .chartType = VtChChartType.VtChChartType2dXY
        .Plot.DataSeriesInRow = True
        .Plot.UniformAxis = False
        .Plot.Axis(VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Channel 3"

        .ChartData = chrtarr
        ch3arr = arr
        .ColumnCount = (colMax - 1)
      End With
      With Me.Chart3.Plot.Axis(VtChAxisId.VtChAxisIdX)
        .AxisTitle.Text = tbxOut
        .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
        .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
        .ValueScale.Auto = False
        .Intersection.Auto = False
        .ValueScale.Maximum = temp * scalef
        .ValueScale.Minimum = Values * scalef
        .ValueScale.MajorDivision = 8
        .ValueScale.MinorDivision = 2
      End With
      With Me.Chart3.Plot.Axis(VtChAxisId.VtChAxisIdY)
        .AxisTitle.Text = amplitudeOut
        .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
        .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
        .ValueScale.Auto = False
        .ValueScale.Maximum = yrange + 0.05 * amprange
        .ValueScale.Minimum = m - 0.05 * amprange
        .ValueScale.MajorDivision = 4
        .ValueScale.MinorDivision = 2
      End With
    End If
    ' Tabs 4 to 9 repeat the tab-3 steps; only the chart, the pen colour, the channel title and
    ' the chNarr field differ.
    If tabno = 4 Then
      If Not add Then
        Tab1.TabPages(tabno - 1).Text = tabname
      End If
      With Me.Chart4
        ' Each tab gets its own first-series colour as an RGB triple, so traces on different tabs
        ' can be told apart.
        .Plot.SeriesCollection(1).Pen.VtColor.Set(47, 47, 128)
        .chartType = VtChChartType.VtChChartType2dXY
        .Plot.DataSeriesInRow = True
        .Plot.UniformAxis = False
        .Plot.Axis(VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Channel 4"

        .ChartData = chrtarr
        ch4arr = arr
        .ColumnCount = (colMax - 1)
      End With
      With Me.Chart4.Plot.Axis(VtChAxisId.VtChAxisIdX)
        .AxisTitle.Text = tbxOut
        .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
        .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
        .ValueScale.Auto = False
        .Intersection.Auto = False
        .ValueScale.Maximum = temp * scalef
        .ValueScale.Minimum = Values * scalef
        .ValueScale.MajorDivision = 8
        .ValueScale.MinorDivision = 2
      End With
      With Me.Chart4.Plot.Axis(VtChAxisId.VtChAxisIdY)
        .AxisTitle.Text = amplitudeOut
        .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
        .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
        .ValueScale.Auto = False
        .ValueScale.Maximum = yrange + 0.05 * amprange
        .ValueScale.Minimum = m - 0.05 * amprange
        .ValueScale.MajorDivision = 4
        .ValueScale.MinorDivision = 2
      End With
    End If
    If tabno = 5 Then
      If Not add Then
        Tab1.TabPages(tabno - 1).Text = tabname
      End If
      With Me.Chart5
        .Plot.SeriesCollection(1).Pen.VtColor.Set(255, 0, 255)
        .chartType = VtChChartType.VtChChartType2dXY
        .Plot.DataSeriesInRow = True
        .Plot.UniformAxis = False
        .Plot.Axis(VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Channel 5"
        ' As on the other tabs, the chart takes the scaled copy while ch5arr keeps the raw input.
        .ChartData = chrtarr
        ch5arr = arr
        .ColumnCount = (colMax - 1)

      End With
      With Me.Chart5.Plot.Axis(VtChAxisId.VtChAxisIdX)
        .AxisTitle.Text = tbxOut
        .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
        .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
        .ValueScale.Auto = False
        .Intersection.Auto = False
        .ValueScale.Maximum = temp * scalef
        .ValueScale.Minimum = Values * scalef
        .ValueScale.MajorDivision = 8
        .ValueScale.MinorDivision = 2
      End With
      With Me.Chart5.Plot.Axis(VtChAxisId.VtChAxisIdY)
        .AxisTitle.Text = amplitudeOut
        .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
        .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
        .ValueScale.Auto = False
        .ValueScale.Maximum = yrange + 0.05 * amprange
        .ValueScale.Minimum = m - 0.05 * amprange
        .ValueScale.MajorDivision = 4
        .ValueScale.MinorDivision = 2
      End With
    End If
    If tabno = 6 Then
      If Not add Then
        Tab1.TabPages(tabno - 1).Text = tabname
      End If
      With Me.Chart6
        .Plot.SeriesCollection(1).Pen.VtColor.Set(225, 167, 38)
        .chartType = VtChChartType.VtChChartType2dXY
        .Plot.DataSeriesInRow = True
        .Plot.UniformAxis = False
        .Plot.Axis(VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Channel 6"
        .ChartData = chrtarr
        ' ch6arr is the raw input, so its x values are still in the original units, not the
        ' display unit chosen above.
        ch6arr = arr
        .ColumnCount = (colMax - 1)
      End With
      With Me.Chart6.Plot.Axis(VtChAxisId.VtChAxisIdX)
        .AxisTitle.Text = tbxOut
        .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
        .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
        .ValueScale.Auto = False
        .Intersection.Auto = False
        .ValueScale.Maximum = temp * scalef
        .ValueScale.Minimum = Values * scalef
        .ValueScale.MajorDivision = 8
        .ValueScale.MinorDivision = 2
      End With
      With Me.Chart6.Plot.Axis(VtChAxisId.VtChAxisIdY)
        .AxisTitle.Text = amplitudeOut
        .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
        .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
        .ValueScale.Auto = False
        .ValueScale.Maximum = yrange + 0.05 * amprange
        .ValueScale.Minimum = m - 0.05 * amprange
        .ValueScale.MajorDivision = 4
        .ValueScale.MinorDivision = 2
      End With
    End If
    If tabno = 7 Then
      If Not add Then
        Tab1.TabPages(tabno - 1).Text = tabname
      End If

      With Me.Chart7
        .Plot.SeriesCollection(1).Pen.VtColor.Set(0, 0, 0)
        .chartType = VtChChartType.VtChChartType2dXY
        .Plot.DataSeriesInRow = True
        .Plot.UniformAxis = False
        .Plot.Axis(VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Channel 7"
        .ChartData = chrtarr
        ' ch7arr follows the same rule as the other chNarr fields: it holds the unscaled array.
        ch7arr = arr
        .ColumnCount = (colMax - 1)
      End With
      With Me.Chart7.Plot.Axis(VtChAxisId.VtChAxisIdX)
        .AxisTitle.Text = tbxOut
        .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
        .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
        .ValueScale.Auto = False
        .Intersection.Auto = False
        .ValueScale.Maximum = temp * scalef
        .ValueScale.Minimum = Values * scalef
        .ValueScale.MajorDivision = 8
        .ValueScale.MinorDivision = 2
      End With
      With Me.Chart7.Plot.Axis(VtChAxisId.VtChAxisIdY)
        .AxisTitle.Text = amplitudeOut
        .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
        .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
        .ValueScale.Auto = False
        .ValueScale.Maximum = yrange + 0.05 * amprange
        .ValueScale.Minimum = m - 0.05 * amprange
        .ValueScale.MajorDivision = 4
        .ValueScale.MinorDivision = 2
      End With

    End If
    If tabno = 8 Then
      If Not add Then
        Tab1.TabPages(tabno - 1).Text = tabname
      End If
      With Me.Chart8
        .Plot.SeriesCollection(1).Pen.VtColor.Set(141, 71, 31)
        .chartType = VtChChartType.VtChChartType2dXY
        .Plot.DataSeriesInRow = True
        .Plot.UniformAxis = False
        .Plot.Axis(VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Channel 8"
        .ChartData = chrtarr
        ' ch8arr is set from the raw input, just like the other tabs.
        ch8arr = arr
        .ColumnCount = (colMax - 1)
      End With
      With Me.Chart8.Plot.Axis(VtChAxisId.VtChAxisIdX)
        .AxisTitle.Text = tbxOut
        .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
        .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
        .ValueScale.Auto = False
        .Intersection.Auto = False
        .ValueScale.Maximum = temp * scalef
        .ValueScale.Minimum = Values * scalef
        .ValueScale.MajorDivision = 8
        .ValueScale.MinorDivision = 2
      End With
      With Me.Chart8.Plot.Axis(VtChAxisId.VtChAxisIdY)
        .AxisTitle.Text = amplitudeOut
        .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
        .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
        .ValueScale.Auto = False
        .ValueScale.Maximum = yrange + 0.05 * amprange
        .ValueScale.Minimum = m - 0.05 * amprange
        .ValueScale.MajorDivision = 4
        .ValueScale.MinorDivision = 2
      End With
    End If
    If tabno = 9 Then
      If Not add Then
        Tab1.TabPages(tabno - 1).Text = tabname
      End If
      With Me.Chart9
        .Plot.SeriesCollection(1).Pen.VtColor.Set(0, 104, 100)
        .chartType = VtChChartType.VtChChartType2dXY
        .Plot.DataSeriesInRow = True
        .Plot.UniformAxis = False
        .Plot.Axis(VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Channel 9"
        .ChartData = chrtarr
        ' ch9arr likewise keeps the unscaled array rather than chrtarr.
        ch9arr = arr
        .ColumnCount = (colMax - 1)
      End With
      With Me.Chart9.Plot.Axis(VtChAxisId.VtChAxisIdX)
        .AxisTitle.Text = tbxOut
        .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
        .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
        .ValueScale.Auto = False
        .Intersection.Auto = False
        .ValueScale.Maximum = temp * scalef
        .ValueScale.Minimum = Values * scalef
        .ValueScale.MajorDivision = 8
        .ValueScale.MinorDivision = 2
      End With
      With Me.Chart9.Plot.Axis(VtChAxisId.VtChAxisIdY)
        .AxisTitle.Text = amplitudeOut
        .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
        .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
        .ValueScale.Auto = False
        .ValueScale.Maximum = yrange + 0.05 * amprange
        .ValueScale.Minimum = m - 0.05 * amprange
        .ValueScale.MajorDivision = 4
        .ValueScale.MinorDivision = 2
      End With
    End If
    ' Tab 10 is the only block that also colours a second series.
    If tabno = 10 Then
      If Not add Then
        Tab1.TabPages(tabno - 1).Text = tabname
      End If
      With Me.Chart10
        .Plot.SeriesCollection(1).Pen.VtColor.Set(40, 60, 130)
        .chartType = VtChChartType.VtChChartType2dXY
        .Plot.DataSeriesInRow = True
        .Plot.UniformAxis = False
        .Plot.Axis(VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Channel 10"

        .ChartData = chrtarr
        ' This second-series colour is set after ChartData has been loaded, unlike the
        ' first-series colour, which is set before.
        .Plot.SeriesCollection(2).Pen.VtColor.Set(0, 60, 130)
        ch10arr = arr
        .ColumnCount = (colMax - 1)
      End With
      With Me.Chart10.Plot.Axis(VtChAxisId.VtChAxisIdX)
        .AxisTitle.Text = tbxOut
        .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
        .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
        .ValueScale.Auto = False
        .Intersection.Auto = False
        .ValueScale.Maximum = temp * scalef
        .ValueScale.Minimum = Values * scalef
        .ValueScale.MajorDivision = 8
        .ValueScale.MinorDivision = 2
      End With
      With Me.Chart10.Plot.Axis(VtChAxisId.VtChAxisIdY)
        .AxisTitle.Text = amplitudeOut
        .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
        .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
        .ValueScale.Auto = False
        .ValueScale.Maximum = yrange + 0.05 * amprange
        .ValueScale.Minimum = m - 0.05 * amprange
        .ValueScale.MajorDivision = 4
        .ValueScale.MinorDivision = 2
      End With

    End If
    ' rowMax > 2 means at least four rows, so the legend is shown only when the array holds two or
    ' more x/y pairs.
    If rowMax > 2 Then
      ' The extra parentheses pass tabno as an expression, so ShowLegend cannot change the
      ' caller's tabno even if it takes the parameter ByRef.
      ShowLegend((tabno))
    End If

    NewGraphData = isTrace

  End Function
End Class
