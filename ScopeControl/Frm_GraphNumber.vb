Option Strict Off
Option Explicit On
''' <summary>
''' Tag holds the choice: 1 means by name, 2 means by number, 0 means cancelled. Enter presses Graph
''' Number.
''' </summary>
Public Class Frm_GraphNumber
    Inherits System.Windows.Forms.Form
    Public selitem As String

    Private Sub Btn_GName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_GName.Click
        Me.Tag = 1
        Me.Hide()
    End Sub

    Private Sub Btn_GNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_GNumber.Click
        Me.Tag = 2
        Me.Hide()
    End Sub

	''' <summary>
	''' Closing from the title bar, while the form still shows, is a cancel; a button that hid it
	''' first keeps its Tag.
	''' </summary>
	Private Sub Frm_GraphNumber_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        e.Cancel = True
        If Me.Visible Then Me.Tag = 0
        Me.Hide()
    End Sub

	Private Sub Btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Cancel.Click
		Me.Tag = 0
		Me.Hide()
	End Sub
End Class
