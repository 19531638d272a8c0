Imports ScopeControl
Imports System.Globalization

''' <summary>
''' The data, analysis and window jobs J16 to J27 through Form1, on the start-up waves and on
''' files the program saves and opens.
''' </summary>
Public Class DataTests

    ''' <summary>
    ''' Returns what the chart holds as its data. The CType throws InvalidCastException if ChartData
    ''' is anything other than a two-dimensional Single array, so each comparison below also checks
    ''' the array's shape.
    ''' </summary>
    Private Shared Function Plotted(ByVal chart As AxMSChart20Lib.AxMSChart) As Single(,)
        Return CType(chart.ChartData, Single(,))
    End Function

    ''' <summary>
    ''' Builds the private field name from the graph number, e.g. n = 3 gives "ch3arr", one of
    ''' Form1's ten unbounded Single arrays. A field still Nothing comes back as Nothing through
    ''' CType.
    ''' </summary>
    Private Shared Function Arr(ByVal main As Form1, ByVal n As Integer) As Single(,)
        Return CType(Ui.Field(main, "ch" & n & "arr"), Single(,))
    End Function

    ''' <summary>
    ''' Writes a wave file of n points: x = i * dx + x0, y = i.
    ''' </summary>
    Private Shared Function WaveFile(ByVal dir As String, ByVal name As String, ByVal n As Integer, ByVal dx As Double, ByVal x0 As Double) As String
        ' Lines are written without a header, so a loader that skips no lines reads the first
        ' point as the first line.
        Dim path As String = IO.Path.Combine(dir, name)
        ' The invariant culture keeps the decimal point a "." so it never clashes with the comma
        ' delimiter. With n = 100, dx = 0.001 and x0 = 0, the last line is "0.099,99".
        IO.File.WriteAllLines(path, Enumerable.Range(0, n).Select(Function(i) (i * dx + x0).ToString(CultureInfo.InvariantCulture) & "," & i))
        Return path
    End Function

    ''' <summary>
    ''' Graph 1 is saved through the main menu and read back into graph 3. The tab name, status
    ''' text, recent-file menu and log must all agree afterwards.
    ''' </summary>
    <Fact>
    Public Sub SaveDataThenOpenToGraphGivesTheSameWaveAndARecentFile()
        Ui.Run(Sub()
                   Dim dir As String = Ui.TempDir()
                   Dim main As Form1 = Ui.Start()
                   Dim path As String = IO.Path.Combine(dir, "tab1.csv")
                   ' The path is enqueued before the click that needs a file name, the order every
                   ' file test here keeps.
                   Ui.Files.Enqueue(path)
                   main.Mnu_SaveData.PerformClick()
                   Assert.Equal("Data from graph 1 saved to file.", main.StatusBar1.Panels(0).Text)
                   ' The saved file becomes the first recent-file entry.
                   Assert.Equal(path, main.Mnu_wv1.Text)
                   Ui.Files.Enqueue(path)
                   main.Mnu_Graph3.PerformClick()
                   ' xUnit compares the two arrays element by element, so bounds and every value
                   ' must match.
                   Assert.Equal(Arr(main, 1), Arr(main, 3))
                   Assert.Equal(Plotted(main.Chart1), Plotted(main.Chart3))
                   Assert.Equal("tab1.csv", main.Tab1.TabPages(2).Text)
                   Assert.Equal("tab1.csv plotted on graph 3.", main.StatusBar1.Panels(0).Text)
                   ' After the open, the same path fills both the first and the second recent
                   ' entries.
                   Assert.Equal(path, main.Mnu_wv1.Text)
                   Assert.Equal(path, main.Mnu_wv2.Text)
                   Assert.Contains("Data from graph 1 saved to file.", Form1.Frm_Log.Txt_Log.Text)
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' Saving a graph that holds no wave must fail with a message rather than write a file.
    ''' </summary>
    <Fact>
    Public Sub ATabWithoutDataIsNotSaved()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   ' An open dialog that is cancelled leaves graph 2 with no data.
                   main.Mnu_Graph2.PerformClick()
                   ' An upper bound of 1 on the point axis is the shape of the 2 x 2 zero array
                   ' that LoadWFM gives on a cancelled dialog.
                   Assert.Equal(1, UBound(Arr(main, 2), 2))
                   main.Tab1.SelectedIndex = 1
                   ' The handler is called by name because the popup menu is not on screen to
                   ' click.
                   Ui.Handler(main, "Mnu_PopSave_Click")
                   Assert.Equal("Error Saving Data to File.", Ui.Messages.Last())
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' A recent file is opened into a graph picked in Frm_GraphNumber, either by list position or
    ''' by typed number. A number past the last graph is refused.
    ''' </summary>
    <Fact>
    Public Sub RecentFileOpensIntoTheGraphChosenByNameOrNumber()
        Ui.Run(Sub()
                   Dim dir As String = Ui.TempDir()
                   Dim main As Form1 = Ui.Start()
                   ' 100 points, so row 1 at column 99 holds y = 99.
                   Dim path As String = WaveFile(dir, "ramp.csv", 100, 0.001, 0)
                   Ui.Files.Enqueue(path)
                   main.Mnu_Graph4.PerformClick()
                   ' The dialog's actions are set up before the click that opens it.
                   Ui.Expect(Of Frm_GraphNumber)(Sub(f)
                                                     ' List position 4 is the fifth name, so the wave
                                                     ' lands in graph 5, as the assert and status text
                                                     ' confirm.
                                                     f.Lst_Graphname.SelectedIndex = 4
                                                     f.Btn_GName.PerformClick()
                                                 End Sub)
                   main.Mnu_wv1.PerformClick()
                   Assert.Equal(99.0F, Arr(main, 5)(1, 99))
                   Assert.Equal("ramp.csv plotted on graph 5.", main.StatusBar1.Panels(0).Text)
                   Ui.Expect(Of Frm_GraphNumber)(Sub(f)
                                                     ' A typed 7 selects the seventh tab, index 6.
                                                     f.Txt_GN.Text = "7"
                                                     f.Btn_GNumber.PerformClick()
                                                 End Sub)
                   main.Mnu_wv1.PerformClick()
                   Assert.Equal("ramp.csv", main.Tab1.TabPages(6).Text)
                   Ui.Expect(Of Frm_GraphNumber)(Sub(f)
                                                     ' There are only ten graphs, so 11 has no tab and
                                                     ' must raise the message.
                                                     f.Txt_GN.Text = "11"
                                                     f.Btn_GNumber.PerformClick()
                                                 End Sub)
                   main.Mnu_wv1.PerformClick()
                   Assert.Equal("Program could not identify the graph number.  Please Try again.", Ui.Messages.Last())
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' Copying the chart image works from the main menu even while the popup's copy item starts
    ''' disabled.
    ''' </summary>
    <Fact>
    Public Sub CopyImagePutsTheChartOnTheClipboard()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   Assert.False(main.Mnu_PopCopy.Enabled)
                   main.Mnu_SaveImage.PerformClick()
                   ' This message goes to the second status panel, not the first one the other
                   ' tests read.
                   Assert.Equal("Copied Image of Graph 1 onto Clipboard.  Paste into another program.", main.StatusBar1.Panels(1).Text)
                   Assert.True(Clipboard.ContainsImage())
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' The property window must show the chart of the selected tab.
    ''' </summary>
    <Fact>
    Public Sub GraphPropertiesShowsThePropertyPagesOfTheSelectedChart()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   ' Index 4 is the fifth tab, so the expected object is Chart5.
                   main.Tab1.SelectedIndex = 4
                   Dim grid As PropertyGrid = Nothing
                   Ui.Expect(Of Form)(Sub(f)
                                          grid = f.Controls.OfType(Of PropertyGrid)().Single()
                                          f.Close()
                                      End Sub)
                   main.Mnu_PopProps.PerformClick()
                   Assert.Same(main.Chart5, grid.SelectedObject)
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' Checks the statistics text of one graph, then of a sum of two graphs.
    ''' </summary>
    <Fact>
    Public Sub StatsShowMaxMinMeanPointsAndWidthOfTheSelectedGraph()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   main.Tab1.SelectedIndex = 9
                   main.Mnu_PopStats.PerformClick()
                   ' Splitting on CR and LF separately leaves an empty string between each CRLF
                   ' pair, so empties are dropped.
                   Dim lines = main.RichTextBox10.Text.Split(ChrW(13), ChrW(10)).Where(Function(l) l <> "").ToArray()
                   Assert.True(main.RichTextBox10.Visible)
                   ' Graph 10 is the start-up wave of amplitude 0.5: 0.5 * 8 * pi at the centre, first
                   ' reached beside it.
                   Assert.Equal("Max", lines(0).Split(" "c)(0))
                   ' The value is padded with several spaces, hence RemoveEmptyEntries. 4 * pi is
                   ' about 12.566, checked to 2 decimal places.
                   Assert.Equal(4 * Math.PI, Double.Parse(lines(0).Split({" "c}, StringSplitOptions.RemoveEmptyEntries)(1)), 2)
                   ' The maximum of a 1024-point wave centred at 512 is first reached at column
                   ' 511.
                   Assert.EndsWith(" 511", lines(0))
                   Assert.Equal("No. Points   1024", lines(3))
                   Assert.StartsWith("FWHM    ", lines(4))
                   ' Substring(8) skips "FWHM" and its four spaces.
                   Assert.InRange(Double.Parse(lines(4).Substring(8)), 0.0001, 0.01)
                   main.Mnu_RemoveStats.PerformClick()
                   Assert.False(main.RichTextBox10.Visible)
                   ' Graph 1 added to graph 6, the same wave: the mean of both pairs is graph 1's.
                   main.Tab1.SelectedIndex = 0
                   ' The handler adds the selected graph (tab 0, graph 1) into graph 6.
                   Ui.Handler(main, "Mnu_Add6_Click")
                   main.Tab1.SelectedIndex = 5
                   main.Mnu_PopStats.PerformClick()
                   ' Substring(4) skips the word "Mean", leaving the padded number for
                   ' Double.Parse.
                   Dim mean = main.RichTextBox6.Text.Split(ChrW(13), ChrW(10)).Single(Function(l) l.StartsWith("Mean"))
                   ' The mean of all 1024 y values of graph 1 is the expected figure, to 3 decimal
                   ' places.
                   Assert.Equal(Enumerable.Range(0, 1024).Average(Function(i) Arr(main, 1)(1, i)), Double.Parse(mean.Substring(4)), 3)
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' Wave math is tried four ways. A wave minus a wave, a dialog closed without Go, a wave times
    ''' a typed constant, and two sums that must be refused.
    ''' </summary>
    <Fact>
    Public Sub WaveMathCombinesTwoWavesOrAWaveAndAConstant()
        Ui.Run(Sub()
                   Dim dir As String = Ui.TempDir()
                   Dim main As Form1 = Ui.Start()
                   Assert.False(main.Mnu_WaveMath.Enabled)
                   Ui.Expect(Of Frm_WaveMath)(Sub(f)
                                                  ' Index 0 is Channel 1 and index 8 is graph 9. The
                                                  ' result goes to graph 5 under the name typed in
                                                  ' Txt_Result.
                                                  f.Lst_Oper1.SelectedIndex = 0
                                                  f.Lst_Oper2.SelectedIndex = 8
                                                  f.Opt_Diff.Checked = True
                                                  f.Txt_GN.Text = "5"
                                                  f.Txt_Result.Text = "Ch1-G9"
                                                  f.Btn_Go.PerformClick()
                                              End Sub)
                   Ui.Handler(main, "Mnu_WaveMath_Click")
                   ' Graph 9 is graph 1 upside down, so the difference is twice graph 1.
                   Assert.Equal(2 * Arr(main, 1)(1, 300), Arr(main, 5)(1, 300), 4)
                   ' The result name becomes the tab text of graph 5.
                   Assert.Equal("Ch1-G9", main.Tab1.TabPages(4).Text)
                   Assert.Contains("Subtracted waveform Graph9 from Channel 1 to produce Ch1-G9", Form1.Frm_Log.Txt_Log.Text)
                   ' Closed from the title bar, the dialog does nothing.
                   Dim seventh As String = main.Tab1.TabPages(6).Text
                   Ui.Expect(Of Frm_WaveMath)(Sub(f)
                                                  f.Txt_GN.Text = "7"
                                                  f.Close()
                                              End Sub)
                   Ui.Handler(main, "Mnu_WaveMath_Click")
                   Assert.Equal(seventh, main.Tab1.TabPages(6).Text)
                   Ui.Expect(Of Frm_WaveMath)(Sub(f)
                                                  f.Lst_Oper1.SelectedIndex = 9
                                                  ' Typing "3" in the second list gives a constant
                                                  ' operand instead of a graph.
                                                  f.Lst_Oper2.Text = "3"
                                                  f.Opt_Prod.Checked = True
                                                  f.Txt_GN.Text = "6"
                                                  f.Btn_Go.PerformClick()
                                              End Sub)
                   Ui.Handler(main, "Mnu_WaveMath_Click")
                   ' Graph 10 times 3 is written to graph 6 and checked at column 300 to 4 places.
                   Assert.Equal(3 * Arr(main, 10)(1, 300), Arr(main, 6)(1, 300), 4)
                   ' Only 100 points, against graph 1's 1024, so the sum is refused for size.
                   Ui.Files.Enqueue(WaveFile(dir, "short.csv", 100, 0.00001, 0))
                   main.Mnu_Graph3.PerformClick()
                   ' 1024 points with the same step but starting at x = 1, so the sum is refused
                   ' for its time base.
                   Ui.Files.Enqueue(WaveFile(dir, "late.csv", 1024, 0.00001, 1))
                   main.Mnu_Graph4.PerformClick()
                   Dim secondOperands As String() = Nothing
                   For Each other In {"short.csv", "late.csv"}
                       Ui.Expect(Of Frm_WaveMath)(Sub(f)
                                                      secondOperands = f.Lst_Oper2.Items.Cast(Of String).ToArray()
                                                      f.Lst_Oper1.Text = "Channel 1"
                                                      f.Lst_Oper2.Text = other
                                                      f.Opt_Sum.Checked = True
                                                      f.Btn_Go.PerformClick()
                                                  End Sub)
                       Ui.Handler(main, "Mnu_WaveMath_Click")
                   Next
                   ' The two messages must come in the order the files were tried: size first,
                   ' then time base.
                   Assert.Equal({"Data Sets do not have the same dimensions.  Operation cannot be performed.", "Data Sets do not have the same time base.  Operation cannot be performed."}, Ui.Messages.Skip(Ui.Messages.Count - 2))
                   ' At its fourth opening the second operand list still names each graph once.
                   Assert.Equal(main.Tab1.TabPages.Cast(Of TabPage).Select(Function(p) p.Text), secondOperands)
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' The advanced dialog is driven through FFT, histogram, regression, an FFT on non-time data
    ''' and a graph number that is not a number.
    ''' </summary>
    <Fact>
    Public Sub AdvancedOperationsPutFftHistogramAndRegressionIntoTheChosenGraph()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   Assert.False(main.Mnu_AdvOps.Enabled)
                   Ui.Expect(Of Frm_AdvWaveOps)(Sub(f)
                                                    f.Opt_FFT.Checked = True
                                                    f.Lst_Oper1.SelectedIndex = 0
                                                    f.Txt_GN.Text = "6"
                                                    f.Btn_Go.PerformClick()
                                                End Sub)
                   Ui.Handler(main, "Mnu_AdvOps_Click")
                   Assert.Equal("FFT-Channel 1", main.Tab1.TabPages(5).Text)
                   ' The FFT result carries a frequency axis title, not a time one.
                   Assert.Equal("Frequency (MHz)", main.Chart6.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.Text)
                   Ui.Expect(Of Frm_AdvWaveOps)(Sub(f)
                                                    f.Opt_Hist.Checked = True
                                                    f.Lst_Oper1.SelectedIndex = 1
                                                    f.Txt_GN.Text = "7"
                                                    f.Btn_Go.PerformClick()
                                                End Sub)
                   Ui.Handler(main, "Mnu_AdvOps_Click")
                   ' The 256 histogram bins of Channel 2 must together count all 1024 points.
                   Assert.Equal(1024.0F, Enumerable.Range(0, 256).Sum(Function(i) Arr(main, 7)(1, i)))
                   Assert.Equal("Counts", main.Chart7.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.Text)
                   Ui.Expect(Of Frm_AdvWaveOps)(Sub(f)
                                                    f.Opt_Regress.Checked = True
                                                    f.Lst_Oper1.SelectedIndex = 0
                                                    f.Lst_Oper2.SelectedIndex = 9
                                                    f.Txt_GN.Text = "8"
                                                    f.Btn_Go.PerformClick()
                                                End Sub)
                   ' Regression of graph 1 (index 0) onto graph 10 (index 9) goes into graph 8.
                   Ui.Handler(main, "Mnu_AdvOps_Click")
                   ' Graph 10 is half of graph 1, so graph 1 fitted onto it is graph 10.
                   Assert.StartsWith("Regression fit using y = bx + a. a:= ", main.StatusBar1.Panels(0).Text)
                   ' The fitted graph 8 must equal graph 10 at column 300 to 3 places.
                   Assert.Equal(Arr(main, 10)(1, 300), Arr(main, 8)(1, 300), 3)
                   Dim secondOperands As String() = Nothing
                   Ui.Expect(Of Frm_AdvWaveOps)(Sub(f)
                                                    ' Captured at the dialog's fourth opening, so a list
                                                    ' refilled on each opening would show repeats here.
                                                    secondOperands = f.Lst_Oper2.Items.Cast(Of String).ToArray()
                                                    f.Opt_FFT.Checked = True
                                                    ' Index 6 is graph 7, which now holds the histogram
                                                    ' from above, so the FFT is refused.
                                                    f.Lst_Oper1.SelectedIndex = 6
                                                    f.Btn_Go.PerformClick()
                                                End Sub)
                   Ui.Handler(main, "Mnu_AdvOps_Click")
                   Assert.Equal("FFTs can only be applied to volts/time data.", Ui.Messages.Last())
                   Assert.Equal(main.Tab1.TabPages.Cast(Of TabPage).Select(Function(p) p.Text), secondOperands)
                   Ui.Expect(Of Frm_AdvWaveOps)(Sub(f)
                                                    f.Lst_Oper1.SelectedIndex = 0
                                                    ' "six" is not a number, which falls to the generic
                                                    ' error rather than a specific one.
                                                    f.Txt_GN.Text = "six"
                                                    f.Btn_Go.PerformClick()
                                                End Sub)
                   Ui.Handler(main, "Mnu_AdvOps_Click")
                   Assert.Equal("Unknown error encountered in Advanced Operations.", Ui.Messages.Last())
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' Both plotting routines must handle an array of exactly two x/y pairs with no spare row, for
    ''' each axis kind.
    ''' </summary>
    <Theory>
    <InlineData("volts")>
    <InlineData("hist")>
    <InlineData("fft")>
    Public Sub BothGraphRoutinesPlotEveryPairOfAFourRowArray(ByVal axis As String)
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   ' Two traces with no spare row: rows 0 to 3.
                   Dim pairs(3, 10) As Single
                   For i As Integer = 0 To 9
                       pairs(0, i) = i : pairs(1, i) = 1 : pairs(2, i) = i : pairs(3, i) = 2
                   Next
                   main.GraphData(pairs, 5, "pairs", axis)
                   ' Row 3 is the second trace's y, set to 2 in every filled column.
                   Assert.Equal(2.0F, Plotted(main.Chart5)(3, 4))
                   main.NewGraphData(pairs, 6, "second", axis, True)
                   Assert.Equal(2.0F, Plotted(main.Chart6)(3, 4))
                   ' DataName is indexed by graph number and then trace, so (6, 1) is graph 6's
                   ' first name.
                   Assert.Equal("second", CType(Ui.Field(main, "DataName"), String(,))(6, 1))
                   ' The legend is shown on graph 10 and chart one is left as it was.
                   Ui.CallPrivate(main, "ShowLegend", 6)
                   Assert.False(main.Chart1.ShowLegend)
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' Data is sent from one graph to another, then added to a third. Adding into a graph of
    ''' another data type is refused.
    ''' </summary>
    <Fact>
    Public Sub PopupSendsAndAddsDataToAnotherGraph()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   Assert.False(main.Mnu_SendData.Enabled)
                   Assert.False(main.Mnu_AddData.Enabled)
                   main.Tab1.SelectedIndex = 0
                   ' With tab 0 selected, graph 1 is sent to graph 10.
                   Ui.Handler(main, "Mnu_G10_Click")
                   ' Assert.Same requires the very same array object in both fields, not an equal
                   ' copy.
                   Assert.Same(Arr(main, 1), Arr(main, 10))
                   Assert.Equal("Channel 1-1", main.Tab1.TabPages(9).Text)
                   main.Tab1.SelectedIndex = 8
                   Ui.Handler(main, "Mnu_Add5_Click")
                   Dim combined = Arr(main, 5)
                   ' Upper bound 4 means rows 0 to 4: two x/y pairs plus the spare row.
                   Assert.Equal(4, UBound(combined, 1))
                   ' Graph 9's y values become row 3, the second trace's y row.
                   Assert.Equal(Arr(main, 9)(1, 100), combined(3, 100))
                   Assert.Equal("Data added from graph 9 to Graph 5", main.StatusBar1.Panels(0).Text)
                   Ui.Expect(Of Frm_AdvWaveOps)(Sub(f)
                                                    f.Opt_Hist.Checked = True
                                                    f.Lst_Oper1.SelectedIndex = 1
                                                    f.Txt_GN.Text = "6"
                                                    f.Btn_Go.PerformClick()
                                                End Sub)
                   Ui.Handler(main, "Mnu_AdvOps_Click")
                   ' Graph 6 now holds a histogram, so adding graph 9's time data into it must
                   ' fail.
                   Ui.Handler(main, "Mnu_Add6_Click")
                   Assert.Equal("Graph Data Types do not match.", Ui.Messages.Last())
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' A right click must open the popup, and a left click near a plotted point must report that
    ''' point's values.
    ''' </summary>
    <Fact>
    Public Sub RightClickOpensThePopupAndAPointClickShowsItsValues()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   Dim chart = main.Chart1
                   Dim shown As Boolean = False
                   AddHandler main.PopUp.Popup, Sub() shown = True
                   ' The popup runs its own loop until its window hides, as a click elsewhere does.
                   Dim dismiss As New Threading.Timer(Sub() main.BeginInvoke(New Action(Sub() CType(Ui.Field(main.PopUp, "Wnd"), Control).Hide())), Nothing, 300, Threading.Timeout.Infinite)
                   Ui.CallPrivate(chart, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 100, 100, 0))
                   Assert.True(shown)
                   ' Column 700 drawn where the chart's axes put it.
                   Dim x = chart.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).ValueScale, y = chart.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).ValueScale
                   Dim data = Plotted(chart)
                   ' The x value is mapped into a plot area assumed to start 60 pixels from the
                   ' left and span the width less 80. A value at the axis minimum gives px = 60.
                   Dim px = 60 + (data(0, 700) - x.Minimum) / (x.Maximum - x.Minimum) * (chart.Width - 80)
                   ' The y value is mapped the same way, with screen y growing downward from a top
                   ' offset of 10.
                   Dim py = 10 + chart.Height - 60 - (data(1, 700) - y.Minimum) / (y.Maximum - y.Minimum) * (chart.Height - 60)
                   Ui.CallPrivate(chart, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, CInt(px), CInt(py), 0))
                   Assert.True(main.LBl_Point1.Visible)
                   ' Trim strips these characters from both ends only, leaving "x,y" from the
                   ' label text.
                   Dim picked = main.LBl_Point1.Text.Trim("P"c, "o"c, "i"c, "n"c, "t"c, " "c, "("c, ")"c).Split(","c).Select(Function(v) Single.Parse(v)).ToArray()
                   ' Picks the column whose x is nearest the reported x.
                   Dim column = Enumerable.Range(0, 1024).OrderBy(Function(i) Math.Abs(Arr(main, 1)(0, i) - picked(0))).First()
                   ' The click may land up to five columns either side of column 700.
                   Assert.InRange(column, 695, 705)
                   Assert.Equal(Arr(main, 1)(1, column), picked(1), 4)
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' Tab names are set from the menu dialog, then restored to their defaults through a
    ''' double-click on the tabs.
    ''' </summary>
    <Fact>
    Public Sub TabNamesChangeFromTheMenuOrADoubleClickAndGoBackToTheDefaults()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   Ui.Expect(Of Frm_TabNames)(Sub(f)
                                                  ' The dialog shows "Graph3" without a space, unlike
                                                  ' the tab defaults listed below.
                                                  Assert.Equal("Graph3", f.Txt_G3.Text)
                                                  f.Txt_G3.Text = "Probe A"
                                                  ' The assert after the click shows that the typed
                                                  ' name is still applied when Cancel is pressed.
                                                  f.Btn_Cancel.PerformClick()
                                              End Sub)
                   main.Mnu_TabNames.PerformClick()
                   Assert.Equal("Probe A", main.Tab1.TabPages(2).Text)
                   Assert.Contains("Graph Names have been changed to:  Channel 1, Channel 2, Probe A,", Form1.Frm_Log.Txt_Log.Text)
                   Ui.Expect(Of Frm_TabNames)(Sub(f)
                                                  f.Btn_Default.PerformClick()
                                                  f.Btn_Cancel.PerformClick()
                                              End Sub)
                   ' A double-click on the tab strip opens the same dialog, where Btn_Default then
                   ' restores the names.
                   Ui.CallPrivate(main.Tab1, "OnDoubleClick", EventArgs.Empty)
                   Assert.Equal({"Channel 1", "Channel 2", "Graph 3", "Graph 4", "Graph 5", "Graph 6", "Graph 7", "Graph 8", "Graph 9", "Graph 10"}, main.Tab1.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' The log window takes a typed comment, saves its contents as a file and hides on close.
    ''' </summary>
    <Fact>
    Public Sub LogTakesACommentSavesAsRtfAndHides()
        Ui.Run(Sub()
                   Dim dir As String = Ui.TempDir()
                   Dim main As Form1 = Ui.Start()
                   main.Mnu_Log.PerformClick()
                   Dim log = Form1.Frm_Log
                   Assert.True(log.Visible)
                   ' Toolbar buttons are pressed by raising OnButtonClick with each button, since
                   ' the toolbar is not clicked on screen.
                   Dim press = Sub(b As ToolBarButton) Ui.CallPrivate(log.ToolBar1, "OnButtonClick", New ToolBarButtonClickEventArgs(b))
                   log.Txt_Comment.Text = "probe moved to ch2"
                   press(log.Btn_Comment)
                   ' CR is removed so the check holds whichever line ending the append used.
                   Assert.EndsWith("probe moved to ch2" & vbLf, log.Txt_Log.Text.Replace(vbCr, ""))
                   Ui.Files.Enqueue(IO.Path.Combine(dir, "session.rtf"))
                   press(log.Btn_Save)
                   ' "{\rtf" is the opening of every RTF document, so the save wrote rich text.
                   Assert.StartsWith("{\rtf", IO.File.ReadAllText(IO.Path.Combine(dir, "session.rtf")))
                   press(log.Btn_Close)
                   ' Close only hides the shared log, which outlives the form that showed it.
                   Assert.False(log.Visible)
                   Ui.Finish(main)
               End Sub)
    End Sub
End Class
