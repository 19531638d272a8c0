' Hosts a rich-text log window. Its toolbar can save the log, hide the window, or pass the comment
' box text to Logger.Input.Add2Log. Closing is cancelled and the form is hidden instead, so the
' window and its text stay until it is shown again. Resizing stretches the log box with the form.
Partial Public Class Frm_Log

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub

	''' <summary>
	''' An empty path opens a save dialog that suggests sfile, or LogFile when sfile is empty.
	''' Because file is ByRef, the path the user picks is written back to the caller, and cancelling
	''' returns without saving.
	''' </summary>
	Function SaveLog(ByRef file As String) As Boolean
		Dim Dlg As SaveFileDialog = New SaveFileDialog()
		On Error GoTo errcon
		If file = "" Then
			Dlg.Title = "Mirerel: Save Log File"
			Dlg.Filter = "Rich Text File|*.rtf"
			Dlg.FileName = "LogFile"
			If Not sfile = "" Then
				Dlg.FileName = sfile
			End If
			If Dlg.ShowDialog = DialogResult.Cancel Then Exit Function
			file = Dlg.FileName
		End If
		Txt_Log.SaveFile(file)
		Exit Function
errcon:
		MsgBox("Unknown error occurred when trying to save " & file, MsgBoxStyle.Exclamation, "Mirerel Error")
	End Function
	Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
		' Buttons are told apart by their caption text, so renaming a button stops its action.
		If e.Button.Text = "Save" Then SaveLog("")
        If e.Button.Text = "Hide" Then Me.Visible = False
		If e.Button.Text = "Comment" Then Logger.Input.Add2Log(Txt_Comment.Text)
	End Sub

	Private Sub Frm_Log_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		'don't let form close (may lose log info) but hide so menu can show it
		e.Cancel = True
        Me.Hide()
	End Sub
    Public logname As String
    ''' <summary>
    ''' Default file name offered by the SaveLog dialog when it is not empty.
    ''' </summary>
    Public sfile As String

    Private Sub Frm_Log_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' For example, a 400x300 form gives a 376x236 log box.
        Txt_Log.Width = Me.Width - 24
        Txt_Log.Height = Me.Height - 64
	End Sub

    Class LogFunc
        Public Shared Function ShowLog() As Boolean
            Beep()
        End Function
    End Class

End Class
