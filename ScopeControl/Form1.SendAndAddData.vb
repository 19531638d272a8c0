' Handles the graph right-click menu and several other menu actions on the main form. Copy and add
' actions read Tab1.SelectedTab.Tag to pick the source array (ch1arr to ch10arr) and its TabFreq
' mode. GraphData then draws the result on the target graph as "volts", "hist" or "fft". The
' form-level counter count is bumped on every copy or add attempt, and each copy uses it to label
' the new trace. The remaining handlers open the right-click popup on charts, show the help and
' about windows, rename the ten tabs, build a log file name and edit the periodic-measurement
' settings held in PM.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	'----------------------------------declare
	'Tab1.tag is used as the graph # for right-click menu
	
	
    Private Sub Mnu_G10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_G10.Click
        ' Sends the selected tab's data to graph 10; the Boolean result of MoveData is not used.
        MoveData(10)
    End Sub

    ''' <summary>
    ''' Copies the selected tab's array to graph gnum. The Tag value 1 to 10 picks both the array
    ''' and its TabFreq mode. Arrays whose second-dimension upper bound is below 2 (fewer than three
    ''' points) are rejected with the error message.
    ''' </summary>
    Private Function MoveData(ByVal gnum As Integer) As Boolean
        ' The 2x2 placeholder is replaced when a Tag matches, because assigning an array variable
        ' makes arr refer to the channel array.
        Dim arr(1, 1) As Single, W As Short, Numpts As Integer

        ' Any runtime error below jumps to the message at l1, for example a non-numeric Tag or
        ' UBound on an array that was never created.
        On Error GoTo l1
        ' Incremented before any check, so failed attempts also advance the number used in trace
        ' titles.
        count = count + 1

        ' With Option Strict Off, the object Tag is compared to the integer by late binding. If no
        ' Tag from 1 to 10 matches, arr stays the 2x2 placeholder and W stays 0, so the
        ' placeholder is drawn as volts.
        If Tab1.SelectedTab.Tag = 1 Then
            ' Numpts is the upper index of the point dimension, e.g. an array dimensioned (1, 100)
            ' gives 100 and passes, while upper bounds 0 or 1 fail.
            Numpts = UBound(ch1arr, 2) : If Numpts < 2 Then GoTo l1
            arr = ch1arr : W = TabFreq1
        End If
        If Tab1.SelectedTab.Tag = 2 Then
            Numpts = UBound(ch2arr, 2) : If Numpts < 2 Then GoTo l1
            arr = ch2arr : W = TabFreq2
        End If
        If Tab1.SelectedTab.Tag = 3 Then
            Numpts = UBound(ch3arr, 2) : If Numpts < 2 Then GoTo l1
            arr = ch3arr : W = TabFreq3
        End If
        If Tab1.SelectedTab.Tag = 4 Then
            Numpts = UBound(ch4arr, 2) : If Numpts < 2 Then GoTo l1
            arr = ch4arr : W = TabFreq4
        End If
        If Tab1.SelectedTab.Tag = 5 Then
            Numpts = UBound(ch5arr, 2) : If Numpts < 2 Then GoTo l1
            arr = ch5arr : W = TabFreq5
        End If
        If Tab1.SelectedTab.Tag = 6 Then
            Numpts = UBound(ch6arr, 2) : If Numpts < 2 Then GoTo l1
            arr = ch6arr : W = TabFreq6
        End If
        If Tab1.SelectedTab.Tag = 7 Then
            Numpts = UBound(ch7arr, 2) : If Numpts < 2 Then GoTo l1
            arr = ch7arr : W = TabFreq7
        End If
        If Tab1.SelectedTab.Tag = 8 Then
            Numpts = UBound(ch8arr, 2) : If Numpts < 2 Then GoTo l1
            arr = ch8arr : W = TabFreq8
        End If
        If Tab1.SelectedTab.Tag = 9 Then
            Numpts = UBound(ch9arr, 2) : If Numpts < 2 Then GoTo l1
            arr = ch9arr : W = TabFreq9
        End If
        If Tab1.SelectedTab.Tag = 10 Then
            Numpts = UBound(ch10arr, 2) : If Numpts < 2 Then GoTo l1
            arr = ch10arr : W = TabFreq10
        End If

        ' W chooses the display mode: 0 volts, 1 hist, 2 fft. Any other value draws nothing, but
        ' the status text below is still set. The title joins tab text and counter, e.g. tab "CH1"
        ' with count 4 gives "CH1-4".
        If W = 0 Then GraphData(arr, gnum.ToString, Tab1.SelectedTab.Text & "-" & count, "volts")
        If W = 1 Then GraphData(arr, gnum.ToString, Tab1.SelectedTab.Text & "-" & count, "hist")
        If W = 2 Then GraphData(arr, gnum.ToString, Tab1.SelectedTab.Text & "-" & count, "fft")
        StatusBar1.Panels(0).Text = "Data copied from graph " & Tab1.SelectedTab.Tag & " to Graph " & gnum
        ' Stops a successful copy from falling through into the error message.
        Exit Function
l1:
        MsgBox("Error Moving Data to another Graph.", MsgBoxStyle.Exclamation, "ScopeComm Error")
        Exit Function
    End Function

    ''' <summary>
    ''' Combines the selected tab's array with graph gnum's array and draws the result on graph
    ''' gnum. Both arrays need an upper point index of at least 2, and both TabFreq modes must be
    ''' equal. Unlike MoveData, there is no On Error handler, so runtime errors reach the calling
    ''' menu handler.
    ''' </summary>
    Private Function AddData(ByVal gnum As Integer) As Boolean

        Dim arr(1, 1) As Single, arr2(1, 1) As Single, w As Short, w2 As Short, Numpts As Integer
        ' Counted here as in MoveData, but the titles below do not include the counter.
        count = count + 1
        'determine which Add array to use and select graph #
        If Tab1.SelectedTab.Tag = 1 Then
            Numpts = UBound(ch1arr, 2) : If Numpts < 2 Then GoTo l0
            arr = ch1arr : w = TabFreq1
        End If
        If Tab1.SelectedTab.Tag = 2 Then
            Numpts = UBound(ch2arr, 2) : If Numpts < 2 Then GoTo l0
            arr = ch2arr : w = TabFreq2
        End If
        If Tab1.SelectedTab.Tag = 3 Then
            Numpts = UBound(ch3arr, 2) : If Numpts < 2 Then GoTo l0
            arr = ch3arr : w = TabFreq3
        End If
        If Tab1.SelectedTab.Tag = 4 Then
            Numpts = UBound(ch4arr, 2) : If Numpts < 2 Then GoTo l0
            arr = ch4arr : w = TabFreq4
        End If
        If Tab1.SelectedTab.Tag = 5 Then
            Numpts = UBound(ch5arr, 2) : If Numpts < 2 Then GoTo l0
            arr = ch5arr : w = TabFreq5
        End If
        If Tab1.SelectedTab.Tag = 6 Then
            Numpts = UBound(ch6arr, 2) : If Numpts < 2 Then GoTo l0
            arr = ch6arr : w = TabFreq6
        End If
        If Tab1.SelectedTab.Tag = 7 Then
            Numpts = UBound(ch7arr, 2) : If Numpts < 2 Then GoTo l0
            arr = ch7arr : w = TabFreq7
        End If
        If Tab1.SelectedTab.Tag = 8 Then
            Numpts = UBound(ch8arr, 2) : If Numpts < 2 Then GoTo l0
            arr = ch8arr : w = TabFreq8
        End If
        If Tab1.SelectedTab.Tag = 9 Then
            Numpts = UBound(ch9arr, 2) : If Numpts < 2 Then GoTo l0
            arr = ch9arr : w = TabFreq9
        End If
        If Tab1.SelectedTab.Tag = 10 Then
            Numpts = UBound(ch10arr, 2) : If Numpts < 2 Then GoTo l0
            arr = ch10arr : w = TabFreq10
        End If

        ' In a single-line If, both statements after Then are conditional. A gnum outside 1 to 10
        ' leaves arr2 as the 2x2 placeholder (upper bound 1), which the check below rejects.
        If gnum = 1 Then arr2 = ch1arr : w2 = TabFreq1
        If gnum = 2 Then arr2 = ch2arr : w2 = TabFreq2
        If gnum = 3 Then arr2 = ch3arr : w2 = TabFreq3
        If gnum = 4 Then arr2 = ch4arr : w2 = TabFreq4
        If gnum = 5 Then arr2 = ch5arr : w2 = TabFreq5
        If gnum = 6 Then arr2 = ch6arr : w2 = TabFreq6
        If gnum = 7 Then arr2 = ch7arr : w2 = TabFreq7
        If gnum = 8 Then arr2 = ch8arr : w2 = TabFreq8
        If gnum = 9 Then arr2 = ch9arr : w2 = TabFreq9
        If gnum = 10 Then arr2 = ch10arr : w2 = TabFreq10

        ' Also rejects a destination graph that holds fewer than three points.
        Numpts = UBound(arr2, 2) : If Numpts < 2 Then GoTo l0
        'Check if data is of same type
        If w = w2 Then
            'combine and display data
            arr = CombineArray(arr, arr2)

            ' w2 equals w at this point, so either selects the same mode; the title is the source
            ' tab's text alone.
            If w2 = 0 Then GraphData(arr, gnum.ToString, Tab1.SelectedTab.Text, "volts")
            If w2 = 1 Then GraphData(arr, gnum.ToString, Tab1.SelectedTab.Text, "hist")
            If w2 = 2 Then GraphData(arr, gnum.ToString, Tab1.SelectedTab.Text, "fft")

            StatusBar1.Panels(0).Text = "Data added from graph " & Tab1.SelectedTab.Tag & " to Graph " & gnum
        Else
            'Error Msg
            MsgBox("Graph Data Types do not match.", MsgBoxStyle.Exclamation, "ScopeComm Error")
        End If
        ' Skips the l0 message after both a successful add and a type-mismatch message.
        Exit Function
l0:
        MsgBox("Error Adding Data to another Graph.", MsgBoxStyle.Exclamation, "ScopeComm Error")
l1:
        '--------------------------------end of sub
    End Function

    ''' <summary>
    ''' The MSChart event reports the button as a number, and "2" is the right button. The popup is
    ''' placed at e.x, e.y given relative to the form.
    ''' </summary>
    Private Sub Chart2_MouseUpEvent(ByVal sender As System.Object, ByVal e As AxMSChart20Lib._DMSChartEvents_MouseUpEvent) Handles Chart2.MouseUpEvent
        If e.button.ToString = "2" Then
            PopUp.Show(Me, New System.Drawing.Point(e.x, e.y))
        End If
    End Sub
    Private Sub Chart3_MouseUpEvent(ByVal sender As System.Object, ByVal e As AxMSChart20Lib._DMSChartEvents_MouseUpEvent) Handles Chart3.MouseUpEvent
        If e.button.ToString = "2" Then
            PopUp.Show(Me, New System.Drawing.Point(e.x, e.y))
        End If
    End Sub
    Private Sub Chart4_MouseUpEvent(ByVal sender As System.Object, ByVal e As AxMSChart20Lib._DMSChartEvents_MouseUpEvent) Handles Chart4.MouseUpEvent
        If e.button.ToString = "2" Then
            PopUp.Show(Me, New System.Drawing.Point(e.x, e.y))
        End If
    End Sub
    Private Sub Chart5_MouseUpEvent(ByVal sender As System.Object, ByVal e As AxMSChart20Lib._DMSChartEvents_MouseUpEvent) Handles Chart5.MouseUpEvent
        If e.button.ToString = "2" Then
            PopUp.Show(Me, New System.Drawing.Point(e.x, e.y))
        End If
    End Sub
    Private Sub Chart6_MouseUpEvent(ByVal sender As System.Object, ByVal e As AxMSChart20Lib._DMSChartEvents_MouseUpEvent) Handles Chart6.MouseUpEvent
        If e.button.ToString = "2" Then
            PopUp.Show(Me, New System.Drawing.Point(e.x, e.y))
        End If
    End Sub
    Private Sub Chart7_MouseUpEvent(ByVal sender As System.Object, ByVal e As AxMSChart20Lib._DMSChartEvents_MouseUpEvent) Handles Chart7.MouseUpEvent
        If e.button.ToString = "2" Then
            PopUp.Show(Me, New System.Drawing.Point(e.x, e.y))
        End If
    End Sub
    Private Sub Chart8_MouseUpEvent(ByVal sender As System.Object, ByVal e As AxMSChart20Lib._DMSChartEvents_MouseUpEvent) Handles Chart8.MouseUpEvent
        If e.button.ToString = "2" Then
            PopUp.Show(Me, New System.Drawing.Point(e.x, e.y))
        End If
    End Sub
    Private Sub Chart9_MouseUpEvent(ByVal sender As System.Object, ByVal e As AxMSChart20Lib._DMSChartEvents_MouseUpEvent) Handles Chart9.MouseUpEvent
        If e.button.ToString = "2" Then
            PopUp.Show(Me, New System.Drawing.Point(e.x, e.y))
        End If
    End Sub
    Private Sub Chart10_MouseUpEvent(ByVal sender As System.Object, ByVal e As AxMSChart20Lib._DMSChartEvents_MouseUpEvent) Handles Chart10.MouseUpEvent
        If e.button.ToString = "2" Then
            PopUp.Show(Me, New System.Drawing.Point(e.x, e.y))
        End If
    End Sub
    ''' <summary>
    ''' Reuses the Mnu_GetStats handler by simulating a click on it, so both menu items run the same
    ''' code.
    ''' </summary>
    Private Sub Mnu_PopStats_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mnu_PopStats.Click
        Mnu_GetStats.PerformClick()
    End Sub

    ''' <summary>
    ''' The about box is modal; focus is returned to the main form after it closes.
    ''' </summary>
    Private Sub Mnu_About1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_About1.Click
        Frm_About.ShowDialog()
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Opens the help file through the shell's file association. A start failure, such as a missing
    ''' file or no program registered for .hlp, raises an error that leads to LL.
    ''' </summary>
    Private Sub Mnu_Help1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Help1.Click
        Dim ApProcess As New System.Diagnostics.Process
        On Error GoTo LL

        ' A bare name is resolved against the process working directory.
        ApProcess.StartInfo.FileName = "SCOPECOMM.HLP"
        ApProcess.StartInfo.WindowStyle = System.Diagnostics.ProcessWindowStyle.Minimized
        ApProcess.Start()
        ' Close frees this Process object's resources; the help viewer keeps running.
        ApProcess.Close()
        Exit Sub
LL:
        MsgBox("Help is not functioning.  Locate the ScopeComm.hlp file and copy it into the application/bin folder.  Make sure that your computer is set to open *.hlp files.", MsgBoxStyle.Exclamation, "ScopeComm Error")

    End Sub

    ''' <summary>
    ''' Each Mnu_AddN handler adds the selected tab's data to graph N through AddData.
    ''' </summary>
    Private Sub Mnu_Add5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Add5.Click
        AddData(5)
    End Sub

    Private Sub Mnu_Add6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Add6.Click
        AddData(6)
    End Sub

    Private Sub Mnu_Add7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Add7.Click
        AddData(7)
    End Sub

    Private Sub Mnu_Add8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Add8.Click
        AddData(8)
    End Sub

    Private Sub Mnu_Add9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Add9.Click
        AddData(9)
    End Sub

    Private Sub Mnu_Add10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Add10.Click
        AddData(10)
    End Sub

    ''' <summary>
    ''' Double-clicking the tab strip opens the same renaming dialog as the menu item.
    ''' </summary>
    Private Sub Tab1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tab1.DoubleClick
        ChangeTabNames()
    End Sub
    ''' <summary>
    ''' Fills the ten text boxes from tab pages 0 to 9, shows the dialog modally, then writes all
    ''' ten boxes back to the tabs whatever button closed it. Tab1 must hold at least ten pages, or
    ''' Item(9) throws.
    ''' </summary>
    Private Sub ChangeTabNames()
        Dim tn As New Frm_TabNames, a As Short, s As String
        With tn
            .Txt_G1.Text = Tab1.TabPages.Item(0).Text
            .Txt_G2.Text = Tab1.TabPages.Item(1).Text
            .Txt_G3.Text = Tab1.TabPages.Item(2).Text
            .Txt_G4.Text = Tab1.TabPages.Item(3).Text
            .Txt_G5.Text = Tab1.TabPages.Item(4).Text
            .Txt_G6.Text = Tab1.TabPages.Item(5).Text
            .Txt_G7.Text = Tab1.TabPages.Item(6).Text
            .Txt_G8.Text = Tab1.TabPages.Item(7).Text
            .Txt_G9.Text = Tab1.TabPages.Item(8).Text
            .Txt_G10.Text = Tab1.TabPages.Item(9).Text

            .ShowDialog()
        End With
        ' A form shown with ShowDialog is hidden, not disposed, when closed, so its text boxes can
        ' still be read here.
        With tn
            Tab1.TabPages.Item(0).Text = .Txt_G1.Text
            Tab1.TabPages.Item(1).Text = .Txt_G2.Text
            Tab1.TabPages.Item(2).Text = .Txt_G3.Text
            Tab1.TabPages.Item(3).Text = .Txt_G4.Text
            Tab1.TabPages.Item(4).Text = .Txt_G5.Text
            Tab1.TabPages.Item(5).Text = .Txt_G6.Text
            Tab1.TabPages.Item(6).Text = .Txt_G7.Text
            Tab1.TabPages.Item(7).Text = .Txt_G8.Text
            Tab1.TabPages.Item(8).Text = .Txt_G9.Text
            Tab1.TabPages.Item(9).Text = .Txt_G10.Text
        End With
        ' Each name is added as " name,", so the message ends with a trailing comma.
        s = "Graph Names have been changed to: "
        For a = 0 To 9
            s = s & " " & Tab1.TabPages.Item(a).Text & ","
        Next a
        Me.Focus()
        ' Sends the summary of the new names to the log.
        Logger.Input.Add2Log(s)
    End Sub
    Private Sub Mnu_TabNames_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_TabNames.Click
        ChangeTabNames()
    End Sub

    ''' <summary>
    ''' Builds a file name from the current year, month, day, hour and minute, then opens the log
    ''' window modally with it.
    ''' </summary>
    Private Sub AutoSaveLog()
        Dim s As String, S2 As String

        Dim sarr(4) As String
        ' The integer parts are converted to strings without zero padding, e.g. month 3, day 7,
        ' hour 9, minute 5 contribute "3795".
        sarr(0) = Date.Now.Year
        sarr(1) = Date.Now.Month
        sarr(2) = Date.Now.Day
        sarr(3) = Date.Now.Hour
        sarr(4) = Date.Now.Minute

        ' Concat joins the five parts with no separators.
        S2 = String.Concat(sarr)
        s = "ScopeCommLog" & S2 & ".rtf"
        ' The name is set on the default instance before it is shown, so the log form can use it
        ' when opening.
        Frm_Log.sfile = s
        Frm_Log.ShowDialog()
        Me.Focus()
        Me.Focus()
    End Sub

    Private Sub Mnu_Log_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Log.Click
        ' Shown modeless, so the main form stays usable while the log is open.
        Frm_Log.Show()
    End Sub

    ''' <summary>
    ''' Loads the PM settings into a new measurement dialog and shows it modally. If the user
    ''' confirms and the three numeric fields are valid, it copies the values back into PM and arms
    ''' the start button.
    ''' </summary>
    Private Sub Mnu_PerMeas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_PerMeas.Click
        Dim Frm As New Frm_Measure

        With Frm
            .Chk_Chn1.Checked = PM.DeChnl1
            .Chk_Chn2.Checked = PM.DeChnl2
            .Chk_Chn3.Checked = PM.DeChnl3
            .Chk_Chn4.Checked = PM.DeChnl4
            .Chk_SaveWave.Checked = PM.DeSavewave
            .Chk_Freq.Checked = PM.DeFreq
            .ChkPK2pk.Checked = PM.DePk2Pk
            .Chk_Mean.Checked = PM.DeMean
            .Chk_Peri.Checked = PM.DePeriod
            .Chk_Ris.Checked = PM.DeRise
            .Chk_FALL.Checked = PM.DeFall
            .Chk_MeanWatch.Checked = PM.DeMeanWatch
            .Chk_PeakWatch.Checked = PM.DePeakwatch
            .Chk_CRMs.Checked = PM.DeRMS
            .Chk_PWID.Checked = PM.DePWid
            .Chk_NWID.Checked = PM.DeNWid
            .Chk_Beep.Checked = PM.DeBeep

            .Txt_StatsFile.Text = PM.DeStatsfile
            .Txt_WaveFIle.Text = PM.DeWavefile
            .Txt_TimePeriod.Text = PM.DeTimePeriod
            .Txt_NumPoints.Text = PM.DeNumData
            .Txt_AutoSave.Text = PM.DeAutoSave

            .ShowDialog()

            ' A Tag of 0 is taken as cancel; PM and PM.Ready stay as they were.
            If .Tag = 0 Then Exit Sub

            'verify all entry is correct 
            If Not IsNumeric(.Txt_TimePeriod.Text) Then GoTo l0
            If Not IsNumeric(.Txt_NumPoints.Text) Then GoTo l0
            If Not IsNumeric(.Txt_AutoSave.Text) Then GoTo l0

            ' Values are copied only after all three numeric checks pass, so a rejected entry
            ' leaves every PM setting unchanged.
            PM.DeChnl1 = .Chk_Chn1.Checked
            PM.DeChnl2 = .Chk_Chn2.Checked
            PM.DeChnl3 = .Chk_Chn3.Checked
            PM.DeChnl4 = .Chk_Chn4.Checked
            PM.DeSavewave = .Chk_SaveWave.Checked
            PM.DeFreq = .Chk_Freq.Checked
            PM.DePk2Pk = .ChkPK2pk.Checked
            PM.DeMean = .Chk_Mean.Checked
            PM.DePeriod = .Chk_Peri.Checked
            PM.DeRise = .Chk_Ris.Checked
            PM.DeFall = .Chk_FALL.Checked
            PM.DeMeanWatch = .Chk_MeanWatch.Checked
            PM.DePeakwatch = .Chk_PeakWatch.Checked
            PM.DeRMS = .Chk_CRMs.Checked
            PM.DePWid = .Chk_PWID.Checked
            PM.DeNWid = .Chk_NWID.Checked

            PM.DeStatsfile = .Txt_StatsFile.Text
            PM.DeWavefile = .Txt_WaveFIle.Text
            PM.DeTimePeriod = .Txt_TimePeriod.Text
            PM.DeNumData = .Txt_NumPoints.Text
            PM.DeAutoSave = .Txt_AutoSave.Text

            ' "0" passes IsNumeric, so a zero auto-save value is raised to 1 here.
            If PM.DeAutoSave = 0 Then PM.DeAutoSave = 1

            PM.DeBeep = .Chk_Beep.Checked

            'measurement has been entered
            .Close()
        End With
        ' Marks the measurement as configured: the start button turns green and PM.Ready is set.
        Btn_Start.Text = "Start Meas."
        StatusBar1.Panels(0).Text = "Periodic Measurements has been set. Press Green Start to start."
        Btn_Start.BackColor = Color.ForestGreen
        PM.Ready = True

        Exit Sub
' Reached only from the numeric checks; the dialog's values are discarded.
l0:
        MsgBox("Incorrect Data Entry into Number Field", MsgBoxStyle.Exclamation, "User Error")
    End Sub

End Class
