' Handles the main form's menu and button events that drive an oscilloscope through mytvc: each
' sends command strings, reads replies to queries, and reports to the status bar and the log. The
' four scope menu items choose one of four configurations kept on Frm_Scopes and copy its settings
' into shared form state (XscaleMethod, WfmCmd, scope1 to scope4) and into mytvc. Each channel
' download follows the same path: Check4Channel turns the trace on, the data source is pointed at
' it, WaveformPara supplies point count and bit width, AutoSizeChannel optionally rescales, then
' Bin2Array, scaling, GraphData, autosave and statistics run in that order. Failures jump through
' On Error GoTo to a message box.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.ControlChars

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hides the statistics box that belongs to the selected tab, chosen by the tab's Tag. With
    ''' Option Strict Off the Tag object is compared late-bound against each number, so at most one
    ''' box is hidden, and a Tag outside 1 to 10 hides none.
    ''' </summary>
    Private Sub Mnu_RemoveStats_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_RemoveStats.Click

        If Tab1.SelectedTab.Tag = 1 Then RichTextBox1.Visible = False
        If Tab1.SelectedTab.Tag = 2 Then RichTextBox2.Visible = False
        If Tab1.SelectedTab.Tag = 3 Then RichTextBox3.Visible = False
        If Tab1.SelectedTab.Tag = 4 Then RichTextBox4.Visible = False
        If Tab1.SelectedTab.Tag = 5 Then RichTextBox5.Visible = False
        If Tab1.SelectedTab.Tag = 6 Then RichTextBox6.Visible = False
        If Tab1.SelectedTab.Tag = 7 Then RichTextBox7.Visible = False
        If Tab1.SelectedTab.Tag = 8 Then RichTextBox8.Visible = False
        If Tab1.SelectedTab.Tag = 9 Then RichTextBox9.Visible = False
        If Tab1.SelectedTab.Tag = 10 Then RichTextBox10.Visible = False

    End Sub

    Private Sub Mnu_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' ShowDialog blocks until the calibration form closes; focus is then handed back to this form.
    ''' </summary>
    Public Sub Mnu_ManCalib_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_ManCalib.Click

        Frm_Calib.ShowDialog()
        Me.Focus()

    End Sub

    ''' <summary>
    ''' Makes configuration 1 the active one. The four menu checks and the four scope flags act as
    ''' one radio group: after any of these four handlers exactly one of each is set.
    ''' </summary>
    Private Sub Mnu_Scope1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Scope1.Click

        Mnu_Scope2.Checked = False
        Mnu_Scope3.Checked = False
        Mnu_Scope4.Checked = False

        Mnu_Scope1.Checked = True

        scope1 = True
        scope2 = False
        scope3 = False
        scope4 = False

        ' If neither option button is checked, XscaleMethod keeps the value left by the previous
        ' configuration; WfmCmd below follows the same rule.
        If Frm_Scopes.Opt_XS1_1.Checked Then XscaleMethod = 1
        If Frm_Scopes.Opt_XS1_2.Checked Then XscaleMethod = 2

        If Frm_Scopes.Opt_cmd1_1.Checked Then WfmCmd = 1
        If Frm_Scopes.Opt_cmd1_2.Checked Then WfmCmd = 2

        ' The point count is appended to the command exactly as typed in the configuration form,
        ' so the scope receives whatever text that box holds.
        mytvc.WriteString("DATa:Stop " & Frm_Scopes.Txt_NP1.Text)
        mytvc.Descriptor = Frm_Scopes.Txt_Desc1.Text

        ' The message goes to the status bar first and is then copied from there into the log, so
        ' both always show the same text.
        StatusBar1.Panels.Item(1).Text = Mnu_Scope1.Text & " configuration has been activated."
        Logger.Input.Add2Log(StatusBar1.Panels.Item(1).Text)

    End Sub

    ''' <summary>
    ''' Same steps as configuration 1, but reading the second set of controls on Frm_Scopes.
    ''' </summary>
    Private Sub Mnu_Scope2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Scope2.Click

        Mnu_Scope3.Checked = False
        Mnu_Scope4.Checked = False
        Mnu_Scope1.Checked = False

        Mnu_Scope2.Checked = True

        scope2 = True
        scope1 = False
        scope3 = False
        scope4 = False

        If Frm_Scopes.Opt_XS2_1.Checked Then XscaleMethod = 1
        If Frm_Scopes.Opt_XS2_2.Checked Then XscaleMethod = 2

        If Frm_Scopes.Opt_cmd2_1.Checked Then WfmCmd = 1
        If Frm_Scopes.Opt_cmd2_2.Checked Then WfmCmd = 2

        mytvc.WriteString("DATa:Stop " & Frm_Scopes.Txt_NP2.Text)
        mytvc.Descriptor = Frm_Scopes.Txt_Desc2.Text

        StatusBar1.Panels.Item(1).Text = Mnu_Scope2.Text & " configuration has been activated."
        Logger.Input.Add2Log(StatusBar1.Panels.Item(1).Text)

    End Sub

    ''' <summary>
    ''' Same steps as configuration 1, using the third set of controls on Frm_Scopes.
    ''' </summary>
    Private Sub Mnu_Scope3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Scope3.Click

        Mnu_Scope4.Checked = False
        Mnu_Scope2.Checked = False
        Mnu_Scope1.Checked = False

        Mnu_Scope3.Checked = True

        scope3 = True
        scope2 = False
        scope1 = False
        scope4 = False

        If Frm_Scopes.Opt_XS3_1.Checked Then XscaleMethod = 1
        If Frm_Scopes.Opt_XS3_2.Checked Then XscaleMethod = 2

        If Frm_Scopes.Opt_cmd3_1.Checked Then WfmCmd = 1
        If Frm_Scopes.Opt_cmd3_2.Checked Then WfmCmd = 2

        mytvc.WriteString("DATa:Stop " & Frm_Scopes.Txt_NP3.Text)
        mytvc.Descriptor = Frm_Scopes.Txt_Desc3.Text

        StatusBar1.Panels.Item(1).Text = Mnu_Scope3.Text & " configuration has been activated."
        Logger.Input.Add2Log(StatusBar1.Panels.Item(1).Text)

    End Sub

    ''' <summary>
    ''' Same steps as configuration 1, using the fourth set of controls on Frm_Scopes.
    ''' </summary>
    Private Sub Mnu_Scope4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Scope4.Click

        Mnu_Scope1.Checked = False
        Mnu_Scope2.Checked = False
        Mnu_Scope3.Checked = False

        Mnu_Scope4.Checked = True

        scope4 = True
        scope2 = False
        scope3 = False
        scope1 = False

        If Frm_Scopes.Opt_XS4_1.Checked Then XscaleMethod = 1
        If Frm_Scopes.Opt_XS4_2.Checked Then XscaleMethod = 2

        If Frm_Scopes.Opt_cmd4_1.Checked Then WfmCmd = 1
        If Frm_Scopes.Opt_cmd4_2.Checked Then WfmCmd = 2
        mytvc.WriteString("DATa:Stop " & Frm_Scopes.Txt_NP4.Text)
        mytvc.Descriptor = Frm_Scopes.Txt_Desc4.Text

        StatusBar1.Panels.Item(1).Text = Mnu_Scope4.Text & " configuration has been activated."
        Logger.Input.Add2Log(StatusBar1.Panels.Item(1).Text)

    End Sub

    Private Sub Mnu_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sends a single trigger command; no reply is read, so a scope that ignores it still produces
    ''' the "Trigger Sent" message.
    ''' </summary>
    Private Sub Btn_Trigger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Trigger.Click

        mytvc.WriteString("TRIGGER")
        StatusBar1.Panels.Item(0).Text = "Trigger Sent"
        Logger.Input.Add2Log("Trigger signal was sent to oscilloscope.")

    End Sub


    ''' <summary>
    ''' Initializes the link: reads the identification string, forces CH1 as the data source, and
    ''' makes sure waveform encoding is binary before any download.
    ''' </summary>
    Private Sub Btn_ScopeID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_ScopeID.Click

        On Error GoTo HandleAnyError

        mytvc.WriteString("*idn?")
        Dim str1 As String = mytvc.ReadString
        ' An empty reply leaves panel 0 unchanged; the no-reply case is reported at the end
        ' instead.
        If str1 <> "" Then StatusBar1.Panels.Item(0).Text = str1
        ' The source is set and then queried back, so ch holds the scope's own wording of the
        ' source, and that reply is what ResetData receives.
        mytvc.WriteString("DATa:source CH1")
        mytvc.WriteString("DATa:source?")
        Dim ch As String = mytvc.ReadString
        StatusBar1.Panels.Item(1).Text = "Current Source: " & ch
        mytvc.WriteString("wfmpre:encdg?")
        Dim encd As String = mytvc.ReadString
        ResetData(ch)
        ' Only a reply that differs from "bin" (case ignored) causes the encoding to be set; the
        ' query afterwards reads the reply back from the scope.
        If encd.ToLower <> "bin" Then 'Binary is best option for speed
            mytvc.WriteString("wfmpre:encdg bin")

            mytvc.WriteString("wfmpre:encdg?")
            encd = mytvc.ReadString
        End If

        ' The success text is written first and is overwritten below when the scope gave no
        ' identification, so an empty reply puts both the success and the no-response entries in
        ' the log.
        StatusBar1.Panels.Item(1).Text = "Scope has been intialized"
        Logger.Input.Add2Log("Oscilloscope has been intialized.")
        If str1 = "" Then StatusBar1.Panels.Item(1).Text = "Scope did not respond."
        If str1 = "" Then Logger.Input.Add2Log("Oscilloscope did not respond to initialization.")
        Return

HandleAnyError:
        MsgBox("Error Initializing Scope.  Check connections and TekVISA.", MsgBoxStyle.Exclamation, "ScopeComm Error")
        Me.Focus()

    End Sub

    ''' <summary>
    ''' The button has three roles, chosen by PM.Ready and PM.Running: plain acquisition Run/Stop
    ''' when periodic measurement is not ready, start of periodic measurement, and cancel.
    ''' </summary>
    Private Sub Btn_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Start.Click

        If Not PM.Ready Then
            ' The error handler is armed only on this branch; the periodic measurement paths below
            ' run without it.
            On Error GoTo Handler

            ' The caption itself records the acquisition state: "Start" means the next click runs
            ' acquisition, anything else stops it.
            If Btn_Start.Text = "Start" Then
                mytvc.WriteString("ACQUIRE:STATE RUN")
                StatusBar1.Panels.Item(0).Text = "Acquire: Run"
                Logger.Input.Add2Log("Acquisition has been started.")
                Btn_Start.Text = "Stop"
            Else
                mytvc.WriteString("ACQUIRE:STATE STOP")
                StatusBar1.Panels.Item(0).Text = "Acquire: Stop"
                Logger.Input.Add2Log("Acquisition has been stopped.")
                Btn_Start.Text = "Start"
            End If

        End If

        ' Running is set before RunPeriodMeas is called, so the flag is already true while that
        ' routine runs.
        If PM.Ready And Not PM.Running Then '  Button changed to "Cancel"
            Btn_Start.Text = "Cancel"
            Btn_Start.BackColor = Color.Crimson
            PM.Running = True
            StatusBar1.Panels.Item(0).Text = "Periodic Measurements have been started."
            RunPeriodMeas()
        End If

        ' These checks run one after another on the same click, so if RunPeriodMeas returns with
        ' Ready and Running both still set, this block clears them and restores the button before
        ' the click ends.
        If PM.Ready And PM.Running Then 'Button changed to "Start" - send message to object to close
            Btn_Start.Text = "Start"
            Btn_Start.BackColor = System.Drawing.Color.Gainsboro
            PM.Ready = False
            PM.Running = False
            StatusBar1.Panels.Item(0).Text = "Periodic Measurements has been cancelled."
        End If

        Return

Handler:
        MsgBox("Error communicating with Scope.", MsgBoxStyle.Exclamation, "ScopeComm Error")

    End Sub

    ''' <summary>
    ''' PerformClick raises each download handler in turn on this thread; errors inside them are
    ''' reported by their own handlers, so this one catches only what gets past them. A button that
    ''' cannot be selected, such as a disabled one, does not raise its click.
    ''' </summary>
    Private Sub GBtn_GetBoth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        GBtn_GetBoth.Click

        On Error GoTo Handler

        Btn_GetChn1.PerformClick()
        Btn_GetChnl2.PerformClick()

        Return

Handler:
        MsgBox("Error downloading waveforms. Check that scope is responding.", MsgBoxStyle.Exclamation, "ScopeComm Error")

    End Sub

    ''' <summary>
    ''' Asks whether the trace is displayed and switches it on when the reply is "0". The return
    ''' value is never assigned, so it is always False.
    ''' </summary>
    Private Function Check4Channel(ByRef chan As String) As Boolean
        mytvc.WriteString("Select:" & chan & "?")
        Dim isitOn As String = mytvc.ReadString()
        If isitOn = "0" Then
            'Must turn the channel on
            mytvc.WriteString("Select:" & chan & " ON")
        End If
    End Function

    ''' <summary>
    ''' Measures a fresh trace and sets the channel's vertical scale and position so the signal
    ''' fills 95% of eight divisions, centred on screen.
    ''' </summary>
    Private Function AutoSizeChannel(ByRef chan As String, ByRef buffs As Integer, _
                        ByRef np As Integer, ByRef bd As Integer) As Boolean
        On Error GoTo Handler
        Dim idx As Single
        Dim tempstr As String = ""


        ' The trace is converted and scaled the same way the download handlers do it, so the
        ' extremes below are in volts.
        Dim tempdata(,) As Single = Bin2Array(tempstr, 2, np, bd, buffs)
        tempdata = ScaleArray(tempdata, chan)

        Dim themax As Single = MaxOf(tempdata, idx)
        Dim themin As Single = MinOf(tempdata, idx)
        Dim thediff As Single = themax - themin

        ' mypos is minus the midpoint of the signal. Example: max 3 V and min 1 V give diff 2,
        ' mypos -2 and myscale 0.95*2/8 = 0.2375 V per division.
        Dim mypos As Single = (-1) * (themax - thediff / 2)
        Dim myscale As Single = 0.95 * thediff / 8
        ' A flat trace has no span to spread, so the channel is left as it is.
        If myscale = 0 Then Exit Function

        ' The position is expressed in divisions: -2/0.2375 is about -8.42, which moves the 2 V
        ' midpoint to the screen centre.
        mypos = mypos / myscale

        Dim dumstr As String
        mytvc.WriteString(chan & ":Scale?")
        ' Reading the reply keeps it from being returned to a later ReadString.
        dumstr = mytvc.ReadString

        ' Format "E" sends scientific notation, such as 2.375000E-001 for the example above.
        mytvc.WriteString(chan & ":Scale " & myscale.ToString("E"))
        mytvc.WriteString(chan & ":Pos " & mypos.ToString("E"))

        Exit Function

Handler:
        MsgBox("Error encountered in AutoSize.", MsgBoxStyle.Exclamation, "ScopeComm Error")

    End Function

    ''' <summary>
    ''' Downloads channel 1 into ch1arr, scales it by the automatic or manual calibration, and
    ''' graphs it in slot 1.
    ''' </summary>
    Private Sub Btn_GetChn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_GetChn1.Click

        On Error GoTo Handler
        Dim bitnum As Integer
        Dim byts As Integer
        Dim AscBin As Boolean = 0
        Dim kk As String
        Dim nrpts As Integer
        Dim tempstr As String = ""

        Cursor.Current = Cursors.WaitCursor

        Check4Channel("ch1")

        StatusBar1.Panels.Item(1).Text = "Setting up Data Source"
        mytvc.WriteString("DATa:source?")
        kk = mytvc.ReadString
        ' The reply is lowercased before comparing, so a "CH1" reply counts as a match and no
        ' source command is sent.
        If kk.ToLower() <> "ch1" Then
            mytvc.WriteString("DAT:SOURCE CH1")
            StatusBar1.Panels.Item(1).Text = "Source set to Channel 1"
        End If
        ' The point count and bit width come from the scope; the 5 passed as byts is a fixed
        ' value, used both for autosizing and for the download.
        nrpts = WaveformPara("ch1", "nr_pt")
        bitnum = WaveformPara("ch1", "bit_nr")
        byts = 5

        Cursor.Current = Cursors.WaitCursor

        ' Autosizing runs first, so the trace read next is taken after the new scale and position
        ' have been sent.
        If Autosized Then AutoSizeChannel("ch1", byts, nrpts, bitnum)

        ' When SlowDown is set no new trace is read. The array from the previous download, already
        ' scaled, is then graphed again as it is.
        If Not SlowDown Then ch1arr = Bin2Array(tempstr, 2, nrpts, bitnum, byts)

        ' Exactly one scaling runs, chosen by ManCalib1; the manual version takes the channel
        ' number "1" where the automatic one takes "ch1".
        If Not SlowDown And Not ManCalib1 Then ch1arr = ScaleArray(ch1arr, "ch1")

        If Not SlowDown And ManCalib1 Then ch1arr = ManScaleArray(ch1arr, "1")

        Cursor.Current = Cursors.Default
        StatusBar1.Panels.Item(1).Text = _
            "Retrieved Binary data from Channel 1.  Data Scaled. Displaying..."

        GraphData(ch1arr, 1, "Channel 1", "volts")

        StatusBar1.Panels.Item(1).Text = _
            "Retrieved Binary data from Channel 1.  Data Scaled. Displayed."
        Logger.Input.Add2Log("Retrieved Binary data from Channel 1.  Data Scaled. Displayed.")

        ' Autosave receives the array that was just graphed, including a reused one when SlowDown
        ' is set.
        If Autosave Then AutoSaveData(ch1arr, "ch1")

        ' Statistics are refreshed only when the channel's statistics box is open; Mnu_RemoveStats
        ' is what hides it.
        If RichTextBox1.Visible = True Then
            Mnu_GetStats.PerformClick()
        End If

        Return

' The cursor is reset here too because the jump skips the normal reset.
Handler:
        MsgBox("Error downloading Channel 1 waveform.", MsgBoxStyle.Exclamation, "ScopeComm Error")
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Same steps as channel 1 for ch2arr, using ManCalib2, graph slot 2 and the second statistics
    ''' box.
    ''' </summary>
    Private Sub Btn_GetChnl2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_GetChnl2.Click

        On Error GoTo Handler
        Dim bitnum As Integer
        Dim byts As Integer
        Dim AscBin As Boolean = 0
        Dim kk As String
        Dim nrpts As Integer
        Dim tempstr As String = ""

        Cursor.Current = Cursors.WaitCursor

        Check4Channel("ch2")

        StatusBar1.Panels.Item(1).Text = "Setting up Data Source"
        mytvc.WriteString("DATa:source?")
        kk = mytvc.ReadString
        If kk.ToLower() <> "ch2" Then
            mytvc.WriteString("DAT:SOURCE CH2")
            StatusBar1.Panels.Item(1).Text = "Source set to Channel 2"
        End If

        nrpts = WaveformPara("ch2", "nr_pt")
        bitnum = WaveformPara("ch2", "bit_nr")
        byts = 5

        Cursor.Current = Cursors.WaitCursor

        If Autosized Then AutoSizeChannel("ch2", byts, nrpts, bitnum)

        If Not SlowDown Then ch2arr = Bin2Array(tempstr, 2, nrpts, bitnum, byts)
        If Not SlowDown And Not ManCalib2 Then ch2arr = ScaleArray(ch2arr, "ch2")

        If Not SlowDown And ManCalib2 Then ch2arr = ManScaleArray(ch2arr, "2")

        Cursor.Current = Cursors.Default
        StatusBar1.Panels.Item(1).Text = _
            "Retrieved Binary data from Channel 2.  Data Scaled. Displaying..."
        GraphData(ch2arr, 2, "Channel 2", "volts")

        StatusBar1.Panels.Item(1).Text = _
            "Retrieved Binary data from Channel 2.  Data Scaled. Displayed."
        Logger.Input.Add2Log("Retrieved Binary data from Channel 2.  Data Scaled. Displayed.")

        If Autosave Then AutoSaveData(ch2arr, "ch2")

        If RichTextBox2.Visible = True Then
            Mnu_GetStats.PerformClick()
        End If

        Return

Handler:
        MsgBox("Error downloading Channel 2 waveform.", MsgBoxStyle.Exclamation, "ScopeComm Error")
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Downloads whatever source code is typed in Txt_ch3, so slot 3 can hold a channel, reference
    ''' or math trace. The code is checked before the error handler is armed, and a rejected code
    ''' ends the click after CheckChCode's message.
    ''' </summary>
    Private Sub Btn_GetChnl3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_GetChnl3.Click

        Dim chcode As String = Txt_ch3.Text
        If Not CheckChCode(chcode) Then Exit Sub

        On Error GoTo Handler
        Dim bitnum As Integer
        Dim byts As Integer
        Dim AscBin As Boolean = 0
        Dim kk As String
        Dim nrpts As Integer
        Dim tempstr As String = ""

        Cursor.Current = Cursors.WaitCursor
        Check4Channel(chcode)
        StatusBar1.Panels.Item(1).Text = "Setting up Data Source"
        mytvc.WriteString("DATa:source?")
        kk = mytvc.ReadString
        ' The reply is lowercased but chcode is compared as typed, so a code typed in capitals
        ' never matches and the source command is sent again.
        If kk.ToLower() <> chcode Then
            mytvc.WriteString("DAT:SOURCE " + chcode)
            StatusBar1.Panels.Item(1).Text = "Source set to " & chcode
        End If

        nrpts = WaveformPara(chcode, "nr_pt")
        bitnum = WaveformPara(chcode, "bit_nr")
        byts = 5

        Cursor.Current = Cursors.WaitCursor
        If Autosized Then AutoSizeChannel(chcode, byts, nrpts, bitnum)
        If Not SlowDown Then ch3arr = Bin2Array(tempstr, 2, nrpts, bitnum, byts)
        ' Only automatic scaling is used here; there is no manual calibration branch for this
        ' slot.
        If Not SlowDown Then ch3arr = ScaleArray(ch3arr, chcode)

        Cursor.Current = Cursors.Default
        StatusBar1.Panels.Item(1).Text = _
            "Retrieved Binary data from " & chcode & ".  Data Scaled. Displaying..."
        GraphData(ch3arr, 3, chcode, "volts")

        StatusBar1.Panels.Item(1).Text = _
            "Retrieved Binary data from " & chcode & ".  Data Scaled. Displayed."
        Logger.Input.Add2Log("Retrieved Binary data from " & chcode & ".  Data Scaled. Displayed.")

        If Autosave Then AutoSaveData(ch3arr, chcode)

        If RichTextBox3.Visible = True Then
            Mnu_GetStats.PerformClick()
        End If

        Return

Handler:
        MsgBox("Error downloading waveform.", MsgBoxStyle.Exclamation, "ScopeComm Error")
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Same as the slot 3 download, reading the code from Txt_Ch4 and graphing in slot 4. Here the
    ''' full waveform preamble is also queried and read before the individual parameters, and the
    ''' cursor is reset only after graphing.
    ''' </summary>
    Private Sub Btn_GetChnl4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_GetChnl4.Click

        Dim chcode As String = Txt_Ch4.Text
        If Not CheckChCode(chcode) Then Exit Sub


        On Error GoTo Handler
        Dim bitnum As Integer
        Dim byts As Integer
        Dim AscBin As Boolean = 0
        Dim kk As String
        Dim nrpts As Integer
        Dim tempstr As String = ""

        Cursor.Current = Cursors.WaitCursor
        Check4Channel(chcode)
        StatusBar1.Panels.Item(1).Text = "Setting up Data Source"
        mytvc.WriteString("DATa:source?")
        kk = mytvc.ReadString
        If kk.ToLower() <> chcode Then
            mytvc.WriteString("DAT:SOURCE " + chcode)
            StatusBar1.Panels.Item(1).Text = "Source set to " & chcode
        End If

        mytvc.WriteString("WFmpre?")
        kk = mytvc.ReadString

        nrpts = WaveformPara(chcode, "nr_pt")
        bitnum = WaveformPara(chcode, "bit_nr")
        byts = 5

        Cursor.Current = Cursors.WaitCursor
        If Autosized Then AutoSizeChannel(chcode, byts, nrpts, bitnum)
        If Not SlowDown Then ch4arr = Bin2Array(tempstr, 2, nrpts, bitnum, byts)
        If Not SlowDown Then ch4arr = ScaleArray(ch4arr, chcode)

        StatusBar1.Panels.Item(1).Text = _
            "Retrieved Binary data from " & chcode & ".  Data Scaled. Displaying..."
        GraphData(ch4arr, 4, chcode, "volts")

        Cursor.Current = Cursors.Default
        StatusBar1.Panels.Item(1).Text = _
            "Retrieved Binary data from " & chcode & ".  Data Scaled. Displayed."
        Logger.Input.Add2Log("Retrieved Binary data from " & chcode & ".  Data Scaled. Displayed.")

        If Autosave Then AutoSaveData(ch4arr, chcode)

        If RichTextBox4.Visible = True Then
            Mnu_GetStats.PerformClick()
        End If

        Return

Handler:
        MsgBox("Error downloading waveform.", MsgBoxStyle.Exclamation, "ScopeComm Error")
        Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Accepts a code only when its lowercase form is one of 17 names: four channels, eight
    ''' references and five math sources. Spaces are not trimmed, so " ch1" or an empty string is
    ''' rejected, with a message shown.
    ''' </summary>
    Private Function CheckChCode(ByRef chcode As String) As Boolean

        'This function just checks to see if the channel code is valid.
        CheckChCode = False

        'Channels
        If chcode.ToLower() = "ch1" Then CheckChCode = True
        If chcode.ToLower() = "ch2" Then CheckChCode = True
        If chcode.ToLower() = "ch3" Then CheckChCode = True
        If chcode.ToLower() = "ch4" Then CheckChCode = True

        'Refs
        If chcode.ToLower() = "refa" Then CheckChCode = True
        If chcode.ToLower() = "refb" Then CheckChCode = True
        If chcode.ToLower() = "refc" Then CheckChCode = True
        If chcode.ToLower() = "refd" Then CheckChCode = True
        If chcode.ToLower() = "ref1" Then CheckChCode = True
        If chcode.ToLower() = "ref2" Then CheckChCode = True
        If chcode.ToLower() = "ref3" Then CheckChCode = True
        If chcode.ToLower() = "ref4" Then CheckChCode = True

        'maths
        If chcode.ToLower() = "math1" Then CheckChCode = True
        If chcode.ToLower() = "math2" Then CheckChCode = True
        If chcode.ToLower() = "math3" Then CheckChCode = True
        If chcode.ToLower() = "math4" Then CheckChCode = True
        If chcode.ToLower() = "math" Then CheckChCode = True

        ' The message comes from here, so callers only need to stop on False.
        If CheckChCode = False Then MsgBox("Channel Code is not recognized by this program.", _
            MsgBoxStyle.Exclamation, "ScopeComm Error")
    End Function
    Private Sub Btn_SendCommand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_SendCommand.Click

        'Sub sends general command and returns message only for queries (ends with "?")
        On Error GoTo Handler
        Dim str1 As String = ""

        Dim myvalue As Single = 0
        Dim v_unit As String = "s"
        Dim dia_unit As String = "V"

        ' The text goes to the scope exactly as typed.
        mytvc.WriteString(Txt_Command.Text)
        ' Only text ending in "?" is read back, so a query followed by a trailing space is sent
        ' without reading its reply.
        If Txt_Command.Text.EndsWith("?") Then
            str1 = mytvc.ReadString
            StatusBar1.Panels.Item(1).Text = "Waiting for Response"
            MsgBox(str1)
        End If
        ' An empty reply to a query is reported the same way as a command that expects none.
        If str1 = "" Then StatusBar1.Panels.Item(1).Text = "Message Delivered. No Reply"
        If str1 <> "" Then StatusBar1.Panels.Item(1).Text = "Reply Received."
        If str1 <> "" Then Logger.Input.Add2Log("Sent user message to scope.  Received " & str1 & " in return.")
        If str1 = "" Then Logger.Input.Add2Log("Sent user message to scope.  Received no reply.")

        Return

Handler:
        MsgBox("Error in SendCommand.  Check that Scope, Connections, and TekVISA are set appropriately.", _
              MsgBoxStyle.Exclamation, "ScopeComm Error")

    End Sub

End Class
