Imports ScopeControl

''' <summary>
''' J1 start and licence, J2 registration, J28 About, J29 Help, J30 Exit.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartShowsEulaThenDemoModeWithTenWaves()
        ' Ui.Start runs with no queued steps, so Ui's tick accepts the EULA and declines
        ' registration, and that path leads into demo mode.
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   ' The check reads back a flag that accepting the EULA stores. Its default is
                   ' "False", so a missing value fails the check.
                   Assert.Equal("True", GetSetting("ScopeComm", "E", "38505", "False"))
                   Assert.Contains("ScopeComm will run in Demo Mode.", Ui.Messages)
                   Assert.Equal("Contoso ScopeComm: Demo Mode", main.Text)
                   Assert.True(main.Lbl_Demo.Visible)
                   Assert.StartsWith("Notice:", main.StatusBar1.Panels(1).Text)
                   Assert.Contains("ScopeComm Program has been opened.", Form1.Frm_Log.Txt_Log.Text)
                   ' Every menu item listed here is locked in demo mode. Each item's text is
                   ' passed as the failure message, so a failure names the item left enabled.
                   For Each item In {main.Mnu_AutoScale, main.Mnu_AutoSave, main.Mnu_WaveMath, main.Mnu_AdvOps, main.Mnu_LiveView, main.Mnu_PerMeas, main.Mnu_SendData, main.Mnu_PopSave, main.Mnu_PopCopy, main.Mnu_AddData}
                       Assert.False(item.Enabled, item.Text)
                   Next
                   ' Each of the ten charts is expected to hold a demo waveform as soon as the
                   ' program starts.
                   Dim charts = {main.Chart1, main.Chart2, main.Chart3, main.Chart4, main.Chart5, main.Chart6, main.Chart7, main.Chart8, main.Chart9, main.Chart10}
                   For Each c In charts
                       Dim data = CType(c.ChartData, Single(,))
                       Assert.Equal(1023, c.ColumnCount)
                       ' One nonzero sample is enough, so only an all-zero chart fails this check.
                       Assert.True(data.Cast(Of Single).Any(Function(v) v <> 0))
                   Next
                   ' Chart9's sample at row 1, column 700 must be the negation of Chart1's sample
                   ' at the same point, to 3 decimal places.
                   Assert.Equal(-1.0F * CType(charts(0).ChartData, Single(,))(1, 700), CType(charts(8).ChartData, Single(,))(1, 700), 3)
                   ' Closing the window shows the closing demo message box, which Ui's tick
                   ' answers and records.
                   Ui.Finish(main)
                   Assert.Contains("Thank you for trying the ScopeComm Demo.", Ui.Messages)
               End Sub)
    End Sub

    ''' <summary>
    ''' Declining ends the whole process, so the start runs again in a child run of this test with
    ''' its own home and settings store; the child writes down the messages it answered as it ends.
    ''' </summary>
    <Fact>
    Public Sub DecliningTheEulaEndsWithNoMessageAndStoresNothing()
        ' Only the child run started below sets this variable, so its presence selects the child
        ' branch.
        Dim home As String = Environment.GetEnvironmentVariable("SCOPECOMM_DECLINE_HOME")
        If home IsNot Nothing Then
            Ui.Run(Sub()
                       ' Declining ends the process inside Start, so no code after Start runs.
                       ' That is why the handler must be registered before Start is called.
                       AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() IO.File.WriteAllLines(IO.Path.Combine(home, "messages"), Ui.Messages)
                       ' This step replaces the default answer, which would accept the EULA.
                       Ui.Expect(Of Frm_EULA)(Sub(f) f.Btn_No.PerformClick())
                       Ui.Start(fresh:=False)
                   End Sub)
            ' Reaching this line means Start returned instead of ending the process, and the throw
            ' fails the child run.
            Throw New Exception("The program went on after the EULA was declined.")
        End If
        home = Ui.TempDir()
        ' This reruns only this test method in a new mono process: argument 0 is the runner's own
        ' path, followed by this assembly's path. With -appdomains denied, CurrentDomain's
        ' ProcessExit belongs to the child process itself.
        Dim child As New Diagnostics.ProcessStartInfo("mono", String.Format("""{0}"" ""{1}"" -method {2}.{3} -appdomains denied",
            Environment.GetCommandLineArgs()(0), New Uri(GetType(StartTests).Assembly.CodeBase).LocalPath, GetType(StartTests).FullName, NameOf(DecliningTheEulaEndsWithNoMessageAndStoresNothing))) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        ' Pointing HOME at the temp directory makes anything the child stores land where the final
        ' check scans.
        child.EnvironmentVariables("HOME") = home
        child.EnvironmentVariables("SCOPECOMM_DECLINE_HOME") = home
        Using run As Diagnostics.Process = Diagnostics.Process.Start(child)
            ' The output is read to the end before WaitForExit so that a full pipe cannot stall
            ' the child. The text then serves as the failure message.
            Dim output As String = run.StandardOutput.ReadToEnd()
            run.WaitForExit()
            Assert.True(run.ExitCode = 0, output)
        End Using
        Assert.Empty(IO.File.ReadAllLines(IO.Path.Combine(home, "messages")))
        ' Entries are matched on their path below home, in lower case, so any file or folder named
        ' after the program fails the test.
        Assert.DoesNotContain(IO.Directory.GetFileSystemEntries(home, "*", IO.SearchOption.AllDirectories), Function(entry) entry.Substring(home.Length).ToLower().Contains("scopecomm"))
    End Sub

    <Fact>
    Public Sub ACodeThatIsNotThisComputersIsRefusedAndDemoModeStays()
        Ui.Run(Sub()
                   Dim shownId As String = ""
                   Ui.Expect(Of Frm_Registration)(Sub(f)
                                                      ' The computer ID shown in the dialog is entered as
                                                      ' the registration code, and the program refuses it.
                                                      shownId = f.Txt_CPID.Text
                                                      f.Txt_RegID.Text = shownId
                                                      f.Btn_Yes.PerformClick()
                                                  End Sub)
                   ' After a refusal the registration dialog opens again, still holding the
                   ' entered text. This second step checks that text and then declines.
                   Ui.Expect(Of Frm_Registration)(Sub(f)
                                                      Assert.Equal(shownId, f.Txt_RegID.Text)
                                                      f.Btn_No.PerformClick()
                                                  End Sub)
                   Dim main As Form1 = Ui.Start()
                   Assert.NotEqual("", shownId)
                   ' The whole list is compared, so no other message box may appear and the order
                   ' must match.
                   Assert.Equal({"ScopeComm did not recognize the Registration Code", "ScopeComm will run in Demo Mode."}, Ui.Messages)
                   ' "0000" is also the default, so this passes whether the key is absent or holds
                   ' "0000".
                   Assert.Equal("0000", GetSetting("ScopeComm", "E", "38517", "0000"))
                   Assert.False(main.Mnu_WaveMath.Enabled)
                   Ui.Finish(main)
                   ' Run clears Messages only when it begins, so the second start needs its own
                   ' clear.
                   Ui.Messages.Clear()
                   Ui.Expect(Of Frm_Registration)(Sub(f)
                                                      ' Input that is not a code at all gets a different
                                                      ' message from a refused code.
                                                      f.Txt_RegID.Text = "not a code"
                                                      f.Btn_Yes.PerformClick()
                                                  End Sub)
                   main = Ui.Start()
                   Assert.Equal({"Error in Registration.  Program will operate in Demo mode."}, Ui.Messages)
                   Assert.Equal("Contoso ScopeComm: Demo Mode", main.Text)
                   Ui.Finish(main)
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsProductVersionAndNotice()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   Dim texts As String() = Nothing
                   ' The About dialog is modal and the menu click blocks until OK closes it. The
                   ' step therefore copies the labels while the dialog is still open.
                   Ui.Expect(Of frmAbout)(Sub(f)
                                              texts = {f.Lbl_Product.Text, f.Lbl_Version.Text, f.Lbl_Notice.Text}
                                              f.Btn_OK.PerformClick()
                                          End Sub)
                   main.Mnu_About1.PerformClick()
                   ' The notice label must match the text of status bar panel 1.
                   Assert.Equal({"ScopeComm", "Version 1.0.0", main.StatusBar1.Panels(1).Text}, texts)
                   Ui.Finish(main)
               End Sub)
    End Sub

    <Fact>
    Public Sub HelpWithoutItsFileSaysWhereToPutIt()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   main.Mnu_Help1.PerformClick()
                   ' Messages from the start come earlier in the list, so only the last message is
                   ' checked.
                   Assert.StartsWith("Help is not functioning.  Locate the ScopeComm.hlp file", Ui.Messages.Last())
                   Ui.Finish(main)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExitSavesSettingsScopesAndRecentFilesForTheNextStart()
        Ui.Run(Sub()
                   Dim dir As String = Ui.TempDir()
                   Dim main As Form1 = Ui.Start()
                   main.Mnu_Scope2.PerformClick()
                   ' The save dialog takes this queued name instead of being cancelled.
                   Ui.Files.Enqueue(IO.Path.Combine(dir, "kept.csv"))
                   main.Mnu_SaveData.PerformClick()
                   ' This value must come back after the next start, so it shows that Exit stored
                   ' it.
                   Form1.PM.DeNumData = 42
                   main.Mnu_Exit.PerformClick()
                   ' Settle lets the close that Exit began run to completion before the checks.
                   Ui.Settle()
                   Assert.True(main.IsDisposed)
                   Assert.Equal("Thank you for trying the ScopeComm Demo.", Ui.Messages.Last())
                   ' fresh:=False keeps the settings store, so the next start reads what Exit
                   ' saved.
                   main = Ui.Start(fresh:=False)
                   ' The saved file becomes the first recent-file menu entry.
                   Assert.Equal(IO.Path.Combine(dir, "kept.csv"), main.Mnu_wv1.Text)
                   Assert.True(main.Mnu_Scope2.Checked)
                   Assert.Equal(42, Form1.PM.DeNumData)
                   Ui.Finish(main)
               End Sub)
    End Sub

End Class
