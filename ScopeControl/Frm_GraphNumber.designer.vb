<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_GraphNumber
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_GN As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Frm_GraphNumber))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Txt_GN = New System.Windows.Forms.TextBox
        Me.Btn_GName = New System.Windows.Forms.Button
        Me.Btn_GNumber = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Lst_Graphname = New System.Windows.Forms.ComboBox
        Me.Btn_Cancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(96, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(184, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Send the Data to this Graph:"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Graph Number"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Graph Name"
        '
        'Txt_GN
        '
        Me.Txt_GN.Location = New System.Drawing.Point(120, 88)
        Me.Txt_GN.Name = "Txt_GN"
        Me.Txt_GN.Size = New System.Drawing.Size(56, 20)
        Me.Txt_GN.TabIndex = 2
        Me.Txt_GN.Text = "1"
        Me.Txt_GN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Btn_GName
        '
        Me.Btn_GName.BackColor = System.Drawing.Color.CadetBlue
        Me.Btn_GName.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Btn_GName.Location = New System.Drawing.Point(280, 32)
        Me.Btn_GName.Name = "Btn_GName"
        Me.Btn_GName.Size = New System.Drawing.Size(88, 24)
        Me.Btn_GName.TabIndex = 1
        Me.Btn_GName.Text = "Graph Name"
        '
        'Btn_GNumber
        '
        Me.Btn_GNumber.BackColor = System.Drawing.Color.CadetBlue
        Me.Btn_GNumber.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Btn_GNumber.Location = New System.Drawing.Point(183, 85)
        Me.Btn_GNumber.Name = "Btn_GNumber"
        Me.Btn_GNumber.Size = New System.Drawing.Size(88, 24)
        Me.Btn_GNumber.TabIndex = 3
        Me.Btn_GNumber.Text = "Graph Number"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Or"
        '
        'Lst_Graphname
        '
        Me.Lst_Graphname.Location = New System.Drawing.Point(120, 32)
        Me.Lst_Graphname.Name = "Lst_Graphname"
        Me.Lst_Graphname.Size = New System.Drawing.Size(152, 21)
        Me.Lst_Graphname.TabIndex = 0
        Me.Lst_Graphname.Text = "Choose Graph"
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.BackColor = System.Drawing.Color.CadetBlue
        Me.Btn_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btn_Cancel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Btn_Cancel.Location = New System.Drawing.Point(280, 85)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(88, 24)
        Me.Btn_Cancel.TabIndex = 4
        Me.Btn_Cancel.Text = "Cancel"
        '
        'Frm_GraphNumber
        '
        Me.AcceptButton = Me.Btn_GNumber
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.CancelButton = Me.Btn_Cancel
        Me.ClientSize = New System.Drawing.Size(376, 125)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Lst_Graphname)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Btn_GNumber)
        Me.Controls.Add(Me.Btn_GName)
        Me.Controls.Add(Me.Txt_GN)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_GraphNumber"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Send to Graph Number..."
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Btn_GName As System.Windows.Forms.Button
    Friend WithEvents Btn_GNumber As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Lst_Graphname As System.Windows.Forms.ComboBox
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
End Class
