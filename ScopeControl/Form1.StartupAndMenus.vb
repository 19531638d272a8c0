' Starts the main scope form and handles its menus. Load first puts the menus into their
' restricted state. It ends the program unless an agreement flag is stored or accepted, then
' compares a stored code with one derived from the machine ID; only a match in that check
' re-enables the menus. It then fills the ten graphs with generated waves, records tab names, and
' reads registry values, recent files and settings. The graph menus load files into the shared
' arrays ch1arr to ch10arr; the image, properties and statistics menus act on the chart numbered
' by the selected tab's Tag, and the autoscale and autosave menus toggle the shared Autosized,
' Autosave, Root and gc state.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saved settings are written back on every close. When Load ends the program, End skips this.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call SetSettings()
    End Sub


    ''' <summary>
    ''' One handler covers every startup step except the inside of LoadInitWaves, which traps its
    ''' own errors; a failure in the checks, the registry read, the recent-file list or the settings
    ''' shows a message and ends the program.
    ''' </summary>
    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        On Error GoTo ErrHandler

        'Code at start of program to check EULA and registration status and set an Demo variable and Lock keys
        'User must fill out EULA to continue and purchase a registration code to get full access to the software
        'Clicking "OK" on the EULA updates the registry

        Me.Makeitdemo()

        ' A declined agreement, or a stored value that is neither "True" nor "False", leaves this
        ' False, and End stops the process before any graph or setting is loaded.
        If Check4EULA() = False Then
            End
        End If

        ' Even when the registration dialog accepts a code during this run, Check4Registration
        ' still returns False, so Demo is set True here and the menus stay restricted until the
        ' next start, when the saved code matches.
        If Check4Registration() = False Then
            Demo = True
        End If


        ' Demo is only assigned above when the check fails; when it passes, Demo keeps whatever
        ' value it already had, and only False re-enables the menus.
        If Demo = False Then
            MakeitGood()
        End If



        ' Kept in a local and shown in the second status panel only after every startup step
        ' before it has succeeded.
        Dim OpenStatus2 As String = "Notice: This program was produced by Contoso Labs.  All rights reserved. 2007-2009"
        GetRegistry()

        ' Fills all ten graphs and the tab captions in DataName before the recent-file list and
        ' settings are read.
        Call LoadInitWaves()

        'Make sure no default on autosave
        Me.Mnu_AutoSave.Checked = False

        Me.StatusBar1.Panels.Item(1).Text = OpenStatus2
        ' The log line is stamped with today's date followed by the time of day.
        Call Logger.Input.Add2Log("ScopeComm Program has been opened. " & System.DateTime.Now.Date & " " & System.DateTime.Now.TimeOfDay.ToString)
        Call GetRecentFileList()
        Call GetSettings()
        Exit Sub

' Reached from any startup error, whatever its cause; the message names one likely cause, but
' every error takes this same path and ends the program.
ErrHandler:
        MsgBox("Error encountered when loading program.  Please check that TekVISA is installed and operational.", MsgBoxStyle.Exclamation, "ScopeComm")
        End

    End Sub


    ''' <summary>
    ''' Gives each of the ten graphs placeholder data so none is empty at startup, then copies the
    ''' tab captions into DataName. On Error Resume Next means a failing GraphData call or a missing
    ''' tab page is skipped and the remaining steps still run.
    ''' </summary>
    Private Sub LoadInitWaves()

        On Error Resume Next
        ' Graphs 1 to 8 all receive the same 1024-sample wave of amplitude 1, and XYwfm is the one
        ' array passed to each of those calls.
        Dim sample% = 1024
        Dim amp! = 1
        Dim XYwfm(,) As Single = CreateWave(sample, amp)
        GraphData(XYwfm, 1, "Channel1", "volts")
        GraphData(XYwfm, 2, "Channel2", "volts")
        GraphData(XYwfm, 3, "Graph3", "volts")
        GraphData(XYwfm, 4, "Graph4", "volts")
        GraphData(XYwfm, 5, "Graph5", "volts")
        GraphData(XYwfm, 6, "Graph6", "volts")
        GraphData(XYwfm, 7, "Graph7", "volts")
        GraphData(XYwfm, 8, "Graph8", "volts")

        ' The wave is rebuilt with amplitude -1 for graph 9 and again with amplitude 0.5 for graph
        ' 10, each with 1024 samples.
        sample% = 1024
        amp = -1
        XYwfm = CreateWave(sample, amp)
        GraphData(XYwfm, 9, "Graph9", "volts")
        sample% = 1024
        amp = 0.5
        XYwfm = CreateWave(sample, amp)
        GraphData(XYwfm, 10, "Graph10", "volts")

        ' Row ii of DataName, for ii from 0 to 9, takes the caption of tab page ii, so the form
        ' needs at least ten tab pages; with fewer, the rows that fail are left unchanged.
        Dim ii As Short
        For ii = 0 To 9
            DataName(ii, 0) = Me.Tab1.TabPages.Item(ii).Text
        Next

    End Sub

    ''' <summary>
    ''' Disables the feature menus, shows the demo label and sets the demo title. Load calls it
    ''' first, so every path that doesn't reach MakeitGood leaves these restrictions in place.
    ''' </summary>
    Private Sub Makeitdemo()
        '**if not registered then disable stuff and inform user how to do that.
        '**if EULA not accepted, quit out of application

        '''I would DISABLE stuff as well: an annoyed user will purchase
        '''a copy to allow them to use their instrument to measure!

        '****DO NOT DELETE THIS*****

        Me.Mnu_AutoScale.Enabled = False
        Me.Mnu_AutoSave.Enabled = False
        Me.Mnu_WaveMath.Enabled = False
        Me.Mnu_AdvOps.Enabled = False
        Me.Mnu_LiveView.Enabled = False
        Me.Mnu_PerMeas.Enabled = False
        Me.Text = "Contoso ScopeComm: Demo Mode"
        Me.Lbl_Demo.Visible = True
        Me.Mnu_SendData.Enabled = False
        Me.Mnu_PopSave.Enabled = False
        Me.Mnu_PopCopy.Enabled = False
        Me.Mnu_AddData.Enabled = False
        '
        '*****************************
    End Sub

    ''' <summary>
    ''' Reverses Makeitdemo item for item: the same menus are enabled, the demo label is hidden and
    ''' the plain title is set.
    ''' </summary>
    Private Sub MakeitGood()

        ' The test always holds, so the whole body runs on every call.
        If 1 = 1 Then

            Me.Mnu_AutoScale.Enabled = True
            Me.Mnu_AutoSave.Enabled = True
            Me.Mnu_WaveMath.Enabled = True
            Me.Mnu_AdvOps.Enabled = True
            Me.Mnu_LiveView.Enabled = True
            Me.Mnu_PerMeas.Enabled = True
            Me.Text = "Contoso ScopeComm"
            Me.Lbl_Demo.Visible = False
            Me.Mnu_SendData.Enabled = True
            Me.Mnu_PopSave.Enabled = True
            Me.Mnu_PopCopy.Enabled = True
            Me.Mnu_AddData.Enabled = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the agreement was accepted now or on an earlier run. The stored value
    ''' "False", which is also the default when nothing is stored, shows the dialog; a Tag of 1
    ''' afterwards means accepted and stores "True", so later starts skip the dialog. Any other
    ''' stored value skips the dialog and returns False, which ends the program in Load.
    ''' </summary>
    Private Function Check4EULA() As Boolean
        Dim agreement As Boolean = False
        Dim checkk = False
        Dim EULA1 As New Frm_EULA
        Dim EULAvalue As String = GetSetting("ScopeComm", "E", "38505", "False")

        If EULAvalue = "False" Then
            EULA1.ShowDialog()
            Me.Focus()
            ' The dialog reports its result through Tag; a Tag other than 0 or 1 is treated the
            ' same as 0.
            If EULA1.Tag = 0 Then
                agreement = False
            End If
            If EULA1.Tag = 1 Then
                agreement = True
                SaveSetting("ScopeComm", "E", "38505", "True")
            End If
        End If


        ' The form is closed whether or not it was shown.
        EULA1.Close()

        If EULAvalue = "True" Then
            agreement = True
        End If


        Return agreement
    End Function

    ''' <summary>
    ''' Rebuilds the expected code from this machine's ID: null characters are stripped, a fixed
    ''' suffix is appended, and the result is encrypted with the registration key. It then compares
    ''' that code with the stored one, which defaults to "0000" when none is stored. On a mismatch
    ''' it opens the registration dialog, but the value returned is still the result of this
    ''' comparison.
    ''' </summary>
    Private Function Check4Registration() As Boolean
        Dim ComputerStats As Boolean = False

        Dim cpid1 As String
        Dim cpid2 As String
        Dim encID As String = GetSetting("ScopeComm", "E", "38517", "0000")
        cpid1 = SystemInfo.clsWMI.GetCPID
        cpid2 = SystemInfo.clsWMI.StripNullCharacters(cpid1)
        cpid2 = SystemInfo.clsWMI.EncryptString128Bit(cpid2 & "Contoso", "YOUR_REGISTRATION_KEY")
        If encID = cpid2 Then
            ComputerStats = True
        End If
        If ComputerStats = False Then
            ' Passes the raw ID, not the stripped one; Registration strips it again for display.
            ' Its return value is not used; its effects are the saved code and the Demo flag.
            Call Registration(cpid1)
        End If


        Return ComputerStats

    End Function

    ''' <summary>
    ''' Shows the registration dialog with instructions and an encrypted form of the machine ID for
    ''' the user to send. An entered code is decrypted and compared with the ID plus the fixed
    ''' suffix. On a match the code is stored exactly as entered, which is the form
    ''' Check4Registration compares on the next start. A wrong code loops back to the same dialog,
    ''' so the loop ends only when the user declines or enters a matching code.
    ''' </summary>
    Private Function Registration(ByRef cpid As String) As Boolean
        Dim RegisterThis As New Frm_Registration
        On Error GoTo ErrHandler
MakeAgain:
        Registration = False
        Dim MsgBody As String = "This program has not yet been registered.  To purchase this program, send payment to Contoso Labs following the instructions at http://www.contoso-labs.example/ScopeComm.htm."
        MsgBody = MsgBody & vbCrLf & "When payment is complete, copy and paste the ComputerID into an email and send to sales@contoso-labs.example."
        MsgBody = MsgBody & vbCrLf & "You will receive a Registration Code which you can paste into the Registration Code box below."
        MsgBody = MsgBody & vbCrLf & "Without the Registration Code for this computer, the program can be run in Demo, where some features have been deactivated."
        MsgBody = MsgBody & vbCrLf & vbCrLf & "As a reminder, verify that TekVISA is installed and operational before running this program."
        RegisterThis.Txt_Box.Text = MsgBody
        ' The displayed ID is encrypted without the suffix, so it differs from the stored
        ' registration code.
        Dim viewID As String = SystemInfo.clsWMI.StripNullCharacters(cpid)
        viewID = SystemInfo.clsWMI.EncryptString128Bit(viewID, "YOUR_REGISTRATION_KEY")

        RegisterThis.Txt_CPID.Text = viewID
        ' Reset before every showing, including each retry, so closing the dialog without the form
        ' setting Tag to 1 counts as declining.
        RegisterThis.Tag = 0
        RegisterThis.ShowDialog()
        Me.Focus()

        If RegisterThis.Tag = 0 Then
            MsgBox("ScopeComm will run in Demo Mode.", vbOKOnly + vbInformation, "ScopeComm")
        End If

        If RegisterThis.Tag = 1 Then
            Dim encID As String = cpid & "Contoso"
            Dim regID As String = RegisterThis.Txt_RegID.Text
            viewID = RegisterThis.Txt_RegID.Text
            ' Decrypted for the comparison only; viewID keeps the text as entered, and that text
            ' is what gets saved.
            regID = SystemInfo.clsWMI.DecryptString128Bit(regID, "YOUR_REGISTRATION_KEY")
            If encID = regID Then
                Demo = False
                ' Once saved, this code lets later starts pass Check4Registration without showing
                ' the dialog.
                SaveSetting("ScopeComm", "E", "38517", viewID)
                MsgBox("ScopeComm has been registered. You may have to restart program to enable full application.", vbOKOnly + vbInformation, "ScopeComm")
            Else
                MsgBox("ScopeComm did not recognize the Registration Code", vbOKOnly + vbInformation, "ScopeComm")
                ' Jumps back to rebuild the text, reset Tag and show the same dialog instance
                ' again.
                GoTo MakeAgain
            End If
        End If

        RegisterThis.Close()

        Exit Function
' Any runtime error during the dialog steps ends here, with Demo set True and the function
' returning False.
ErrHandler:
        MsgBox("Error in Registration.  Program will operate in Demo mode.", vbOKOnly + vbInformation, "ScopeComm")
        Demo = True
    End Function

    ''' <summary>
    ''' Reuses the Save Data button's click handler so the menu item and the button behave the same.
    ''' </summary>
    Private Sub Mnu_SaveData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_SaveData.Click
        Me.Btn_SaveData.PerformClick()
    End Sub

    ''' <summary>
    ''' ThisFileName starts empty and is read after the load. Any name LoadWFM writes into it goes
    ''' in full to the recent-file list and then, through FileNames.TakeOff.PathName, becomes the
    ''' graph title and status text. The loaded array is kept in ch1arr, which the statistics menu
    ''' reads when the tab tagged 1 is selected.
    ''' </summary>
    Private Sub Mnu_Graph1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_Graph1.Click
        Dim ThisFileName As String = ""
        Me.StatusBar1.Panels.Item(0).Text = "Opening file for graph 1."
        ch1arr = PlotIO.File.LoadWFM(ThisFileName, ",", 0, 0)
        Call Add2RecentFileList(ThisFileName)
        ThisFileName = FileNames.TakeOff.PathName(ThisFileName)
        GraphData(ch1arr, 1, ThisFileName, "volts")
        Me.StatusBar1.Panels.Item(0).Text = ThisFileName & " plotted on graph 1."
        Call Logger.Input.Add2Log(Me.StatusBar1.Panels.Item(0).Text)
    End Sub

    ''' <summary>
    ''' Same steps as graph 1, keeping the file's data in ch2arr for graph 2 and its statistics.
    ''' </summary>
    Private Sub Mnu_Graph2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_Graph2.Click
        Dim ThisFileName As String = ""
        Me.StatusBar1.Panels.Item(0).Text = "Opening file for graph 2."
        ch2arr = PlotIO.File.LoadWFM(ThisFileName, ",", 0, 0)
        Call Add2RecentFileList(ThisFileName)
        ThisFileName = FileNames.TakeOff.PathName(ThisFileName)
        GraphData(ch2arr, 2, ThisFileName, "volts")
        Me.StatusBar1.Panels.Item(0).Text = ThisFileName & " plotted on graph 2."
        Call Logger.Input.Add2Log(Me.StatusBar1.Panels.Item(0).Text)
    End Sub

    ''' <summary>
    ''' Same steps as graph 1, keeping the data in ch3arr for graph 3.
    ''' </summary>
    Private Sub Mnu_Graph3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_Graph3.Click
        Dim ThisFileName As String = ""
        Me.StatusBar1.Panels.Item(0).Text = "Opening file for graph 3."
        ch3arr = PlotIO.File.LoadWFM(ThisFileName, ",", 0, 0)
        Call Add2RecentFileList(ThisFileName)
        ThisFileName = FileNames.TakeOff.PathName(ThisFileName)
        GraphData(ch3arr, 3, ThisFileName, "volts")
        Me.StatusBar1.Panels.Item(0).Text = ThisFileName & " plotted on graph 3."
        Call Logger.Input.Add2Log(Me.StatusBar1.Panels.Item(0).Text)
    End Sub

    ''' <summary>
    ''' Same steps as graph 1, keeping the data in ch4arr for graph 4.
    ''' </summary>
    Private Sub Mnu_Graph4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_Graph4.Click
        Dim ThisFileName As String = ""
        Me.StatusBar1.Panels.Item(0).Text = "Opening file for graph 4."
        ch4arr = PlotIO.File.LoadWFM(ThisFileName, ",", 0, 0)
        Call Add2RecentFileList(ThisFileName)
        ThisFileName = FileNames.TakeOff.PathName(ThisFileName)
        GraphData(ch4arr, 4, ThisFileName, "volts")
        Me.StatusBar1.Panels.Item(0).Text = ThisFileName & " plotted on graph 4."
        Call Logger.Input.Add2Log(Me.StatusBar1.Panels.Item(0).Text)
    End Sub

    ''' <summary>
    ''' Same steps as graph 1, keeping the data in ch5arr for graph 5.
    ''' </summary>
    Private Sub Mnu_Graph5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_Graph5.Click
        Dim ThisFileName As String = ""
        Me.StatusBar1.Panels.Item(0).Text = "Opening file for graph 5."
        ch5arr = PlotIO.File.LoadWFM(ThisFileName, ",", 0, 0)
        Call Add2RecentFileList(ThisFileName)
        ThisFileName = FileNames.TakeOff.PathName(ThisFileName)
        GraphData(ch5arr, 5, ThisFileName, "volts")
        Me.StatusBar1.Panels.Item(0).Text = ThisFileName & " plotted on graph 5."
        Call Logger.Input.Add2Log(Me.StatusBar1.Panels.Item(0).Text)
    End Sub

    ''' <summary>
    ''' Same steps as graph 1, keeping the data in ch6arr for graph 6.
    ''' </summary>
    Private Sub Mnu_Graph6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_Graph6.Click
        Dim ThisFileName As String = ""
        Me.StatusBar1.Panels.Item(0).Text = "Opening file for graph 6."
        ch6arr = PlotIO.File.LoadWFM(ThisFileName, ",", 0, 0)
        Call Add2RecentFileList(ThisFileName)
        ThisFileName = FileNames.TakeOff.PathName(ThisFileName)
        GraphData(ch6arr, 6, ThisFileName, "volts")
        Me.StatusBar1.Panels.Item(0).Text = ThisFileName & " plotted on graph 6."
        Call Logger.Input.Add2Log(Me.StatusBar1.Panels.Item(0).Text)
    End Sub

    ''' <summary>
    ''' Same steps as graph 1, keeping the data in ch7arr for graph 7.
    ''' </summary>
    Private Sub Mnu_Graph7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_Graph7.Click
        Dim ThisFileName As String = ""
        Me.StatusBar1.Panels.Item(0).Text = "Opening file for graph 7."
        ch7arr = PlotIO.File.LoadWFM(ThisFileName, ",", 0, 0)
        Call Add2RecentFileList(ThisFileName)
        ThisFileName = FileNames.TakeOff.PathName(ThisFileName)
        GraphData(ch7arr, 7, ThisFileName, "volts")
        Me.StatusBar1.Panels.Item(0).Text = ThisFileName & " plotted on graph 7."
        Call Logger.Input.Add2Log(Me.StatusBar1.Panels.Item(0).Text)
    End Sub

    ''' <summary>
    ''' Same steps as graph 1, keeping the data in ch8arr for graph 8.
    ''' </summary>
    Private Sub Mnu_Graph8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_Graph8.Click
        Dim ThisFileName As String = ""
        Me.StatusBar1.Panels.Item(0).Text = "Opening file for graph 8."
        ch8arr = PlotIO.File.LoadWFM(ThisFileName, ",", 0, 0)
        Call Add2RecentFileList(ThisFileName)
        ThisFileName = FileNames.TakeOff.PathName(ThisFileName)
        GraphData(ch8arr, 8, ThisFileName, "volts")
        Me.StatusBar1.Panels.Item(0).Text = ThisFileName & " plotted on graph 8."
        Call Logger.Input.Add2Log(Me.StatusBar1.Panels.Item(0).Text)
    End Sub

    ''' <summary>
    ''' Same steps as graph 1, keeping the data in ch9arr for graph 9.
    ''' </summary>
    Private Sub Mnu_Graph9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_Graph9.Click
        Dim ThisFileName As String = ""
        Me.StatusBar1.Panels.Item(0).Text = "Opening file for graph 9."
        ch9arr = PlotIO.File.LoadWFM(ThisFileName, ",", 0, 0)
        Call Add2RecentFileList(ThisFileName)
        ThisFileName = FileNames.TakeOff.PathName(ThisFileName)
        GraphData(ch9arr, 9, ThisFileName, "volts")
        Me.StatusBar1.Panels.Item(0).Text = ThisFileName & " plotted on graph 9."
        Call Logger.Input.Add2Log(Me.StatusBar1.Panels.Item(0).Text)
    End Sub

    ''' <summary>
    ''' Same steps as graph 1, keeping the data in ch10arr for graph 10.
    ''' </summary>
    Private Sub Mnu_Graph10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_Graph10.Click
        Dim ThisFileName As String = ""
        Me.StatusBar1.Panels.Item(0).Text = "Opening file for graph 10."
        ch10arr = PlotIO.File.LoadWFM(ThisFileName, ",", 0, 0)
        Call Add2RecentFileList(ThisFileName)
        ThisFileName = FileNames.TakeOff.PathName(ThisFileName)
        GraphData(ch10arr, 10, ThisFileName, "volts")
        Me.StatusBar1.Panels.Item(0).Text = ThisFileName & " plotted on graph 10."
        Call Logger.Input.Add2Log(Me.StatusBar1.Panels.Item(0).Text)
    End Sub

    ''' <summary>
    ''' Copies the chart of the selected tab to the clipboard through that chart's EditCopy,
    ''' choosing the chart by the tab's Tag.
    ''' </summary>
    Private Sub Mnu_SaveImage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_SaveImage.Click
        Dim clpbrd As Windows.Forms.IDataObject
        clpbrd = Windows.Forms.Clipboard.GetDataObject
        ' Mono gives no data object for an empty clipboard.
        If clpbrd IsNot Nothing Then clpbrd.SetData(Windows.Forms.DataFormats.EnhancedMetafile)

        ' Only tabs tagged 1 to 10 copy a chart; for any other tag nothing is copied, yet the
        ' status message below is still written and logged.
        If Me.Tab1.SelectedTab.Tag = 1 Then Me.Chart1.EditCopy()
        If Me.Tab1.SelectedTab.Tag = 2 Then Me.Chart2.EditCopy()
        If Me.Tab1.SelectedTab.Tag = 3 Then Me.Chart3.EditCopy()
        If Me.Tab1.SelectedTab.Tag = 4 Then Me.Chart4.EditCopy()
        If Me.Tab1.SelectedTab.Tag = 5 Then Me.Chart5.EditCopy()
        If Me.Tab1.SelectedTab.Tag = 6 Then Me.Chart6.EditCopy()
        If Me.Tab1.SelectedTab.Tag = 7 Then Me.Chart7.EditCopy()
        If Me.Tab1.SelectedTab.Tag = 8 Then Me.Chart8.EditCopy()
        If Me.Tab1.SelectedTab.Tag = 9 Then Me.Chart9.EditCopy()
        If Me.Tab1.SelectedTab.Tag = 10 Then Me.Chart10.EditCopy()

        Me.StatusBar1.Panels.Item(1).Text = "Copied Image of Graph " & Me.Tab1.SelectedTab.Tag & " onto Clipboard.  Paste into another program."
        Call Logger.Input.Add2Log(Me.StatusBar1.Panels.Item(1).Text)
    End Sub


    ''' <summary>
    ''' Opens the property pages of the chart numbered by the selected tab's Tag; an error from any
    ''' of them shows the message below instead.
    ''' </summary>
    Private Sub Mnu_GraphProperties_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_GraphProperties.Click
        On Error GoTo ErrHandler

        If Me.Tab1.SelectedTab.Tag = 1 Then Me.Chart1.ShowPropertyPages()
        If Me.Tab1.SelectedTab.Tag = 2 Then Me.Chart2.ShowPropertyPages()
        If Me.Tab1.SelectedTab.Tag = 3 Then Me.Chart3.ShowPropertyPages()
        If Me.Tab1.SelectedTab.Tag = 4 Then Me.Chart4.ShowPropertyPages()
        If Me.Tab1.SelectedTab.Tag = 5 Then Me.Chart5.ShowPropertyPages()
        If Me.Tab1.SelectedTab.Tag = 6 Then Me.Chart6.ShowPropertyPages()
        If Me.Tab1.SelectedTab.Tag = 7 Then Me.Chart7.ShowPropertyPages()
        If Me.Tab1.SelectedTab.Tag = 8 Then Me.Chart8.ShowPropertyPages()
        If Me.Tab1.SelectedTab.Tag = 9 Then Me.Chart9.ShowPropertyPages()
        If Me.Tab1.SelectedTab.Tag = 10 Then Me.Chart10.ShowPropertyPages()
        Exit Sub

ErrHandler:
        MsgBox("Problem displaying Property Pages.  This dialog box is a Microsoft entity.  Check that Microsoft Framework is installed and updated.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ScopeComm Error")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Starts the help file as a separate process in a minimized window; any failure to start it
    ''' goes to the message below.
    ''' </summary>
    Private Sub Mnu_Help_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_Help.Click
        Dim myProcess As System.Diagnostics.Process = New System.Diagnostics.Process
        On Error GoTo ErrHandler
        ' The name has no folder, so it is resolved relative to the current working directory
        ' rather than a fixed program folder.
        myProcess.StartInfo.FileName = "SCOPECOMM.HLP" 'This path will need to be changed when layout is a bit more robust.  Perhaps find a way to store a variable someplace.
        myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Minimized
        myProcess.Start()
        ' Close releases this Process object's resources without ending the help window it
        ' started.
        myProcess.Close()
        Exit Sub
ErrHandler:
        MsgBox("Help is not functioning.  Locate the ScopeComm.hlp file and copy it into the application/bin folder.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ScopeComm Error")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Clears the device, releasing a held lock first.
    ''' </summary>
    Private Sub Mnu_Reset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_Reset.Click
        ' Unlock runs only when LockState is above zero, and always before DeviceClear.
        If mytvc.LockState > 0 Then

            mytvc.Unlock()
        End If
        mytvc.DeviceClear()
    End Sub


    ''' <summary>
    ''' Toggles the checkmark and Autosized together so they always agree, then logs the new state.
    ''' </summary>
    Private Sub Mnu_AutoScale_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_AutoScale.Click
        If Mnu_AutoScale.Checked = False Then
            Autosized = True
            Me.StatusBar1.Panels.Item(0).Text = "AutoScale is on."
            Mnu_AutoScale.Checked = True
        Else
            Mnu_AutoScale.Checked = False
            Autosized = False
            Me.StatusBar1.Panels.Item(0).Text = "AutoScale is off."
        End If
        Call Logger.Input.Add2Log(Me.StatusBar1.Panels.Item(0).Text)
    End Sub

    ''' <summary>
    ''' Turning autosave on first asks for a root name; cancelling exits before any state changes,
    ''' so nothing is logged and no beep sounds. Turning it off asks nothing and leaves Root and gc
    ''' as they were, so turning it on again with the same name keeps gc.
    ''' </summary>
    Private Sub Mnu_AutoSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_AutoSave.Click
        If Mnu_AutoSave.Checked = False Then
            With Me.SaveDialog1
                .Filter = "Text (*.txt)|*.txt"
                .Title = "Enter Root Name and Directory"
                .FileName = "RootName"
                ' A cancelled dialog leaves autosave off.
                If .ShowDialog() <> DialogResult.OK Then Exit Sub
                Me.Focus()
            End With
            ' OldRoot holds the previous name only so the comparison below can tell whether the
            ' root changed.
            OldRoot = Root
            Root = SaveDialog1.FileName
            'reset gc = 0 if root name changes
            If Not Root = OldRoot Then gc = 0

            Mnu_AutoSave.Checked = True
            Autosave = True
            Me.StatusBar1.Panels.Item(0).Text = "Autosave is on."
        Else
            Mnu_AutoSave.Checked = False
            Autosave = False
            Me.StatusBar1.Panels.Item(0).Text = "Autosave is off."
        End If
        Call Logger.Input.Add2Log(Me.StatusBar1.Panels.Item(0).Text)
        Beep()
    End Sub

    ''' <summary>
    ''' Computes the max, min, mean, point count and FWHM of the array behind the selected tab and
    ''' shows them in that tab's text box.
    ''' </summary>
    Private Sub Mnu_GetStats_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_GetStats.Click
        ' This 2-by-2 default stays in use when the selected tab's Tag is outside 1 to 10.
        Dim arb1arr(1, 1) As Single
        On Error GoTo ErrHandler

        ' Array assignment shares the graph's array rather than copying it, so the calls below
        ' read the graph's own data.
        If Me.Tab1.SelectedTab.Tag = 1 Then arb1arr = ch1arr
        If Me.Tab1.SelectedTab.Tag = 2 Then arb1arr = ch2arr
        If Me.Tab1.SelectedTab.Tag = 3 Then arb1arr = ch3arr
        If Me.Tab1.SelectedTab.Tag = 4 Then arb1arr = ch4arr
        If Me.Tab1.SelectedTab.Tag = 5 Then arb1arr = ch5arr
        If Me.Tab1.SelectedTab.Tag = 6 Then arb1arr = ch6arr
        If Me.Tab1.SelectedTab.Tag = 7 Then arb1arr = ch7arr
        If Me.Tab1.SelectedTab.Tag = 8 Then arb1arr = ch8arr
        If Me.Tab1.SelectedTab.Tag = 9 Then arb1arr = ch9arr
        If Me.Tab1.SelectedTab.Tag = 10 Then arb1arr = ch10arr


        Dim imin As Integer = 0
        Dim imax As Integer = 0
        Dim points As Integer = 0
        Dim FWHM_IO As Single
        Dim MaxTW As Single
        Dim MinTW As Single
        Dim AvgTW As Single
        ' If the chosen array was never assigned, UBound raises an error here, and the handler
        ' reports that no data is associated with the graph.
        Dim numElem As Integer = UBound(arb1arr, 2)
        Dim AvgText As String
        ' imax, imin and points start at 0 and are printed after these calls, beside the max, the
        ' min and the point count.
        MaxTW = MaxOf(arb1arr, imax)
        MinTW = MinOf(arb1arr, imin)
        AvgTW = MeanOf(arb1arr, points)
        FWHM_IO = FWHMOf(arb1arr)


        ' Each row holds a label and a value; max and min also show the index written back by
        ' their calls, for example "Max     2.5     17".
        AvgText = "Max     " & MaxTW & "     " & imax & vbCrLf
        AvgText = AvgText & "Min     " & MinTW & "     " & imin & vbCrLf
        AvgText = AvgText & "Mean    " & AvgTW & vbCrLf
        AvgText = AvgText & "No. Points   " & points & vbCrLf
        Dim newString As String
        newString = "FWHM    " & FWHM_IO
        ' A result of exactly 0 from FWHMOf is shown as an error instead of a width.
        If FWHM_IO = 0 Then newString = "FWHM     ERROR"
        AvgText = AvgText & newString

        ' The text goes to the box with the same number as the tab, which is then made visible;
        ' the boxes of other tabs are not touched.
        If Me.Tab1.SelectedTab.Tag = 1 Then
            Me.RichTextBox1.Text = AvgText
            Me.RichTextBox1.Visible = True
        End If
        If Me.Tab1.SelectedTab.Tag = 2 Then
            Me.RichTextBox2.Text = AvgText
            Me.RichTextBox2.Visible = True
        End If
        If Me.Tab1.SelectedTab.Tag = 3 Then
            Me.RichTextBox3.Text = AvgText
            Me.RichTextBox3.Visible = True
        End If
        If Me.Tab1.SelectedTab.Tag = 4 Then
            Me.RichTextBox4.Text = AvgText
            Me.RichTextBox4.Visible = True
        End If
        If Me.Tab1.SelectedTab.Tag = 5 Then
            Me.RichTextBox5.Text = AvgText
            Me.RichTextBox5.Visible = True
        End If
        If Me.Tab1.SelectedTab.Tag = 6 Then
            Me.RichTextBox6.Text = AvgText
            Me.RichTextBox6.Visible = True
        End If
        If Me.Tab1.SelectedTab.Tag = 7 Then
            Me.RichTextBox7.Text = AvgText
            Me.RichTextBox7.Visible = True
        End If
        If Me.Tab1.SelectedTab.Tag = 8 Then
            Me.RichTextBox8.Text = AvgText
            Me.RichTextBox8.Visible = True
        End If
        If Me.Tab1.SelectedTab.Tag = 9 Then
            Me.RichTextBox9.Text = AvgText
            Me.RichTextBox9.Visible = True
        End If
        If Me.Tab1.SelectedTab.Tag = 10 Then
            Me.RichTextBox10.Text = AvgText
            Me.RichTextBox10.Visible = True
        End If
        Exit Sub

' The message begins with the selected tab's Tag, so the user can see which graph has no data.
ErrHandler:
        MsgBox(Me.Tab1.SelectedTab.Tag & " No data is associated with this graph.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ScopeComm Error")
        Exit Sub
    End Sub


End Class
