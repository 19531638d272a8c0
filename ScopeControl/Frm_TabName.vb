Option Strict Off
Option Explicit On

Imports System.Windows.Forms

''' <summary>
''' Tag reports the result: 1 confirms the new name, 0 cancels.
''' </summary>
Public Class Frm_TabName

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Cancel.Click
        Me.Tag = 0 ' default value is cancel 
        Me.Hide()
    End Sub

    Private Sub Btn_Go_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Go.Click
        Me.Tag = 1 'grab the change
        Me.Hide()
    End Sub

    Private Sub Frm_TabName_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Cancel the close and only hide, so the form stays reusable. Closing from the title bar,
        ' while the form still shows, is a cancel; a button that hid it first keeps its Tag.
        e.Cancel = True
        If Me.Visible Then Me.Tag = 0
        Me.Hide()
    End Sub

    Private Sub Frm_TabName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Tag = 0
    End Sub

End Class
