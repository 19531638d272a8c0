''' <summary>
''' Holds ten text boxes of tab names that the user can reset to defaults; both Cancel and the
''' window's close only hide the form, so the same instance keeps its text for later showings.
''' </summary>
Public Class Frm_TabNames
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private components As System.ComponentModel.IContainer

#End Region

    ' Set default tab names
    Private Sub Btn_Default_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Default.Click
        ' The first two defaults name channels, the other eight name graphs by number.
        Txt_G1.Text = "Channel 1"
        Txt_G2.Text = "Channel 2"
        Txt_G3.Text = "Graph 3"
        Txt_G4.Text = "Graph 4"
        Txt_G5.Text = "Graph 5"
        Txt_G6.Text = "Graph 6"
        Txt_G7.Text = "Graph 7"
        Txt_G8.Text = "Graph 8"
        Txt_G9.Text = "Graph 9"
        Txt_G10.Text = "Graph 10"
    End Sub

    Private Sub Btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Cancel.Click
        ' Hiding leaves any typed text in the boxes.
        Me.Hide()
    End Sub

    Private Sub Frm_TabNames_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Cancelling the close stops the form from being disposed, and hiding it still looks like
        ' a close to the user.
        e.Cancel = True
        Me.Hide()
    End Sub
End Class
