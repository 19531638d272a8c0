<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Registration
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Btn_Yes As System.Windows.Forms.Button
    Friend WithEvents Btn_No As System.Windows.Forms.Button
    Friend WithEvents Txt_Box As System.Windows.Forms.RichTextBox
    Friend WithEvents Txt_CPID As System.Windows.Forms.TextBox
	Friend WithEvents Txt_RegID As System.Windows.Forms.TextBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Frm_Registration))
		Me.Btn_Yes = New System.Windows.Forms.Button
		Me.Btn_No = New System.Windows.Forms.Button
		Me.Txt_Box = New System.Windows.Forms.RichTextBox
		Me.Txt_CPID = New System.Windows.Forms.TextBox
		Me.Txt_RegID = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'Btn_Yes
		'
		Me.Btn_Yes.BackColor = System.Drawing.Color.CadetBlue
		Me.Btn_Yes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Btn_Yes.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
		Me.Btn_Yes.Location = New System.Drawing.Point(176, 216)
		Me.Btn_Yes.Name = "Btn_Yes"
		Me.Btn_Yes.Size = New System.Drawing.Size(144, 24)
		Me.Btn_Yes.TabIndex = 2
		Me.Btn_Yes.Text = "Register"
		'
		'Btn_No
		'
		Me.Btn_No.BackColor = System.Drawing.Color.CadetBlue
		Me.Btn_No.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Btn_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Btn_No.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
		Me.Btn_No.Location = New System.Drawing.Point(8, 216)
		Me.Btn_No.Name = "Btn_No"
		Me.Btn_No.Size = New System.Drawing.Size(152, 24)
		Me.Btn_No.TabIndex = 0
		Me.Btn_No.Text = "Run in Demo Mode"
		'
		'Txt_Box
		'
		Me.Txt_Box.Location = New System.Drawing.Point(16, 8)
		Me.Txt_Box.Name = "Txt_Box"
		Me.Txt_Box.ReadOnly = True
		Me.Txt_Box.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
		Me.Txt_Box.Size = New System.Drawing.Size(304, 136)
		Me.Txt_Box.TabIndex = 3
		Me.Txt_Box.TabStop = False
		Me.Txt_Box.Text = "This agreement covers one (1) installation and use of the Fabrikam ScopeComm Program"
		'
		'Txt_CPID
		'
		Me.Txt_CPID.Location = New System.Drawing.Point(168, 160)
		Me.Txt_CPID.Name = "Txt_CPID"
		Me.Txt_CPID.ReadOnly = True
		Me.Txt_CPID.Size = New System.Drawing.Size(152, 20)
		Me.Txt_CPID.TabIndex = 6
		Me.Txt_CPID.Text = "Computer ID"
		'
		'Txt_RegID
		'
		Me.Txt_RegID.Location = New System.Drawing.Point(168, 184)
		Me.Txt_RegID.Name = "Txt_RegID"
		Me.Txt_RegID.Size = New System.Drawing.Size(152, 20)
		Me.Txt_RegID.TabIndex = 1
		Me.Txt_RegID.Text = ""
		'
		'Label1
		'
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(16, 160)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(136, 16)
		Me.Label1.TabIndex = 8
		Me.Label1.Text = "Computer ID"
		'
		'Label2
		'
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Location = New System.Drawing.Point(16, 184)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(136, 16)
		Me.Label2.TabIndex = 9
		Me.Label2.Text = "Registration Code"
		'
		'Frm_Registration
		'
		Me.AcceptButton = Me.Btn_Yes
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.Gainsboro
		Me.CancelButton = Me.Btn_No
		Me.ClientSize = New System.Drawing.Size(336, 253)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Txt_RegID)
		Me.Controls.Add(Me.Txt_CPID)
		Me.Controls.Add(Me.Btn_Yes)
		Me.Controls.Add(Me.Btn_No)
		Me.Controls.Add(Me.Txt_Box)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Frm_Registration"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Registration Form"
		Me.ResumeLayout(False)

	End Sub

End Class
