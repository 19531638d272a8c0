''' <summary>
''' Collects measurement settings: which of four channels to use and the paths for stats and wave
''' output files. The save buttons only show a save dialog and copy the chosen path into a text box.
''' No file is written on this form. The result is reported through Tag, 1 from Set and 0 from
''' Cancel. Both hide the form rather than close it, so the caller can still read the controls.
''' </summary>
Public Class Frm_Measure
    Dim savefile As String
    Dim savestats As String

    Private Sub Btn_SaveStats_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_SaveStats.Click
        Dim SaveFileDialog1 As New SaveFileDialog()
        Dim result As DialogResult
        ' Any runtime error in the dialog code below jumps to the message box at the label instead
        ' of propagating to the caller.
        On Error GoTo Data_Write_error
        SaveFileDialog1.Title = "ScopeComm: Save Stats File"
        SaveFileDialog1.Filter = "Comma Separated Value File|*.csv|Rich Text File|*.rtf"
        SaveFileDialog1.FileName = "StatsFile"
        result = SaveFileDialog1.ShowDialog
        ' Cancelling leaves the existing file name in the text box.
        If result = DialogResult.Cancel Then
            Exit Sub
        End If
        ' Only the path text is kept here; the file itself is not created or opened.
        Txt_StatsFile.Text = SaveFileDialog1.FileName
        Exit Sub
Data_Write_error:
        MsgBox("Unknown error for " & savestats, MsgBoxStyle.Exclamation, "ScopeComm Error")
    End Sub

    Private Sub Btn_SaveWave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_SaveWave.Click
        Dim SaveFileDialog1 As New SaveFileDialog()
        Dim result As DialogResult
        On Error GoTo Data_Write_error
        SaveFileDialog1.Title = "ScopeComm: Save Wave File"
        SaveFileDialog1.Filter = "Comma-Separated-Value File (.csv)|*.csv|Text File (.txt)|*.txt"
        SaveFileDialog1.FileName = "Root Name"
        result = SaveFileDialog1.ShowDialog
        ' Cancelling leaves the current wave file name untouched.
        If result = DialogResult.Cancel Then
            Exit Sub
        End If
        Txt_WaveFIle.Text = SaveFileDialog1.FileName
        Exit Sub
Data_Write_error:
        MsgBox("Unknown error for " & savestats, MsgBoxStyle.Exclamation, "ScopeComm Error")
    End Sub

    Private Sub Chk_SaveWave_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_SaveWave.CheckedChanged
        ' The wave path controls can be used only while wave saving is checked.
        If Chk_SaveWave.Checked = True Then
            Txt_WaveFIle.Enabled = True
            Btn_SaveWave.Enabled = True
        Else
            Txt_WaveFIle.Enabled = False
            Btn_SaveWave.Enabled = False
        End If
    End Sub

    Private Sub Btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Cancel.Click
        ' Tag 0 tells the caller the settings were abandoned.
        Me.Tag = 0
        Me.Hide()
    End Sub

    Private Sub Btn_Set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Set.Click
        ' With no channel checked, the form stays visible and Tag keeps its previous value.
        If Chk_Chn1.Checked = False And Chk_Chn2.Checked = False And Chk_Chn3.Checked = False And Chk_Chn4.Checked = False Then
            GoTo notreadynotice
        End If
        ' Tag 1 marks the settings as accepted; hiding keeps the control values readable.
        Me.Tag = 1
        Me.Hide()
        Exit Sub
notreadynotice:
        MsgBox("You must select at least one channel.")
        Exit Sub
    End Sub
End Class
