Imports ScopeControl

''' <summary>
''' The scope jobs J3 to J15, through Form1 against the simulated instrument, then the rules they
''' rest on.
''' </summary>
Public Class ScopeTests

    ''' <summary>
    ''' Starts the program and picks a scope setup from the Scope Type menu.
    ''' </summary>
    Private Shared Function Started(ByVal scope As Integer) As Form1
        Dim main As Form1 = Ui.Start()
        ' Any other value keeps the setup that Ui.Start left selected.
        If scope = 1 Then main.Mnu_Scope1.PerformClick()
        If scope = 2 Then main.Mnu_Scope2.PerformClick()
        ' The command is written straight to the shared instrument, so every test starts with
        ' acquisition running before any button is pressed.
        Form1.mytvc.WriteString("ACQUIRE:STATE RUN")
        Return main
    End Function

    Private Shared Function Plotted(ByVal chart As AxMSChart20Lib.AxMSChart) As Single(,)
        Return CType(chart.ChartData, Single(,))
    End Function

    ''' <summary>
    ''' The write must come first: ReadString returns the reply to the query just sent.
    ''' </summary>
    Private Shared Function Ask(ByVal query As String) As String
        Form1.mytvc.WriteString(query)
        Return Form1.mytvc.ReadString()
    End Function

    Private Shared Function Row(ByVal arr(,) As Single, ByVal r As Integer) As Single()
        ' Enumerable.Range(0, UBound) stops one short of the last column, so the spare column is
        ' left out; an array dimensioned (2, 2500) gives the 2500 values of columns 0 to 2499.
        Return Enumerable.Range(0, UBound(arr, 2)).Select(Function(i) arr(r, i)).ToArray()
    End Function

    ''' <summary>
    ''' Initializing reports the identity and a status text, leaves the scope on binary encoding
    ''' with CH1 as the data source, and adds exactly one entry to Ui.Messages.
    ''' </summary>
    <Fact>
    Public Sub InitializeShowsIdentityAndSetsSourceAndBinaryEncoding()
        Ui.Run(Sub()
                   Dim main As Form1 = Started(1)
                   main.Btn_ScopeID.PerformClick()
                   Assert.StartsWith("SIMULATED,", main.StatusBar1.Panels(0).Text)
                   ' The expected text keeps the program's own spelling.
                   Assert.Equal("Scope has been intialized", main.StatusBar1.Panels(1).Text)
                   Assert.Equal("BIN", Ask("wfmpre:encdg?"))
                   Assert.Equal("CH1", Ask("DATa:source?"))
                   Assert.Single(Ui.Messages)
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' A query brings the reply into Ui.Messages, while a setting command only changes the status
    ''' text; the setting is then checked by reading it back.
    ''' </summary>
    <Fact>
    Public Sub SendCommandShowsTheReplyToAQueryOnly()
        Ui.Run(Sub()
                   Dim main As Form1 = Started(1)
                   main.Txt_Command.Text = "*idn?"
                   main.Btn_SendCommand.PerformClick()
                   Assert.StartsWith("SIMULATED,", Ui.Messages.Last())
                   Assert.Equal("Reply Received.", main.StatusBar1.Panels(1).Text)
                   main.Txt_Command.Text = "ch1:Scale 1.0E0"
                   main.Btn_SendCommand.PerformClick()
                   Assert.Equal("Message Delivered. No Reply", main.StatusBar1.Panels(1).Text)
                   ' The scope replies in its own format, 1.0E+0, not as the command wrote it.
                   Assert.Equal("1.0E+0", Ask("ch1:Scale?"))
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' After two clicks of Btn_Start the scope is stopped: repeated downloads return the same
    ''' record until a trigger takes a new one, and a third click resumes acquisition.
    ''' </summary>
    <Fact>
    Public Sub StopKeepsTheRecordAndTriggerTakesANewOne()
        Ui.Run(Sub()
                   Dim main As Form1 = Started(1)
                   main.Btn_ScopeID.PerformClick()
                   Assert.Equal("Start", main.Btn_Start.Text)
                   main.Btn_Start.PerformClick()
                   Assert.Equal("Stop", main.Btn_Start.Text)
                   main.Btn_Start.PerformClick()
                   Assert.Equal("Acquire: Stop", main.StatusBar1.Panels(0).Text)
                   main.Btn_GetChn1.PerformClick()
                   Dim first = Row(Plotted(main.Chart1), 1)
                   main.Btn_GetChn1.PerformClick()
                   ' While stopped, two downloads give element-by-element equal rows.
                   Assert.Equal(first, Row(Plotted(main.Chart1), 1))
                   main.Btn_Trigger.PerformClick()
                   Assert.Equal("Trigger Sent", main.StatusBar1.Panels(0).Text)
                   main.Btn_GetChn1.PerformClick()
                   ' The trigger has taken a new record, so the next download differs.
                   Assert.NotEqual(first, Row(Plotted(main.Chart1), 1))
                   main.Btn_Start.PerformClick()
                   Assert.Equal("Acquire: Run", main.StatusBar1.Panels(0).Text)
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' Scope setups 1 and 2 differ in their last column index, 2499 against 1999, but both must
    ''' give the same time axis in milliseconds and the same voltages.
    ''' </summary>
    <Theory>
    <InlineData(1, 2499)>
    <InlineData(2, 1999)>
    Public Sub GetBothPlotsChannelOneAndTwoInVoltsAndSeconds(ByVal scope As Integer, ByVal points As Integer)
        Ui.Run(Sub()
                   Dim main As Form1 = Started(scope)
                   main.Btn_ScopeID.PerformClick()
                   main.GBtn_GetBoth.PerformClick()
                   Assert.Single(Ui.Messages)
                   Dim ch1 = Plotted(main.Chart1), ch2 = Plotted(main.Chart2)
                   Assert.Equal(points, UBound(ch1, 2))
                   ' Milliseconds on the chart: 4 us a point, the trigger at point 1250.
                   Assert.Equal(-5.0F, ch1(0, 0), 2)
                   ' At 4 us a point, point 0 sits at -1250 * 0.004 ms = -5 ms, so point 1250 sits
                   ' at 0.
                   Assert.Equal(0.0F, ch1(0, 1250), 2)
                   Assert.Equal("Time (milliseconds)", main.Chart1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.Text)
                   ' The 1 kHz sine of 1 V peaks a quarter period, 62.5 points, after the trigger.
                   Assert.Equal(1.0F, ch1(1, 1312), 1)
                   Assert.Equal(1.0F, Row(ch1, 1).Max(), 1)
                   ' Channel 2 swings between -0.5 and 0.5 V.
                   Assert.Equal(-0.5F, Row(ch2, 1).Min(), 1)
                   Assert.Equal(0.5F, Row(ch2, 1).Max(), 1)
                   ' Both charts share one time axis, so the largest pointwise difference is 0;
                   ' Zip stops at the shorter row.
                   Assert.Equal(0.0F, Row(ch1, 0).Zip(Row(ch2, 0), Function(a, b) a - b).Max(), 3)
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' Buttons 3 and 4 download whatever channel code is typed in their text boxes; an unknown code
    ''' brings a message and leaves the chart untouched.
    ''' </summary>
    <Fact>
    Public Sub GetChannelThreeAndFourTakeTheTypedCodeAndRefuseAnUnknownOne()
        Ui.Run(Sub()
                   Dim main As Form1 = Started(1)
                   main.Btn_ScopeID.PerformClick()
                   main.Btn_GetChnl3.PerformClick()
                   main.Btn_GetChnl4.PerformClick()
                   ' The tab title follows the channel code.
                   Assert.Equal("ch3", main.Tab1.TabPages(2).Text)
                   ' After the download the scope reports ch3 as selected.
                   Assert.Equal("1", Ask("Select:ch3?"))
                   ' ch3 is a triangle from -0.6 to 1 V, ch4 a sine of 0.3 V.
                   Assert.Equal(1.0F, Row(Plotted(main.Chart3), 1).Max(), 1)
                   Assert.Equal(-0.6F, Row(Plotted(main.Chart3), 1).Min(), 1)
                   Assert.Equal(0.3F, Row(Plotted(main.Chart4), 1).Max(), 1)
                   ' This reference is kept so the chart's array can be compared by identity
                   ' later.
                   Dim before = Plotted(main.Chart4)
                   main.Txt_Ch4.Text = "ch9"
                   ' Typing the code renames the button before any click.
                   Assert.Equal("Get ch9", main.Btn_GetChnl4.Text)
                   main.Btn_GetChnl4.PerformClick()
                   Assert.Equal("Channel Code is not recognized by this program.", Ui.Messages.Last())
                   ' The chart still holds the very same array object, so the refused request drew
                   ' nothing.
                   Assert.Same(before, Plotted(main.Chart4))
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' Choosing a setup sets the descriptor and the scaling methods; a slot without a descriptor
    ''' fails to initialize; setups added through Frm_Scopes, and the chosen one, survive a restart.
    ''' </summary>
    <Fact>
    Public Sub ScopeSetupsAreChosenAddedAndKeptAcrossARestart()
        Ui.Run(Sub()
                   Dim main As Form1 = Started(2)
                   Assert.True(main.Mnu_Scope2.Checked)
                   Assert.Equal("GPIB::01::INSTR", Form1.mytvc.Descriptor)
                   Assert.Equal(2, Form1.XscaleMethod)
                   main.Btn_ScopeID.PerformClick()
                   ' Setup 2 reports 1999 points for ch1.
                   Assert.Equal("1999", Ask("WFMPre:ch1:nr_pt?"))
                   main.Mnu_Scope3.PerformClick()
                   main.Btn_ScopeID.PerformClick()
                   ' Setup 3 has no usable descriptor yet, so initializing fails with this
                   ' message.
                   Assert.Equal("Error Initializing Scope.  Check connections and TekVISA.", Ui.Messages.Last())
                   ' The answer for Frm_Scopes: slot 3 gets a GPIB descriptor, slot 4 takes the
                   ' second list entry and a serial descriptor, and Set is pressed on the fourth
                   ' tab, index 3.
                   Ui.Expect(Of Frm_Scopes)(Sub(f)
                                                f.Txt_Desc3.Text = "GPIB::03::INSTR"
                                                f.Lst_Scopes4.SelectedIndex = 1
                                                f.Txt_Desc4.Text = "ASRL4::INSTR"
                                                f.Tab1.SelectedIndex = 3
                                                f.Btn_Set4.PerformClick()
                                            End Sub)
                   main.Mnu_AddScope.PerformClick()
                   Ui.Settle()
                   ' The second list entry names the fourth menu item.
                   Assert.Equal("TDS600", main.Mnu_Scope4.Text)
                   Ui.Finish(main)

                   ' The restart keeps the stored settings.
                   main = Ui.Start(fresh:=False)
                   ' Setup 3 stays chosen, with the descriptor entered in the dialog.
                   Assert.True(main.Mnu_Scope3.Checked)
                   Assert.Equal("GPIB::03::INSTR", Form1.mytvc.Descriptor)
                   Assert.Equal("TDS600", main.Mnu_Scope4.Text)
                   main.Mnu_Scope4.PerformClick()
                   Assert.Equal("ASRL4::INSTR", Form1.mytvc.Descriptor)
                   ' Setup 4 scales and asks its waveform parameters the second way, and its
                   ' instrument reports 2000 points.
                   Assert.Equal(2, Form1.XscaleMethod)
                   Assert.Equal(2, Form1.WfmCmd)
                   Assert.Equal("2000", Ask("WFMPre:ch1:nr_pt?"))
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' With auto scale on, a download first resizes the channel's volts per division to the signal;
    ''' the plotted voltages do not change.
    ''' </summary>
    <Fact>
    Public Sub AutoScaleSizesTheChannelBeforeTheDownload()
        Ui.Run(Sub()
                   Dim main As Form1 = Started(1)
                   Assert.False(main.Mnu_AutoScale.Enabled)
                   ' The menu item is disabled here, so its Click handler is invoked by name.
                   Ui.Handler(main, "Mnu_AutoScale_Click")
                   Assert.True(main.Mnu_AutoScale.Checked)
                   ' Starting at 2 V per division forces auto scale to shrink the setting.
                   main.Txt_Command.Text = "ch1:Scale 2.0E0"
                   main.Btn_SendCommand.PerformClick()
                   main.Btn_GetChn1.PerformClick()
                   ' The 2 V span, as read at 2 V per division, over 8 divisions with 5% to spare.
                   Assert.InRange(Double.Parse(Ask("ch1:Scale?"), Globalization.CultureInfo.InvariantCulture), 0.23, 0.26)
                   ' The plotted peak stays 1 V whatever the scale.
                   Assert.Equal(1.0F, Row(Plotted(main.Chart1), 1).Max(), 1)
                   Ui.Handler(main, "Mnu_AutoScale_Click")
                   Assert.False(main.Mnu_AutoScale.Checked)
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' Each download with autosave on writes a file named from the root, the channel and a counter,
    ''' for example Run.txt giving Run-ch1000.csv, then Run-ch1001.csv.
    ''' </summary>
    <Fact>
    Public Sub AutoSaveWritesOneNumberedFilePerDownload()
        Ui.Run(Sub()
                   Dim dir As String = Ui.TempDir()
                   Dim main As Form1 = Started(1)
                   Assert.False(main.Mnu_AutoSave.Enabled)
                   ' A cancelled root name dialog leaves autosave off.
                   Ui.Handler(main, "Mnu_AutoSave_Click")
                   Assert.False(main.Mnu_AutoSave.Checked)
                   ' Lets the dialog answerer see the reused dialog closed before it shows again.
                   Threading.Thread.Sleep(100) : Ui.Settle()
                   ' The queued name answers the root name dialog on the second attempt.
                   Ui.Files.Enqueue(IO.Path.Combine(dir, "Run.txt"))
                   Ui.Handler(main, "Mnu_AutoSave_Click")
                   Assert.Equal("Autosave is on.", main.StatusBar1.Panels(0).Text)
                   main.Btn_GetChn1.PerformClick()
                   main.Btn_GetChn1.PerformClick()
                   ' The second download's file is read back with LoadWFM, comma separated.
                   Dim saved = PlotIO.File.LoadWFM(IO.Path.Combine(dir, "Run-ch1001.csv"), ",", 0, 0)
                   Assert.True(IO.File.Exists(IO.Path.Combine(dir, "Run-ch1000.csv")))
                   Dim shown = Ui.Field(main, "ch1arr")
                   ' The saved file holds exactly the array the form keeps in ch1arr.
                   Assert.Equal(CType(shown, Single(,)), saved)
                   ' Autosave is switched off again before the form closes.
                   Ui.Handler(main, "Mnu_AutoSave_Click")
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' A live view keeps downloading and replacing the channel's array until Cancel Live View is
    ''' clicked, then clears its flags.
    ''' </summary>
    <Fact>
    Public Sub LiveViewRedrawsUntilCancelled()
        Ui.Run(Sub()
                   Dim main As Form1 = Started(1)
                   Assert.False(main.Mnu_LiveView.Enabled)
                   Dim early As Object = Nothing
                   ' At 500 ms the array shown at that moment is taken; at 1500 ms the live view
                   ' is cancelled.
                   Ui.Later(500, Sub() early = Ui.Field(main, "ch2arr"))
                   Ui.Later(1500, Sub() main.Mnu_CancelLiveView.PerformClick())
                   ' The assertions below run after this call returns, once the scheduled cancel
                   ' has run.
                   Ui.Handler(main, "Mnu_Ch2LV_Click")
                   Assert.NotNull(early)
                   ' A later redraw replaced the array object taken at 500 ms.
                   Assert.NotSame(early, Ui.Field(main, "ch2arr"))
                   Assert.False(main.Mnu_Ch2LV.Checked)
                   Assert.False(CBool(Ui.Field(main, "LiveView")))
                   ' The last trace is still ch2's 0.5 V signal.
                   Assert.Equal(0.5F, Row(Plotted(main.Chart2), 1).Max(), 1)
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' Live views 3 and 4 download the channel typed in their text boxes and must scale it by that
    ''' channel's own parameters.
    ''' </summary>
    <Fact>
    Public Sub LiveViewsThreeAndFourScaleByTheWatchedChannel()
        Ui.Run(Sub()
                   Dim main As Form1 = Started(2)
                   ' Chart 3 watches ch4 and chart 4 watches ch1.
                   main.Txt_ch3.Text = "ch4"
                   main.Txt_Ch4.Text = "ch1"
                   ' Each cancel is scheduled just before its live view starts, so each runs for
                   ' about 500 ms.
                   Ui.Later(500, Sub() main.Mnu_CancelLiveView.PerformClick())
                   Ui.Handler(main, "Mnu_Ch3LV_Click")
                   Ui.Later(500, Sub() main.Mnu_CancelLiveView.PerformClick())
                   Ui.Handler(main, "Mnu_Ch4LV_Click")
                   ' Scope 2 asks each channel's own ymult: ch4's sine of 0.3 V, ch1's of 1 V.
                   Assert.Equal(0.3F, Row(Plotted(main.Chart3), 1).Max(), 1)
                   Assert.Equal(1.0F, Row(Plotted(main.Chart4), 1).Max(), 1)
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' A periodic measurement run writes a per-channel stats file with one line a sample and one
    ''' numbered wave file a sample; RunPerMeas can also be driven directly; the chosen options are
    ''' stored in the settings.
    ''' </summary>
    <Fact>
    Public Sub PeriodicMeasurementsRecordTheScopesValuesAndWaves()
        Ui.Run(Sub()
                   Dim dir As String = Ui.TempDir()
                   Dim main As Form1 = Started(1)
                   Assert.False(main.Mnu_PerMeas.Enabled)
                   ' DeBeep is set before the dialog and must still be on afterwards.
                   Form1.PM.DeBeep = True
                   ' The dialog answer: ch1, frequency and peak-to-peak, wave files kept, a sample
                   ' every 0.1 s, 3 samples, an autosave value of 2.
                   Ui.Expect(Of Frm_Measure)(Sub(f)
                                                 f.Chk_Chn1.Checked = True
                                                 f.Chk_Freq.Checked = True
                                                 f.ChkPK2pk.Checked = True
                                                 f.Chk_SaveWave.Checked = True
                                                 f.Txt_StatsFile.Text = IO.Path.Combine(dir, "stats.csv")
                                                 f.Txt_WaveFIle.Text = IO.Path.Combine(dir, "wave.csv")
                                                 f.Txt_TimePeriod.Text = "0.1"
                                                 f.Txt_NumPoints.Text = "3"
                                                 f.Txt_AutoSave.Text = "2"
                                                 f.Btn_Set.PerformClick()
                                             End Sub)
                   Ui.Handler(main, "Mnu_PerMeas_Click")
                   Assert.True(Form1.PM.DeBeep)
                   ' While a measurement run is set up, Btn_Start carries a different caption.
                   Assert.Equal("Start Meas.", main.Btn_Start.Text)
                   main.Btn_Start.PerformClick()
                   ' The click returns after the three samples, and the caption is back to Start.
                   Assert.Equal("Start", main.Btn_Start.Text)
                   ' The channel is inserted into the stats name: stats.csv becomes stats-ch1.csv.
                   Dim lines = IO.File.ReadAllLines(IO.Path.Combine(dir, "stats-ch1.csv"))
                   ' The column header is the fourth line, after three lines of preamble.
                   Assert.Equal("Index, Time, WaveFile, Freq., Pk2Pk, ", lines(3))
                   For i As Integer = 0 To 2
                       Dim fields = lines(4 + i).Split(","c)
                       Assert.Equal(i.ToString(), fields(0))
                       ' ch1's 1 kHz sine of 1 V gives 1000 Hz and 2 V peak to peak on every line.
                       Assert.Equal(1000.0, Double.Parse(fields(3), Globalization.CultureInfo.InvariantCulture), 0)
                       Assert.Equal(2.0, Double.Parse(fields(4), Globalization.CultureInfo.InvariantCulture), 1)
                       ' Sample i is saved as wave-ch1-000i.csv, so 0 to 2 here.
                       Assert.True(IO.File.Exists(IO.Path.Combine(dir, "wave-ch1-000" & i & ".csv")))
                   Next
                   Assert.StartsWith("Stats finished recording", lines.Last())
                   ' Recording line by line keeps a wave file for every sample, and closes the
                   ' files it opened when a channel code is refused.
                   Dim waves As String = Ui.TempDir()
                   ' The wave files are sent to a fresh directory so this run's files can be
                   ' counted apart from the first run's.
                   Form1.PM.DeWavefile = IO.Path.Combine(waves, "wave.csv")
                   Form1.PM.Running = True
                   Ui.CallPrivate(main, "RunPerMeas")
                   ' Three samples give three wave files.
                   Assert.Equal(3, IO.Directory.GetFiles(waves, "wave-ch1-000?.csv").Length)
                   ' Enabling ch3 with an unknown code makes the run refuse it with a message.
                   Form1.PM.DeChnl3 = True
                   main.Txt_ch3.Text = "ch9"
                   Ui.CallPrivate(main, "RunPerMeas")
                   Form1.PM.Running = False
                   Assert.Equal("Channel Code does not appear to be correct.", Ui.Messages.Last())
                   ' The ch1 stats file from the first run still opens with its start line.
                   Assert.StartsWith("Stats started recording for Channel 1", IO.File.ReadAllLines(IO.Path.Combine(dir, "stats-ch1.csv"))(0))
                   Ui.Finish(main)
                   ' GetSetting reads what Finish left in the program's ScopeComm settings under
                   ' PM.
                   Assert.Equal("3", GetSetting("ScopeComm", "PM", "DeNumData", ""))
                   Assert.Equal("True", GetSetting("ScopeComm", "PM", "DeSavewave", ""))
               End Sub)
    End Sub

    ''' <summary>
    ''' Manual calibration replaces the scope's scaling factors with the ones set in Frm_Calib, Set
    ''' Auto turns it off, and Activate makes downloads show the last trace again.
    ''' </summary>
    <Fact>
    Public Sub ManualCalibrationScalesDownloadsWithTheFactorsSet()
        Ui.Run(Sub()
                   Dim main As Form1 = Started(1)
                   main.Btn_ScopeID.PerformClick()
                   Ui.Expect(Of Frm_Calib)(Sub(f)
                                               f.Btn_Current.PerformClick()
                                               ' Btn_Current fills in the scope's present factors.
                                               Assert.Equal("2.0E-2", f.Txt_Ymult.Text)
                                               Assert.Equal("1 Y scope unit = 0.5 Volts", f.Txt_VoltUnit.Text)
                                               ' Doubling ymult from 2.0E-2 to 4.0E-2 doubles the
                                               ' plotted peak from 1 V to 2 V.
                                               f.Txt_Ymult.Text = "4.0E-2"
                                               f.Btn_Set.PerformClick()
                                               f.Btn_Cancel.PerformClick()
                                           End Sub)
                   main.Mnu_ManCalib.PerformClick()
                   Ui.Settle()
                   Assert.True(Form1.ManCalib1)
                   main.Btn_GetChn1.PerformClick()
                   Assert.Equal(2.0F, Row(Plotted(main.Chart1), 1).Max(), 1)
                   ' The time axis is unchanged, point 0 still at -5 ms.
                   Assert.Equal(-5.0F, Plotted(main.Chart1)(0, 0), 2)
                   Ui.Expect(Of Frm_Calib)(Sub(f)
                                               f.Btn_SetAuto.PerformClick()
                                               f.Btn_Cancel.PerformClick()
                                           End Sub)
                   main.Mnu_ManCalib.PerformClick()
                   Ui.Settle()
                   ' Set Auto turns manual calibration off, so the peak returns to 1 V.
                   Assert.False(Form1.ManCalib1)
                   main.Btn_GetChn1.PerformClick()
                   Assert.Equal(1.0F, Row(Plotted(main.Chart1), 1).Max(), 1)
                   ' Slowed down, a download shows the last trace again, not scaled a second time.
                   Ui.Expect(Of Frm_Calib)(Sub(f)
                                               f.Btn_Activate.PerformClick()
                                               f.Btn_Cancel.PerformClick()
                                           End Sub)
                   main.Mnu_ManCalib.PerformClick()
                   Ui.Settle()
                   main.Btn_GetChn1.PerformClick()
                   Assert.Equal(1.0F, Row(Plotted(main.Chart1), 1).Max(), 1)
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' Reset must release the lock and drop the reply still waiting for the *idn? query.
    ''' </summary>
    <Fact>
    Public Sub ResetUnlocksAndClearsThePendingReply()
        Ui.Run(Sub()
                   Dim main As Form1 = Started(1)
                   Form1.mytvc.Lock()
                   Form1.mytvc.WriteString("*idn?")
                   main.Mnu_Reset.PerformClick()
                   ' LockState 0 means no lock is held.
                   Assert.Equal(0, Form1.mytvc.LockState)
                   Assert.Equal("", Form1.mytvc.ReadString())
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' WaveformPara with WfmCmd 1 reads the parameter of the data source, CH1, whatever channel is
    ''' named, in seconds; with WfmCmd 2 it reads the named channel's own value, in points.
    ''' </summary>
    <Fact>
    Public Sub WaveformParaAsksTheSourceOrTheNamedChannel()
        Ui.Run(Sub()
                   Dim main As Form1 = Started(1)
                   Assert.Equal("CH1", Ask("DATa:source?"))
                   Form1.WfmCmd = 1
                   ' ch2 is named, yet the reply is CH1's 2.0E-2, not ch2's own 8.0E-3 seen below;
                   ' the parameter name is accepted in either case.
                   Assert.Equal("2.0E-2", Form1.WaveformPara("ch2", "ymult"))
                   Assert.Equal("-5.0E-3", Form1.WaveformPara("ch2", "XZERO"))
                   Form1.WfmCmd = 2
                   Assert.Equal("8.0E-3", Form1.WaveformPara("ch2", "ymult"))
                   Assert.Equal("1250", Form1.WaveformPara("ch2", "xzero"))
                   Assert.Equal("8", Form1.WaveformPara("ch2", "bit_nr"))
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' ScaleArray reads x offsets as seconds or as points depending on the settings, and
    ''' ManScaleArray uses the channel 1 factors stored on Form1.
    ''' </summary>
    <Fact>
    Public Sub ScaleArrayTakesXzeroInSecondsOrInPoints()
        Ui.Run(Sub()
                   Dim main As Form1 = Started(1)
                   Dim raw(2, 2500) As Single
                   For i As Integer = 0 To 2499
                       ' Row 0 holds the point index and row 1 a constant raw value of 153.
                       raw(0, i) = i : raw(1, i) = 153
                   Next
                   Form1.WfmCmd = 1 : Form1.XscaleMethod = 1
                   Dim bySeconds = main.ScaleArray(raw, "ch1")
                   Form1.WfmCmd = 2 : Form1.XscaleMethod = 2
                   Dim byPoints = main.ScaleArray(raw, "ch1")
                   Assert.Equal(-0.005F, bySeconds(0, 0), 6)
                   ' Both ways agree at point 2000: -0.005 + 2000 * 0.000004 = 0.003 s, and (2000
                   ' - 1250) * 0.000004 = 0.003 s.
                   Assert.Equal(bySeconds(0, 2000), byPoints(0, 2000), 6)
                   ' (153 - 128) * ymult 0.02 = 0.5 V; the spare column stays 0.
                   Assert.Equal(0.5F, byPoints(1, 7), 5)
                   Assert.Equal(0.0F, byPoints(1, 2500))
                   Form1.WfmCmd = 1
                   ' With XscaleMethod still 2 and the seconds reply, point 0 comes out as (0 -
                   ' (-0.005)) * 0.000004.
                   Assert.Equal(0.005F * 0.000004F, main.ScaleArray(raw, "ch1")(0, 0), 9)
                   Form1.Xincr1 = 0.001 : Form1.Xoffs1 = 1 : Form1.Ymult1 = 2 : Form1.Yoffs1 = 3 : Form1.Yzero1 = 4
                   Dim manual = main.ManScaleArray(raw, "1")
                   ' x = 500 * 0.001 + 1 = 1.5.
                   Assert.Equal(1.5F, manual(0, 500), 4)
                   ' y = (153 - 3) * 2 + 4 = 304.
                   Assert.Equal(304.0F, manual(1, 500), 3)
                   ' The channel 1 factors do not scale channel 3, whose y comes out 0.
                   Assert.Equal(0.0F, main.ManScaleArray(raw, "3")(1, 500))
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' Bin2Array returns the downloaded stream through text and the points in an array; asking for
    ''' more points than the stream holds brings a message, a one-column array and autosaving of
    ''' waves turned off.
    ''' </summary>
    <Fact>
    Public Sub Bin2ArrayRefusesAShortDataStream()
        Ui.Run(Sub()
                   Dim main As Form1 = Started(1)
                   Dim text As String = ""
                   Dim arr = main.Bin2Array(text, 2, 2500, 8, 5)
                   ' The sine's peak of 1 V at ymult 0.02 above yoff 128.
                   Assert.InRange(arr(1, 1312), 177.0F, 179.0F)
                   ' The stream holds 2500 data bytes plus six more.
                   Assert.Equal(2500 + 6, text.Length)
                   ' Row 0 is the point index.
                   Assert.Equal(2499.0F, arr(0, 2499))
                   ' No message beyond the one already there.
                   Assert.Empty(Ui.Messages.Skip(1))
                   Form1.PM.DeSavewave = True
                   arr = main.Bin2Array(text, 2, 3000, 8, 5)
                   Assert.StartsWith("Error in Bin2Array, Size of data stream was smaller", Ui.Messages.Last())
                   ' The refused stream leaves an array with UBound 1 in its second dimension.
                   Assert.Equal(1, UBound(arr, 2))
                   Assert.False(Form1.PM.DeSavewave)
                   Ui.Finish(main)
               End Sub)
    End Sub

    ''' <summary>
    ''' The line GetPMLine builds for a channel must have a field for every column GetPMHeader
    ''' names, so fields can be looked up by header name.
    ''' </summary>
    <Fact>
    Public Sub PeriodicMeasurementLineHasAFieldForEveryHeaderColumn()
        Ui.Run(Sub()
                   Dim main As Form1 = Started(1)
                   ' Every measurement flag is switched on so the header carries every column.
                   Form1.PM.DeSavewave = True : Form1.PM.DeFreq = True : Form1.PM.DePk2Pk = True : Form1.PM.DeMean = True
                   Form1.PM.DePeriod = True : Form1.PM.DeRise = True : Form1.PM.DeFall = True : Form1.PM.DeRMS = True
                   Form1.PM.DePWid = True : Form1.PM.DeNWid = True
                   Dim header = CStr(Ui.CallPrivate(main, "GetPMHeader", "")).Split(","c)
                   Dim line = CStr(Ui.CallPrivate(main, "GetPMLine", "ch2", 0, 0.0F, "w.csv")).Split(","c)
                   Assert.Equal(header.Length, line.Length)
                   ' Header names carry spaces after the commas, so they are trimmed before
                   ' matching.
                   Dim value = Function(name As String) Double.Parse(line(Array.FindIndex(header, Function(h) h.Trim() = name)), Globalization.CultureInfo.InvariantCulture)
                   ' ch2: a 500 Hz square wave from -0.5 to 0.5 V with 50 us edges.
                   Assert.Equal(500, value("Freq."), 0)
                   ' 500 Hz gives a 0.002 s period and 0.001 s for each half.
                   Assert.Equal(0.002, value("Period"), 4)
                   Assert.Equal(0.001, value("Pos. Width"), 4)
                   Assert.Equal(0.001, value("Neg. Width"), 4)
                   ' 40 us is 0.8 of the 50 us edge.
                   Assert.Equal(0.00004, value("Rise"), 5)
                   Assert.Equal(0.5, value("Cycle RMS"), 1)
                   Assert.Equal(1, value("Pk2Pk"), 1)
                   ' The measurement source is left on CH2.
                   Assert.Equal("CH2", Ask("MEASU:IMM:source?"))
                   ' Mean watch recentres ch3, a triangle around +0.2 V at 0.5 V/div, by -0.4 div.
                   Form1.PM.DeMeanWatch = True
                   Ui.CallPrivate(main, "GetPMLine", "ch3", 0, 0.0F, "")
                   ' The recentring leaves ch3's position at -0.4 divisions.
                   Assert.Equal(-0.4, Double.Parse(Ask("ch3:Pos?"), Globalization.CultureInfo.InvariantCulture), 1)
                   Ui.Finish(main)
               End Sub)
    End Sub
End Class
