' Scales one capture for display and loads it into one of ten MSChart XY charts on the form's
' tabs. GraphData gets the y extremes from MaxOf and MinOf and the x extent from RangeMinOf and
' RangeMaxOf. It then picks a unit label and factor from the axis mode ("volts", "hist" or "fft")
' and copies the input into a new array, multiplying only the even (x) rows by that factor. The
' tab number then chooses the chart that receives the scaled array, axis titles and fixed axis
' ranges. The unscaled input is kept in the matching chNarr field and the mode code in the
' matching TabFreq field. The ten chart blocks largely repeat each other, differing mainly in
' chart, series colour, channel title and whether the tab caption is set.
Option Strict Off
Option Explicit On

Imports System.Management
Imports MSChart20Lib


Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    'GraphData:  Lots of graphing setup for eventual screen display
    '------------------------------------------------------------
    Public Function GraphData(ByRef arr As Single(,), ByRef tabno As Integer, ByRef tabname As String, ByRef axis As String) As Boolean


        ' All scaling goes into gsarray, so arr itself is only read here and keeps its original
        ' units when it is stored in a chNarr field below.
        Dim gcount As Integer
        Dim disp As Single
        Dim rangemin As Single
        Dim rangemax As Single
        Dim gsarray As Single(,)
        Dim gparray As Single(,)
        Dim readnum As Short
        Dim i, m As Integer
        Dim sum As Single
        Dim themax As Single
        Dim themin As Single

        Dim tabfreq As Short
        Dim xmax, xmin, xscale, frange As Single
        Dim xlabel As String
        xlabel = ""
        Dim volt As Boolean = False
        Dim xfac As Single

        Dim ylabel As String
        ylabel = ""
        Dim N As Integer


        'this routine picks up waveform display wishes from graph buttons
        disp = 0

        ' UBound returns the highest index, so arr has N + 1 rows and M1 + 1 columns; gsarray gets
        ' the same shape and starts as all zeros after ReDim.
        N = UBound(arr, 1)
        Dim M1 As Integer = UBound(arr, 2)
        ReDim gsarray(N, M1)
        ReDim gparray(1, 1)

        gparray(0, 0) = 0 'counts number of used graph arrays starting from first


        ' disp is 0 for all four helpers. themax and themin later fix the y axis, and rangemin and
        ' rangemax the x axis, all in the input's own units.
        themax = MaxOf(arr, disp)
        themin = MinOf(arr, disp)
        rangemin = RangeMinOf(arr, disp)
        rangemax = RangeMaxOf(arr, disp)

        ' xmax is the x span that chooses the units, and xscale is the y span that sizes the
        ' margin on the y axis. Example: x from 0 to 0.002 gives xmax 0.002; y from -1 to 3 gives
        ' xscale 4.
        xmax = rangemax - rangemin
        xscale = themax - themin
        ' xfac stays 1 when no unit change applies. For an axis value other than the three handled
        ' below, no copy loop runs, so gsarray stays all zero, both labels stay empty and tabfreq
        ' stays 0.
        xfac = 1
        'begin volts
        If axis = "volts" Then
            xlabel = "Time (seconds)"


            ' The two checks run in order and the second overrides the first. Example: a span of
            ' 0.002 s passes only the first, so times show in milliseconds and 0.002 becomes 2; a
            ' span of 0.00005 s passes both and shows as 50 microseconds.
            If xmax < 0.1 Then

                xlabel = "Time (milliseconds)"
                xfac = 1000

            End If
            If xmax < 0.0001 Then

                xlabel = "Time (microseconds)"
                xfac = 1000000

            End If
            ' (N + 1) \ 2 is the pair count with or without a spare row. Example: N = 5 gives 3,
            ' so m runs 0 to 2 and covers rows 0 to 5. Only the even (x) row of each pair is scaled.
            ' Column M1 is never copied and stays zero in gsarray.
            For m = 0 To (N + 1) \ 2 - 1
                For i = 0 To M1 - 1

                    gsarray(2 * m, i) = arr(2 * m, i) * xfac
                    gsarray(2 * m + 1, i) = arr(2 * m + 1, i)
                Next i

            Next m
            ' tabfreq records the mode (0 for volts, 1 for hist, 2 for fft) and is stored with the
            ' chosen chart at the end of its block.
            ylabel = "Amplitude (Volts)"
            tabfreq = 0

        End If
        'end volts

        'Histo
        If axis = "hist" Then
            ' Histogram bins lie on the x axis, so the same volt thresholds rename and rescale
            ' them.
            xlabel = "Amplitude Bins (volts)"


            ' These are the same thresholds as the volts branch, applied to the bin span. Example:
            ' bins spanning 0.02 V give millivolts, so a bin value of 0.015 is shown as 15.
            If xmax < 0.1 Then

                xlabel = "Amplitude Bins (millivolts)"
                xfac = 1000

            End If
            If xmax < 0.0001 Then

                xlabel = "Amplitude Bins (microvolts)"
                xfac = 1000000
            End If

            ' This uses the same row pairing as the volts loop: bin values in even rows are
            ' scaled, and counts in odd rows are copied unchanged.
            For m = 0 To (N + 1) \ 2 - 1
                For i = 0 To M1 - 1

                    gsarray(2 * m, i) = arr(2 * m, i) * xfac
                    gsarray(2 * m + 1, i) = arr(2 * m + 1, i)
                Next i

            Next m
            ylabel = "Counts"
            tabfreq = 1

        End If

        'FFT
        If axis = "fft" Then
            ' For frequencies the tests look for large spans and shrink the values, the reverse of
            ' the time case.
            xlabel = "Frequency (Hz)"


            ' Example: a span of 250000 Hz passes both tests, so xfac ends at 0.000001 and 250000
            ' shows as 0.25 MHz; a span of 5000 Hz passes only this test and shows as 5 kHz.
            If xmax > 100 Then

                xlabel = "Frequency (kHz)"
                xfac = 0.001

            End If
            If xmax > 0.1E+06 Then

                xlabel = "Frequency (MHz)"
                xfac = 0.000001

            End If

            ' Frequencies in even rows are scaled, and amplitudes in odd rows are copied
            ' unchanged.
            For m = 0 To (N + 1) \ 2 - 1
                For i = 0 To M1 - 1

                    gsarray(2 * m, i) = arr(2 * m, i) * xfac
                    gsarray(2 * m + 1, i) = arr(2 * m + 1, i)
                Next i

            Next m
            ylabel = "Amplitude"
            tabfreq = 2

        End If
        'this routine sets up the first chart

        'plots are active, change value of tabno  (tab #) as a tab is created
        If tabno = 1 Then

            ' Each tabno from 1 to 10 drives its own chart. Any other value matches no block, so
            ' nothing computed above is stored or shown.
            With Chart1
                ' With a 2dXY type and DataSeriesInRow set, each row of ChartData is a series, and
                ' XY charts take series in x,y pairs. That is why the copy loops treat row 2m as x
                ' values and row 2m + 1 as y values.
                .chartType = MSChart20Lib.VtChChartType.VtChChartType2dXY
                .Plot.UniformAxis = False
                .Plot.DataSeriesInRow = True
                ' For chart 1, Intersection.Auto is switched off here and again in the x axis
                ' block; the other charts set it only in the x axis block.
                .Plot.Axis(VtChAxisId.VtChAxisIdX, System.Reflection.Missing.Value).Intersection.Auto = False
                ' The chart receives the scaled gsarray, while ch1arr refers to the caller's
                ' unscaled arr.
                .ChartData = gsarray
                ch1arr = arr
                ' ColumnCount is set after ChartData and is one below M1. Example: with arr(1,
                ' 100), M1 is 100 and the count is 99.
                .ColumnCount = M1 - 1

                ' This Y title is replaced by ylabel in the y axis block below, so the axis ends
                ' up showing ylabel rather than the channel name.
                .Plot.Axis(VtChAxisId.VtChAxisIdY, System.Reflection.Missing.Value).AxisTitle.Text = "Channel 1"


            End With

            ' With ValueScale.Auto off, the x range is fixed from the input extent and multiplied
            ' by the same xfac as the data, so the axis and the points share units. Example:
            ' rangemin 0 and rangemax 0.002 in volts mode give an axis from 0 to 2 milliseconds.
            With Chart1.Plot.Axis(VtChAxisId.VtChAxisIdX, System.Reflection.Missing.Value)

                .AxisTitle.Text = xlabel
                .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
                .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
                .ValueScale.Auto = False
                .Intersection.Auto = False
                .ValueScale.Maximum = rangemax * xfac

                .ValueScale.Minimum = rangemin * xfac
                ' The x axis gets eight major divisions and the y axis four, each split in two by
                ' minor gridlines, all drawn dotted.
                .ValueScale.MajorDivision = 8
                .ValueScale.MinorDivision = 2
            End With

            With Chart1.Plot.Axis(VtChAxisId.VtChAxisIdY, System.Reflection.Missing.Value)

                .AxisTitle.Text = ylabel
                .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
                .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
                .ValueScale.Auto = False
                ' The y range adds 5 percent of the y span on each side and is not scaled by xfac.
                ' Example: themin -1 and themax 3 give xscale 4 and an axis from -1.2 to 3.2. If
                ' every y value is equal, xscale is 0 and minimum equals maximum.
                .ValueScale.Maximum = themax + 0.05 * xscale

                .ValueScale.Minimum = themin - 0.05 * xscale
                .ValueScale.MajorDivision = 4
                .ValueScale.MinorDivision = 2
            End With

            ' This stores the mode code (0, 1 or 2) that was chosen above for chart 1.
            Me.TabFreq1 = tabfreq


            'this routine sets up the second chart
        End If
        ' Charts 2 to 10 repeat the chart 1 steps and also colour series 1 before loading data.
        ' From tab 3 on they also rename the tab page.
        If tabno = 2 Then
            With Chart2
                .Plot.SeriesCollection(CShort(1)).Pen.VtColor.Set(CShort(0), CShort(0), CShort(255))
                .chartType = MSChart20Lib.VtChChartType.VtChChartType2dXY
                .Plot.DataSeriesInRow = True
                .Plot.UniformAxis = False
                .Plot.Axis(VtChAxisId.VtChAxisIdY, System.Reflection.Missing.Value).AxisTitle.Text = "Channel 2"
                ' As with chart 1, the chart gets the scaled copy and ch2arr gets the caller's
                ' unscaled array.
                .ChartData = gsarray
                ch2arr = arr
                .ColumnCount = M1 - 1

            End With
            With Chart2.Plot.Axis(VtChAxisId.VtChAxisIdX, System.Reflection.Missing.Value)


                .AxisTitle.Text = xlabel


                .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
                .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
                .ValueScale.Auto = False
                .Intersection.Auto = False
                .ValueScale.Maximum = rangemax * xfac

                .ValueScale.Minimum = rangemin * xfac
                .ValueScale.MajorDivision = 8
                .ValueScale.MinorDivision = 2
            End With

            With Chart2.Plot.Axis(VtChAxisId.VtChAxisIdY, System.Reflection.Missing.Value)

                .AxisTitle.Text = ylabel
                .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
                .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
                .ValueScale.Auto = False
                .ValueScale.Maximum = themax + 0.05 * xscale

                .ValueScale.Minimum = themin - 0.05 * xscale
                .ValueScale.MajorDivision = 4
                .ValueScale.MinorDivision = 2
            End With
            Me.TabFreq2 = tabfreq


            'this routine sets up the third chart
        End If
        If tabno = 3 Then
            ' TabPages is zero based, so tab 3 is index 2. tabname is used only for tabs 3 to 10;
            ' the captions of tabs 1 and 2 are never changed here.
            Tab1.TabPages(tabno - 1).Text = tabname

            With Chart3

                .Plot.SeriesCollection(CShort(1)).Pen.VtColor.Set(CShort(0), CShort(255), CShort(0))
                .chartType = MSChart20Lib.VtChChartType.VtChChartType2dXY
                .Plot.DataSeriesInRow = True
                .Plot.UniformAxis = False
                .Plot.Axis(VtChAxisId.VtChAxisIdY, System.Reflection.Missing.Value).AxisTitle.Text = "Channel 3"
                .ChartData = gsarray
                ch3arr = arr
                .ColumnCount = M1 - 1

            End With
            With Chart3.Plot.Axis(VtChAxisId.VtChAxisIdX, System.Reflection.Missing.Value)


                .AxisTitle.Text = xlabel
                .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
                .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
                .ValueScale.Auto = False
                .Intersection.Auto = False
                .ValueScale.Maximum = rangemax * xfac

                .ValueScale.Minimum = rangemin * xfac
                .ValueScale.MajorDivision = 8
                .ValueScale.MinorDivision = 2

            End With

            With Chart3.Plot.Axis(VtChAxisId.VtChAxisIdY, System.Reflection.Missing.Value)

                .AxisTitle.Text = ylabel
                .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
                .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
                .ValueScale.Auto = False
                .ValueScale.Maximum = themax + 0.05 * xscale
                .ValueScale.Minimum = themin - 0.05 * xscale
                .ValueScale.MajorDivision = 4
                .ValueScale.MinorDivision = 2

            End With
            Me.TabFreq3 = tabfreq


            'this routine sets up the fourth chart
        End If
        If tabno = 4 Then

            Tab1.TabPages(tabno - 1).Text = tabname

            With Chart4
                .Plot.SeriesCollection(CShort(1)).Pen.VtColor.Set(CShort(47), CShort(47), CShort(128))
                .chartType = MSChart20Lib.VtChChartType.VtChChartType2dXY
                .Plot.DataSeriesInRow = True
                .Plot.UniformAxis = False
                .Plot.Axis(VtChAxisId.VtChAxisIdY, System.Reflection.Missing.Value).AxisTitle.Text = "Channel 4"
                .ChartData = gsarray
                ch4arr = arr
                .ColumnCount = M1 - 1

            End With
            With Chart4.Plot.Axis(VtChAxisId.VtChAxisIdX, System.Reflection.Missing.Value)


                .AxisTitle.Text = xlabel
                .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
                .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
                .ValueScale.Auto = False
                .Intersection.Auto = False
                .ValueScale.Maximum = rangemax * xfac

                .ValueScale.Minimum = rangemin * xfac
                .ValueScale.MajorDivision = 8
                .ValueScale.MinorDivision = 2
            End With

            With Chart4.Plot.Axis(VtChAxisId.VtChAxisIdY, System.Reflection.Missing.Value)

                .AxisTitle.Text = ylabel
                .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
                .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
                .ValueScale.Auto = False
                .ValueScale.Maximum = themax + 0.05 * xscale
                .ValueScale.Minimum = themin - 0.05 * xscale
                .ValueScale.MajorDivision = 4
                .ValueScale.MinorDivision = 2

            End With
            Me.TabFreq4 = tabfreq


            'this routine sets up the fifth chart
        End If
        If tabno = 5 Then

            Tab1.TabPages(tabno - 1).Text = tabname

            With Chart5
                .Plot.SeriesCollection(CShort(1)).Pen.VtColor.Set(CShort(255), CShort(0), CShort(255))
                .chartType = MSChart20Lib.VtChChartType.VtChChartType2dXY
                .Plot.DataSeriesInRow = True
                .Plot.UniformAxis = False
                .Plot.Axis(VtChAxisId.VtChAxisIdY, System.Reflection.Missing.Value).AxisTitle.Text = "Channel 5"
                .ChartData = gsarray
                ch5arr = arr
                .ColumnCount = M1 - 1

            End With
            With Chart5.Plot.Axis(VtChAxisId.VtChAxisIdX, System.Reflection.Missing.Value)


                .AxisTitle.Text = xlabel
                .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
                .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
                .ValueScale.Auto = False
                .Intersection.Auto = False
                .ValueScale.Maximum = rangemax * xfac

                .ValueScale.Minimum = rangemin * xfac
                .ValueScale.MajorDivision = 8
                .ValueScale.MinorDivision = 2
            End With

            With Chart5.Plot.Axis(VtChAxisId.VtChAxisIdY, System.Reflection.Missing.Value)

                .AxisTitle.Text = ylabel
                .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
                .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
                .ValueScale.Auto = False
                .ValueScale.Maximum = themax + 0.05 * xscale
                .ValueScale.Minimum = themin - 0.05 * xscale
                .ValueScale.MajorDivision = 4
                .ValueScale.MinorDivision = 2

            End With
            Me.TabFreq5 = tabfreq


            'this routine sets up the sixth chart
        End If
        If tabno = 6 Then

            ' For tabno 6 this renames TabPages(5), the sixth tab.
            Tab1.TabPages(tabno - 1).Text = tabname

            With Chart6
                .Plot.SeriesCollection(CShort(1)).Pen.VtColor.Set(CShort(225), CShort(167), CShort(38))
                .chartType = MSChart20Lib.VtChChartType.VtChChartType2dXY
                .Plot.DataSeriesInRow = True
                .Plot.UniformAxis = False
                .Plot.Axis(VtChAxisId.VtChAxisIdY, System.Reflection.Missing.Value).AxisTitle.Text = "Channel 6"
                .ChartData = gsarray
                ch6arr = arr
                .ColumnCount = M1 - 1

            End With
            With Chart6.Plot.Axis(VtChAxisId.VtChAxisIdX, System.Reflection.Missing.Value)


                .AxisTitle.Text = xlabel
                .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
                .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
                .ValueScale.Auto = False
                .Intersection.Auto = False
                .ValueScale.Maximum = rangemax * xfac

                .ValueScale.Minimum = rangemin * xfac
                .ValueScale.MajorDivision = 8
                .ValueScale.MinorDivision = 2
            End With

            With Chart6.Plot.Axis(VtChAxisId.VtChAxisIdY, System.Reflection.Missing.Value)

                .AxisTitle.Text = ylabel
                .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
                .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
                .ValueScale.Auto = False
                .ValueScale.Maximum = themax + 0.05 * xscale
                .ValueScale.Minimum = themin - 0.05 * xscale
                .ValueScale.MajorDivision = 4
                .ValueScale.MinorDivision = 2

            End With
            Me.TabFreq6 = tabfreq


            'this routine sets up the seventh chart
        End If
        If tabno = 7 Then


            Tab1.TabPages(tabno - 1).Text = tabname

            With Chart7
                .Plot.SeriesCollection(CShort(1)).Pen.VtColor.Set(CShort(0), CShort(0), CShort(0))
                .chartType = MSChart20Lib.VtChChartType.VtChChartType2dXY
                .Plot.DataSeriesInRow = True
                .Plot.UniformAxis = False
                .Plot.Axis(VtChAxisId.VtChAxisIdY, System.Reflection.Missing.Value).AxisTitle.Text = "Channel 7"
                .ChartData = gsarray
                ch7arr = arr
                .ColumnCount = M1 - 1


            End With
            With Chart7.Plot.Axis(VtChAxisId.VtChAxisIdX, System.Reflection.Missing.Value)


                .AxisTitle.Text = xlabel
                .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
                .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
                .ValueScale.Auto = False
                .Intersection.Auto = False
                .ValueScale.Maximum = rangemax * xfac

                .ValueScale.Minimum = rangemin * xfac
                .ValueScale.MajorDivision = 8
                .ValueScale.MinorDivision = 2
            End With

            With Chart7.Plot.Axis(VtChAxisId.VtChAxisIdY, System.Reflection.Missing.Value)

                .AxisTitle.Text = ylabel
                .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
                .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
                .ValueScale.Auto = False
                .ValueScale.Maximum = themax + 0.05 * xscale
                .ValueScale.Minimum = themin - 0.05 * xscale
                .ValueScale.MajorDivision = 4
                .ValueScale.MinorDivision = 2

            End With
            Me.TabFreq7 = tabfreq


            'this routine sets up the eighth chart
        End If
        If tabno = 8 Then


            Tab1.TabPages(tabno - 1).Text = tabname

            With Chart8
                .Plot.SeriesCollection(CShort(1)).Pen.VtColor.Set(CShort(141), CShort(71), CShort(31))
                .chartType = MSChart20Lib.VtChChartType.VtChChartType2dXY
                .Plot.DataSeriesInRow = True
                .Plot.UniformAxis = False
                .Plot.Axis(VtChAxisId.VtChAxisIdY, System.Reflection.Missing.Value).AxisTitle.Text = "Channel 8"
                .ChartData = gsarray
                ch8arr = arr
                .ColumnCount = M1 - 1


            End With
            With Chart8.Plot.Axis(VtChAxisId.VtChAxisIdX, System.Reflection.Missing.Value)


                .AxisTitle.Text = xlabel
                .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
                .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
                .ValueScale.Auto = False
                .Intersection.Auto = False
                .ValueScale.Maximum = rangemax * xfac

                .ValueScale.Minimum = rangemin * xfac
                .ValueScale.MajorDivision = 8
                .ValueScale.MinorDivision = 2
            End With

            With Chart8.Plot.Axis(VtChAxisId.VtChAxisIdY, System.Reflection.Missing.Value)

                .AxisTitle.Text = ylabel
                .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
                .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
                .ValueScale.Auto = False
                .ValueScale.Maximum = themax + 0.05 * xscale
                .ValueScale.Minimum = themin - 0.05 * xscale
                .ValueScale.MajorDivision = 4
                .ValueScale.MinorDivision = 2

            End With
            Me.TabFreq8 = tabfreq


            'this routine sets up the ninth chart
        End If
        If tabno = 9 Then


            Tab1.TabPages(tabno - 1).Text = tabname

            With Chart9
                .Plot.SeriesCollection(CShort(1)).Pen.VtColor.Set(CShort(0), CShort(104), CShort(100))
                .chartType = MSChart20Lib.VtChChartType.VtChChartType2dXY
                .Plot.DataSeriesInRow = True
                .Plot.UniformAxis = False
                .Plot.Axis(VtChAxisId.VtChAxisIdY, System.Reflection.Missing.Value).AxisTitle.Text = "Channel 9"
                .ChartData = gsarray
                ch9arr = arr
                .ColumnCount = M1 - 1

            End With
            With Chart9.Plot.Axis(VtChAxisId.VtChAxisIdX, System.Reflection.Missing.Value)


                .AxisTitle.Text = xlabel
                .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
                .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
                .ValueScale.Auto = False
                .Intersection.Auto = False
                .ValueScale.Maximum = rangemax * xfac

                .ValueScale.Minimum = rangemin * xfac
                .ValueScale.MajorDivision = 8
                .ValueScale.MinorDivision = 2
            End With

            With Chart9.Plot.Axis(VtChAxisId.VtChAxisIdY, System.Reflection.Missing.Value)

                .AxisTitle.Text = ylabel
                .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
                .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
                .ValueScale.Auto = False
                .ValueScale.Maximum = themax + 0.05 * xscale
                .ValueScale.Minimum = themin - 0.05 * xscale
                .ValueScale.MajorDivision = 4
                .ValueScale.MinorDivision = 2

            End With
            Me.TabFreq9 = tabfreq


            'this routine sets up the tenth chart
        End If
        If tabno = 10 Then


            Tab1.TabPages(tabno - 1).Text = tabname

            With Chart10
                .Plot.SeriesCollection(CShort(1)).Pen.VtColor.Set(CShort(40), CShort(60), CShort(130))
                .chartType = MSChart20Lib.VtChChartType.VtChChartType2dXY
                .Plot.DataSeriesInRow = True
                .Plot.UniformAxis = False
                .Plot.Axis(VtChAxisId.VtChAxisIdY, System.Reflection.Missing.Value).AxisTitle.Text = "Channel 10"
                .ChartData = gsarray
                ' Only Chart10 also sets a colour for series 2, and it does so after ChartData has
                ' been loaded.
                .Plot.SeriesCollection(CShort(2)).Pen.VtColor.Set(CShort(0), CShort(60), CShort(130))

                ch10arr = arr
                .ColumnCount = M1 - 1

            End With
            With Chart10.Plot.Axis(VtChAxisId.VtChAxisIdX, System.Reflection.Missing.Value)

                .AxisTitle.Text = xlabel
                .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
                .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
                .ValueScale.Auto = False
                .Intersection.Auto = False
                .ValueScale.Maximum = rangemax * xfac

                .ValueScale.Minimum = rangemin * xfac
                .ValueScale.MajorDivision = 8
                .ValueScale.MinorDivision = 2
            End With

            With Chart10.Plot.Axis(VtChAxisId.VtChAxisIdY, System.Reflection.Missing.Value)
                .AxisTitle.Text = ylabel
                .AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleDitted
                .AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleDitted
                .ValueScale.Auto = False
                ' This uses the same 5 percent margin as the other charts, so a flat trace again
                ' gives an equal minimum and maximum.
                .ValueScale.Maximum = themax + 0.05 * xscale
                .ValueScale.Minimum = themin - 0.05 * xscale
                .ValueScale.MajorDivision = 4
                .ValueScale.MinorDivision = 2

            End With
            ' Chart 10 is the last slot; a tabno above 10 reaches the end with no chart updated.
            Me.TabFreq10 = tabfreq

        End If

    End Function


End Class
