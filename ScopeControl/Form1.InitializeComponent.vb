Imports System.Drawing.Printing
Imports System.Math
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Runtime.InteropServices
Imports System.Runtime.Remoting


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Txt_Command = New System.Windows.Forms.TextBox
        Me.Btn_SendCommand = New System.Windows.Forms.Button
        Me.Btn_Start = New System.Windows.Forms.Button
        Me.Btn_Trigger = New System.Windows.Forms.Button
        Me.GBtn_GetBoth = New System.Windows.Forms.Button
        Me.Btn_GetChnl2 = New System.Windows.Forms.Button
        Me.Btn_GetChn1 = New System.Windows.Forms.Button
        Me.Btn_ScopeID = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Txt_Ch4 = New System.Windows.Forms.TextBox
        Me.Txt_ch3 = New System.Windows.Forms.TextBox
        Me.Btn_GetChnl4 = New System.Windows.Forms.Button
        Me.Btn_GetChnl3 = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.Mnu_Open = New System.Windows.Forms.MenuItem
        Me.Mnu_Graph1 = New System.Windows.Forms.MenuItem
        Me.Mnu_Graph2 = New System.Windows.Forms.MenuItem
        Me.Mnu_Graph3 = New System.Windows.Forms.MenuItem
        Me.Mnu_Graph4 = New System.Windows.Forms.MenuItem
        Me.Mnu_Graph5 = New System.Windows.Forms.MenuItem
        Me.Mnu_Graph6 = New System.Windows.Forms.MenuItem
        Me.Mnu_Graph7 = New System.Windows.Forms.MenuItem
        Me.Mnu_Graph8 = New System.Windows.Forms.MenuItem
        Me.Mnu_Graph9 = New System.Windows.Forms.MenuItem
        Me.Mnu_Graph10 = New System.Windows.Forms.MenuItem
        Me.Mnu_Recent = New System.Windows.Forms.MenuItem
        Me.Mnu_wv1 = New System.Windows.Forms.MenuItem
        Me.Mnu_wv2 = New System.Windows.Forms.MenuItem
        Me.Mnu_wv3 = New System.Windows.Forms.MenuItem
        Me.Mnu_wv4 = New System.Windows.Forms.MenuItem
        Me.Mnu_wv5 = New System.Windows.Forms.MenuItem
        Me.Mnu_wv6 = New System.Windows.Forms.MenuItem
        Me.Mnu_wv7 = New System.Windows.Forms.MenuItem
        Me.Mnu_wv8 = New System.Windows.Forms.MenuItem
        Me.Mnu_wv9 = New System.Windows.Forms.MenuItem
        Me.Mnu_wv10 = New System.Windows.Forms.MenuItem
        Me.Mnu_SaveData = New System.Windows.Forms.MenuItem
        Me.Mnu_SaveImage = New System.Windows.Forms.MenuItem
        Me.Mnu_ScopeType = New System.Windows.Forms.MenuItem
        Me.Mnu_Scope1 = New System.Windows.Forms.MenuItem
        Me.Mnu_Scope2 = New System.Windows.Forms.MenuItem
        Me.Mnu_Scope3 = New System.Windows.Forms.MenuItem
        Me.Mnu_Scope4 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.Mnu_AddScope = New System.Windows.Forms.MenuItem
        Me.Mnu_Reset = New System.Windows.Forms.MenuItem
        Me.Mnu_GraphProperties = New System.Windows.Forms.MenuItem
        Me.Mnu_Special = New System.Windows.Forms.MenuItem
        Me.Mnu_AdvOps = New System.Windows.Forms.MenuItem
        Me.Mnu_AutoSave = New System.Windows.Forms.MenuItem
        Me.Mnu_AutoScale = New System.Windows.Forms.MenuItem
        Me.Mnu_TabNames = New System.Windows.Forms.MenuItem
        Me.Mnu_GetStats = New System.Windows.Forms.MenuItem
        Me.Mnu_LiveView = New System.Windows.Forms.MenuItem
        Me.Mnu_Ch1LV = New System.Windows.Forms.MenuItem
        Me.Mnu_Ch2LV = New System.Windows.Forms.MenuItem
        Me.Mnu_Ch3LV = New System.Windows.Forms.MenuItem
        Me.Mnu_Ch4LV = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.Mnu_CancelLiveView = New System.Windows.Forms.MenuItem
        Me.Mnu_PerMeas = New System.Windows.Forms.MenuItem
        Me.Mnu_RemoveStats = New System.Windows.Forms.MenuItem
        Me.Mnu_Log = New System.Windows.Forms.MenuItem
        Me.Mnu_WaveMath = New System.Windows.Forms.MenuItem
        Me.Mnu_ManCalib = New System.Windows.Forms.MenuItem
        Me.Mnu_Help = New System.Windows.Forms.MenuItem
        Me.Mnu_Help1 = New System.Windows.Forms.MenuItem
        Me.Mnu_About1 = New System.Windows.Forms.MenuItem
        Me.Mnu_Exit = New System.Windows.Forms.MenuItem
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.Panel1 = New System.Windows.Forms.StatusBarPanel
        Me.Panel2 = New System.Windows.Forms.StatusBarPanel
        Me.Tab1 = New System.Windows.Forms.TabControl
        Me.PopUp = New System.Windows.Forms.ContextMenu
        Me.Mnu_SendData = New System.Windows.Forms.MenuItem
        Me.Mnu_G5 = New System.Windows.Forms.MenuItem
        Me.Mnu_G6 = New System.Windows.Forms.MenuItem
        Me.Mnu_G7 = New System.Windows.Forms.MenuItem
        Me.Mnu_G8 = New System.Windows.Forms.MenuItem
        Me.Mnu_G9 = New System.Windows.Forms.MenuItem
        Me.Mnu_G10 = New System.Windows.Forms.MenuItem
        Me.Mnu_PopProps = New System.Windows.Forms.MenuItem
        Me.Mnu_PopSave = New System.Windows.Forms.MenuItem
        Me.Mnu_PopCopy = New System.Windows.Forms.MenuItem
        Me.Mnu_PopStats = New System.Windows.Forms.MenuItem
        Me.Mnu_AddData = New System.Windows.Forms.MenuItem
        Me.Mnu_Add5 = New System.Windows.Forms.MenuItem
        Me.Mnu_Add6 = New System.Windows.Forms.MenuItem
        Me.Mnu_Add7 = New System.Windows.Forms.MenuItem
        Me.Mnu_Add8 = New System.Windows.Forms.MenuItem
        Me.Mnu_Add9 = New System.Windows.Forms.MenuItem
        Me.Mnu_Add10 = New System.Windows.Forms.MenuItem
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Lbl_Demo = New System.Windows.Forms.Label
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.LBl_Point1 = New System.Windows.Forms.Label
        Me.Chart1 = New AxMSChart20Lib.AxMSChart
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox
        Me.Lbl_Point2 = New System.Windows.Forms.Label
        Me.Chart2 = New AxMSChart20Lib.AxMSChart
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.RichTextBox3 = New System.Windows.Forms.RichTextBox
        Me.Lbl_Point3 = New System.Windows.Forms.Label
        Me.Chart3 = New AxMSChart20Lib.AxMSChart
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.RichTextBox4 = New System.Windows.Forms.RichTextBox
        Me.Lbl_Point4 = New System.Windows.Forms.Label
        Me.Chart4 = New AxMSChart20Lib.AxMSChart
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.RichTextBox5 = New System.Windows.Forms.RichTextBox
        Me.Lbl_Point5 = New System.Windows.Forms.Label
        Me.Chart5 = New AxMSChart20Lib.AxMSChart
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.RichTextBox6 = New System.Windows.Forms.RichTextBox
        Me.Lbl_Point6 = New System.Windows.Forms.Label
        Me.Chart6 = New AxMSChart20Lib.AxMSChart
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Lbl_Point7 = New System.Windows.Forms.Label
        Me.RichTextBox7 = New System.Windows.Forms.RichTextBox
        Me.Chart7 = New AxMSChart20Lib.AxMSChart
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.RichTextBox8 = New System.Windows.Forms.RichTextBox
        Me.Lbl_Point8 = New System.Windows.Forms.Label
        Me.Chart8 = New AxMSChart20Lib.AxMSChart
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.RichTextBox9 = New System.Windows.Forms.RichTextBox
        Me.Lbl_Point9 = New System.Windows.Forms.Label
        Me.Chart9 = New AxMSChart20Lib.AxMSChart
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.RichTextBox10 = New System.Windows.Forms.RichTextBox
        Me.Lbl_Point10 = New System.Windows.Forms.Label
        Me.Chart10 = New AxMSChart20Lib.AxMSChart
        Me.OpenDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Btn_SaveData = New System.Windows.Forms.Button
        Me.Picture1 = New System.Windows.Forms.PictureBox
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.Tvc1 = New AxTVCLib.AxTvc
        Me.Label3 = New System.Windows.Forms.Label
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.Chart5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.Chart6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        CType(Me.Chart7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        CType(Me.Chart8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        CType(Me.Chart9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage10.SuspendLayout()
        CType(Me.Chart10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tvc1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.CadetBlue
        Me.GroupBox1.Controls.Add(Me.Txt_Command)
        Me.GroupBox1.Controls.Add(Me.Btn_SendCommand)
        Me.GroupBox1.Controls.Add(Me.Btn_Start)
        Me.GroupBox1.Controls.Add(Me.Btn_Trigger)
        Me.GroupBox1.Controls.Add(Me.GBtn_GetBoth)
        Me.GroupBox1.Controls.Add(Me.Btn_GetChnl2)
        Me.GroupBox1.Controls.Add(Me.Btn_GetChn1)
        Me.GroupBox1.Controls.Add(Me.Btn_ScopeID)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Txt_Ch4)
        Me.GroupBox1.Controls.Add(Me.Txt_ch3)
        Me.GroupBox1.Controls.Add(Me.Btn_GetChnl4)
        Me.GroupBox1.Controls.Add(Me.Btn_GetChnl3)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(104, 432)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Txt_Command
        '
        Me.Txt_Command.Location = New System.Drawing.Point(8, 400)
        Me.Txt_Command.Name = "Txt_Command"
        Me.Txt_Command.Size = New System.Drawing.Size(88, 20)
        Me.Txt_Command.TabIndex = 10
        Me.Txt_Command.Text = "*idn?"
        '
        'Btn_SendCommand
        '
        Me.Btn_SendCommand.BackColor = System.Drawing.Color.Gainsboro
        Me.Btn_SendCommand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_SendCommand.Location = New System.Drawing.Point(16, 360)
        Me.Btn_SendCommand.Name = "Btn_SendCommand"
        Me.Btn_SendCommand.Size = New System.Drawing.Size(72, 34)
        Me.Btn_SendCommand.TabIndex = 11
        Me.Btn_SendCommand.Text = "Send Command"
        Me.ToolTip.SetToolTip(Me.Btn_SendCommand, "Send Command in Dialog Box")
        Me.Btn_SendCommand.UseVisualStyleBackColor = False
        '
        'Btn_Start
        '
        Me.Btn_Start.BackColor = System.Drawing.Color.Gainsboro
        Me.Btn_Start.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Start.Location = New System.Drawing.Point(16, 328)
        Me.Btn_Start.Name = "Btn_Start"
        Me.Btn_Start.Size = New System.Drawing.Size(72, 24)
        Me.Btn_Start.TabIndex = 9
        Me.Btn_Start.Text = "Start"
        Me.ToolTip.SetToolTip(Me.Btn_Start, "Send Start/Stop Command")
        Me.Btn_Start.UseVisualStyleBackColor = False
        '
        'Btn_Trigger
        '
        Me.Btn_Trigger.BackColor = System.Drawing.Color.Gainsboro
        Me.Btn_Trigger.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Trigger.Location = New System.Drawing.Point(16, 296)
        Me.Btn_Trigger.Name = "Btn_Trigger"
        Me.Btn_Trigger.Size = New System.Drawing.Size(72, 24)
        Me.Btn_Trigger.TabIndex = 8
        Me.Btn_Trigger.Text = "Trigger"
        Me.ToolTip.SetToolTip(Me.Btn_Trigger, "Send Force Trigger Command")
        Me.Btn_Trigger.UseVisualStyleBackColor = False
        '
        'GBtn_GetBoth
        '
        Me.GBtn_GetBoth.BackColor = System.Drawing.Color.Gainsboro
        Me.GBtn_GetBoth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBtn_GetBoth.Location = New System.Drawing.Point(16, 120)
        Me.GBtn_GetBoth.Name = "GBtn_GetBoth"
        Me.GBtn_GetBoth.Size = New System.Drawing.Size(72, 24)
        Me.GBtn_GetBoth.TabIndex = 3
        Me.GBtn_GetBoth.Text = "Get Both"
        Me.ToolTip.SetToolTip(Me.GBtn_GetBoth, "Get Waveform from Channel 1 and Channel 2")
        Me.GBtn_GetBoth.UseVisualStyleBackColor = False
        '
        'Btn_GetChnl2
        '
        Me.Btn_GetChnl2.BackColor = System.Drawing.Color.Gainsboro
        Me.Btn_GetChnl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_GetChnl2.Location = New System.Drawing.Point(16, 88)
        Me.Btn_GetChnl2.Name = "Btn_GetChnl2"
        Me.Btn_GetChnl2.Size = New System.Drawing.Size(72, 24)
        Me.Btn_GetChnl2.TabIndex = 2
        Me.Btn_GetChnl2.Text = "Get Chnl 2"
        Me.ToolTip.SetToolTip(Me.Btn_GetChnl2, "Get Waveform from Channel 1")
        Me.Btn_GetChnl2.UseVisualStyleBackColor = False
        '
        'Btn_GetChn1
        '
        Me.Btn_GetChn1.BackColor = System.Drawing.Color.Gainsboro
        Me.Btn_GetChn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_GetChn1.Location = New System.Drawing.Point(16, 56)
        Me.Btn_GetChn1.Name = "Btn_GetChn1"
        Me.Btn_GetChn1.Size = New System.Drawing.Size(72, 24)
        Me.Btn_GetChn1.TabIndex = 1
        Me.Btn_GetChn1.Text = "Get Chnl 1"
        Me.ToolTip.SetToolTip(Me.Btn_GetChn1, "Get Waveform from Channel 1")
        Me.Btn_GetChn1.UseVisualStyleBackColor = False
        '
        'Btn_ScopeID
        '
        Me.Btn_ScopeID.BackColor = System.Drawing.Color.Gainsboro
        Me.Btn_ScopeID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_ScopeID.Location = New System.Drawing.Point(16, 16)
        Me.Btn_ScopeID.Name = "Btn_ScopeID"
        Me.Btn_ScopeID.Size = New System.Drawing.Size(72, 24)
        Me.Btn_ScopeID.TabIndex = 0
        Me.Btn_ScopeID.Text = "Initialize"
        Me.ToolTip.SetToolTip(Me.Btn_ScopeID, "Initialize Oscilloscope")
        Me.Btn_ScopeID.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(8, 216)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Channel Code"
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(16, 152)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Channel Code"
        '
        'Txt_Ch4
        '
        Me.Txt_Ch4.Location = New System.Drawing.Point(24, 232)
        Me.Txt_Ch4.MaxLength = 5
        Me.Txt_Ch4.Name = "Txt_Ch4"
        Me.Txt_Ch4.Size = New System.Drawing.Size(56, 20)
        Me.Txt_Ch4.TabIndex = 6
        Me.Txt_Ch4.Text = "ch4"
        Me.Txt_Ch4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txt_Ch4.WordWrap = False
        '
        'Txt_ch3
        '
        Me.Txt_ch3.Location = New System.Drawing.Point(24, 168)
        Me.Txt_ch3.MaxLength = 5
        Me.Txt_ch3.Name = "Txt_ch3"
        Me.Txt_ch3.Size = New System.Drawing.Size(56, 20)
        Me.Txt_ch3.TabIndex = 4
        Me.Txt_ch3.Text = "ch3"
        Me.Txt_ch3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txt_ch3.WordWrap = False
        '
        'Btn_GetChnl4
        '
        Me.Btn_GetChnl4.BackColor = System.Drawing.Color.Gainsboro
        Me.Btn_GetChnl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_GetChnl4.Location = New System.Drawing.Point(16, 256)
        Me.Btn_GetChnl4.Name = "Btn_GetChnl4"
        Me.Btn_GetChnl4.Size = New System.Drawing.Size(72, 24)
        Me.Btn_GetChnl4.TabIndex = 7
        Me.Btn_GetChnl4.Text = "Get Chnl 4"
        Me.Btn_GetChnl4.UseVisualStyleBackColor = False
        '
        'Btn_GetChnl3
        '
        Me.Btn_GetChnl3.BackColor = System.Drawing.Color.Gainsboro
        Me.Btn_GetChnl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_GetChnl3.Location = New System.Drawing.Point(16, 192)
        Me.Btn_GetChnl3.Name = "Btn_GetChnl3"
        Me.Btn_GetChnl3.Size = New System.Drawing.Size(72, 24)
        Me.Btn_GetChnl3.TabIndex = 5
        Me.Btn_GetChnl3.Text = "Get Chnl 3"
        Me.Btn_GetChnl3.UseVisualStyleBackColor = False
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Mnu_Open, Me.Mnu_Recent, Me.Mnu_SaveData, Me.Mnu_SaveImage, Me.Mnu_ScopeType, Me.Mnu_GraphProperties, Me.Mnu_Special, Me.Mnu_Help, Me.Mnu_Exit})
        '
        'Mnu_Open
        '
        Me.Mnu_Open.Index = 0
        Me.Mnu_Open.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Mnu_Graph1, Me.Mnu_Graph2, Me.Mnu_Graph3, Me.Mnu_Graph4, Me.Mnu_Graph5, Me.Mnu_Graph6, Me.Mnu_Graph7, Me.Mnu_Graph8, Me.Mnu_Graph9, Me.Mnu_Graph10})
        Me.Mnu_Open.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.Mnu_Open.Text = "&Open"
        '
        'Mnu_Graph1
        '
        Me.Mnu_Graph1.Index = 0
        Me.Mnu_Graph1.Shortcut = System.Windows.Forms.Shortcut.Ctrl1
        Me.Mnu_Graph1.Text = "To Graph1"
        '
        'Mnu_Graph2
        '
        Me.Mnu_Graph2.Index = 1
        Me.Mnu_Graph2.Shortcut = System.Windows.Forms.Shortcut.Ctrl2
        Me.Mnu_Graph2.Text = "To Graph2"
        '
        'Mnu_Graph3
        '
        Me.Mnu_Graph3.Index = 2
        Me.Mnu_Graph3.Shortcut = System.Windows.Forms.Shortcut.Ctrl3
        Me.Mnu_Graph3.Text = "ToGraph3"
        '
        'Mnu_Graph4
        '
        Me.Mnu_Graph4.Index = 3
        Me.Mnu_Graph4.Shortcut = System.Windows.Forms.Shortcut.Ctrl4
        Me.Mnu_Graph4.Text = "ToGraph4"
        '
        'Mnu_Graph5
        '
        Me.Mnu_Graph5.Index = 4
        Me.Mnu_Graph5.Shortcut = System.Windows.Forms.Shortcut.Ctrl5
        Me.Mnu_Graph5.Text = "ToGraph5"
        '
        'Mnu_Graph6
        '
        Me.Mnu_Graph6.Index = 5
        Me.Mnu_Graph6.Shortcut = System.Windows.Forms.Shortcut.Ctrl6
        Me.Mnu_Graph6.Text = "ToGraph6"
        '
        'Mnu_Graph7
        '
        Me.Mnu_Graph7.Index = 6
        Me.Mnu_Graph7.Shortcut = System.Windows.Forms.Shortcut.Ctrl7
        Me.Mnu_Graph7.Text = "ToGraph7"
        '
        'Mnu_Graph8
        '
        Me.Mnu_Graph8.Index = 7
        Me.Mnu_Graph8.Shortcut = System.Windows.Forms.Shortcut.Ctrl8
        Me.Mnu_Graph8.Text = "ToGraph8"
        '
        'Mnu_Graph9
        '
        Me.Mnu_Graph9.Index = 8
        Me.Mnu_Graph9.Shortcut = System.Windows.Forms.Shortcut.Ctrl9
        Me.Mnu_Graph9.Text = "ToGraph9"
        '
        'Mnu_Graph10
        '
        Me.Mnu_Graph10.Index = 9
        Me.Mnu_Graph10.Shortcut = System.Windows.Forms.Shortcut.Ctrl0
        Me.Mnu_Graph10.Text = "ToGraph10"
        '
        'Mnu_Recent
        '
        Me.Mnu_Recent.Index = 1
        Me.Mnu_Recent.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Mnu_wv1, Me.Mnu_wv2, Me.Mnu_wv3, Me.Mnu_wv4, Me.Mnu_wv5, Me.Mnu_wv6, Me.Mnu_wv7, Me.Mnu_wv8, Me.Mnu_wv9, Me.Mnu_wv10})
        Me.Mnu_Recent.Text = "&Recent Files"
        '
        'Mnu_wv1
        '
        Me.Mnu_wv1.Index = 0
        Me.Mnu_wv1.Text = "wave1"
        '
        'Mnu_wv2
        '
        Me.Mnu_wv2.Index = 1
        Me.Mnu_wv2.Text = "wave2"
        '
        'Mnu_wv3
        '
        Me.Mnu_wv3.Index = 2
        Me.Mnu_wv3.Text = "wave3"
        '
        'Mnu_wv4
        '
        Me.Mnu_wv4.Index = 3
        Me.Mnu_wv4.Text = "wave4"
        '
        'Mnu_wv5
        '
        Me.Mnu_wv5.Index = 4
        Me.Mnu_wv5.Text = "wave5"
        '
        'Mnu_wv6
        '
        Me.Mnu_wv6.Index = 5
        Me.Mnu_wv6.Text = "wave6"
        '
        'Mnu_wv7
        '
        Me.Mnu_wv7.Index = 6
        Me.Mnu_wv7.Text = "wave7"
        '
        'Mnu_wv8
        '
        Me.Mnu_wv8.Index = 7
        Me.Mnu_wv8.Text = "wave8"
        '
        'Mnu_wv9
        '
        Me.Mnu_wv9.Index = 8
        Me.Mnu_wv9.Text = "wave9"
        '
        'Mnu_wv10
        '
        Me.Mnu_wv10.Index = 9
        Me.Mnu_wv10.Text = "wave10"
        '
        'Mnu_SaveData
        '
        Me.Mnu_SaveData.Index = 2
        Me.Mnu_SaveData.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.Mnu_SaveData.Text = "&Save Data"
        '
        'Mnu_SaveImage
        '
        Me.Mnu_SaveImage.Index = 3
        Me.Mnu_SaveImage.Shortcut = System.Windows.Forms.Shortcut.CtrlI
        Me.Mnu_SaveImage.Text = "Copy &Image"
        '
        'Mnu_ScopeType
        '
        Me.Mnu_ScopeType.Index = 4
        Me.Mnu_ScopeType.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Mnu_Scope1, Me.Mnu_Scope2, Me.Mnu_Scope3, Me.Mnu_Scope4, Me.MenuItem4, Me.Mnu_AddScope, Me.Mnu_Reset})
        Me.Mnu_ScopeType.Text = "Sco&pe Type"
        '
        'Mnu_Scope1
        '
        Me.Mnu_Scope1.Index = 0
        Me.Mnu_Scope1.Text = "Scope1"
        '
        'Mnu_Scope2
        '
        Me.Mnu_Scope2.Index = 1
        Me.Mnu_Scope2.Text = "Scope2"
        '
        'Mnu_Scope3
        '
        Me.Mnu_Scope3.Index = 2
        Me.Mnu_Scope3.Text = "Scope3"
        '
        'Mnu_Scope4
        '
        Me.Mnu_Scope4.Index = 3
        Me.Mnu_Scope4.Text = "Scope4"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 4
        Me.MenuItem4.Text = "-"
        '
        'Mnu_AddScope
        '
        Me.Mnu_AddScope.Index = 5
        Me.Mnu_AddScope.Text = "Add a Scope..."
        '
        'Mnu_Reset
        '
        Me.Mnu_Reset.Index = 6
        Me.Mnu_Reset.Text = "Reset"
        '
        'Mnu_GraphProperties
        '
        Me.Mnu_GraphProperties.Index = 5
        Me.Mnu_GraphProperties.Shortcut = System.Windows.Forms.Shortcut.CtrlG
        Me.Mnu_GraphProperties.Text = "&Graph Properties"
        '
        'Mnu_Special
        '
        Me.Mnu_Special.Index = 6
        Me.Mnu_Special.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Mnu_AdvOps, Me.Mnu_AutoSave, Me.Mnu_AutoScale, Me.Mnu_TabNames, Me.Mnu_GetStats, Me.Mnu_LiveView, Me.Mnu_PerMeas, Me.Mnu_RemoveStats, Me.Mnu_Log, Me.Mnu_WaveMath, Me.Mnu_ManCalib})
        Me.Mnu_Special.Shortcut = System.Windows.Forms.Shortcut.CtrlF
        Me.Mnu_Special.Text = "Special &Functions"
        '
        'Mnu_AdvOps
        '
        Me.Mnu_AdvOps.Index = 0
        Me.Mnu_AdvOps.Shortcut = System.Windows.Forms.Shortcut.F9
        Me.Mnu_AdvOps.Text = "Advanced Operations"
        '
        'Mnu_AutoSave
        '
        Me.Mnu_AutoSave.Checked = True
        Me.Mnu_AutoSave.Index = 1
        Me.Mnu_AutoSave.Shortcut = System.Windows.Forms.Shortcut.F3
        Me.Mnu_AutoSave.Text = "&AutoSave"
        '
        'Mnu_AutoScale
        '
        Me.Mnu_AutoScale.Index = 2
        Me.Mnu_AutoScale.Shortcut = System.Windows.Forms.Shortcut.F4
        Me.Mnu_AutoScale.Text = "Auto&Scale"
        '
        'Mnu_TabNames
        '
        Me.Mnu_TabNames.Index = 3
        Me.Mnu_TabNames.Shortcut = System.Windows.Forms.Shortcut.F11
        Me.Mnu_TabNames.Text = "Change &Tab Names"
        '
        'Mnu_GetStats
        '
        Me.Mnu_GetStats.Index = 4
        Me.Mnu_GetStats.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.Mnu_GetStats.Text = "&Get Stats"
        '
        'Mnu_LiveView
        '
        Me.Mnu_LiveView.Index = 5
        Me.Mnu_LiveView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Mnu_Ch1LV, Me.Mnu_Ch2LV, Me.Mnu_Ch3LV, Me.Mnu_Ch4LV, Me.MenuItem1, Me.Mnu_CancelLiveView})
        Me.Mnu_LiveView.Text = "&Live View"
        '
        'Mnu_Ch1LV
        '
        Me.Mnu_Ch1LV.Index = 0
        Me.Mnu_Ch1LV.Shortcut = System.Windows.Forms.Shortcut.Alt1
        Me.Mnu_Ch1LV.Text = "Channel 1"
        '
        'Mnu_Ch2LV
        '
        Me.Mnu_Ch2LV.Index = 1
        Me.Mnu_Ch2LV.Shortcut = System.Windows.Forms.Shortcut.Alt2
        Me.Mnu_Ch2LV.Text = "Channel 2"
        '
        'Mnu_Ch3LV
        '
        Me.Mnu_Ch3LV.Index = 2
        Me.Mnu_Ch3LV.Shortcut = System.Windows.Forms.Shortcut.Alt3
        Me.Mnu_Ch3LV.Text = "Channel 3"
        '
        'Mnu_Ch4LV
        '
        Me.Mnu_Ch4LV.Index = 3
        Me.Mnu_Ch4LV.Shortcut = System.Windows.Forms.Shortcut.Alt4
        Me.Mnu_Ch4LV.Text = "Channel 4"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 4
        Me.MenuItem1.Text = "-"
        '
        'Mnu_CancelLiveView
        '
        Me.Mnu_CancelLiveView.Index = 5
        Me.Mnu_CancelLiveView.Shortcut = System.Windows.Forms.Shortcut.CtrlQ
        Me.Mnu_CancelLiveView.Text = "Cancel LiveView"
        '
        'Mnu_PerMeas
        '
        Me.Mnu_PerMeas.Index = 6
        Me.Mnu_PerMeas.Text = "Periodic Measurements"
        '
        'Mnu_RemoveStats
        '
        Me.Mnu_RemoveStats.Index = 7
        Me.Mnu_RemoveStats.Shortcut = System.Windows.Forms.Shortcut.F6
        Me.Mnu_RemoveStats.Text = "&Remove Stats"
        '
        'Mnu_Log
        '
        Me.Mnu_Log.Index = 8
        Me.Mnu_Log.Shortcut = System.Windows.Forms.Shortcut.F12
        Me.Mnu_Log.Text = "Show Lo&g"
        '
        'Mnu_WaveMath
        '
        Me.Mnu_WaveMath.Index = 9
        Me.Mnu_WaveMath.Shortcut = System.Windows.Forms.Shortcut.F8
        Me.Mnu_WaveMath.Text = "&Wave Math"
        '
        'Mnu_ManCalib
        '
        Me.Mnu_ManCalib.Index = 10
        Me.Mnu_ManCalib.Text = "&Manual Calibration"
        '
        'Mnu_Help
        '
        Me.Mnu_Help.Index = 7
        Me.Mnu_Help.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Mnu_Help1, Me.Mnu_About1})
        Me.Mnu_Help.Shortcut = System.Windows.Forms.Shortcut.CtrlH
        Me.Mnu_Help.Text = "&Help"
        '
        'Mnu_Help1
        '
        Me.Mnu_Help1.Index = 0
        Me.Mnu_Help1.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.Mnu_Help1.Text = "Help"
        '
        'Mnu_About1
        '
        Me.Mnu_About1.Index = 1
        Me.Mnu_About1.Text = "&About"
        '
        'Mnu_Exit
        '
        Me.Mnu_Exit.Index = 8
        Me.Mnu_Exit.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        Me.Mnu_Exit.Text = "E&xit"
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 553)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.Panel1, Me.Panel2})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(1048, 24)
        Me.StatusBar1.TabIndex = 1
        Me.StatusBar1.Text = "StatusBar1"
        '
        'Panel1
        '
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Text = "Welcome"
        Me.Panel1.Width = 500
        '
        'Panel2
        '
        Me.Panel2.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Text = "Status"
        Me.Panel2.Width = 531
        '
        'Tab1
        '
        Me.Tab1.AllowDrop = True
        Me.Tab1.ContextMenu = Me.PopUp
        Me.Tab1.Controls.Add(Me.TabPage1)
        Me.Tab1.Controls.Add(Me.TabPage2)
        Me.Tab1.Controls.Add(Me.TabPage3)
        Me.Tab1.Controls.Add(Me.TabPage4)
        Me.Tab1.Controls.Add(Me.TabPage5)
        Me.Tab1.Controls.Add(Me.TabPage6)
        Me.Tab1.Controls.Add(Me.TabPage7)
        Me.Tab1.Controls.Add(Me.TabPage8)
        Me.Tab1.Controls.Add(Me.TabPage9)
        Me.Tab1.Controls.Add(Me.TabPage10)
        Me.Tab1.Location = New System.Drawing.Point(120, 8)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.SelectedIndex = 0
        Me.Tab1.Size = New System.Drawing.Size(920, 536)
        Me.Tab1.TabIndex = 13
        '
        'PopUp
        '
        Me.PopUp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Mnu_SendData, Me.Mnu_PopProps, Me.Mnu_PopSave, Me.Mnu_PopCopy, Me.Mnu_PopStats, Me.Mnu_AddData})
        '
        'Mnu_SendData
        '
        Me.Mnu_SendData.Index = 0
        Me.Mnu_SendData.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Mnu_G5, Me.Mnu_G6, Me.Mnu_G7, Me.Mnu_G8, Me.Mnu_G9, Me.Mnu_G10})
        Me.Mnu_SendData.Text = "Send Data to.."
        '
        'Mnu_G5
        '
        Me.Mnu_G5.Index = 0
        Me.Mnu_G5.Text = "Graph 5"
        '
        'Mnu_G6
        '
        Me.Mnu_G6.Index = 1
        Me.Mnu_G6.Text = "Graph 6"
        '
        'Mnu_G7
        '
        Me.Mnu_G7.Index = 2
        Me.Mnu_G7.Text = "Graph 7"
        '
        'Mnu_G8
        '
        Me.Mnu_G8.Index = 3
        Me.Mnu_G8.Text = "Graph 8"
        '
        'Mnu_G9
        '
        Me.Mnu_G9.Index = 4
        Me.Mnu_G9.Text = "Graph 9 "
        '
        'Mnu_G10
        '
        Me.Mnu_G10.Index = 5
        Me.Mnu_G10.Text = "Graph 10"
        '
        'Mnu_PopProps
        '
        Me.Mnu_PopProps.Index = 1
        Me.Mnu_PopProps.Text = "Graph Properties"
        '
        'Mnu_PopSave
        '
        Me.Mnu_PopSave.Index = 2
        Me.Mnu_PopSave.Text = "Save Data"
        '
        'Mnu_PopCopy
        '
        Me.Mnu_PopCopy.Index = 3
        Me.Mnu_PopCopy.Text = "Copy Image"
        '
        'Mnu_PopStats
        '
        Me.Mnu_PopStats.Index = 4
        Me.Mnu_PopStats.Text = "Get Stats"
        '
        'Mnu_AddData
        '
        Me.Mnu_AddData.Index = 5
        Me.Mnu_AddData.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Mnu_Add5, Me.Mnu_Add6, Me.Mnu_Add7, Me.Mnu_Add8, Me.Mnu_Add9, Me.Mnu_Add10})
        Me.Mnu_AddData.Text = "Add Data to.."
        '
        'Mnu_Add5
        '
        Me.Mnu_Add5.Index = 0
        Me.Mnu_Add5.Text = "Graph 5"
        '
        'Mnu_Add6
        '
        Me.Mnu_Add6.Index = 1
        Me.Mnu_Add6.Text = "Graph 6"
        '
        'Mnu_Add7
        '
        Me.Mnu_Add7.Index = 2
        Me.Mnu_Add7.Text = "Graph 7 "
        '
        'Mnu_Add8
        '
        Me.Mnu_Add8.Index = 3
        Me.Mnu_Add8.Text = "Graph 8"
        '
        'Mnu_Add9
        '
        Me.Mnu_Add9.Index = 4
        Me.Mnu_Add9.Text = "Graph 9"
        '
        'Mnu_Add10
        '
        Me.Mnu_Add10.Index = 5
        Me.Mnu_Add10.Text = "Graph 10"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Lbl_Demo)
        Me.TabPage1.Controls.Add(Me.RichTextBox1)
        Me.TabPage1.Controls.Add(Me.LBl_Point1)
        Me.TabPage1.Controls.Add(Me.Chart1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(912, 510)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Tag = "1"
        Me.TabPage1.Text = "Channel 1"
        '
        'Lbl_Demo
        '
        Me.Lbl_Demo.AutoSize = True
        Me.Lbl_Demo.BackColor = System.Drawing.Color.CadetBlue
        Me.Lbl_Demo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Demo.Location = New System.Drawing.Point(7, 480)
        Me.Lbl_Demo.Name = "Lbl_Demo"
        Me.Lbl_Demo.Size = New System.Drawing.Size(128, 25)
        Me.Lbl_Demo.TabIndex = 17
        Me.Lbl_Demo.Text = "Demo Mode"
        Me.Lbl_Demo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.Lbl_Demo, "See www.scope-vendor.example for purchase")
        Me.Lbl_Demo.Visible = False
        '
        'RichTextBox1
        '
        Me.RichTextBox1.AutoSize = True
        Me.RichTextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RichTextBox1.DetectUrls = False
        Me.RichTextBox1.Location = New System.Drawing.Point(8, 8)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RichTextBox1.ShowSelectionMargin = True
        Me.RichTextBox1.Size = New System.Drawing.Size(142, 70)
        Me.RichTextBox1.TabIndex = 16
        Me.RichTextBox1.Text = "Stats" & Global.Microsoft.VisualBasic.ChrW(10) & "mn" & Global.Microsoft.VisualBasic.ChrW(10) & "mean" & Global.Microsoft.VisualBasic.ChrW(10) & "fwhm"
        Me.RichTextBox1.Visible = False
        Me.RichTextBox1.WordWrap = False
        '
        'LBl_Point1
        '
        Me.LBl_Point1.AutoSize = True
        Me.LBl_Point1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBl_Point1.Location = New System.Drawing.Point(88, 208)
        Me.LBl_Point1.Name = "LBl_Point1"
        Me.LBl_Point1.Size = New System.Drawing.Size(62, 16)
        Me.LBl_Point1.TabIndex = 14
        Me.LBl_Point1.Text = "Point(x,y)"
        Me.LBl_Point1.Visible = False
        '
        'Chart1
        '
        Me.Chart1.DataSource = Nothing
        Me.Chart1.Location = New System.Drawing.Point(6, 5)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.OcxState = CType(resources.GetObject("Chart1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Chart1.Size = New System.Drawing.Size(900, 500)
        Me.Chart1.TabIndex = 0
        Me.Chart1.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.RichTextBox2)
        Me.TabPage2.Controls.Add(Me.Lbl_Point2)
        Me.TabPage2.Controls.Add(Me.Chart2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(912, 510)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Tag = "2"
        Me.TabPage2.Text = "Channel 2"
        '
        'RichTextBox2
        '
        Me.RichTextBox2.AutoSize = True
        Me.RichTextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox2.DetectUrls = False
        Me.RichTextBox2.Location = New System.Drawing.Point(8, 8)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.ReadOnly = True
        Me.RichTextBox2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RichTextBox2.ShowSelectionMargin = True
        Me.RichTextBox2.Size = New System.Drawing.Size(200, 100)
        Me.RichTextBox2.TabIndex = 17
        Me.RichTextBox2.Text = "Stats"
        Me.RichTextBox2.Visible = False
        Me.RichTextBox2.WordWrap = False
        '
        'Lbl_Point2
        '
        Me.Lbl_Point2.AutoSize = True
        Me.Lbl_Point2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Point2.Location = New System.Drawing.Point(96, 232)
        Me.Lbl_Point2.Name = "Lbl_Point2"
        Me.Lbl_Point2.Size = New System.Drawing.Size(62, 16)
        Me.Lbl_Point2.TabIndex = 13
        Me.Lbl_Point2.Text = "Point(x,y)"
        Me.Lbl_Point2.Visible = False
        '
        'Chart2
        '
        Me.Chart2.DataSource = Nothing
        Me.Chart2.Location = New System.Drawing.Point(6, 5)
        Me.Chart2.Name = "Chart2"
        Me.Chart2.OcxState = CType(resources.GetObject("Chart2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Chart2.Size = New System.Drawing.Size(900, 500)
        Me.Chart2.TabIndex = 1
        Me.Chart2.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.RichTextBox3)
        Me.TabPage3.Controls.Add(Me.Lbl_Point3)
        Me.TabPage3.Controls.Add(Me.Chart3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(912, 510)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Tag = "3"
        Me.TabPage3.Text = "Graph 3"
        '
        'RichTextBox3
        '
        Me.RichTextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox3.DetectUrls = False
        Me.RichTextBox3.Location = New System.Drawing.Point(8, 8)
        Me.RichTextBox3.Name = "RichTextBox3"
        Me.RichTextBox3.ReadOnly = True
        Me.RichTextBox3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RichTextBox3.ShowSelectionMargin = True
        Me.RichTextBox3.Size = New System.Drawing.Size(200, 100)
        Me.RichTextBox3.TabIndex = 17
        Me.RichTextBox3.Text = "Stats"
        Me.RichTextBox3.Visible = False
        Me.RichTextBox3.WordWrap = False
        '
        'Lbl_Point3
        '
        Me.Lbl_Point3.AutoSize = True
        Me.Lbl_Point3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Point3.Location = New System.Drawing.Point(88, 256)
        Me.Lbl_Point3.Name = "Lbl_Point3"
        Me.Lbl_Point3.Size = New System.Drawing.Size(62, 16)
        Me.Lbl_Point3.TabIndex = 13
        Me.Lbl_Point3.Text = "Point(x,y)"
        Me.Lbl_Point3.Visible = False
        '
        'Chart3
        '
        Me.Chart3.DataSource = Nothing
        Me.Chart3.Location = New System.Drawing.Point(6, 5)
        Me.Chart3.Name = "Chart3"
        Me.Chart3.OcxState = CType(resources.GetObject("Chart3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Chart3.Size = New System.Drawing.Size(900, 500)
        Me.Chart3.TabIndex = 1
        Me.Chart3.TabStop = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.RichTextBox4)
        Me.TabPage4.Controls.Add(Me.Lbl_Point4)
        Me.TabPage4.Controls.Add(Me.Chart4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(912, 510)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Tag = "4"
        Me.TabPage4.Text = "Graph 4"
        '
        'RichTextBox4
        '
        Me.RichTextBox4.AutoSize = True
        Me.RichTextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox4.DetectUrls = False
        Me.RichTextBox4.Location = New System.Drawing.Point(8, 8)
        Me.RichTextBox4.Name = "RichTextBox4"
        Me.RichTextBox4.ReadOnly = True
        Me.RichTextBox4.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RichTextBox4.ShowSelectionMargin = True
        Me.RichTextBox4.Size = New System.Drawing.Size(200, 100)
        Me.RichTextBox4.TabIndex = 17
        Me.RichTextBox4.Text = "Stats"
        Me.RichTextBox4.Visible = False
        Me.RichTextBox4.WordWrap = False
        '
        'Lbl_Point4
        '
        Me.Lbl_Point4.AutoSize = True
        Me.Lbl_Point4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Point4.Location = New System.Drawing.Point(88, 232)
        Me.Lbl_Point4.Name = "Lbl_Point4"
        Me.Lbl_Point4.Size = New System.Drawing.Size(62, 16)
        Me.Lbl_Point4.TabIndex = 13
        Me.Lbl_Point4.Text = "Point(x,y)"
        Me.Lbl_Point4.Visible = False
        '
        'Chart4
        '
        Me.Chart4.DataSource = Nothing
        Me.Chart4.Location = New System.Drawing.Point(6, 5)
        Me.Chart4.Name = "Chart4"
        Me.Chart4.OcxState = CType(resources.GetObject("Chart4.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Chart4.Size = New System.Drawing.Size(900, 500)
        Me.Chart4.TabIndex = 1
        Me.Chart4.TabStop = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.RichTextBox5)
        Me.TabPage5.Controls.Add(Me.Lbl_Point5)
        Me.TabPage5.Controls.Add(Me.Chart5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(912, 510)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Tag = "5"
        Me.TabPage5.Text = "Graph5"
        '
        'RichTextBox5
        '
        Me.RichTextBox5.AutoSize = True
        Me.RichTextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox5.DetectUrls = False
        Me.RichTextBox5.Location = New System.Drawing.Point(8, 8)
        Me.RichTextBox5.Name = "RichTextBox5"
        Me.RichTextBox5.ReadOnly = True
        Me.RichTextBox5.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RichTextBox5.ShowSelectionMargin = True
        Me.RichTextBox5.Size = New System.Drawing.Size(200, 100)
        Me.RichTextBox5.TabIndex = 17
        Me.RichTextBox5.Text = "Stats"
        Me.RichTextBox5.Visible = False
        Me.RichTextBox5.WordWrap = False
        '
        'Lbl_Point5
        '
        Me.Lbl_Point5.AutoSize = True
        Me.Lbl_Point5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Point5.Location = New System.Drawing.Point(64, 246)
        Me.Lbl_Point5.Name = "Lbl_Point5"
        Me.Lbl_Point5.Size = New System.Drawing.Size(62, 16)
        Me.Lbl_Point5.TabIndex = 13
        Me.Lbl_Point5.Text = "Point(x,y)"
        Me.Lbl_Point5.Visible = False
        '
        'Chart5
        '
        Me.Chart5.DataSource = Nothing
        Me.Chart5.Location = New System.Drawing.Point(6, 5)
        Me.Chart5.Name = "Chart5"
        Me.Chart5.OcxState = CType(resources.GetObject("Chart5.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Chart5.Size = New System.Drawing.Size(900, 500)
        Me.Chart5.TabIndex = 1
        Me.Chart5.TabStop = False
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.RichTextBox6)
        Me.TabPage6.Controls.Add(Me.Lbl_Point6)
        Me.TabPage6.Controls.Add(Me.Chart6)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(912, 510)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Tag = "6"
        Me.TabPage6.Text = "Graph6"
        '
        'RichTextBox6
        '
        Me.RichTextBox6.AutoSize = True
        Me.RichTextBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox6.DetectUrls = False
        Me.RichTextBox6.Location = New System.Drawing.Point(8, 8)
        Me.RichTextBox6.Name = "RichTextBox6"
        Me.RichTextBox6.ReadOnly = True
        Me.RichTextBox6.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RichTextBox6.ShowSelectionMargin = True
        Me.RichTextBox6.Size = New System.Drawing.Size(200, 100)
        Me.RichTextBox6.TabIndex = 17
        Me.RichTextBox6.Text = "Stats"
        Me.RichTextBox6.Visible = False
        '
        'Lbl_Point6
        '
        Me.Lbl_Point6.AutoSize = True
        Me.Lbl_Point6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Point6.Location = New System.Drawing.Point(64, 224)
        Me.Lbl_Point6.Name = "Lbl_Point6"
        Me.Lbl_Point6.Size = New System.Drawing.Size(62, 16)
        Me.Lbl_Point6.TabIndex = 13
        Me.Lbl_Point6.Text = "Point(x,y)"
        Me.Lbl_Point6.Visible = False
        '
        'Chart6
        '
        Me.Chart6.DataSource = Nothing
        Me.Chart6.Location = New System.Drawing.Point(6, 5)
        Me.Chart6.Name = "Chart6"
        Me.Chart6.OcxState = CType(resources.GetObject("Chart6.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Chart6.Size = New System.Drawing.Size(900, 500)
        Me.Chart6.TabIndex = 1
        Me.Chart6.TabStop = False
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Lbl_Point7)
        Me.TabPage7.Controls.Add(Me.RichTextBox7)
        Me.TabPage7.Controls.Add(Me.Chart7)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(912, 510)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Tag = "7"
        Me.TabPage7.Text = "Graph7"
        '
        'Lbl_Point7
        '
        Me.Lbl_Point7.AutoSize = True
        Me.Lbl_Point7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Point7.Location = New System.Drawing.Point(56, 88)
        Me.Lbl_Point7.Name = "Lbl_Point7"
        Me.Lbl_Point7.Size = New System.Drawing.Size(62, 16)
        Me.Lbl_Point7.TabIndex = 19
        Me.Lbl_Point7.Text = "Point(x,y)"
        Me.Lbl_Point7.Visible = False
        '
        'RichTextBox7
        '
        Me.RichTextBox7.AutoSize = True
        Me.RichTextBox7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox7.DetectUrls = False
        Me.RichTextBox7.Location = New System.Drawing.Point(8, 8)
        Me.RichTextBox7.Name = "RichTextBox7"
        Me.RichTextBox7.ReadOnly = True
        Me.RichTextBox7.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RichTextBox7.ShowSelectionMargin = True
        Me.RichTextBox7.Size = New System.Drawing.Size(200, 100)
        Me.RichTextBox7.TabIndex = 18
        Me.RichTextBox7.Text = "Stats"
        Me.RichTextBox7.Visible = False
        Me.RichTextBox7.WordWrap = False
        '
        'Chart7
        '
        Me.Chart7.DataSource = Nothing
        Me.Chart7.Location = New System.Drawing.Point(6, 5)
        Me.Chart7.Name = "Chart7"
        Me.Chart7.OcxState = CType(resources.GetObject("Chart7.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Chart7.Size = New System.Drawing.Size(900, 500)
        Me.Chart7.TabIndex = 2
        Me.Chart7.TabStop = False
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.RichTextBox8)
        Me.TabPage8.Controls.Add(Me.Lbl_Point8)
        Me.TabPage8.Controls.Add(Me.Chart8)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(912, 510)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Tag = "8"
        Me.TabPage8.Text = "Graph8"
        '
        'RichTextBox8
        '
        Me.RichTextBox8.AutoSize = True
        Me.RichTextBox8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox8.DetectUrls = False
        Me.RichTextBox8.Location = New System.Drawing.Point(6, 5)
        Me.RichTextBox8.Name = "RichTextBox8"
        Me.RichTextBox8.ReadOnly = True
        Me.RichTextBox8.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RichTextBox8.ShowSelectionMargin = True
        Me.RichTextBox8.Size = New System.Drawing.Size(200, 100)
        Me.RichTextBox8.TabIndex = 19
        Me.RichTextBox8.Text = "Stats"
        Me.RichTextBox8.Visible = False
        Me.RichTextBox8.WordWrap = False
        '
        'Lbl_Point8
        '
        Me.Lbl_Point8.AutoSize = True
        Me.Lbl_Point8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Point8.Location = New System.Drawing.Point(86, 205)
        Me.Lbl_Point8.Name = "Lbl_Point8"
        Me.Lbl_Point8.Size = New System.Drawing.Size(62, 16)
        Me.Lbl_Point8.TabIndex = 18
        Me.Lbl_Point8.Text = "Point(x,y)"
        Me.Lbl_Point8.Visible = False
        '
        'Chart8
        '
        Me.Chart8.DataSource = Nothing
        Me.Chart8.Location = New System.Drawing.Point(6, 5)
        Me.Chart8.Name = "Chart8"
        Me.Chart8.OcxState = CType(resources.GetObject("Chart8.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Chart8.Size = New System.Drawing.Size(900, 500)
        Me.Chart8.TabIndex = 17
        Me.Chart8.TabStop = False
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.RichTextBox9)
        Me.TabPage9.Controls.Add(Me.Lbl_Point9)
        Me.TabPage9.Controls.Add(Me.Chart9)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(912, 510)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Tag = "9"
        Me.TabPage9.Text = "Graph9"
        '
        'RichTextBox9
        '
        Me.RichTextBox9.AutoSize = True
        Me.RichTextBox9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox9.DetectUrls = False
        Me.RichTextBox9.Location = New System.Drawing.Point(6, 5)
        Me.RichTextBox9.Name = "RichTextBox9"
        Me.RichTextBox9.ReadOnly = True
        Me.RichTextBox9.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RichTextBox9.ShowSelectionMargin = True
        Me.RichTextBox9.Size = New System.Drawing.Size(200, 100)
        Me.RichTextBox9.TabIndex = 19
        Me.RichTextBox9.Text = "Stats"
        Me.RichTextBox9.Visible = False
        Me.RichTextBox9.WordWrap = False
        '
        'Lbl_Point9
        '
        Me.Lbl_Point9.AutoSize = True
        Me.Lbl_Point9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Point9.Location = New System.Drawing.Point(86, 205)
        Me.Lbl_Point9.Name = "Lbl_Point9"
        Me.Lbl_Point9.Size = New System.Drawing.Size(62, 16)
        Me.Lbl_Point9.TabIndex = 18
        Me.Lbl_Point9.Text = "Point(x,y)"
        Me.Lbl_Point9.Visible = False
        '
        'Chart9
        '
        Me.Chart9.DataSource = Nothing
        Me.Chart9.Location = New System.Drawing.Point(6, 5)
        Me.Chart9.Name = "Chart9"
        Me.Chart9.OcxState = CType(resources.GetObject("Chart9.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Chart9.Size = New System.Drawing.Size(900, 500)
        Me.Chart9.TabIndex = 17
        Me.Chart9.TabStop = False
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.RichTextBox10)
        Me.TabPage10.Controls.Add(Me.Lbl_Point10)
        Me.TabPage10.Controls.Add(Me.Chart10)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(912, 510)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Tag = "10"
        Me.TabPage10.Text = "Graph10"
        '
        'RichTextBox10
        '
        Me.RichTextBox10.AutoSize = True
        Me.RichTextBox10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox10.DetectUrls = False
        Me.RichTextBox10.Location = New System.Drawing.Point(6, 5)
        Me.RichTextBox10.Name = "RichTextBox10"
        Me.RichTextBox10.ReadOnly = True
        Me.RichTextBox10.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RichTextBox10.ShowSelectionMargin = True
        Me.RichTextBox10.Size = New System.Drawing.Size(200, 100)
        Me.RichTextBox10.TabIndex = 19
        Me.RichTextBox10.Text = "Stats"
        Me.RichTextBox10.Visible = False
        Me.RichTextBox10.WordWrap = False
        '
        'Lbl_Point10
        '
        Me.Lbl_Point10.AutoSize = True
        Me.Lbl_Point10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Point10.Location = New System.Drawing.Point(86, 205)
        Me.Lbl_Point10.Name = "Lbl_Point10"
        Me.Lbl_Point10.Size = New System.Drawing.Size(62, 16)
        Me.Lbl_Point10.TabIndex = 18
        Me.Lbl_Point10.Text = "Point(x,y)"
        Me.Lbl_Point10.Visible = False
        '
        'Chart10
        '
        Me.Chart10.DataSource = Nothing
        Me.Chart10.Location = New System.Drawing.Point(6, 5)
        Me.Chart10.Name = "Chart10"
        Me.Chart10.OcxState = CType(resources.GetObject("Chart10.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Chart10.Size = New System.Drawing.Size(900, 500)
        Me.Chart10.TabIndex = 17
        Me.Chart10.TabStop = False
        '
        'Btn_SaveData
        '
        Me.Btn_SaveData.BackColor = System.Drawing.Color.CadetBlue
        Me.Btn_SaveData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_SaveData.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Btn_SaveData.Location = New System.Drawing.Point(8, 448)
        Me.Btn_SaveData.Name = "Btn_SaveData"
        Me.Btn_SaveData.Size = New System.Drawing.Size(104, 40)
        Me.Btn_SaveData.TabIndex = 12
        Me.Btn_SaveData.Text = "Save Displayed Data"
        Me.Btn_SaveData.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.Location = New System.Drawing.Point(968, 504)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(104, 56)
        Me.Picture1.TabIndex = 10
        Me.Picture1.TabStop = False
        Me.Picture1.Visible = False
        '
        'Tvc1
        '
        Me.Tvc1.Enabled = True
        Me.Tvc1.Location = New System.Drawing.Point(136, 536)
        Me.Tvc1.Name = "Tvc1"
        Me.Tvc1.OcxState = CType(resources.GetObject("Tvc1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Tvc1.Size = New System.Drawing.Size(32, 32)
        Me.Tvc1.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gainsboro
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Firebrick
        Me.Label3.Location = New System.Drawing.Point(8, 496)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 56)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "ELDENIA"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.Label3, "Example Laboratory Systems")
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(1048, 577)
        Me.ContextMenu = Me.PopUp
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Btn_SaveData)
        Me.Controls.Add(Me.Tab1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Picture1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.Text = "ELDENIA ScopeComm"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.Chart5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.Chart6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.Chart7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.Chart8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        CType(Me.Chart9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        CType(Me.Chart10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tvc1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
