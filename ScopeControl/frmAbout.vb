Option Strict Off
Option Explicit On
''' <summary>
''' The about box of Help > About: product name, version and the program's notice.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Read from the program's own file, which is not the entry assembly when another program hosts it.
        Dim program As FileVersionInfo = FileVersionInfo.GetVersionInfo(Me.GetType().Assembly.Location)
        Lbl_Product.Text = program.ProductName
        Lbl_Version.Text = "Version " & program.ProductVersion
    End Sub

    Private Sub Btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_OK.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Form1 keeps one instance, so closing only hides it.
    ''' </summary>
    Private Sub frmAbout_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        e.Cancel = True
        Me.Hide()
    End Sub

End Class
