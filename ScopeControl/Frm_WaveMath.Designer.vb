<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Frm_WaveMath
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents Lst_Oper1 As System.Windows.Forms.ComboBox
	Friend WithEvents Lst_Oper2 As System.Windows.Forms.ComboBox
	Friend WithEvents Txt_Result As System.Windows.Forms.TextBox
	Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
	Friend WithEvents Btn_Go As System.Windows.Forms.Button
	Friend WithEvents Opt_Div As System.Windows.Forms.RadioButton
	Friend WithEvents Opt_Prod As System.Windows.Forms.RadioButton
	Friend WithEvents Opt_Diff As System.Windows.Forms.RadioButton
	Friend WithEvents Opt_Sum As System.Windows.Forms.RadioButton
	Friend WithEvents Lbl_Oper As System.Windows.Forms.Label
	Friend WithEvents Txt_GN As System.Windows.Forms.TextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_WaveMath))
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.Opt_Div = New System.Windows.Forms.RadioButton()
		Me.Opt_Prod = New System.Windows.Forms.RadioButton()
		Me.Opt_Diff = New System.Windows.Forms.RadioButton()
		Me.Opt_Sum = New System.Windows.Forms.RadioButton()
		Me.Lst_Oper1 = New System.Windows.Forms.ComboBox()
		Me.Lst_Oper2 = New System.Windows.Forms.ComboBox()
		Me.Lbl_Oper = New System.Windows.Forms.Label()
		Me.Txt_Result = New System.Windows.Forms.TextBox()
		Me.Btn_Cancel = New System.Windows.Forms.Button()
		Me.Btn_Go = New System.Windows.Forms.Button()
		Me.Txt_GN = New System.Windows.Forms.TextBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.Opt_Div)
		Me.GroupBox1.Controls.Add(Me.Opt_Prod)
		Me.GroupBox1.Controls.Add(Me.Opt_Diff)
		Me.GroupBox1.Controls.Add(Me.Opt_Sum)
		Me.GroupBox1.Location = New System.Drawing.Point(152, 16)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(128, 152)
		Me.GroupBox1.TabIndex = 0
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Operators"
		'
		'Opt_Div
		'
		Me.Opt_Div.Location = New System.Drawing.Point(16, 112)
		Me.Opt_Div.Name = "Opt_Div"
		Me.Opt_Div.Size = New System.Drawing.Size(104, 24)
		Me.Opt_Div.TabIndex = 7
		Me.Opt_Div.Text = "Divide"
		'
		'Opt_Prod
		'
		Me.Opt_Prod.Location = New System.Drawing.Point(16, 80)
		Me.Opt_Prod.Name = "Opt_Prod"
		Me.Opt_Prod.Size = New System.Drawing.Size(104, 24)
		Me.Opt_Prod.TabIndex = 6
		Me.Opt_Prod.Text = "Multiply"
		'
		'Opt_Diff
		'
		Me.Opt_Diff.Location = New System.Drawing.Point(16, 48)
		Me.Opt_Diff.Name = "Opt_Diff"
		Me.Opt_Diff.Size = New System.Drawing.Size(104, 24)
		Me.Opt_Diff.TabIndex = 5
		Me.Opt_Diff.Text = "Subtract"
		'
		'Opt_Sum
		'
		Me.Opt_Sum.Checked = True
		Me.Opt_Sum.Location = New System.Drawing.Point(16, 16)
		Me.Opt_Sum.Name = "Opt_Sum"
		Me.Opt_Sum.Size = New System.Drawing.Size(104, 24)
		Me.Opt_Sum.TabIndex = 4
		Me.Opt_Sum.TabStop = True
		Me.Opt_Sum.Text = "Add"
		'
		'Lst_Oper1
		'
		Me.Lst_Oper1.Location = New System.Drawing.Point(8, 16)
		Me.Lst_Oper1.Name = "Lst_Oper1"
		Me.Lst_Oper1.Size = New System.Drawing.Size(136, 21)
		Me.Lst_Oper1.TabIndex = 0
		Me.Lst_Oper1.Text = "Graph Name"
		'
		'Lst_Oper2
		'
		Me.Lst_Oper2.Location = New System.Drawing.Point(8, 64)
		Me.Lst_Oper2.Name = "Lst_Oper2"
		Me.Lst_Oper2.Size = New System.Drawing.Size(136, 21)
		Me.Lst_Oper2.TabIndex = 1
		Me.Lst_Oper2.Text = "2nd Graph or Constant"
		'
		'Lbl_Oper
		'
		Me.Lbl_Oper.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lbl_Oper.Location = New System.Drawing.Point(112, 36)
		Me.Lbl_Oper.Name = "Lbl_Oper"
		Me.Lbl_Oper.Size = New System.Drawing.Size(24, 25)
		Me.Lbl_Oper.TabIndex = 3
		Me.Lbl_Oper.Text = "+"
		Me.Lbl_Oper.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Txt_Result
		'
		Me.Txt_Result.Location = New System.Drawing.Point(8, 104)
		Me.Txt_Result.Name = "Txt_Result"
		Me.Txt_Result.Size = New System.Drawing.Size(136, 20)
		Me.Txt_Result.TabIndex = 2
		Me.Txt_Result.Text = "Result"
		'
		'Btn_Cancel
		'
		Me.Btn_Cancel.BackColor = System.Drawing.Color.CadetBlue
		Me.Btn_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Btn_Cancel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
		Me.Btn_Cancel.Location = New System.Drawing.Point(152, 176)
		Me.Btn_Cancel.Name = "Btn_Cancel"
		Me.Btn_Cancel.Size = New System.Drawing.Size(120, 24)
		Me.Btn_Cancel.TabIndex = 9
		Me.Btn_Cancel.Text = "Cancel"
		Me.Btn_Cancel.UseVisualStyleBackColor = False
		'
		'Btn_Go
		'
		Me.Btn_Go.BackColor = System.Drawing.Color.CadetBlue
		Me.Btn_Go.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
		Me.Btn_Go.Location = New System.Drawing.Point(16, 176)
		Me.Btn_Go.Name = "Btn_Go"
		Me.Btn_Go.Size = New System.Drawing.Size(120, 24)
		Me.Btn_Go.TabIndex = 8
		Me.Btn_Go.Text = "Calculate"
		Me.Btn_Go.UseVisualStyleBackColor = False
		'
		'Txt_GN
		'
		Me.Txt_GN.Location = New System.Drawing.Point(112, 144)
		Me.Txt_GN.Name = "Txt_GN"
		Me.Txt_GN.Size = New System.Drawing.Size(32, 20)
		Me.Txt_GN.TabIndex = 3
		Me.Txt_GN.Text = "6"
		Me.Txt_GN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label2
		'
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Location = New System.Drawing.Point(5, 144)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(98, 16)
		Me.Label2.TabIndex = 7
		Me.Label2.Text = "Graph Number"
		'
		'Frm_WaveMath
		'
		Me.AcceptButton = Me.Btn_Go
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.Gainsboro
		Me.CancelButton = Me.Btn_Cancel
		Me.ClientSize = New System.Drawing.Size(292, 205)
		Me.Controls.Add(Me.Txt_GN)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Btn_Go)
		Me.Controls.Add(Me.Btn_Cancel)
		Me.Controls.Add(Me.Txt_Result)
		Me.Controls.Add(Me.Lbl_Oper)
		Me.Controls.Add(Me.Lst_Oper2)
		Me.Controls.Add(Me.Lst_Oper1)
		Me.Controls.Add(Me.GroupBox1)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Frm_WaveMath"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Waveform Operations"
		Me.GroupBox1.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
