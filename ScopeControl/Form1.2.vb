Imports Microsoft.Win32
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

End Class
