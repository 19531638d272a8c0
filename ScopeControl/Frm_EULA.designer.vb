<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_EULA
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

    'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Frm_EULA))
		Me.Txt_Box1 = New System.Windows.Forms.RichTextBox
		Me.TextBoxArray1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.Btn_No = New System.Windows.Forms.Button
		Me.Btn_Yes = New System.Windows.Forms.Button
		Me.CheckBox1 = New System.Windows.Forms.CheckBox
		CType(Me.TextBoxArray1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		' 
		' Txt_Box1
		' 
		Me.Txt_Box1.DetectUrls = False
		Me.Txt_Box1.Location = New System.Drawing.Point(16, 8)
		Me.Txt_Box1.Name = "Txt_Box1"
		Me.Txt_Box1.ReadOnly = True
		Me.Txt_Box1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
		Me.Txt_Box1.Size = New System.Drawing.Size(408, 616)
		Me.Txt_Box1.TabIndex = 0
		Me.Txt_Box1.Text = "This agreement covers one (1) installation and use of the ELDENIA ScopeComm Program"
		' 
		' Btn_No
		' 
		Me.Btn_No.BackColor = System.Drawing.Color.CadetBlue
		Me.Btn_No.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Btn_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Btn_No.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
		Me.Btn_No.Location = New System.Drawing.Point(24, 648)
		Me.Btn_No.Name = "Btn_No"
		Me.Btn_No.Size = New System.Drawing.Size(184, 24)
		Me.Btn_No.TabIndex = 1
		Me.Btn_No.Text = "I do NOT accept the agreement."
		' 
		' Btn_Yes
		' 
		Me.Btn_Yes.BackColor = System.Drawing.Color.CadetBlue
		Me.Btn_Yes.Enabled = False
		Me.Btn_Yes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Btn_Yes.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
		Me.Btn_Yes.Location = New System.Drawing.Point(224, 648)
		Me.Btn_Yes.Name = "Btn_Yes"
		Me.Btn_Yes.Size = New System.Drawing.Size(200, 24)
		Me.Btn_Yes.TabIndex = 2
		Me.Btn_Yes.Text = "I ACCEPT the agreement."
		' 
		' CheckBox1
		' 
		Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox1.Location = New System.Drawing.Point(32, 624)
		Me.CheckBox1.Name = "CheckBox1"
		Me.CheckBox1.Size = New System.Drawing.Size(376, 16)
		Me.CheckBox1.TabIndex = 3
		Me.CheckBox1.Text = "I have read and understand the License Agreement"
		' 
		' Frm_EULA
		' 
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.Gainsboro
		Me.CancelButton = Me.Btn_No
		Me.ClientSize = New System.Drawing.Size(440, 677)
		Me.Controls.Add(Me.CheckBox1)
		Me.Controls.Add(Me.Btn_Yes)
		Me.Controls.Add(Me.Btn_No)
		Me.Controls.Add(Me.Txt_Box1)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Frm_EULA"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "ScopeComm End User License Agreement"
		CType(Me.TextBoxArray1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents Txt_Box1 As System.Windows.Forms.RichTextBox
	Friend WithEvents TextBoxArray1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Friend WithEvents Btn_No As System.Windows.Forms.Button
	Friend WithEvents Btn_Yes As System.Windows.Forms.Button
	Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
End Class
