Option Strict Off
Option Explicit On 
Public Class Frm_WaveMath
    Inherits System.Windows.Forms.Form
    Private Sub Btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Cancel.Click
        Me.Tag = 0
        Me.Hide()
    End Sub
    Private Sub Btn_Go_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Go.Click
        ' Tag 1 means calculate, 0 means cancel; callers read it after the form hides.
        Me.Tag = 1
        Me.Hide()
    End Sub
    Private Sub Frm_WaveMath_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Cancelling the close keeps the form and its entries alive for reuse; closing from the
        ' title bar, while the form still shows, is a cancel; a button that hid it first keeps its
        ' Tag.
        e.Cancel = True
        If Me.Visible Then Me.Tag = 0
        Me.Hide()
    End Sub
    Private Sub Opt_Sum_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt_Sum.CheckedChanged
        ' CheckedChanged also fires on the button losing its check, so only the checked one sets
        ' the label.
        If Me.Opt_Sum.Checked Then
            Me.Lbl_Oper.Text = "+"
        End If
    End Sub
    Private Sub Opt_Diff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt_Diff.CheckedChanged
        If Me.Opt_Diff.Checked Then
            Me.Lbl_Oper.Text = "-"
        End If
    End Sub
    Private Sub Opt_Prod_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt_Prod.CheckedChanged
        If Me.Opt_Prod.Checked Then
            Me.Lbl_Oper.Text = "*"
        End If
    End Sub
    Private Sub Opt_Div_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt_Div.CheckedChanged
        If Me.Opt_Div.Checked Then
            Me.Lbl_Oper.Text = "/"
        End If

    End Sub
End Class
