' Adds a context-menu field to the partial Form1 class.
Imports Microsoft.Win32
Imports System.Management


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#Region "More Menus"
    ''' <summary>
    ''' WithEvents lets Form1 methods handle this menu's events with Handles PopUp clauses.
    ''' </summary>
    Public WithEvents PopUp As System.Windows.Forms.ContextMenu
#End Region

#End Region

End Class
