<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TabNames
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
    Friend WithEvents Txt_G1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Btn_Default As System.Windows.Forms.Button
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Txt_G2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txt_G3 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_G4 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txt_G5 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Txt_G6 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Txt_G7 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Txt_G8 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Txt_G9 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Txt_G10 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Frm_TabNames))
        Me.Txt_G1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Btn_Default = New System.Windows.Forms.Button
        Me.Btn_Cancel = New System.Windows.Forms.Button
        Me.Txt_G2 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Txt_G3 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Txt_G4 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Txt_G5 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Txt_G6 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Txt_G7 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Txt_G8 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Txt_G9 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Txt_G10 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Txt_G1
        '
        Me.Txt_G1.Location = New System.Drawing.Point(96, 24)
        Me.Txt_G1.Name = "Txt_G1"
        Me.Txt_G1.Size = New System.Drawing.Size(176, 20)
        Me.Txt_G1.TabIndex = 15
        Me.Txt_G1.Text = "6"
        Me.Txt_G1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Graph 1"
        '
        'Btn_Default
        '
        Me.Btn_Default.BackColor = System.Drawing.Color.CadetBlue
        Me.Btn_Default.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Btn_Default.Location = New System.Drawing.Point(8, 264)
        Me.Btn_Default.Name = "Btn_Default"
        Me.Btn_Default.Size = New System.Drawing.Size(120, 24)
        Me.Btn_Default.TabIndex = 17
        Me.Btn_Default.Text = "Return Defaults"
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.BackColor = System.Drawing.Color.CadetBlue
        Me.Btn_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btn_Cancel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Btn_Cancel.Location = New System.Drawing.Point(152, 264)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(120, 24)
        Me.Btn_Cancel.TabIndex = 18
        Me.Btn_Cancel.Text = "Set and Close"
        '
        'Txt_G2
        '
        Me.Txt_G2.Location = New System.Drawing.Point(96, 48)
        Me.Txt_G2.Name = "Txt_G2"
        Me.Txt_G2.Size = New System.Drawing.Size(176, 20)
        Me.Txt_G2.TabIndex = 19
        Me.Txt_G2.Text = "6"
        Me.Txt_G2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Graph 2"
        '
        'Txt_G3
        '
        Me.Txt_G3.Location = New System.Drawing.Point(96, 72)
        Me.Txt_G3.Name = "Txt_G3"
        Me.Txt_G3.Size = New System.Drawing.Size(176, 20)
        Me.Txt_G3.TabIndex = 21
        Me.Txt_G3.Text = "6"
        Me.Txt_G3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Graph 3"
        '
        'Txt_G4
        '
        Me.Txt_G4.Location = New System.Drawing.Point(96, 96)
        Me.Txt_G4.Name = "Txt_G4"
        Me.Txt_G4.Size = New System.Drawing.Size(176, 20)
        Me.Txt_G4.TabIndex = 23
        Me.Txt_G4.Text = "6"
        Me.Txt_G4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 16)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Graph 4"
        '
        'Txt_G5
        '
        Me.Txt_G5.Location = New System.Drawing.Point(96, 120)
        Me.Txt_G5.Name = "Txt_G5"
        Me.Txt_G5.Size = New System.Drawing.Size(176, 20)
        Me.Txt_G5.TabIndex = 25
        Me.Txt_G5.Text = "6"
        Me.Txt_G5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 16)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "Graph 5"
        '
        'Txt_G6
        '
        Me.Txt_G6.Location = New System.Drawing.Point(95, 144)
        Me.Txt_G6.Name = "Txt_G6"
        Me.Txt_G6.Size = New System.Drawing.Size(176, 20)
        Me.Txt_G6.TabIndex = 27
        Me.Txt_G6.Text = "6"
        Me.Txt_G6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(15, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Graph 6"
        '
        'Txt_G7
        '
        Me.Txt_G7.Location = New System.Drawing.Point(96, 168)
        Me.Txt_G7.Name = "Txt_G7"
        Me.Txt_G7.Size = New System.Drawing.Size(176, 20)
        Me.Txt_G7.TabIndex = 29
        Me.Txt_G7.Text = "6"
        Me.Txt_G7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 168)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 16)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "Graph 7"
        '
        'Txt_G8
        '
        Me.Txt_G8.Location = New System.Drawing.Point(96, 192)
        Me.Txt_G8.Name = "Txt_G8"
        Me.Txt_G8.Size = New System.Drawing.Size(176, 20)
        Me.Txt_G8.TabIndex = 31
        Me.Txt_G8.Text = "6"
        Me.Txt_G8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 192)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 16)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "Graph 8"
        '
        'Txt_G9
        '
        Me.Txt_G9.Location = New System.Drawing.Point(96, 216)
        Me.Txt_G9.Name = "Txt_G9"
        Me.Txt_G9.Size = New System.Drawing.Size(176, 20)
        Me.Txt_G9.TabIndex = 33
        Me.Txt_G9.Text = "6"
        Me.Txt_G9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 216)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 16)
        Me.Label9.TabIndex = 34
        Me.Label9.Text = "Graph 9"
        '
        'Txt_G10
        '
        Me.Txt_G10.Location = New System.Drawing.Point(94, 240)
        Me.Txt_G10.Name = "Txt_G10"
        Me.Txt_G10.Size = New System.Drawing.Size(176, 20)
        Me.Txt_G10.TabIndex = 35
        Me.Txt_G10.Text = "6"
        Me.Txt_G10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(14, 240)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 16)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "Graph 10"
        '
        'Frm_TabNames
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(284, 292)
        Me.Controls.Add(Me.Txt_G10)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Txt_G9)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Txt_G8)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Txt_G7)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Txt_G6)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Txt_G5)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Txt_G4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Txt_G3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Txt_G2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Txt_G1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Btn_Default)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_TabNames"
        Me.Text = "Frm_TabNames"
        Me.ResumeLayout(False)

    End Sub

End Class
