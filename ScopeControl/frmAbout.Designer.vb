Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Friend WithEvents Lbl_Product As System.Windows.Forms.Label
    Friend WithEvents Lbl_Version As System.Windows.Forms.Label
    Friend WithEvents Lbl_Notice As System.Windows.Forms.Label
    Friend WithEvents Btn_OK As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.Lbl_Product = New System.Windows.Forms.Label
        Me.Lbl_Version = New System.Windows.Forms.Label
        Me.Lbl_Notice = New System.Windows.Forms.Label
        Me.Btn_OK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Lbl_Product
        '
        Me.Lbl_Product.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Product.Location = New System.Drawing.Point(16, 16)
        Me.Lbl_Product.Name = "Lbl_Product"
        Me.Lbl_Product.Size = New System.Drawing.Size(328, 28)
        Me.Lbl_Product.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_Version
        '
        Me.Lbl_Version.Location = New System.Drawing.Point(16, 48)
        Me.Lbl_Version.Name = "Lbl_Version"
        Me.Lbl_Version.Size = New System.Drawing.Size(328, 20)
        Me.Lbl_Version.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_Notice
        '
        Me.Lbl_Notice.Location = New System.Drawing.Point(16, 76)
        Me.Lbl_Notice.Name = "Lbl_Notice"
        Me.Lbl_Notice.Size = New System.Drawing.Size(328, 44)
        Me.Lbl_Notice.Text = "Notice: This program was produced by Contoso Labs.  All rights reserved. 2007-2009"
        Me.Lbl_Notice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn_OK
        '
        Me.Btn_OK.BackColor = System.Drawing.Color.Gainsboro
        Me.Btn_OK.Location = New System.Drawing.Point(140, 128)
        Me.Btn_OK.Name = "Btn_OK"
        Me.Btn_OK.Size = New System.Drawing.Size(80, 24)
        Me.Btn_OK.Text = "OK"
        Me.Btn_OK.UseVisualStyleBackColor = False
        '
        'frmAbout
        '
        Me.AcceptButton = Me.Btn_OK
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(360, 164)
        Me.Controls.Add(Me.Btn_OK)
        Me.Controls.Add(Me.Lbl_Notice)
        Me.Controls.Add(Me.Lbl_Version)
        Me.Controls.Add(Me.Lbl_Product)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About ScopeComm"
        Me.ResumeLayout(False)

    End Sub

End Class
