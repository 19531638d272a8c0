' Takes a timed series of oscilloscope measurements on up to four channels, writes one
' comma-separated stats row per sample per channel, and can also save each channel's waveform.
' RunPerMeas writes each row straight to a StreamWriter per channel. RunPeriodMeas keeps each
' file's text in a string and rewrites the whole file through SavePeriodMeas every PM.DeAutoSave
' samples and again at the end. Both write GetPMHeader's column line, then loop while PM.Running,
' calling GetPMLine for each enabled channel; GetPMLine queries the instrument through mytvc and
' may shift the channel's position or scale. Times are seconds since midnight, and Pause waits out
' the rest of each period while calling DoEvents so other form handlers can run.
Imports TVCLib
Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writers are opened in channel order, so a bad channel 3 or 4 code closes only the writers
    ''' already opened. The channel 1 and 2 files are left on disk holding just their opening lines.
    ''' </summary>
    Private Sub RunPerMeas()
        'This function is nearly identical to RunPeriodMeas() except
        'that it writes each line straight to the files instead of
        'collecting the text in memory. That also means it doesn't autosave.
        Dim fs1, fs2, fs3, fs4 As StreamWriter
        Dim Hdr, ch, rp, chnl3, chnl4 As String
        Dim count As Integer = 0
        Dim s As Single
        Dim e As Single
        Dim elapsed As Single
        Dim savemsg, time As String
        Dim fname As String
        Dim tim, fil, wavefile, wavetim, waveext As String
        chnl3 = Txt_ch3.Text
        chnl4 = Txt_Ch4.Text
        ' For example, 100 points every 5 seconds gives "100 data points are scheduled to be
        ' recorded at intervals of 5 seconds."
        savemsg = PM.DeNumData & " data points are scheduled to be recorded at intervals of " & PM.DeTimePeriod & " seconds."
        Hdr = GetPMHeader("")
        ch = "ch1"
        wavefile = ""
        wavetim = ""
        waveext = ""
        fname = ""
        ' The stats path is split into rp, tim and ch, which are joined later as rp/tim-ch1.ch. ch
        ' therefore ends up holding the extension, replacing the "ch1" set above.
        rp = FileNames.GiveMe.PathName(PM.DeStatsfile)
        fil = FileNames.TakeOff.FileExten(PM.DeStatsfile)
        tim = FileNames.TakeOff.PathName(fil)
        ch = FileNames.GiveMe.FileExten(PM.DeStatsfile)
        ' The waveform name parts are filled only when waveforms are saved. Otherwise they stay
        ' empty, and GetPMLine ignores its wfile argument.
        If PM.DeSavewave Then
            wavefile = FileNames.GiveMe.PathName(PM.DeWavefile)
            fil = FileNames.TakeOff.FileExten(PM.DeWavefile)
            wavetim = FileNames.TakeOff.PathName(fil)
            waveext = FileNames.GiveMe.FileExten(PM.DeWavefile)
        End If
        If PM.DeChnl1 Then
            ' Channels 1 and 2 use fixed labels. Channels 3 and 4 use the codes typed in Txt_ch3
            ' and Txt_Ch4. For example, tim "run" and ch "txt" give rp/run-ch1.txt and, for code
            ' "math", rp/run-math.txt.
            fs1 = New StreamWriter(rp & "/" & tim & "-ch1." & ch)
            fs1.WriteLine("Stats started recording for Channel 1 at " & Date.Now)
            fs1.WriteLine(savemsg)
            fs1.WriteLine("")
            fs1.WriteLine(Hdr)
        End If
        If PM.DeChnl2 Then
            fs2 = New StreamWriter(rp & "/" & tim & "-ch2." & ch)
            fs2.WriteLine("Stats started recording for Channel 2 at " & Date.Now)
            fs2.WriteLine(savemsg)
            fs2.WriteLine("")
            fs2.WriteLine(Hdr)
        End If
        If PM.DeChnl3 Then
            ' The channel code is checked only when that channel is enabled, and only after the
            ' earlier channels' files have been created.
            If CheckChCode(chnl3) = False Then
                MsgBox("Channel Code does not appear to be correct.", MsgBoxStyle.Exclamation, "User Error")
                If PM.DeChnl1 Then fs1.Close()
                If PM.DeChnl2 Then fs2.Close()
                Exit Sub
            End If
            fs3 = New StreamWriter(rp & "/" & tim & "-" & chnl3 & "." & ch)
            fs3.WriteLine("Stats started recording for Channel 3 at " & Date.Now)
            fs3.WriteLine(savemsg)
            fs3.WriteLine("")
            fs3.WriteLine(Hdr)
        End If
        If PM.DeChnl4 Then
            If CheckChCode(chnl4) = False Then
                MsgBox("Channel Code does not appear to be correct.", MsgBoxStyle.Exclamation, "User Error")
                If PM.DeChnl1 Then fs1.Close()
                If PM.DeChnl2 Then fs2.Close()
                If PM.DeChnl3 Then fs3.Close()
                Exit Sub
            End If
            fs4 = New StreamWriter(rp & "/" & tim & "-" & chnl4 & "." & ch)
            fs4.WriteLine("Stats started recording for Channel 4 at " & Date.Now)
            fs4.WriteLine(savemsg)
            fs4.WriteLine("")
            fs4.WriteLine(Hdr)
        End If

        ' s is the start time in seconds since midnight. GetPMLine measures its Time column from
        ' it. For example, 13:05:07.250 gives 47107.25.
        s = Date.Now.Hour * 3600 + Date.Now.Minute * 60 + Date.Now.Second + Date.Now.Millisecond / 1000
        Do While PM.Running
            ' After an error, control jumps to endloop, so the closing lines are still written and
            ' the open writers are closed.
            On Error GoTo endloop
            ' e marks the start of this sample and is used below to work out how much of the
            ' period the sample used.
            e = Date.Now.Hour * 3600 + Date.Now.Minute * 60 + Date.Now.Second + Date.Now.Millisecond / 1000
            System.Windows.Forms.Application.DoEvents()
            If PM.DeBeep Then Beep()
            ' Each GetPMLine call sends its own instrument queries, so the channels are measured
            ' one after another, not at the same instant. The wave file name in the row is the
            ' same name built below for the saved waveform.
            If PM.DeChnl1 Then fs1.WriteLine(GetPMLine("ch1", count, s, wavetim & "-ch1-" & Format(count, "0000") & "." & waveext))
            If PM.DeChnl2 Then fs2.WriteLine(GetPMLine("ch2", count, s, wavetim & "-ch2-" & Format(count, "0000") & "." & waveext))
            If PM.DeChnl3 Then fs3.WriteLine(GetPMLine(chnl3, count, s, wavetim & "-" & chnl3 & "-" & Format(count, "0000") & "." & waveext))
            If PM.DeChnl4 Then fs4.WriteLine(GetPMLine(chnl4, count, s, wavetim & "-" & chnl4 & "-" & Format(count, "0000") & "." & waveext))
            'Update StatusBar1.Panels(1) to show saving waveforms
            If PM.DeSavewave Then
                If PM.DeChnl1 Then
                    ' The click is raised before SaveWFM reads ch1arr, so that button's handler
                    ' runs first on this same thread.
                    Btn_GetChn1.PerformClick()
                    ' The sample index, padded to four digits as in RunPeriodMeas, gives each sample
                    ' its own waveform file.
                    fname = wavefile & "/" & wavetim & "-ch1-" & Format(count, "0000") & "." & waveext
                    time = PlotIO.File.SaveWFM(ch1arr, fname, ",", 0)
                    StatusBar1.Panels(1).Text = "Saved Channel 1 Waveform to " & fname
                End If
                If PM.DeChnl2 Then
                    Btn_GetChnl2.PerformClick()
                    fname = wavefile & "/" & wavetim & "-ch2-" & Format(count, "0000") & "." & waveext
                    time = PlotIO.File.SaveWFM(ch2arr, fname, ",", 0)
                    StatusBar1.Panels(1).Text = "Saved Channel 2 Waveform to " & fname
                End If
                If PM.DeChnl3 Then
                    Btn_GetChnl3.PerformClick()
                    fname = wavefile & "/" & wavetim & "-" & chnl3 & "-" & Format(count, "0000") & "." & waveext
                    time = PlotIO.File.SaveWFM(ch3arr, fname, ",", 0)
                    StatusBar1.Panels(1).Text = "Saved " & chnl3 & " Waveform to " & fname
                End If
                If PM.DeChnl4 Then
                    Btn_GetChnl4.PerformClick()
                    fname = wavefile & "/" & wavetim & "-" & chnl4 & "-" & Format(count, "0000") & "." & waveext
                    time = PlotIO.File.SaveWFM(ch4arr, fname, ",", 0)
                    StatusBar1.Panels(1).Text = "Saved " & chnl4 & " Waveform to " & fname
                End If
            End If
            ' count is raised after the sample. With DeNumData 10, the loop stops after the tenth
            ' sample, with rows numbered 0 to 9. A count that never equals DeNumData leaves the
            ' loop running until PM.Running turns false or an error occurs.
            count += 1
            StatusBar1.Panels(0).Text = "ScopeComm has recorded " & count & " out of " & PM.DeNumData & " measurements."
            If count = PM.DeNumData Then Exit Do
            ' Adding 86400 before Mod keeps the result positive across midnight. For example, e =
            ' 86399.5 and now = 1.0 give (1.0 - 86399.5 + 86400) Mod 86400 = 1.5.
            elapsed = (Date.Now.Hour * 3600 + Date.Now.Minute * 60 + Date.Now.Second + Date.Now.Millisecond / 1000 - e + 86400) Mod 86400
            ' If the sample took longer than the period, the argument is zero or negative, Pause
            ' returns at once, and the next sample starts immediately.
            Pause(PM.DeTimePeriod - elapsed)
        Loop
' Reached both by leaving the loop and by an error jump. Each enabled channel gets a closing
' timestamp before its writer is closed.
endloop:
        If PM.DeChnl1 Then
            fs1.WriteLine("")
            fs1.WriteLine("Stats finished recording for Channel 1 at " & Date.Now)
            fs1.Close()
        End If
        If PM.DeChnl2 Then
            fs2.WriteLine("")
            fs2.WriteLine("Stats finished recording for Channel 2 at " & Date.Now)
            fs2.Close()
        End If
        If PM.DeChnl3 Then
            fs3.WriteLine("")
            fs3.WriteLine("Stats finished recording for Channel 3 at " & Date.Now)
            fs3.Close()
        End If
        If PM.DeChnl4 Then
            fs4.WriteLine("")
            fs4.WriteLine("Stats finished recording for Channel 4 at " & Date.Now)
            fs4.Close()
        End If
        StatusBar1.Panels(0).Text = "ScopeComm has recorded " & count & " out of " & PM.DeNumData & " measurements. Finished"
    End Sub
    ''' <summary>
    ''' Files are only created through SavePeriodMeas. So a bad channel code here exits before
    ''' anything has been written to disk.
    ''' </summary>
    Private Sub RunPeriodMeas()
        'This function is nearly identical to RunPerMeas() except
        'that it collects the text in memory instead of writing each line
        'to a file, and saves it regularly based on PM.DeAutoSave.
        Dim ch, rp, chnl3, chnl4 As String
        Dim count As Integer = 0
        Dim s As Single
        Dim e As Single
        Dim elapsed As Single
        Dim savemsg As String
        Dim Hdr, time As String
        Dim fname As String
        Dim tim, fil, wavefile, wavetim, waveext As String
        ' Each current string holds the complete text of one channel's file and grows by one row
        ' per sample. Each curfile string is the path that text is written to.
        Dim current, currentch2, currentch3, currentch4, curfilech1, curfilech2, curfilech3, curfilech4 As String
        chnl3 = Txt_ch3.Text
        chnl4 = Txt_Ch4.Text
        current = ""
        currentch2 = ""
        currentch3 = ""
        currentch4 = ""
        curfilech1 = ""
        curfilech2 = ""
        curfilech3 = ""
        curfilech4 = ""
        savemsg = PM.DeNumData & " data points are scheduled to be recorded at intervals of " & PM.DeTimePeriod & " seconds."
        Hdr = GetPMHeader("")
        ch = "ch1"
        wavefile = ""
        wavetim = ""
        waveext = ""
        fname = ""
        rp = FileNames.GiveMe.PathName(PM.DeStatsfile)
        fil = FileNames.TakeOff.FileExten(PM.DeStatsfile)
        tim = FileNames.TakeOff.PathName(fil)
        ch = FileNames.GiveMe.FileExten(PM.DeStatsfile)
        If PM.DeSavewave Then
            wavefile = FileNames.GiveMe.PathName(PM.DeWavefile)
            fil = FileNames.TakeOff.FileExten(PM.DeWavefile)
            wavetim = FileNames.TakeOff.PathName(fil)
            waveext = FileNames.GiveMe.FileExten(PM.DeWavefile)
        End If

        If PM.DeChnl1 Then
            ' The opening block matches RunPerMeas line for line: a start time, the schedule
            ' message, a blank line and the header, each ending in vbCrLf.
            current = "Stats started recording for Channel 1 at " & Date.Now & vbCrLf & savemsg & vbCrLf & vbCrLf & Hdr & vbCrLf
            curfilech1 = rp & "/" & tim & "-ch1." & ch
        End If
        If PM.DeChnl2 Then
            currentch2 = "Stats started recording for Channel 2 at " & Date.Now & vbCrLf & savemsg & vbCrLf & vbCrLf & Hdr & vbCrLf
            curfilech2 = rp & "/" & tim & "-ch2." & ch
        End If
        If PM.DeChnl3 Then
            If CheckChCode(chnl3) = False Then
                MsgBox("Channel Code does not appear to be correct.", MsgBoxStyle.Exclamation, "User Error")
                Exit Sub
            End If
            ' Unlike RunPerMeas, channels 3 and 4 name their typed code in the opening line, while
            ' the closing line still says Channel 3 or 4.
            currentch3 = "Stats started recording for " & chnl3 & " at " & Date.Now & vbCrLf & savemsg & vbCrLf & vbCrLf & Hdr & vbCrLf
            curfilech3 = rp & "/" & tim & "-" & chnl3 & "." & ch
        End If
        If PM.DeChnl4 Then
            If CheckChCode(chnl4) = False Then
                MsgBox("Channel Code does not appear to be correct.", MsgBoxStyle.Exclamation, "User Error")
                Exit Sub
            End If
            currentch4 = "Stats started recording for " & chnl4 & " at " & Date.Now & vbCrLf & savemsg & vbCrLf & vbCrLf & Hdr & vbCrLf
            curfilech4 = rp & "/" & tim & "-" & chnl4 & "." & ch
        End If

        s = Date.Now.Hour * 3600 + Date.Now.Minute * 60 + Date.Now.Second + Date.Now.Millisecond / 1000
        Dim count3 As String

        Do While PM.Running
            On Error GoTo endloop
            e = Date.Now.Hour * 3600 + Date.Now.Minute * 60 + Date.Now.Second + Date.Now.Millisecond / 1000
            System.Windows.Forms.Application.DoEvents()
            ' The cascade pads to four digits, with each smaller test overwriting the one before:
            ' 7 gives "0007", 42 gives "0042", 123 gives "0123", and 1234 or more is left as is.
            ' This matches Format(count, "0000") in RunPerMeas.
            count3 = count.ToString
            If count < 1000 Then count3 = "0" & count.ToString
            If count < 100 Then count3 = "00" & count.ToString
            If count < 10 Then count3 = "000" & count.ToString
            If PM.DeBeep Then Beep()
            ' Every row is stored with a vbCrLf so the saved text has one row per line.
            If PM.DeChnl1 Then current &= GetPMLine("ch1", count, s, wavetim & "-ch1-" & count3 & "." & waveext) & vbCrLf
            If PM.DeChnl2 Then currentch2 &= GetPMLine("ch2", count, s, wavetim & "-ch2-" & count3 & "." & waveext) & vbCrLf
            If PM.DeChnl3 Then currentch3 &= GetPMLine(chnl3, count, s, wavetim & "-" & chnl3 & "-" & count3 & "." & waveext) & vbCrLf
            If PM.DeChnl4 Then currentch4 &= GetPMLine(chnl4, count, s, wavetim & "-" & chnl4 & "-" & count3 & "." & waveext) & vbCrLf
            'Update StatusBar1.Panels(1) to show saving waveforms
            If PM.DeSavewave Then
                If PM.DeChnl1 Then
                    Btn_GetChn1.PerformClick()
                    fname = wavefile & "/" & wavetim & "-ch1-" & count3 & "." & waveext
                    time = PlotIO.File.SaveWFM(ch1arr, fname, ",", 0)
                    StatusBar1.Panels(1).Text = "Saved Channel 1 Waveform to " & fname
                End If
                If PM.DeChnl2 Then
                    Btn_GetChnl2.PerformClick()
                    fname = wavefile & "/" & wavetim & "-ch2-" & count3 & "." & waveext
                    time = PlotIO.File.SaveWFM(ch2arr, fname, ",", 0)
                    StatusBar1.Panels(1).Text = "Saved Channel 2 Waveform to " & fname
                End If
                If PM.DeChnl3 Then
                    Btn_GetChnl3.PerformClick()
                    fname = wavefile & "/" & wavetim & "-" & chnl3 & "-" & count3 & "." & waveext
                    time = PlotIO.File.SaveWFM(ch3arr, fname, ",", 0)
                    StatusBar1.Panels(1).Text = "Saved " & chnl3 & " Waveform to " & fname
                End If
                If PM.DeChnl4 Then
                    Btn_GetChnl4.PerformClick()
                    fname = wavefile & "/" & wavetim & "-" & chnl4 & "-" & count3 & "." & waveext
                    time = PlotIO.File.SaveWFM(ch4arr, fname, ",", 0)
                    StatusBar1.Panels(1).Text = "Saved " & chnl4 & " Waveform to " & fname
                End If
            End If

            count += 1

            ' The test is true when count is a whole multiple of PM.DeAutoSave. For example,
            ' DeAutoSave 5 and count 10 give 2 = Floor(2), so every file is rewritten from its
            ' full string. Count 7 gives 1.4 against 1, so nothing is saved.
            If (count / PM.DeAutoSave) = Math.Floor(count / PM.DeAutoSave) Then
                If PM.DeChnl1 Then SavePeriodMeas(current, curfilech1)
                If PM.DeChnl2 Then SavePeriodMeas(currentch2, curfilech2)
                If PM.DeChnl3 Then SavePeriodMeas(currentch3, curfilech3)
                If PM.DeChnl4 Then SavePeriodMeas(currentch4, curfilech4)
            End If
            StatusBar1.Panels(0).Text = "ScopeComm has recorded " & count & " out of " & PM.DeNumData & " measurements."
            If count = PM.DeNumData Then Exit Do
            ' This uses the same midnight wrap as RunPerMeas, so the wait covers only the part of
            ' the period the sample did not use.
            elapsed = (Date.Now.Hour * 3600 + Date.Now.Minute * 60 + Date.Now.Second + Date.Now.Millisecond / 1000 - e + 86400) Mod 86400
            Pause(PM.DeTimePeriod - elapsed)
        Loop
' Each save rewrites the whole file, so this final save leaves each file with every row plus the
' closing line. This includes rows gathered after the last autosave, or before an error.
endloop:
        If PM.DeChnl1 Then
            current &= vbCrLf & "Stats finished recording for Channel 1 at " & Date.Now
            SavePeriodMeas(current, curfilech1)
        End If
        If PM.DeChnl2 Then
            currentch2 &= vbCrLf & "Stats finished recording for Channel 2 at " & Date.Now
            SavePeriodMeas(currentch2, curfilech2)
        End If
        If PM.DeChnl3 Then
            currentch3 &= vbCrLf & "Stats finished recording for Channel 3 at " & Date.Now
            SavePeriodMeas(currentch3, curfilech3)
        End If
        If PM.DeChnl4 Then
            currentch4 &= vbCrLf & "Stats finished recording for Channel 4 at " & Date.Now
            SavePeriodMeas(currentch4, curfilech4)
        End If
        StatusBar1.Panels(0).Text = "ScopeComm has recorded " & count & " out of " & PM.DeNumData & " measurements. Finished"
    End Sub
    Private Sub SavePeriodMeas(ByRef txt As String, ByRef fname As String)
        ' A StreamWriter opened on a path replaces any existing file. So each call leaves the file
        ' holding exactly txt.
        Dim strmwr As New StreamWriter(fname)
        strmwr.Write(txt)
        strmwr.Close()
    End Sub
    ''' <summary>
    ''' Builds one row: the index, the seconds since starttime, the wave file name when waveforms
    ''' are saved, and then one instrument value per enabled measurement. The values follow the same
    ''' order as GetPMHeader, so each value sits under its heading, and every row ends with ", ".
    ''' </summary>
    Private Function GetPMLine(ByRef chnl As String, ByRef count As Integer, ByRef starttime As Single, ByRef wfile As String) As String
        Dim Reply, ch As String
        Dim line As String = count.ToString & ", "
        ch = chnl
        Reply = ""

        ' Elapsed seconds since starttime, taken past midnight when the clock has wrapped. Str puts
        ' a leading space before positive numbers.
        line = line & Str((Date.Now.Hour * 3600 + Date.Now.Minute * 60 + Date.Now.Second + Date.Now.Millisecond / 1000 - starttime + 86400) Mod 86400) & ", "
        If PM.DeSavewave Then line &= wfile & ", "
        ' The immediate-measurement source is queried first. The source command is sent only when
        ' the lower-cased reply differs from ch.
        mytvc.WriteString("MEASU:IMM:source?")
        Reply = mytvc.ReadString()
        If Reply.ToLower <> ch Then mytvc.WriteString("MEASU:IMM:SOU " & ch)
        ' Each measurement sets the measurement type and then asks for its value. The reply text
        ' is appended exactly as received, without parsing.
        If PM.DeFreq Then
            mytvc.WriteString("MEASU:IMM:TYPE FREQ")
            mytvc.WriteString("MEASU:IMM:Val?")
            Reply = mytvc.ReadString()
            line &= Reply & ", "
        End If
        If PM.DePk2Pk Then
            mytvc.WriteString("MEASU:IMM:TYPE PK2")
            mytvc.WriteString("MEASU:IMM:Val?")
            Reply = mytvc.ReadString()
            line &= Reply & ", "
        End If
        If PM.DeMean Then
            mytvc.WriteString("MEASU:IMM:TYPE MEAN")
            mytvc.WriteString("MEASU:IMM:Val?")
            Reply = mytvc.ReadString()
            line &= Reply & ", "
        End If
        If PM.DePeriod Then
            mytvc.WriteString("MEASU:IMM:TYPE PERI")
            mytvc.WriteString("MEASU:IMM:Val?")
            Reply = mytvc.ReadString()
            line &= Reply & ", "
        End If
        If PM.DeRise Then
            mytvc.WriteString("MEASU:IMM:TYPE RIS")
            mytvc.WriteString("MEASU:IMM:Val?")
            Reply = mytvc.ReadString()
            line &= Reply & ", "
        End If
        If PM.DeFall Then
            mytvc.WriteString("MEASU:IMM:TYPE FALL")
            mytvc.WriteString("MEASU:IMM:Val?")
            Reply = mytvc.ReadString()
            line &= Reply & ", "
        End If
        If PM.DeRMS Then
            mytvc.WriteString("MEASU:IMM:TYPE CRMS")
            mytvc.WriteString("MEASU:IMM:Val?")
            Reply = mytvc.ReadString()
            line &= Reply & ", "
        End If
        If PM.DePWid Then
            mytvc.WriteString("MEASU:IMM:TYPE PWI")
            mytvc.WriteString("MEASU:IMM:Val?")
            Reply = mytvc.ReadString()
            line &= Reply & ", "
        End If
        If PM.DeNWid Then
            mytvc.WriteString("MEASU:IMM:TYPE NWI")
            mytvc.WriteString("MEASU:IMM:Val?")
            Reply = mytvc.ReadString()
            line &= Reply & ", "
        End If

        ' The adjustments run after this row's values have been read, so any position or scale
        ' change shows up from the next sample on. Both adjustments change the measurement type
        ' again.
        If PM.DeMeanWatch Then CheckForClipMean(ch)
        If PM.DePeakwatch Then CheckForClipPeak(ch)
        Return line
    End Function
    ''' <summary>
    ''' Moves the channel's vertical position against its mean, to recentre the trace. The result is
    ''' minus the mean divided by volts per division. For example, a 0.5 V mean at 0.2 V/div sends
    ''' position -2.5.
    ''' </summary>
    Private Sub CheckForClipMean(ByRef chan As String)
        ' Reads the mean through the same immediate measurement. A non-numeric reply, or a scale
        ' that is not numeric or reads zero, leaves the channel unchanged, and the zero check also
        ' prevents dividing by zero.
        mytvc.WriteString("MEASU:IMM:TYPE MEAN")
        mytvc.WriteString("MEASU:IMM:Val?")
        Dim conv As String = mytvc.ReadString()
        Dim av As Single
        Dim scalch1 As Single
        Dim newscale As Single
        If IsNumeric(conv) = False Then Exit Sub
        av = CType(conv, Single)

        mytvc.WriteString(chan & ":Scale?")
        conv = mytvc.ReadString()
        If IsNumeric(conv) = False Then Exit Sub
        scalch1 = CType(conv, Single)
        If scalch1 = 0 Then Exit Sub

        newscale = -av / scalch1
        ' The "E" format writes exponent notation. For example, -2.5 is sent as "-2.500000E+000".
        mytvc.WriteString(chan & ":Pos " & newscale.ToString("E"))
    End Sub
    ''' <summary>
    ''' Sets the channel's vertical scale to 1.2 times peak-to-peak divided by 8. For example, 4 V
    ''' peak-to-peak sends a scale of 0.6. A non-numeric reply, or a scale that is not numeric or
    ''' reads zero, leaves the scale unchanged.
    ''' </summary>
    Private Sub CheckForClipPeak(ByRef chan As String)

        mytvc.WriteString("MEASU:IMM:TYPE PK2")
        mytvc.WriteString("MEASU:IMM:Val?")
        Dim conv As String = mytvc.ReadString()
        Dim pk2pk As Single
        Dim scalch1 As Single
        Dim newscale As Single
        If IsNumeric(conv) = False Then Exit Sub
        pk2pk = CType(conv, Single)

        mytvc.WriteString(chan & ":Scale?")
        conv = mytvc.ReadString()
        If IsNumeric(conv) = False Then Exit Sub
        scalch1 = CType(conv, Single)
        If scalch1 = 0 Then Exit Sub

        newscale = 1.2 * pk2pk / 8.0
        mytvc.WriteString(chan & ":Scale " & newscale.ToString("E"))
    End Sub
    ''' <summary>
    ''' The columns are added in the same order GetPMLine appends its values, so a measurement added
    ''' to one must be added to the other at the same place. Like the rows, the header ends with ",
    ''' ".
    ''' </summary>
    Private Function GetPMHeader(ByRef chnl As String) As String
        Dim a As String = ""
        Dim Hdr As String
        Hdr = "Index, Time, "
        If PM.DeSavewave Then Hdr &= "WaveFile, "
        If PM.DeFreq Then Hdr &= "Freq., "
        If PM.DePk2Pk Then Hdr &= "Pk2Pk, "
        If PM.DeMean Then Hdr &= "Mean, "
        If PM.DePeriod Then Hdr &= "Period, "
        If PM.DeRise Then Hdr &= "Rise, "
        If PM.DeFall Then Hdr &= "Fall, "
        If PM.DeRMS Then Hdr &= "Cycle RMS, "
        If PM.DePWid Then Hdr &= "Pos. Width, "
        If PM.DeNWid Then Hdr &= "Neg. Width, "
        a = Hdr
        Return a
    End Function
    ''' <summary>
    ''' Waits by checking the clock in a tight loop rather than sleeping. A pausetime of zero or
    ''' less fails the first check, so the call returns immediately.
    ''' </summary>
    Private Sub Pause(ByRef pausetime As Single)
        Dim sec As Single
        sec = Date.Now.Hour * 3600 + Date.Now.Minute * 60 + Date.Now.Second + Date.Now.Millisecond / 1000
        ' The clock is read as seconds since midnight each time around, so the wait ends as soon
        ' as the time since sec, taken past midnight when the clock has wrapped, reaches pausetime.
        Do While (Date.Now.Hour * 3600 + Date.Now.Minute * 60 + Date.Now.Second + Date.Now.Millisecond / 1000 - sec + 86400) Mod 86400 < pausetime
            ' DoEvents runs on every pass so the form stays responsive. Any handler that clears
            ' PM.Running only takes effect when the calling loop next tests it, after the pause
            ' ends.
            System.Windows.Forms.Application.DoEvents()
        Loop
    End Sub
End Class
