''' <summary>
''' Yes/no dialog that stores the choice in Tag (1 for yes, 0 for no) and hides rather than closes,
''' so the caller can still read Tag afterwards.
''' </summary>
Public Class Frm_Registration

    Private Sub Btn_Yes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Yes.Click

        Me.Tag = 1
        Me.Hide()

    End Sub

    Private Sub Btn_No_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_No.Click

        Me.Tag = 0
        Me.Hide()

    End Sub

    Private Sub Frm_Registration_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Every close is cancelled, so the form's close box does nothing and only the two buttons
        ' can dismiss the dialog.
        e.Cancel = True

    End Sub

End Class
