Imports ScopeControl

''' <summary>
''' The rules the analysis jobs rest on, on input with known results: WaveMath's FFT, histogram,
''' regression and half width, Form1's statistics, CombineArray and text parsing, and the file
''' name helpers.
''' </summary>
Public Class RuleTests

    ''' <summary>
    ''' A program array of n points: row 0 x = i * dx, row 1 y(i), a spare row and column.
    ''' </summary>
    Private Shared Function Wave(ByVal n As Integer, ByVal dx As Double, ByVal y As Func(Of Integer, Double)) As Single(,)
        Dim arr(2, n) As Single
        For i As Integer = 0 To n - 1
            arr(0, i) = CSng(i * dx)
            arr(1, i) = CSng(y(i))
        Next
        Return arr
    End Function

    <Fact>
    Public Sub FftPutsASinesMagnitudeAtItsFrequency()
        ' 1025 points of 1 us; the FFT takes 1024 of them, 32 whole periods of a 31.25 kHz sine.
        Dim arr = Wave(1025, 0.000001, Function(i) 2 * Math.Sin(2 * Math.PI * 32 * i / 1024))
        Dim mag = WaveMath.Fourier.CalcMagnFFT(arr)
        ' A real sine's magnitude stands at plus and minus its frequency, zero in the middle.
        Dim peaks = Enumerable.Range(0, 1024).OrderByDescending(Function(i) mag(1, i)).Take(2).OrderBy(Function(i) i)
        Assert.Equal({512 - 32, 512 + 32}, peaks)
        Assert.Equal(32 / (1024 * 0.000001), mag(0, 512 + 32), 0)
        Assert.Equal(1024.0, mag(1, 512 + 32), 0)
        Assert.True(mag(1, 512) < 1)
    End Sub

    <Fact>
    Public Sub HistogramCountsValuesIntoTheirBins()
        Dim arr = Wave(300, 1, Function(i) If(i < 100, 0.0, 1.0))
        Dim hist = WaveMath.Histogram.HistogramMono(arr)
        Assert.Equal(100.0F, hist(1, 0))
        Assert.Equal(200.0F, hist(1, 255))
        Assert.Equal(300.0F, Enumerable.Range(0, 256).Sum(Function(i) hist(1, i)))
        Assert.Equal(0.5F, hist(0, 128), 5)
    End Sub

    <Fact>
    Public Sub RegressionFitsTheTargetOntoTheOtherWave()
        Dim target = Wave(50, 1, Function(i) Math.Sin(i / 5.0))
        Dim other = Wave(50, 1, Function(i) 2 * Math.Sin(i / 5.0) + 3)
        Dim status As String = ""
        Dim fit = WaveMath.Regression.RegressFit(target, other, status)
        Dim parts = status.Split({":= "}, StringSplitOptions.None)
        Assert.Equal(3.0, Double.Parse(parts(1).Split(" "c)(0)), 3)
        Assert.Equal(2.0, Double.Parse(parts(2)), 3)
        For i As Integer = 0 To 49
            Assert.Equal(other(1, i), fit(1, i), 3)
        Next
    End Sub

    <Fact>
    Public Sub StatisticsOfATriangleGiveItsPeakMeanAndHalfWidth()
        Ui.Run(Sub()
                   Dim main As New Form1()
                   ' A triangle over x = -5 .. 5 in steps of 0.1, peak 10 at x = 0.
                   Dim arr = Wave(101, 0.1, Function(i) 10 - Math.Abs(i - 50) / 5.0)
                   For i As Integer = 0 To 100
                       arr(0, i) -= 5
                   Next
                   Dim where As Integer
                   Assert.Equal(10.0F, main.MaxOf(arr, where))
                   Assert.Equal(50, where)
                   Assert.Equal(0.0F, main.MinOf(arr, where))
                   Dim points As Integer
                   Assert.Equal(10 - 510 / 101.0F, main.MeanOf(arr, points), 3)
                   Assert.Equal(101, points)
                   Assert.Equal(5.0F, main.FWHMOf(arr), 3)
                   main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub CombineArrayPutsTheAddedPairAfterTheExistingOnes()
        Ui.Run(Sub()
                   Dim main As New Form1()
                   Dim added = Wave(10, 1, Function(i) 100 + i)
                   Dim existing = Wave(5, 1, Function(i) i)
                   Dim both = CType(Ui.CallPrivate(main, "CombineArray", added, existing), Single(,))
                   Assert.Equal(4, UBound(both, 1))
                   Assert.Equal(10, UBound(both, 2))
                   Assert.Equal(4.0F, both(1, 4))
                   Assert.Equal(0.0F, both(1, 5))
                   Assert.Equal(109.0F, both(3, 9))
                   Assert.Equal(9.0F, both(2, 9))
                   main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub FileNameHelpersSplitPathNameAndExtension()
        Assert.Equal("/data/runs", FileNames.GiveMe.PathName("/data/runs/run.v2.csv"))
        Assert.Equal("C:\data", FileNames.GiveMe.PathName("C:\data\run.csv"))
        Assert.Equal("csv", FileNames.GiveMe.FileExten("/data/runs/run.v2.csv"))
        Assert.Equal("/data/runs/run", FileNames.TakeOff.FileExten("/data/runs/run.v2.csv"))
        Assert.Equal("run.v2.csv", FileNames.TakeOff.PathName("/data/runs/run.v2.csv"))
        Assert.Equal("run.csv", FileNames.TakeOff.PathName("C:\data\run.csv"))
        Assert.Equal(".", FileNames.GiveMe.PathName("run.csv"))
        Assert.Equal("", FileNames.GiveMe.FileExten("run"))
    End Sub

    <Fact>
    Public Sub FftFillsTheCallersOutputAndTransformsInPlace()
        ' A constant 2 over 8 samples: the forward transform holds 2 * 8 in bin 0 and 0 elsewhere.
        Dim input(7) As Form1.COMPLEX
        For i As Integer = 0 To 7
            input(i).r = 2
        Next
        Dim output() As Form1.COMPLEX = Nothing
        WaveMath.Fourier.FFT(8, input, output)
        Assert.Equal(16.0, output(0).r, 6)
        WaveMath.Fourier.FFT_InPlace(8, input)
        Assert.Equal(16.0, input(0).r, 6)
        Assert.Equal(0.0, input(1).r, 6)
    End Sub

    <Fact>
    Public Sub WaveStatsHalfWidthTakesACrossingAtTheFirstSampleAndNoneWhereThereIsNone()
        ' WaveStats keeps a trace in column 1, one row a sample, with a spare row.
        Dim peak = Function(ys As Single()) As Single(,)
                       Dim arr(ys.Length, 1) As Single
                       For i As Integer = 0 To ys.Length - 1
                           arr(i, 1) = ys(i)
                       Next
                       Return arr
                   End Function
        ' Half height 5: crossings at 0.75 and 3.25 in sample indices.
        Assert.Equal(2.5F, WaveMath.WaveStats.FWHMOf(peak({2, 6, 10, 6, 2, 0})), 4)
        ' The left side never drops below half height.
        Assert.Equal(0.0F, WaveMath.WaveStats.FWHMOf(peak({6, 8, 10, 8, 4, 0})))
    End Sub

    <Fact>
    Public Sub Text2ArrayReadsSixCharacterValues()
        Ui.Run(Sub()
                   Dim main As New Form1()
                   Dim arr = main.Text2Array("#-32768,12,-5", 2, 3, 16, 0, ",")
                   Assert.Equal({-32768.0F, 12.0F, -5.0F}, {arr(1, 0), arr(1, 1), arr(1, 2)})
                   main.Dispose()
               End Sub)
    End Sub
End Class
