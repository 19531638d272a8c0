Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Mnu_TabNames As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Log As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_ManCalib As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Reset As System.Windows.Forms.MenuItem
End Class
