Option Strict Off
Option Explicit On
Partial Class Frm_Scopes
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Frm_Scopes))
Me.Tab1 = New System.Windows.Forms.TabControl
Me.TabPage1 = New System.Windows.Forms.TabPage
Me.Lst_scopes1 = New System.Windows.Forms.ComboBox
Me.Label15 = New System.Windows.Forms.Label
Me.Label16 = New System.Windows.Forms.Label
Me.Txt_BD1 = New System.Windows.Forms.TextBox
Me.Txt_Desc1 = New System.Windows.Forms.TextBox
Me.Label2 = New System.Windows.Forms.Label
Me.Txt_NP1 = New System.Windows.Forms.TextBox
Me.Label1 = New System.Windows.Forms.Label
Me.GroupBox2 = New System.Windows.Forms.GroupBox
Me.Opt_cmd1_2 = New System.Windows.Forms.RadioButton
Me.Opt_cmd1_1 = New System.Windows.Forms.RadioButton
Me.GroupBox1 = New System.Windows.Forms.GroupBox
Me.Opt_XS1_2 = New System.Windows.Forms.RadioButton
Me.Opt_XS1_1 = New System.Windows.Forms.RadioButton
Me.Btn_Set1 = New System.Windows.Forms.Button
Me.Txt_SN1 = New System.Windows.Forms.TextBox
Me.TabPage2 = New System.Windows.Forms.TabPage
Me.Lst_Scopes2 = New System.Windows.Forms.ComboBox
Me.Label13 = New System.Windows.Forms.Label
Me.Label14 = New System.Windows.Forms.Label
Me.Txt_BD2 = New System.Windows.Forms.TextBox
Me.Txt_Desc2 = New System.Windows.Forms.TextBox
Me.Label3 = New System.Windows.Forms.Label
Me.Txt_NP2 = New System.Windows.Forms.TextBox
Me.Label4 = New System.Windows.Forms.Label
Me.GroupBox3 = New System.Windows.Forms.GroupBox
Me.Opt_cmd2_2 = New System.Windows.Forms.RadioButton
Me.Opt_cmd2_1 = New System.Windows.Forms.RadioButton
Me.GroupBox4 = New System.Windows.Forms.GroupBox
Me.Opt_XS2_2 = New System.Windows.Forms.RadioButton
Me.Opt_XS2_1 = New System.Windows.Forms.RadioButton
Me.Btn_Set2 = New System.Windows.Forms.Button
Me.Txt_SN2 = New System.Windows.Forms.TextBox
Me.TabPage3 = New System.Windows.Forms.TabPage
Me.Lst_Scopes3 = New System.Windows.Forms.ComboBox
Me.Label11 = New System.Windows.Forms.Label
Me.Label12 = New System.Windows.Forms.Label
Me.Txt_BD3 = New System.Windows.Forms.TextBox
Me.Txt_Desc3 = New System.Windows.Forms.TextBox
Me.Label5 = New System.Windows.Forms.Label
Me.Txt_NP3 = New System.Windows.Forms.TextBox
Me.Label6 = New System.Windows.Forms.Label
Me.GroupBox5 = New System.Windows.Forms.GroupBox
Me.Opt_cmd3_2 = New System.Windows.Forms.RadioButton
Me.Opt_cmd3_1 = New System.Windows.Forms.RadioButton
Me.GroupBox6 = New System.Windows.Forms.GroupBox
Me.Opt_XS3_2 = New System.Windows.Forms.RadioButton
Me.Opt_XS3_1 = New System.Windows.Forms.RadioButton
Me.Btn_Set3 = New System.Windows.Forms.Button
Me.Txt_SN3 = New System.Windows.Forms.TextBox
Me.TabPage4 = New System.Windows.Forms.TabPage
Me.Lst_Scopes4 = New System.Windows.Forms.ComboBox
Me.Label10 = New System.Windows.Forms.Label
Me.Label9 = New System.Windows.Forms.Label
Me.Txt_BD4 = New System.Windows.Forms.TextBox
Me.Txt_Desc4 = New System.Windows.Forms.TextBox
Me.Label7 = New System.Windows.Forms.Label
Me.Txt_NP4 = New System.Windows.Forms.TextBox
Me.Label8 = New System.Windows.Forms.Label
Me.GroupBox7 = New System.Windows.Forms.GroupBox
Me.Opt_cmd4_2 = New System.Windows.Forms.RadioButton
Me.Opt_cmd4_1 = New System.Windows.Forms.RadioButton
Me.GroupBox8 = New System.Windows.Forms.GroupBox
Me.Opt_XS4_2 = New System.Windows.Forms.RadioButton
Me.Opt_XS4_1 = New System.Windows.Forms.RadioButton
Me.Btn_Set4 = New System.Windows.Forms.Button
Me.Txt_SN4 = New System.Windows.Forms.TextBox
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.Tab1.SuspendLayout()
Me.TabPage1.SuspendLayout()
Me.GroupBox2.SuspendLayout()
Me.GroupBox1.SuspendLayout()
Me.TabPage2.SuspendLayout()
Me.GroupBox3.SuspendLayout()
Me.GroupBox4.SuspendLayout()
Me.TabPage3.SuspendLayout()
Me.GroupBox5.SuspendLayout()
Me.GroupBox6.SuspendLayout()
Me.TabPage4.SuspendLayout()
Me.GroupBox7.SuspendLayout()
Me.GroupBox8.SuspendLayout()
Me.SuspendLayout()
'
'Tab1
'
Me.Tab1.Controls.Add(Me.TabPage1)
Me.Tab1.Controls.Add(Me.TabPage2)
Me.Tab1.Controls.Add(Me.TabPage3)
Me.Tab1.Controls.Add(Me.TabPage4)
Me.Tab1.Location = New System.Drawing.Point(1, 0)
Me.Tab1.Name = "Tab1"
Me.Tab1.SelectedIndex = 0
Me.Tab1.Size = New System.Drawing.Size(336, 368)
Me.Tab1.TabIndex = 0
'
'TabPage1
'
Me.TabPage1.BackColor = System.Drawing.Color.Gainsboro
Me.TabPage1.Controls.Add(Me.Lst_scopes1)
Me.TabPage1.Controls.Add(Me.Label15)
Me.TabPage1.Controls.Add(Me.Label16)
Me.TabPage1.Controls.Add(Me.Txt_BD1)
Me.TabPage1.Controls.Add(Me.Txt_Desc1)
Me.TabPage1.Controls.Add(Me.Label2)
Me.TabPage1.Controls.Add(Me.Txt_NP1)
Me.TabPage1.Controls.Add(Me.Label1)
Me.TabPage1.Controls.Add(Me.GroupBox2)
Me.TabPage1.Controls.Add(Me.GroupBox1)
Me.TabPage1.Controls.Add(Me.Btn_Set1)
Me.TabPage1.Controls.Add(Me.Txt_SN1)
Me.TabPage1.Location = New System.Drawing.Point(4, 22)
Me.TabPage1.Name = "TabPage1"
Me.TabPage1.Size = New System.Drawing.Size(328, 342)
Me.TabPage1.TabIndex = 0
Me.TabPage1.Tag = "1"
Me.TabPage1.Text = "Scope1"
'
'Lst_scopes1
'
Me.Lst_scopes1.Location = New System.Drawing.Point(16, 304)
Me.Lst_scopes1.Name = "Lst_scopes1"
Me.Lst_scopes1.Size = New System.Drawing.Size(176, 21)
Me.Lst_scopes1.TabIndex = 7
Me.Lst_scopes1.Text = "Pre-Set Scopes"
'
'Label15
'
Me.Label15.Location = New System.Drawing.Point(80, 272)
Me.Label15.Name = "Label15"
Me.Label15.Size = New System.Drawing.Size(56, 16)
Me.Label15.TabIndex = 23
Me.Label15.Text = "Descriptor"
'
'Label16
'
Me.Label16.Location = New System.Drawing.Point(104, 240)
Me.Label16.Name = "Label16"
Me.Label16.Size = New System.Drawing.Size(80, 16)
Me.Label16.TabIndex = 22
Me.Label16.Text = "Scope Name"
'
'Txt_BD1
'
Me.Txt_BD1.Enabled = False
Me.Txt_BD1.Location = New System.Drawing.Point(73, 208)
Me.Txt_BD1.Name = "Txt_BD1"
Me.Txt_BD1.Size = New System.Drawing.Size(40, 20)
Me.Txt_BD1.TabIndex = 10
Me.Txt_BD1.Text = "8"
Me.Txt_BD1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
Me.ToolTip1.SetToolTip(Me.Txt_BD1, "Higher Bit Depths are not yet available.")
'
'Txt_Desc1
'
Me.Txt_Desc1.Location = New System.Drawing.Point(144, 272)
Me.Txt_Desc1.Name = "Txt_Desc1"
Me.Txt_Desc1.Size = New System.Drawing.Size(176, 20)
Me.Txt_Desc1.TabIndex = 6
Me.Txt_Desc1.Text = "ASRL1::INSTR"
Me.ToolTip1.SetToolTip(Me.Txt_Desc1, "Tek-VISA Descriptor found in VISA Resource Manager")
'
'Label2
'
Me.Label2.Location = New System.Drawing.Point(144, 208)
Me.Label2.Name = "Label2"
Me.Label2.Size = New System.Drawing.Size(96, 16)
Me.Label2.TabIndex = 8
Me.Label2.Text = "Number of Points"
'
'Txt_NP1
'
Me.Txt_NP1.Location = New System.Drawing.Point(240, 208)
Me.Txt_NP1.Name = "Txt_NP1"
Me.Txt_NP1.Size = New System.Drawing.Size(80, 20)
Me.Txt_NP1.TabIndex = 4
Me.Txt_NP1.Text = "2500"
Me.Txt_NP1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
Me.ToolTip1.SetToolTip(Me.Txt_NP1, "Number of Data Points")
'
'Label1
'
Me.Label1.Location = New System.Drawing.Point(16, 208)
Me.Label1.Name = "Label1"
Me.Label1.Size = New System.Drawing.Size(56, 16)
Me.Label1.TabIndex = 6
Me.Label1.Text = "Bit Depth"
'
'GroupBox2
'
Me.GroupBox2.BackColor = System.Drawing.Color.CadetBlue
Me.GroupBox2.Controls.Add(Me.Opt_cmd1_2)
Me.GroupBox2.Controls.Add(Me.Opt_cmd1_1)
Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.GroupBox2.ForeColor = System.Drawing.Color.Snow
Me.GroupBox2.Location = New System.Drawing.Point(8, 108)
Me.GroupBox2.Name = "GroupBox2"
Me.GroupBox2.Size = New System.Drawing.Size(312, 80)
Me.GroupBox2.TabIndex = 4
Me.GroupBox2.TabStop = False
Me.GroupBox2.Text = "Preamble Commands"
'
'Opt_cmd1_2
'
Me.Opt_cmd1_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Opt_cmd1_2.Location = New System.Drawing.Point(8, 48)
Me.Opt_cmd1_2.Name = "Opt_cmd1_2"
Me.Opt_cmd1_2.Size = New System.Drawing.Size(256, 24)
Me.Opt_cmd1_2.TabIndex = 3
Me.Opt_cmd1_2.Text = "cmd = ""WFMPre:"" & chnl & "":"" & info & ""?"""
'
'Opt_cmd1_1
'
Me.Opt_cmd1_1.Checked = True
Me.Opt_cmd1_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Opt_cmd1_1.Location = New System.Drawing.Point(8, 16)
Me.Opt_cmd1_1.Name = "Opt_cmd1_1"
Me.Opt_cmd1_1.Size = New System.Drawing.Size(264, 24)
Me.Opt_cmd1_1.TabIndex = 2
Me.Opt_cmd1_1.TabStop = True
Me.Opt_cmd1_1.Text = "cmd = ""WFMPre:"" & info & ""?"""
'
'GroupBox1
'
Me.GroupBox1.BackColor = System.Drawing.Color.CadetBlue
Me.GroupBox1.Controls.Add(Me.Opt_XS1_2)
Me.GroupBox1.Controls.Add(Me.Opt_XS1_1)
Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.GroupBox1.ForeColor = System.Drawing.Color.Snow
Me.GroupBox1.Location = New System.Drawing.Point(8, 17)
Me.GroupBox1.Name = "GroupBox1"
Me.GroupBox1.Size = New System.Drawing.Size(312, 80)
Me.GroupBox1.TabIndex = 3
Me.GroupBox1.TabStop = False
Me.GroupBox1.Text = "X Scaling Method"
'
'Opt_XS1_2
'
Me.Opt_XS1_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Opt_XS1_2.Location = New System.Drawing.Point(8, 48)
Me.Opt_XS1_2.Name = "Opt_XS1_2"
Me.Opt_XS1_2.Size = New System.Drawing.Size(184, 24)
Me.Opt_XS1_2.TabIndex = 1
Me.Opt_XS1_2.Text = "Xout = (Xin - xoffs) * xincr"
'
'Opt_XS1_1
'
Me.Opt_XS1_1.Checked = True
Me.Opt_XS1_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Opt_XS1_1.Location = New System.Drawing.Point(8, 16)
Me.Opt_XS1_1.Name = "Opt_XS1_1"
Me.Opt_XS1_1.Size = New System.Drawing.Size(264, 24)
Me.Opt_XS1_1.TabIndex = 0
Me.Opt_XS1_1.TabStop = True
Me.Opt_XS1_1.Text = "Xout = Xin * xincr + xoffs"
'
'Btn_Set1
'
Me.Btn_Set1.BackColor = System.Drawing.Color.CadetBlue
Me.Btn_Set1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
Me.Btn_Set1.Location = New System.Drawing.Point(208, 304)
Me.Btn_Set1.Name = "Btn_Set1"
Me.Btn_Set1.Size = New System.Drawing.Size(112, 24)
Me.Btn_Set1.TabIndex = 8
Me.Btn_Set1.Text = "Set"
'
'Txt_SN1
'
Me.Txt_SN1.Location = New System.Drawing.Point(192, 240)
Me.Txt_SN1.Name = "Txt_SN1"
Me.Txt_SN1.Size = New System.Drawing.Size(128, 20)
Me.Txt_SN1.TabIndex = 5
Me.Txt_SN1.Text = "TDS200"
Me.ToolTip1.SetToolTip(Me.Txt_SN1, "Name that will appear in the Main menu")
'
'TabPage2
'
Me.TabPage2.BackColor = System.Drawing.Color.Gainsboro
Me.TabPage2.Controls.Add(Me.Lst_Scopes2)
Me.TabPage2.Controls.Add(Me.Label13)
Me.TabPage2.Controls.Add(Me.Label14)
Me.TabPage2.Controls.Add(Me.Txt_BD2)
Me.TabPage2.Controls.Add(Me.Txt_Desc2)
Me.TabPage2.Controls.Add(Me.Label3)
Me.TabPage2.Controls.Add(Me.Txt_NP2)
Me.TabPage2.Controls.Add(Me.Label4)
Me.TabPage2.Controls.Add(Me.GroupBox3)
Me.TabPage2.Controls.Add(Me.GroupBox4)
Me.TabPage2.Controls.Add(Me.Btn_Set2)
Me.TabPage2.Controls.Add(Me.Txt_SN2)
Me.TabPage2.Location = New System.Drawing.Point(4, 22)
Me.TabPage2.Name = "TabPage2"
Me.TabPage2.Size = New System.Drawing.Size(328, 342)
Me.TabPage2.TabIndex = 1
Me.TabPage2.Tag = "2"
Me.TabPage2.Text = "Scope2"
'
'Lst_Scopes2
'
Me.Lst_Scopes2.Location = New System.Drawing.Point(16, 304)
Me.Lst_Scopes2.Name = "Lst_Scopes2"
Me.Lst_Scopes2.Size = New System.Drawing.Size(176, 21)
Me.Lst_Scopes2.TabIndex = 7
Me.Lst_Scopes2.Text = "Pre-Set Scopes"
'
'Label13
'
Me.Label13.Location = New System.Drawing.Point(80, 272)
Me.Label13.Name = "Label13"
Me.Label13.Size = New System.Drawing.Size(56, 16)
Me.Label13.TabIndex = 23
Me.Label13.Text = "Descriptor"
'
'Label14
'
Me.Label14.Location = New System.Drawing.Point(104, 240)
Me.Label14.Name = "Label14"
Me.Label14.Size = New System.Drawing.Size(80, 16)
Me.Label14.TabIndex = 22
Me.Label14.Text = "Scope Name"
'
'Txt_BD2
'
Me.Txt_BD2.Location = New System.Drawing.Point(73, 208)
Me.Txt_BD2.Name = "Txt_BD2"
Me.Txt_BD2.Size = New System.Drawing.Size(40, 20)
Me.Txt_BD2.TabIndex = 19
Me.Txt_BD2.Text = "8"
Me.Txt_BD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'Txt_Desc2
'
Me.Txt_Desc2.Location = New System.Drawing.Point(144, 272)
Me.Txt_Desc2.Name = "Txt_Desc2"
Me.Txt_Desc2.Size = New System.Drawing.Size(176, 20)
Me.Txt_Desc2.TabIndex = 6
Me.Txt_Desc2.Text = "GPIB::01::INSTR"
'
'Label3
'
Me.Label3.Location = New System.Drawing.Point(144, 208)
Me.Label3.Name = "Label3"
Me.Label3.Size = New System.Drawing.Size(96, 16)
Me.Label3.TabIndex = 17
Me.Label3.Text = "Number of Points"
'
'Txt_NP2
'
Me.Txt_NP2.Location = New System.Drawing.Point(240, 209)
Me.Txt_NP2.Name = "Txt_NP2"
Me.Txt_NP2.Size = New System.Drawing.Size(80, 20)
Me.Txt_NP2.TabIndex = 4
Me.Txt_NP2.Text = "2000"
Me.Txt_NP2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'Label4
'
Me.Label4.Location = New System.Drawing.Point(16, 209)
Me.Label4.Name = "Label4"
Me.Label4.Size = New System.Drawing.Size(56, 16)
Me.Label4.TabIndex = 15
Me.Label4.Text = "Bit Depth"
'
'GroupBox3
'
Me.GroupBox3.BackColor = System.Drawing.Color.CadetBlue
Me.GroupBox3.Controls.Add(Me.Opt_cmd2_2)
Me.GroupBox3.Controls.Add(Me.Opt_cmd2_1)
Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.GroupBox3.ForeColor = System.Drawing.Color.Snow
Me.GroupBox3.Location = New System.Drawing.Point(8, 108)
Me.GroupBox3.Name = "GroupBox3"
Me.GroupBox3.Size = New System.Drawing.Size(312, 80)
Me.GroupBox3.TabIndex = 13
Me.GroupBox3.TabStop = False
Me.GroupBox3.Text = "Preamble Commands"
'
'Opt_cmd2_2
'
Me.Opt_cmd2_2.Checked = True
Me.Opt_cmd2_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Opt_cmd2_2.Location = New System.Drawing.Point(8, 48)
Me.Opt_cmd2_2.Name = "Opt_cmd2_2"
Me.Opt_cmd2_2.Size = New System.Drawing.Size(256, 24)
Me.Opt_cmd2_2.TabIndex = 3
Me.Opt_cmd2_2.TabStop = True
Me.Opt_cmd2_2.Text = "cmd = ""WFMPre:"" & chnl & "":"" & info & ""?"""
'
'Opt_cmd2_1
'
Me.Opt_cmd2_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Opt_cmd2_1.Location = New System.Drawing.Point(8, 16)
Me.Opt_cmd2_1.Name = "Opt_cmd2_1"
Me.Opt_cmd2_1.Size = New System.Drawing.Size(264, 24)
Me.Opt_cmd2_1.TabIndex = 2
Me.Opt_cmd2_1.Text = "cmd = ""WFMPre:"" & info & ""?"""
'
'GroupBox4
'
Me.GroupBox4.BackColor = System.Drawing.Color.CadetBlue
Me.GroupBox4.Controls.Add(Me.Opt_XS2_2)
Me.GroupBox4.Controls.Add(Me.Opt_XS2_1)
Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.GroupBox4.ForeColor = System.Drawing.Color.Snow
Me.GroupBox4.Location = New System.Drawing.Point(8, 17)
Me.GroupBox4.Name = "GroupBox4"
Me.GroupBox4.Size = New System.Drawing.Size(312, 80)
Me.GroupBox4.TabIndex = 12
Me.GroupBox4.TabStop = False
Me.GroupBox4.Text = "X Scaling Method"
'
'Opt_XS2_2
'
Me.Opt_XS2_2.Checked = True
Me.Opt_XS2_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Opt_XS2_2.Location = New System.Drawing.Point(8, 48)
Me.Opt_XS2_2.Name = "Opt_XS2_2"
Me.Opt_XS2_2.Size = New System.Drawing.Size(184, 24)
Me.Opt_XS2_2.TabIndex = 1
Me.Opt_XS2_2.TabStop = True
Me.Opt_XS2_2.Text = "Xout = (Xin - xoffs) * xincr"
'
'Opt_XS2_1
'
Me.Opt_XS2_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Opt_XS2_1.Location = New System.Drawing.Point(8, 16)
Me.Opt_XS2_1.Name = "Opt_XS2_1"
Me.Opt_XS2_1.Size = New System.Drawing.Size(264, 24)
Me.Opt_XS2_1.TabIndex = 0
Me.Opt_XS2_1.Text = "Xout = Xin * xincr + xoffs"
'
'Btn_Set2
'
Me.Btn_Set2.BackColor = System.Drawing.Color.CadetBlue
Me.Btn_Set2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
Me.Btn_Set2.Location = New System.Drawing.Point(208, 304)
Me.Btn_Set2.Name = "Btn_Set2"
Me.Btn_Set2.Size = New System.Drawing.Size(112, 24)
Me.Btn_Set2.TabIndex = 8
Me.Btn_Set2.Text = "Set"
'
'Txt_SN2
'
Me.Txt_SN2.Location = New System.Drawing.Point(192, 240)
Me.Txt_SN2.Name = "Txt_SN2"
Me.Txt_SN2.Size = New System.Drawing.Size(128, 20)
Me.Txt_SN2.TabIndex = 5
Me.Txt_SN2.Text = "Scope2"
'
'TabPage3
'
Me.TabPage3.BackColor = System.Drawing.Color.Gainsboro
Me.TabPage3.Controls.Add(Me.Lst_Scopes3)
Me.TabPage3.Controls.Add(Me.Label11)
Me.TabPage3.Controls.Add(Me.Label12)
Me.TabPage3.Controls.Add(Me.Txt_BD3)
Me.TabPage3.Controls.Add(Me.Txt_Desc3)
Me.TabPage3.Controls.Add(Me.Label5)
Me.TabPage3.Controls.Add(Me.Txt_NP3)
Me.TabPage3.Controls.Add(Me.Label6)
Me.TabPage3.Controls.Add(Me.GroupBox5)
Me.TabPage3.Controls.Add(Me.GroupBox6)
Me.TabPage3.Controls.Add(Me.Btn_Set3)
Me.TabPage3.Controls.Add(Me.Txt_SN3)
Me.TabPage3.Location = New System.Drawing.Point(4, 22)
Me.TabPage3.Name = "TabPage3"
Me.TabPage3.Size = New System.Drawing.Size(328, 342)
Me.TabPage3.TabIndex = 2
Me.TabPage3.Tag = "3"
Me.TabPage3.Text = "Scope3"
'
'Lst_Scopes3
'
Me.Lst_Scopes3.Location = New System.Drawing.Point(16, 304)
Me.Lst_Scopes3.Name = "Lst_Scopes3"
Me.Lst_Scopes3.Size = New System.Drawing.Size(176, 21)
Me.Lst_Scopes3.TabIndex = 7
Me.Lst_Scopes3.Text = "Pre-Set Scopes"
'
'Label11
'
Me.Label11.Location = New System.Drawing.Point(80, 272)
Me.Label11.Name = "Label11"
Me.Label11.Size = New System.Drawing.Size(56, 16)
Me.Label11.TabIndex = 23
Me.Label11.Text = "Descriptor"
'
'Label12
'
Me.Label12.Location = New System.Drawing.Point(104, 240)
Me.Label12.Name = "Label12"
Me.Label12.Size = New System.Drawing.Size(80, 16)
Me.Label12.TabIndex = 22
Me.Label12.Text = "Scope Name"
'
'Txt_BD3
'
Me.Txt_BD3.Location = New System.Drawing.Point(73, 208)
Me.Txt_BD3.Name = "Txt_BD3"
Me.Txt_BD3.Size = New System.Drawing.Size(40, 20)
Me.Txt_BD3.TabIndex = 19
Me.Txt_BD3.Text = "8"
Me.Txt_BD3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'Txt_Desc3
'
Me.Txt_Desc3.Location = New System.Drawing.Point(144, 272)
Me.Txt_Desc3.Name = "Txt_Desc3"
Me.Txt_Desc3.Size = New System.Drawing.Size(176, 20)
Me.Txt_Desc3.TabIndex = 6
Me.Txt_Desc3.Text = "GPIB::02::INSTR"
'
'Label5
'
Me.Label5.Location = New System.Drawing.Point(144, 208)
Me.Label5.Name = "Label5"
Me.Label5.Size = New System.Drawing.Size(96, 16)
Me.Label5.TabIndex = 17
Me.Label5.Text = "Number of Points"
'
'Txt_NP3
'
Me.Txt_NP3.Location = New System.Drawing.Point(240, 209)
Me.Txt_NP3.Name = "Txt_NP3"
Me.Txt_NP3.Size = New System.Drawing.Size(80, 20)
Me.Txt_NP3.TabIndex = 4
Me.Txt_NP3.Text = "2500"
Me.Txt_NP3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'Label6
'
Me.Label6.Location = New System.Drawing.Point(16, 209)
Me.Label6.Name = "Label6"
Me.Label6.Size = New System.Drawing.Size(56, 16)
Me.Label6.TabIndex = 15
Me.Label6.Text = "Bit Depth"
'
'GroupBox5
'
Me.GroupBox5.BackColor = System.Drawing.Color.CadetBlue
Me.GroupBox5.Controls.Add(Me.Opt_cmd3_2)
Me.GroupBox5.Controls.Add(Me.Opt_cmd3_1)
Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.GroupBox5.ForeColor = System.Drawing.Color.Snow
Me.GroupBox5.Location = New System.Drawing.Point(8, 108)
Me.GroupBox5.Name = "GroupBox5"
Me.GroupBox5.Size = New System.Drawing.Size(312, 80)
Me.GroupBox5.TabIndex = 13
Me.GroupBox5.TabStop = False
Me.GroupBox5.Text = "Preamble Commands"
'
'Opt_cmd3_2
'
Me.Opt_cmd3_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Opt_cmd3_2.Location = New System.Drawing.Point(8, 48)
Me.Opt_cmd3_2.Name = "Opt_cmd3_2"
Me.Opt_cmd3_2.Size = New System.Drawing.Size(256, 24)
Me.Opt_cmd3_2.TabIndex = 3
Me.Opt_cmd3_2.Text = "cmd = ""WFMPre:"" & chnl & "":"" & info & ""?"""
'
'Opt_cmd3_1
'
Me.Opt_cmd3_1.Checked = True
Me.Opt_cmd3_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Opt_cmd3_1.Location = New System.Drawing.Point(8, 16)
Me.Opt_cmd3_1.Name = "Opt_cmd3_1"
Me.Opt_cmd3_1.Size = New System.Drawing.Size(264, 24)
Me.Opt_cmd3_1.TabIndex = 2
Me.Opt_cmd3_1.TabStop = True
Me.Opt_cmd3_1.Text = "cmd = ""WFMPre:"" & info & ""?"""
'
'GroupBox6
'
Me.GroupBox6.BackColor = System.Drawing.Color.CadetBlue
Me.GroupBox6.Controls.Add(Me.Opt_XS3_2)
Me.GroupBox6.Controls.Add(Me.Opt_XS3_1)
Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.GroupBox6.ForeColor = System.Drawing.Color.Snow
Me.GroupBox6.Location = New System.Drawing.Point(8, 17)
Me.GroupBox6.Name = "GroupBox6"
Me.GroupBox6.Size = New System.Drawing.Size(312, 80)
Me.GroupBox6.TabIndex = 12
Me.GroupBox6.TabStop = False
Me.GroupBox6.Text = "X Scaling Method"
'
'Opt_XS3_2
'
Me.Opt_XS3_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Opt_XS3_2.Location = New System.Drawing.Point(8, 48)
Me.Opt_XS3_2.Name = "Opt_XS3_2"
Me.Opt_XS3_2.Size = New System.Drawing.Size(184, 24)
Me.Opt_XS3_2.TabIndex = 1
Me.Opt_XS3_2.Text = "Xout = (Xin - xoffs) * xincr"
'
'Opt_XS3_1
'
Me.Opt_XS3_1.Checked = True
Me.Opt_XS3_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Opt_XS3_1.Location = New System.Drawing.Point(8, 16)
Me.Opt_XS3_1.Name = "Opt_XS3_1"
Me.Opt_XS3_1.Size = New System.Drawing.Size(264, 24)
Me.Opt_XS3_1.TabIndex = 0
Me.Opt_XS3_1.TabStop = True
Me.Opt_XS3_1.Text = "Xout = Xin * xincr + xoffs"
'
'Btn_Set3
'
Me.Btn_Set3.BackColor = System.Drawing.Color.CadetBlue
Me.Btn_Set3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
Me.Btn_Set3.Location = New System.Drawing.Point(208, 304)
Me.Btn_Set3.Name = "Btn_Set3"
Me.Btn_Set3.Size = New System.Drawing.Size(112, 24)
Me.Btn_Set3.TabIndex = 8
Me.Btn_Set3.Text = "Set"
'
'Txt_SN3
'
Me.Txt_SN3.Location = New System.Drawing.Point(192, 240)
Me.Txt_SN3.Name = "Txt_SN3"
Me.Txt_SN3.Size = New System.Drawing.Size(128, 20)
Me.Txt_SN3.TabIndex = 5
Me.Txt_SN3.Text = "Scope3"
'
'TabPage4
'
Me.TabPage4.BackColor = System.Drawing.Color.Gainsboro
Me.TabPage4.Controls.Add(Me.Lst_Scopes4)
Me.TabPage4.Controls.Add(Me.Label10)
Me.TabPage4.Controls.Add(Me.Label9)
Me.TabPage4.Controls.Add(Me.Txt_BD4)
Me.TabPage4.Controls.Add(Me.Txt_Desc4)
Me.TabPage4.Controls.Add(Me.Label7)
Me.TabPage4.Controls.Add(Me.Txt_NP4)
Me.TabPage4.Controls.Add(Me.Label8)
Me.TabPage4.Controls.Add(Me.GroupBox7)
Me.TabPage4.Controls.Add(Me.GroupBox8)
Me.TabPage4.Controls.Add(Me.Btn_Set4)
Me.TabPage4.Controls.Add(Me.Txt_SN4)
Me.TabPage4.Location = New System.Drawing.Point(4, 22)
Me.TabPage4.Name = "TabPage4"
Me.TabPage4.Size = New System.Drawing.Size(328, 342)
Me.TabPage4.TabIndex = 3
Me.TabPage4.Tag = "4"
Me.TabPage4.Text = "Scope4"
'
'Lst_Scopes4
'
Me.Lst_Scopes4.Location = New System.Drawing.Point(16, 304)
Me.Lst_Scopes4.Name = "Lst_Scopes4"
Me.Lst_Scopes4.Size = New System.Drawing.Size(176, 21)
Me.Lst_Scopes4.TabIndex = 7
Me.Lst_Scopes4.Text = "Pre-Set Scopes"
'
'Label10
'
Me.Label10.Location = New System.Drawing.Point(80, 272)
Me.Label10.Name = "Label10"
Me.Label10.Size = New System.Drawing.Size(56, 16)
Me.Label10.TabIndex = 21
Me.Label10.Text = "Descriptor"
'
'Label9
'
Me.Label9.Location = New System.Drawing.Point(104, 240)
Me.Label9.Name = "Label9"
Me.Label9.Size = New System.Drawing.Size(80, 16)
Me.Label9.TabIndex = 20
Me.Label9.Text = "Scope Name"
'
'Txt_BD4
'
Me.Txt_BD4.Location = New System.Drawing.Point(73, 208)
Me.Txt_BD4.Name = "Txt_BD4"
Me.Txt_BD4.Size = New System.Drawing.Size(40, 20)
Me.Txt_BD4.TabIndex = 19
Me.Txt_BD4.Text = "8"
Me.Txt_BD4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'Txt_Desc4
'
Me.Txt_Desc4.Location = New System.Drawing.Point(144, 272)
Me.Txt_Desc4.Name = "Txt_Desc4"
Me.Txt_Desc4.Size = New System.Drawing.Size(176, 20)
Me.Txt_Desc4.TabIndex = 6
Me.Txt_Desc4.Text = "GPIB::03::INSTR"
'
'Label7
'
Me.Label7.Location = New System.Drawing.Point(144, 208)
Me.Label7.Name = "Label7"
Me.Label7.Size = New System.Drawing.Size(96, 16)
Me.Label7.TabIndex = 17
Me.Label7.Text = "Number of Points"
'
'Txt_NP4
'
Me.Txt_NP4.Location = New System.Drawing.Point(240, 209)
Me.Txt_NP4.Name = "Txt_NP4"
Me.Txt_NP4.Size = New System.Drawing.Size(80, 20)
Me.Txt_NP4.TabIndex = 4
Me.Txt_NP4.Text = "2500"
Me.Txt_NP4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'Label8
'
Me.Label8.Location = New System.Drawing.Point(16, 209)
Me.Label8.Name = "Label8"
Me.Label8.Size = New System.Drawing.Size(56, 16)
Me.Label8.TabIndex = 15
Me.Label8.Text = "Bit Depth"
'
'GroupBox7
'
Me.GroupBox7.BackColor = System.Drawing.Color.CadetBlue
Me.GroupBox7.Controls.Add(Me.Opt_cmd4_2)
Me.GroupBox7.Controls.Add(Me.Opt_cmd4_1)
Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.GroupBox7.ForeColor = System.Drawing.Color.Snow
Me.GroupBox7.Location = New System.Drawing.Point(8, 108)
Me.GroupBox7.Name = "GroupBox7"
Me.GroupBox7.Size = New System.Drawing.Size(312, 80)
Me.GroupBox7.TabIndex = 13
Me.GroupBox7.TabStop = False
Me.GroupBox7.Text = "Preamble Commands"
'
'Opt_cmd4_2
'
Me.Opt_cmd4_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Opt_cmd4_2.Location = New System.Drawing.Point(8, 48)
Me.Opt_cmd4_2.Name = "Opt_cmd4_2"
Me.Opt_cmd4_2.Size = New System.Drawing.Size(256, 24)
Me.Opt_cmd4_2.TabIndex = 3
Me.Opt_cmd4_2.Text = "cmd = ""WFMPre:"" & chnl & "":"" & info & ""?"""
'
'Opt_cmd4_1
'
Me.Opt_cmd4_1.Checked = True
Me.Opt_cmd4_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Opt_cmd4_1.Location = New System.Drawing.Point(8, 16)
Me.Opt_cmd4_1.Name = "Opt_cmd4_1"
Me.Opt_cmd4_1.Size = New System.Drawing.Size(264, 24)
Me.Opt_cmd4_1.TabIndex = 2
Me.Opt_cmd4_1.TabStop = True
Me.Opt_cmd4_1.Text = "cmd = ""WFMPre:"" & info & ""?"""
'
'GroupBox8
'
Me.GroupBox8.BackColor = System.Drawing.Color.CadetBlue
Me.GroupBox8.Controls.Add(Me.Opt_XS4_2)
Me.GroupBox8.Controls.Add(Me.Opt_XS4_1)
Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.GroupBox8.ForeColor = System.Drawing.Color.Snow
Me.GroupBox8.Location = New System.Drawing.Point(8, 17)
Me.GroupBox8.Name = "GroupBox8"
Me.GroupBox8.Size = New System.Drawing.Size(312, 80)
Me.GroupBox8.TabIndex = 12
Me.GroupBox8.TabStop = False
Me.GroupBox8.Text = "X Scaling Method"
'
'Opt_XS4_2
'
Me.Opt_XS4_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Opt_XS4_2.Location = New System.Drawing.Point(8, 48)
Me.Opt_XS4_2.Name = "Opt_XS4_2"
Me.Opt_XS4_2.Size = New System.Drawing.Size(184, 24)
Me.Opt_XS4_2.TabIndex = 1
Me.Opt_XS4_2.Text = "Xout = (Xin - xoffs) * xincr"
'
'Opt_XS4_1
'
Me.Opt_XS4_1.Checked = True
Me.Opt_XS4_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Opt_XS4_1.Location = New System.Drawing.Point(8, 16)
Me.Opt_XS4_1.Name = "Opt_XS4_1"
Me.Opt_XS4_1.Size = New System.Drawing.Size(264, 24)
Me.Opt_XS4_1.TabIndex = 0
Me.Opt_XS4_1.TabStop = True
Me.Opt_XS4_1.Text = "Xout = Xin * xincr + xoffs"
'
'Btn_Set4
'
Me.Btn_Set4.BackColor = System.Drawing.Color.CadetBlue
Me.Btn_Set4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
Me.Btn_Set4.Location = New System.Drawing.Point(208, 304)
Me.Btn_Set4.Name = "Btn_Set4"
Me.Btn_Set4.Size = New System.Drawing.Size(112, 24)
Me.Btn_Set4.TabIndex = 8
Me.Btn_Set4.Text = "Set"
'
'Txt_SN4
'
Me.Txt_SN4.Location = New System.Drawing.Point(192, 240)
Me.Txt_SN4.Name = "Txt_SN4"
Me.Txt_SN4.Size = New System.Drawing.Size(128, 20)
Me.Txt_SN4.TabIndex = 5
Me.Txt_SN4.Text = "Scope4"
'
'Frm_Scopes
'
Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
Me.BackColor = System.Drawing.Color.Gainsboro
Me.ClientSize = New System.Drawing.Size(336, 373)
Me.Controls.Add(Me.Tab1)
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "Frm_Scopes"
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "Scope Parameters"
Me.Tab1.ResumeLayout(False)
Me.TabPage1.ResumeLayout(False)
Me.GroupBox2.ResumeLayout(False)
Me.GroupBox1.ResumeLayout(False)
Me.TabPage2.ResumeLayout(False)
Me.GroupBox3.ResumeLayout(False)
Me.GroupBox4.ResumeLayout(False)
Me.TabPage3.ResumeLayout(False)
Me.GroupBox5.ResumeLayout(False)
Me.GroupBox6.ResumeLayout(False)
Me.TabPage4.ResumeLayout(False)
Me.GroupBox7.ResumeLayout(False)
Me.GroupBox8.ResumeLayout(False)
Me.ResumeLayout(False)

	End Sub
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	Friend WithEvents Tab1 As System.Windows.Forms.TabControl
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
	Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
	Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
	Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Btn_Set1 As System.Windows.Forms.Button
	Friend WithEvents Txt_NP1 As System.Windows.Forms.TextBox
	Friend WithEvents Txt_SN1 As System.Windows.Forms.TextBox
	Friend WithEvents Txt_Desc1 As System.Windows.Forms.TextBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
	Friend WithEvents Opt_XS1_1 As System.Windows.Forms.RadioButton
	Friend WithEvents Opt_XS2_2 As System.Windows.Forms.RadioButton
	Friend WithEvents Opt_XS2_1 As System.Windows.Forms.RadioButton
	Friend WithEvents Opt_XS3_2 As System.Windows.Forms.RadioButton
	Friend WithEvents Opt_XS3_1 As System.Windows.Forms.RadioButton
	Friend WithEvents Opt_XS4_2 As System.Windows.Forms.RadioButton
	Friend WithEvents Opt_XS4_1 As System.Windows.Forms.RadioButton
	Friend WithEvents Opt_cmd1_2 As System.Windows.Forms.RadioButton
	Friend WithEvents Opt_cmd1_1 As System.Windows.Forms.RadioButton
	Friend WithEvents Opt_XS1_2 As System.Windows.Forms.RadioButton
	Friend WithEvents Txt_Desc2 As System.Windows.Forms.TextBox
	Friend WithEvents Txt_NP2 As System.Windows.Forms.TextBox
	Friend WithEvents Opt_cmd2_2 As System.Windows.Forms.RadioButton
	Friend WithEvents Opt_cmd2_1 As System.Windows.Forms.RadioButton
	Friend WithEvents Btn_Set2 As System.Windows.Forms.Button
	Friend WithEvents Txt_SN2 As System.Windows.Forms.TextBox
	Friend WithEvents Txt_Desc3 As System.Windows.Forms.TextBox
	Friend WithEvents Txt_NP3 As System.Windows.Forms.TextBox
	Friend WithEvents Opt_cmd3_2 As System.Windows.Forms.RadioButton
	Friend WithEvents Opt_cmd3_1 As System.Windows.Forms.RadioButton
	Friend WithEvents Btn_Set3 As System.Windows.Forms.Button
	Friend WithEvents Txt_SN3 As System.Windows.Forms.TextBox
	Friend WithEvents Txt_Desc4 As System.Windows.Forms.TextBox
	Friend WithEvents Txt_NP4 As System.Windows.Forms.TextBox
	Friend WithEvents Opt_cmd4_2 As System.Windows.Forms.RadioButton
	Friend WithEvents Opt_cmd4_1 As System.Windows.Forms.RadioButton
	Friend WithEvents Btn_Set4 As System.Windows.Forms.Button
	Friend WithEvents Txt_SN4 As System.Windows.Forms.TextBox
	Friend WithEvents Txt_BD1 As System.Windows.Forms.TextBox
	Friend WithEvents Txt_BD2 As System.Windows.Forms.TextBox
	Friend WithEvents Txt_BD3 As System.Windows.Forms.TextBox
	Friend WithEvents Txt_BD4 As System.Windows.Forms.TextBox
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents Label15 As System.Windows.Forms.Label
	Friend WithEvents Label16 As System.Windows.Forms.Label
	Friend WithEvents Lst_Scopes2 As System.Windows.Forms.ComboBox
	Friend WithEvents Lst_Scopes3 As System.Windows.Forms.ComboBox
	Friend WithEvents Lst_Scopes4 As System.Windows.Forms.ComboBox
	Friend WithEvents Lst_scopes1 As System.Windows.Forms.ComboBox
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
#End Region 
End Class
