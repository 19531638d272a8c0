' Loads and saves the program's registry settings under the "ScopeComm" application name: up to
' four scope configurations, preference flags and the recent-file captions. GetRegistry fills the
' Frm_Scopes dialog and the scope menu captions, then replays the saved active scope by clicking
' its menu item. On closing, SetRegistry and SetRecentFileList write everything back, with errors
' ignored. The Mnu_wv1 to Mnu_wv10 items pass their caption as a path to OpenData, which asks
' through frm_GraphNumber which of ten graphs should receive the loaded waveform.
Imports AxTVCLib
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.IO
Imports System.Management

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

#Region " Registry Routines "

    ''' <summary>
    ''' Each of the four scope blocks reads the name, VISA-style descriptor, x-scale method,
    ''' waveform command, point count and a "BD" value, falling back to the given default when the
    ''' key is absent. Only scopes 1 and 2 also copy the name onto a tab page caption.
    ''' </summary>
    Private Sub GetRegistry()

        Frm_Scopes.Txt_SN1.Text = GetSetting("ScopeComm", "Scope1", "ScopeName", "scope1")
        ' GetSetting returns its default only for a missing key, so a key stored as an empty
        ' string comes back empty; this catches that case, using a capitalised "Scope1" rather
        ' than the lowercase default.
        If Frm_Scopes.Txt_SN1.Text = "" Then Frm_Scopes.Txt_SN1.Text = "Scope1"
        Frm_Scopes.TabPage1.Text = Frm_Scopes.Txt_SN1.Text
        Frm_Scopes.Txt_Desc1.Text = GetSetting("ScopeComm", "Scope1", "ScopeDesc", "ASRL1::INSTR")
        ' XSMethod1 and WfmCmd1 stay strings; only the exact value "2" selects the second option
        ' below, and anything else, including garbage, selects the first.
        Frm_Scopes.XSMethod1 = GetSetting("ScopeComm", "Scope1", "ScopeXscale", "1")
        Frm_Scopes.WfmCmd1 = GetSetting("ScopeComm", "Scope1", "ScopeWfmCmd", "1")
        Frm_Scopes.Txt_NP1.Text = GetSetting("ScopeComm", "Scope1", "ScopeNP", "2500")
        Frm_Scopes.Txt_BD1.Text = GetSetting("ScopeComm", "Scope1", "ScopeBD", "8")
        ' The stored formula and query choices go back onto the option buttons, which the scope
        ' menu items read.
        If Frm_Scopes.XSMethod1 = "2" Then Frm_Scopes.Opt_XS1_2.Checked = True Else Frm_Scopes.Opt_XS1_1.Checked = True
        If Frm_Scopes.WfmCmd1 = "2" Then Frm_Scopes.Opt_cmd1_2.Checked = True Else Frm_Scopes.Opt_cmd1_1.Checked = True
        Mnu_Scope1.Text = Frm_Scopes.Txt_SN1.Text

        Frm_Scopes.Txt_SN2.Text = GetSetting("ScopeComm", "Scope2", "ScopeName", "scope2")
        If Frm_Scopes.Txt_SN2.Text = "" Then Frm_Scopes.Txt_SN2.Text = "Scope2"
        Frm_Scopes.TabPage2.Text = Frm_Scopes.Txt_SN2.Text
        ' Scope 2 has different defaults from the others: a GPIB descriptor, "2" for both methods
        ' and 2000 points instead of 2500.
        Frm_Scopes.Txt_Desc2.Text = GetSetting("ScopeComm", "Scope2", "ScopeDesc", "GPIB::01::INSTR")
        Frm_Scopes.XSMethod2 = GetSetting("ScopeComm", "Scope2", "ScopeXscale", "2")
        Frm_Scopes.WfmCmd2 = GetSetting("ScopeComm", "Scope2", "ScopeWfmCmd", "2")
        Frm_Scopes.Txt_NP2.Text = GetSetting("ScopeComm", "Scope2", "ScopeNP", "2000")
        Frm_Scopes.Txt_BD2.Text = GetSetting("ScopeComm", "Scope2", "ScopeBD", "8")
        If Frm_Scopes.XSMethod2 = "2" Then Frm_Scopes.Opt_XS2_2.Checked = True Else Frm_Scopes.Opt_XS2_1.Checked = True
        If Frm_Scopes.WfmCmd2 = "2" Then Frm_Scopes.Opt_cmd2_2.Checked = True Else Frm_Scopes.Opt_cmd2_1.Checked = True
        Mnu_Scope2.Text = Frm_Scopes.Txt_SN2.Text

        Frm_Scopes.Txt_SN3.Text = GetSetting("ScopeComm", "Scope3", "ScopeName", "scope3")
        If Frm_Scopes.Txt_SN3.Text = "" Then Frm_Scopes.Txt_SN3.Text = "Scope3"
        Frm_Scopes.Txt_Desc3.Text = GetSetting("ScopeComm", "Scope3", "ScopeDesc", "Descriptor")
        Frm_Scopes.XSMethod3 = GetSetting("ScopeComm", "Scope3", "ScopeXscale", "1")
        Frm_Scopes.WfmCmd3 = GetSetting("ScopeComm", "Scope3", "ScopeWfmCmd", "1")
        Frm_Scopes.Txt_NP3.Text = GetSetting("ScopeComm", "Scope3", "ScopeNP", "2500")
        Frm_Scopes.Txt_BD3.Text = GetSetting("ScopeComm", "Scope3", "ScopeBD", "8")
        If Frm_Scopes.XSMethod3 = "2" Then Frm_Scopes.Opt_XS3_2.Checked = True Else Frm_Scopes.Opt_XS3_1.Checked = True
        If Frm_Scopes.WfmCmd3 = "2" Then Frm_Scopes.Opt_cmd3_2.Checked = True Else Frm_Scopes.Opt_cmd3_1.Checked = True
        Mnu_Scope3.Text = Frm_Scopes.Txt_SN3.Text

        Frm_Scopes.Txt_SN4.Text = GetSetting("ScopeComm", "Scope4", "ScopeName", "scope4")
        If Frm_Scopes.Txt_SN4.Text = "" Then Frm_Scopes.Txt_SN4.Text = "Scope4"
        Frm_Scopes.Txt_Desc4.Text = GetSetting("ScopeComm", "Scope4", "ScopeDesc", "Descriptor")
        Frm_Scopes.XSMethod4 = GetSetting("ScopeComm", "Scope4", "ScopeXscale", "1")
        Frm_Scopes.WfmCmd4 = GetSetting("ScopeComm", "Scope4", "ScopeWfmCmd", "1")
        Frm_Scopes.Txt_NP4.Text = GetSetting("ScopeComm", "Scope4", "ScopeNP", "2500")
        Frm_Scopes.Txt_BD4.Text = GetSetting("ScopeComm", "Scope4", "ScopeBD", "8")
        If Frm_Scopes.XSMethod4 = "2" Then Frm_Scopes.Opt_XS4_2.Checked = True Else Frm_Scopes.Opt_XS4_1.Checked = True
        If Frm_Scopes.WfmCmd4 = "2" Then Frm_Scopes.Opt_cmd4_2.Checked = True Else Frm_Scopes.Opt_cmd4_1.Checked = True
        Mnu_Scope4.Text = Frm_Scopes.Txt_SN4.Text

        ' The comparison is case-sensitive against lowercase "scope1" to "scope4", so an empty
        ' default or any other stored value clicks nothing. It runs after all four scopes are
        ' loaded, so the Click handlers see fully populated Frm_Scopes fields.
        Dim ActiveScope As String = GetSetting("ScopeComm", "Scope", "CurScope", "")
        If ActiveScope = "scope1" Then Mnu_Scope1.PerformClick()
        If ActiveScope = "scope2" Then Mnu_Scope2.PerformClick()
        If ActiveScope = "scope3" Then Mnu_Scope3.PerformClick()
        If ActiveScope = "scope4" Then Mnu_Scope4.PerformClick()

        ' Restores the last file path into the open dialog so it starts at the previous file.
        OpenDialog1.FileName = GetSetting("ScopeComm", "FileIO", "Open", "")
    End Sub

	Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Resume Next keeps a registry failure from stopping the form from closing and lets the
        ' recent-file save run even if SetRegistry fails.
        On Error Resume Next
            SetRegistry()
            Call SetRecentFileList()
            If Demo = True Then MsgBox("Thank you for trying the ScopeComm Demo.", MsgBoxStyle.Information, "ELDENIA ScopeComm.")
	End Sub
    Private Sub Txt_Command_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Command.TextChanged
        ' Once the typed command ends in "?", focus moves to the send button; the button is only
        ' selected, not clicked.
        If Txt_Command.Text.EndsWith("?") = True Then Btn_SendCommand.Select()
    End Sub

    Private Sub Txt_ch3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_ch3.TextChanged
        ' Keeps the button caption in step with the channel name typed here, e.g. "CH3" gives "Get
        ' CH3".
        Me.Btn_GetChnl3.Text = "Get " & Me.Txt_ch3.Text
    End Sub

    Private Sub Txt_Ch4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Ch4.TextChanged
        Me.Btn_GetChnl4.Text = "Get " & Me.Txt_Ch4.Text
    End Sub


    ''' <summary>
    ''' The dialog is modal, so the captions are refreshed only after it closes. Empty names fall
    ''' back to lowercase "scope1" to "scope4", unlike the capitalised fallback in GetRegistry.
    ''' </summary>
    Private Sub Mnu_AddScope_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mnu_AddScope.Click
        Frm_Scopes.ShowDialog()
        Me.Focus()
        Mnu_Scope1.Text = Frm_Scopes.Txt_SN1.Text
        Mnu_Scope2.Text = Frm_Scopes.Txt_SN2.Text
        Mnu_Scope3.Text = Frm_Scopes.Txt_SN3.Text
        Mnu_Scope4.Text = Frm_Scopes.Txt_SN4.Text
        If Mnu_Scope1.Text = "" Then Mnu_Scope1.Text = "scope1"
        If Mnu_Scope2.Text = "" Then Mnu_Scope2.Text = "scope2"
        If Mnu_Scope3.Text = "" Then Mnu_Scope3.Text = "scope3"
        If Mnu_Scope4.Text = "" Then Mnu_Scope4.Text = "scope4"
    End Sub
    ''' <summary>
    ''' Writes each recent-menu caption under a key equal to its index, "0", "1" and so on, for as
    ''' many items as the menu holds, while GetRecentFileList reads back only keys 0 to 9.
    ''' </summary>
    Private Sub SetRecentFileList()
        Dim num As Integer
        Dim temp As String
        Dim Count As Integer
        num = Mnu_Recent.MenuItems.Count
        On Error Resume Next
        For Count = 0 To num - 1
            temp = Mnu_Recent.MenuItems(Count).Text
            SaveSetting("ScopeComm", "RecentFile", CStr(Count), temp)
        Next Count
    End Sub

#End Region


#Region "Preferences"

    ''' <summary>
    ''' Boolean flags are stored as the text "True" or "False", which CBool reads back. There is no
    ''' error handler here, so a stored value that CBool or CSng cannot convert raises to the
    ''' caller.
    ''' </summary>
    Private Sub GetSettings()
        PM.DeChnl1 = CBool(GetSetting("ScopeComm", "PM", "DeChnl1", "True"))
        PM.DeChnl2 = CBool(GetSetting("ScopeComm", "PM", "DeChnl2", "False"))
        PM.DeChnl3 = CBool(GetSetting("ScopeComm", "PM", "DeChnl3", "False"))
        PM.DeChnl4 = CBool(GetSetting("ScopeComm", "PM", "DeChnl4", "False"))
        PM.DeFreq = CBool(GetSetting("ScopeComm", "PM", "DeFreq", "True"))
        PM.DeSavewave = CBool(GetSetting("ScopeComm", "PM", "DeSavewave", "False"))
        PM.DePk2Pk = CBool(GetSetting("ScopeComm", "PM", "DePk2Pk", "False"))
        PM.DeMean = CBool(GetSetting("ScopeComm", "PM", "DeMean", "False"))
        PM.DePeriod = CBool(GetSetting("ScopeComm", "PM", "DePeriod", "False"))
        PM.DeRise = CBool(GetSetting("ScopeComm", "PM", "DeRise", "False"))
        PM.DeFall = CBool(GetSetting("ScopeComm", "PM", "DeFall", "False"))
        PM.DePeakwatch = CBool(GetSetting("ScopeComm", "PM", "DePeakwatch", "False"))
        PM.DeMeanWatch = CBool(GetSetting("ScopeComm", "PM", "DeMeanWatch", "False"))
        PM.DeRMS = CBool(GetSetting("ScopeComm", "PM", "DeRMS", "False"))
        PM.DePWid = CBool(GetSetting("ScopeComm", "PM", "DePWid", "False"))
        PM.DeNWid = CBool(GetSetting("ScopeComm", "PM", "DeNWid", "False"))
        PM.DeStatsfile = GetSetting("ScopeComm", "PM", "DeStatsfile", "Stats File")
        PM.DeWavefile = GetSetting("ScopeComm", "PM", "DeWavefile", "Wave File")
        PM.DeTimePeriod = CSng(GetSetting("ScopeComm", "PM", "DeTimePeriod", "1.0"))
        ' The text passes through CSng before CInt, so a stored fractional value is rounded to
        ' even. For example, "10.6" gives 11 and "2.5" gives 2.
        PM.DeNumData = CInt(CSng(GetSetting("ScopeComm", "PM", "DeNumData", "10")))
        PM.DeAutoSave = CInt(CSng(GetSetting("ScopeComm", "PM", "DeAutoSave", "8")))
    End Sub

    ''' <summary>
    ''' Writes the same keys GetSettings reads, in a different order. CStr of a Boolean gives "True"
    ''' or "False", and CStr of a Single uses the current culture, matching the CSng on reload.
    ''' </summary>
    Private Sub SetSettings()
        SaveSetting("ScopeComm", "PM", "DeChnl1", CStr(PM.DeChnl1))
        SaveSetting("ScopeComm", "PM", "DeChnl2", CStr(PM.DeChnl2))
        SaveSetting("ScopeComm", "PM", "DeChnl3", CStr(PM.DeChnl3))
        SaveSetting("ScopeComm", "PM", "DeChnl4", CStr(PM.DeChnl4))
        SaveSetting("ScopeComm", "PM", "DeFreq", CStr(PM.DeFreq))
        SaveSetting("ScopeComm", "PM", "DeSavewave", CStr(PM.DeSavewave))
        SaveSetting("ScopeComm", "PM", "DePk2Pk", CStr(PM.DePk2Pk))
        SaveSetting("ScopeComm", "PM", "DeMean", CStr(PM.DeMean))
        SaveSetting("ScopeComm", "PM", "DeRise", CStr(PM.DeRise))
        SaveSetting("ScopeComm", "PM", "DeFall", CStr(PM.DeFall))
        SaveSetting("ScopeComm", "PM", "DeMeanWatch", CStr(PM.DeMeanWatch))
        SaveSetting("ScopeComm", "PM", "DePeakwatch", CStr(PM.DePeakwatch))
        SaveSetting("ScopeComm", "PM", "DeRMS", CStr(PM.DeRMS))
        SaveSetting("ScopeComm", "PM", "DePWid", CStr(PM.DePWid))
        SaveSetting("ScopeComm", "PM", "DeNWid", CStr(PM.DeNWid))
        SaveSetting("ScopeComm", "PM", "DePeriod", CStr(PM.DePeriod))
        SaveSetting("ScopeComm", "PM", "DeStatsfile", PM.DeStatsfile)
        SaveSetting("ScopeComm", "PM", "DeWavefile", PM.DeWavefile)
        SaveSetting("ScopeComm", "PM", "DeTimePeriod", CStr(PM.DeTimePeriod))
        SaveSetting("ScopeComm", "PM", "DeNumData", CStr(PM.DeNumData))
        SaveSetting("ScopeComm", "PM", "DeAutoSave", CStr(PM.DeAutoSave))

    End Sub

#End Region


    ''' <summary>
    ''' Reads keys 0 to 9 into the matching recent-menu items. An empty or missing key leaves the
    ''' existing caption, and Resume Next skips indices beyond the menu's item count.
    ''' </summary>
    Private Sub GetRecentFileList()
        On Error Resume Next
        Dim temp As String
        Dim Count As Integer
        For Count = 0 To 9
            temp = GetSetting("ScopeComm", "RecentFile", CStr(Count), "")
            If temp.Length > 0 Then Mnu_Recent.MenuItems(Count).Text = temp
        Next Count
    End Sub

    ''' <summary>
    ''' Shifts captions down one slot from index 9 to 1, discarding the old caption in slot 9, then
    ''' puts the new file at slot 0. For example, A,B,C then adding X gives X,A,B. Adding a file
    ''' already in the list creates a second entry.
    ''' </summary>
    Function Add2RecentFileList(ByRef file As String) As Boolean
        On Error GoTo ErrorHandler
        Dim count As Integer
        ' This replaces the handler set two lines earlier, so an index missing from the menu is
        ' skipped silently.
        On Error Resume Next
        For count = 9 To 1 Step -1
            Mnu_Recent.MenuItems(count).Text = Mnu_Recent.MenuItems(count - 1).Text
        Next count
        Mnu_Recent.MenuItems(0).Text = file
        Exit Function
ErrorHandler:
        MsgBox("Error in Add2RecentFileList", MsgBoxStyle.Exclamation, "ImageViewer Error")
        Exit Function
    End Function

    Function OpenData(ByRef filename As String) As Boolean
        On Error GoTo ErrorHandler
        Dim file As String
        Dim GraphNumber As Integer

        ' Tag is the dialog's answer: 0 means no choice, 1 means a graph was picked by name from
        ' the list, and 2 means a number was typed. It is reset first so closing the dialog
        ' without choosing exits.
        frm_GraphNumber.Tag = 0
        Dim Count As Integer
        frm_GraphNumber.Lst_Graphname.Items.Clear()
        ' Lists the captions of the ten tab pages in index order, so list position matches tab
        ' index.
        For Count = 0 To 9
            file = Tab1.TabPages(Count).Text
            frm_GraphNumber.Lst_Graphname.Items.Insert(Count, file)
        Next Count
        frm_GraphNumber.ShowDialog()
        Me.Focus()
        If frm_GraphNumber.Tag = 0 Then Exit Function
        If frm_GraphNumber.Tag = 1 Then
            file = frm_GraphNumber.Lst_Graphname.Text
            ' Matches the chosen name against the tab captions. If two tabs share a caption, the
            ' later index wins. If none match, GraphNumber stays 0 and the range check below
            ' reports it.
            For Count = 0 To 9
                If file = Tab1.TabPages(Count).Text Then GraphNumber = Count + 1
            Next Count
        End If
        ' The text is converted implicitly to Integer, so "2.7" gives 3. Non-numeric text raises
        ' an error, which goes to ErrorHandler with the generic message.
        If frm_GraphNumber.Tag = 2 Then GraphNumber = frm_GraphNumber.Txt_GN.Text
        If (GraphNumber < 1) Or (GraphNumber > 10) Then GoTo ErrorHandler2
        StatusBar1.Panels(0).Text = "Opening file for graph " & CStr(GraphNumber) & "."
        Dim filenm As String
        ' The stripped name labels the graph and the status text, while the full path is what gets
        ' loaded.
        filenm = FileNames.TakeOff.PathName(filename)
        If GraphNumber = 1 Then
            ' Each graph keeps its own array field, so loading graph 1 leaves the other nine
            ' graphs' data untouched. GraphData receives that array together with the graph index
            ' and label.
            ch1arr = PlotIO.File.LoadWFM(filename, ",", 0, 0)
            Call GraphData(ch1arr, 1, filenm, "volts")
        End If
        If GraphNumber = 2 Then
            ch2arr = PlotIO.File.LoadWFM(filename, ",", 0, 0)
            Call GraphData(ch2arr, 2, filenm, "volts")
        End If
        If GraphNumber = 3 Then
            ch3arr = PlotIO.File.LoadWFM(filename, ",", 0, 0)
            Call GraphData(ch3arr, 3, filenm, "volts")
        End If
        If GraphNumber = 4 Then
            ch4arr = PlotIO.File.LoadWFM(filename, ",", 0, 0)
            Call GraphData(ch4arr, 4, filenm, "volts")
        End If
        If GraphNumber = 5 Then
            ch5arr = PlotIO.File.LoadWFM(filename, ",", 0, 0)
            Call GraphData(ch5arr, 5, filenm, "volts")
        End If
        If GraphNumber = 6 Then
            ch6arr = PlotIO.File.LoadWFM(filename, ",", 0, 0)
            Call GraphData(ch6arr, 6, filenm, "volts")
        End If
        If GraphNumber = 7 Then
            ch7arr = PlotIO.File.LoadWFM(filename, ",", 0, 0)
            Call GraphData(ch7arr, 7, filenm, "volts")
        End If
        If GraphNumber = 8 Then
            ch8arr = PlotIO.File.LoadWFM(filename, ",", 0, 0)
            Call GraphData(ch8arr, 8, filenm, "volts")
        End If
        If GraphNumber = 9 Then
            ch9arr = PlotIO.File.LoadWFM(filename, ",", 0, 0)
            Call GraphData(ch9arr, 9, filenm, "volts")
        End If
        If GraphNumber = 10 Then
            ch10arr = PlotIO.File.LoadWFM(filename, ",", 0, 0)
            Call GraphData(ch10arr, 10, filenm, "volts")
        End If
        StatusBar1.Panels(0).Text = filenm & " plotted on graph " & CStr(GraphNumber) & "."
        Exit Function
ErrorHandler:
        ' This handler also receives any failure from LoadWFM or GraphData, not only errors from
        ' opening the file.
        MsgBox("Program had difficulty opening specified filename.", MsgBoxStyle.Exclamation, "ScopeComm Error")
        Exit Function
ErrorHandler2:
        MsgBox("Program could not identify the graph number.  Please Try again.")
        Exit Function
    End Function

    Private Sub Mnu_wv1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_wv1.Click
        ' The menu caption itself is used as the file path to open.
        Call OpenData(Mnu_wv1.Text)
    End Sub
    Private Sub Mnu_wv2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_wv2.Click
        Call OpenData(Mnu_wv2.Text)
    End Sub

    Private Sub Mnu_wv3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_wv3.Click
        Call OpenData(Mnu_wv3.Text)
    End Sub

    Private Sub Mnu_wv4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_wv4.Click
        Call OpenData(Mnu_wv4.Text)
    End Sub

    Private Sub Mnu_wv5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_wv5.Click
        Call OpenData(Mnu_wv5.Text)
    End Sub

    Private Sub Mnu_wv6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_wv6.Click
        Call OpenData(Mnu_wv6.Text)
    End Sub

    Private Sub Mnu_wv7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_wv7.Click
        Call OpenData(Mnu_wv7.Text)
    End Sub
    Private Sub Mnu_wv8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_wv8.Click
        Call OpenData(Mnu_wv8.Text)
    End Sub

    Private Sub Mnu_wv9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_wv9.Click
        Call OpenData(Mnu_wv9.Text)
    End Sub

    Private Sub Mnu_wv10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_wv10.Click
        Call OpenData(Mnu_wv10.Text)
    End Sub

End Class
