Public Class Frm_AdvWaveOps

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Tag 0 tells the caller the dialog was cancelled. Hiding rather than closing keeps the chosen
    ''' waveforms and names for the next showing.
    ''' </summary>
    Private Sub Btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Cancel.Click
        Me.Tag = 0
        Me.Hide()
    End Sub

    Private Sub Btn_Go_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Go.Click
        ' Tag 1 tells the caller to run the selected operation with the current entries.
        Me.Tag = 1
        Me.Hide()
    End Sub

    Private Sub Opt_FFT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt_FFT.CheckedChanged
        ' CheckedChanged fires for the button being unchecked too, so only the newly checked one
        ' updates the display.
        If Opt_FFT.Checked = True Then
            Lbl_Oper.Text = "FFT"
            Lst_Oper2.Visible = False
            Txt_Result.Text = "FFT-" & Lst_Oper1.Text
        End If
    End Sub

    Private Sub Opt_Hist_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt_Hist.CheckedChanged
        If Opt_Hist.Checked = True Then
            Lbl_Oper.Text = "Hist."
            Lst_Oper2.Visible = False
            Txt_Result.Text = "Hist-" & Lst_Oper1.Text
        End If
    End Sub

    Private Sub Opt_Regress_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt_Regress.CheckedChanged
        If Opt_Regress.Checked = True Then
            Lbl_Oper.Text = "Reg."
            ' Only the regression fit takes a second waveform, so its list is shown here alone.
            Lst_Oper2.Visible = True
            Txt_Result.Text = "Reg-" & Lst_Oper1.Text
        End If
    End Sub

    Private Sub Frm_AdvWaveOps_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Cancelling the close keeps this instance and its controls alive for reuse; closing from
        ' the title bar, while the form still shows, is a cancel; a button that hid it first keeps
        ' its Tag.
        e.Cancel = True
        If Me.Visible Then Me.Tag = 0
        Me.Hide()
    End Sub

    Private Sub Lst_Oper1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lst_Oper1.SelectedIndexChanged
        ' Overwrites any typed result name. For example, picking "Ch1" with Histogram gives
        ' "Hist-Ch1".
        If Opt_FFT.Checked Then Txt_Result.Text = "FFT-" & Lst_Oper1.Text
        If Opt_Hist.Checked Then Txt_Result.Text = "Hist-" & Lst_Oper1.Text
        If Opt_Regress.Checked Then Txt_Result.Text = "Reg-" & Lst_Oper1.Text
    End Sub

End Class
