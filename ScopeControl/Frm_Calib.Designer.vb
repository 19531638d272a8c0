Partial Class Frm_Calib
    Inherits System.Windows.Forms.Form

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Btn_Set As System.Windows.Forms.Button
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Opt_Ch1 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_Ch2 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Btn_Current As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Txt_Xoffs As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Xincr As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Yoffs As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Yzero As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Ymult As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Status2 As System.Windows.Forms.StatusBar
    Friend WithEvents Status1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents Btn_SetAuto As System.Windows.Forms.Button
    Friend WithEvents Txt_VoltUnit As System.Windows.Forms.Label
    Friend WithEvents Txt_TimeUnit As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_NP As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Btn_Activate As System.Windows.Forms.Button
    Friend WithEvents Txt_ChunkS As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Frm_Calib))
        Me.Btn_Set = New System.Windows.Forms.Button
        Me.Btn_Cancel = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Opt_Ch2 = New System.Windows.Forms.RadioButton
        Me.Opt_Ch1 = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Txt_NP = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Txt_Xoffs = New System.Windows.Forms.TextBox
        Me.Txt_Xincr = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Txt_Yoffs = New System.Windows.Forms.TextBox
        Me.Txt_Yzero = New System.Windows.Forms.TextBox
        Me.Txt_Ymult = New System.Windows.Forms.TextBox
        Me.Btn_Current = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Status2 = New System.Windows.Forms.StatusBar
        Me.Status1 = New System.Windows.Forms.StatusBarPanel
        Me.Btn_SetAuto = New System.Windows.Forms.Button
        Me.Txt_VoltUnit = New System.Windows.Forms.Label
        Me.Txt_TimeUnit = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Btn_Activate = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.Txt_ChunkS = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Status1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_Set
        '
        Me.Btn_Set.BackColor = System.Drawing.SystemColors.Control
        Me.Btn_Set.Location = New System.Drawing.Point(16, 320)
        Me.Btn_Set.Name = "Btn_Set"
        Me.Btn_Set.Size = New System.Drawing.Size(120, 24)
        Me.Btn_Set.TabIndex = 0
        Me.Btn_Set.Text = "Set Manual"
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.BackColor = System.Drawing.SystemColors.Control
        Me.Btn_Cancel.Location = New System.Drawing.Point(152, 352)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(120, 24)
        Me.Btn_Cancel.TabIndex = 1
        Me.Btn_Cancel.Text = "Done"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LightSlateGray
        Me.GroupBox1.Controls.Add(Me.Opt_Ch2)
        Me.GroupBox1.Controls.Add(Me.Opt_Ch1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Snow
        Me.GroupBox1.Location = New System.Drawing.Point(16, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(256, 48)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Chose Channel"
        '
        'Opt_Ch2
        '
        Me.Opt_Ch2.Location = New System.Drawing.Point(136, 16)
        Me.Opt_Ch2.Name = "Opt_Ch2"
        Me.Opt_Ch2.Size = New System.Drawing.Size(112, 24)
        Me.Opt_Ch2.TabIndex = 1
        Me.Opt_Ch2.Text = "Channel 2"
        '
        'Opt_Ch1
        '
        Me.Opt_Ch1.Checked = True
        Me.Opt_Ch1.Location = New System.Drawing.Point(16, 16)
        Me.Opt_Ch1.Name = "Opt_Ch1"
        Me.Opt_Ch1.Size = New System.Drawing.Size(112, 24)
        Me.Opt_Ch1.TabIndex = 0
        Me.Opt_Ch1.TabStop = True
        Me.Opt_Ch1.Text = "Channel1"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.LightSlateGray
        Me.GroupBox2.Controls.Add(Me.Txt_NP)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Txt_Xoffs)
        Me.GroupBox2.Controls.Add(Me.Txt_Xincr)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Snow
        Me.GroupBox2.Location = New System.Drawing.Point(8, 112)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(128, 152)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Time Units"
        '
        'Txt_NP
        '
        Me.Txt_NP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NP.Location = New System.Drawing.Point(53, 112)
        Me.Txt_NP.MaxLength = 9
        Me.Txt_NP.Name = "Txt_NP"
        Me.Txt_NP.ReadOnly = True
        Me.Txt_NP.Size = New System.Drawing.Size(72, 21)
        Me.Txt_NP.TabIndex = 6
        Me.Txt_NP.Text = "0"
        Me.Txt_NP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txt_NP.WordWrap = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 24)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "NP"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 24)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Xoffs"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 24)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Xincr"
        '
        'Txt_Xoffs
        '
        Me.Txt_Xoffs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Xoffs.Location = New System.Drawing.Point(53, 72)
        Me.Txt_Xoffs.MaxLength = 9
        Me.Txt_Xoffs.Name = "Txt_Xoffs"
        Me.Txt_Xoffs.Size = New System.Drawing.Size(72, 21)
        Me.Txt_Xoffs.TabIndex = 1
        Me.Txt_Xoffs.Text = "0"
        Me.Txt_Xoffs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txt_Xoffs.WordWrap = False
        '
        'Txt_Xincr
        '
        Me.Txt_Xincr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Xincr.Location = New System.Drawing.Point(53, 32)
        Me.Txt_Xincr.MaxLength = 9
        Me.Txt_Xincr.Name = "Txt_Xincr"
        Me.Txt_Xincr.Size = New System.Drawing.Size(72, 21)
        Me.Txt_Xincr.TabIndex = 0
        Me.Txt_Xincr.Text = "0"
        Me.Txt_Xincr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txt_Xincr.WordWrap = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.LightSlateGray
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Txt_Yoffs)
        Me.GroupBox3.Controls.Add(Me.Txt_Yzero)
        Me.GroupBox3.Controls.Add(Me.Txt_Ymult)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Snow
        Me.GroupBox3.Location = New System.Drawing.Point(152, 112)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(128, 152)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Amplitude Units"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 24)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Yoffs"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 24)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Yzero"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 24)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Ymult"
        '
        'Txt_Yoffs
        '
        Me.Txt_Yoffs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Yoffs.Location = New System.Drawing.Point(53, 112)
        Me.Txt_Yoffs.MaxLength = 9
        Me.Txt_Yoffs.Name = "Txt_Yoffs"
        Me.Txt_Yoffs.Size = New System.Drawing.Size(72, 21)
        Me.Txt_Yoffs.TabIndex = 5
        Me.Txt_Yoffs.Text = "0"
        Me.Txt_Yoffs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txt_Yoffs.WordWrap = False
        '
        'Txt_Yzero
        '
        Me.Txt_Yzero.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Yzero.Location = New System.Drawing.Point(53, 72)
        Me.Txt_Yzero.MaxLength = 9
        Me.Txt_Yzero.Name = "Txt_Yzero"
        Me.Txt_Yzero.Size = New System.Drawing.Size(72, 21)
        Me.Txt_Yzero.TabIndex = 4
        Me.Txt_Yzero.Text = "0"
        Me.Txt_Yzero.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txt_Yzero.WordWrap = False
        '
        'Txt_Ymult
        '
        Me.Txt_Ymult.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Ymult.Location = New System.Drawing.Point(53, 32)
        Me.Txt_Ymult.MaxLength = 9
        Me.Txt_Ymult.Name = "Txt_Ymult"
        Me.Txt_Ymult.Size = New System.Drawing.Size(72, 21)
        Me.Txt_Ymult.TabIndex = 3
        Me.Txt_Ymult.Text = "0"
        Me.Txt_Ymult.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txt_Ymult.WordWrap = False
        '
        'Btn_Current
        '
        Me.Btn_Current.BackColor = System.Drawing.SystemColors.Control
        Me.Btn_Current.Location = New System.Drawing.Point(16, 352)
        Me.Btn_Current.Name = "Btn_Current"
        Me.Btn_Current.Size = New System.Drawing.Size(120, 24)
        Me.Btn_Current.TabIndex = 5
        Me.Btn_Current.Text = "Get Current"
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Snow
        Me.Label7.Location = New System.Drawing.Point(24, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(240, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "arr1(1, n) = (arr(1, n) - yoffs) * ymult + yzero"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.Snow
        Me.Label8.Location = New System.Drawing.Point(24, 88)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(240, 16)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "arr1(0, n) = arr(0, n) * xincr + xoffs"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status2
        '
        Me.Status2.Location = New System.Drawing.Point(0, 437)
        Me.Status2.Name = "Status2"
        Me.Status2.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.Status1})
        Me.Status2.ShowPanels = True
        Me.Status2.Size = New System.Drawing.Size(288, 24)
        Me.Status2.TabIndex = 8
        Me.Status2.Text = "StatusBar1"
        '
        'Status1
        '
        Me.Status1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.Status1.Text = "Status"
        Me.Status1.Width = 272
        '
        'Btn_SetAuto
        '
        Me.Btn_SetAuto.BackColor = System.Drawing.SystemColors.Control
        Me.Btn_SetAuto.Location = New System.Drawing.Point(152, 320)
        Me.Btn_SetAuto.Name = "Btn_SetAuto"
        Me.Btn_SetAuto.Size = New System.Drawing.Size(120, 24)
        Me.Btn_SetAuto.TabIndex = 9
        Me.Btn_SetAuto.Text = "Set Automatic"
        '
        'Txt_VoltUnit
        '
        Me.Txt_VoltUnit.ForeColor = System.Drawing.Color.Snow
        Me.Txt_VoltUnit.Location = New System.Drawing.Point(24, 272)
        Me.Txt_VoltUnit.Name = "Txt_VoltUnit"
        Me.Txt_VoltUnit.Size = New System.Drawing.Size(240, 16)
        Me.Txt_VoltUnit.TabIndex = 10
        Me.Txt_VoltUnit.Text = "1 Y scope unit = ____ Volts"
        Me.Txt_VoltUnit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_TimeUnit
        '
        Me.Txt_TimeUnit.ForeColor = System.Drawing.Color.Snow
        Me.Txt_TimeUnit.Location = New System.Drawing.Point(24, 296)
        Me.Txt_TimeUnit.Name = "Txt_TimeUnit"
        Me.Txt_TimeUnit.Size = New System.Drawing.Size(240, 16)
        Me.Txt_TimeUnit.TabIndex = 11
        Me.Txt_TimeUnit.Text = "1 X scope unit = ____ seconds"
        Me.Txt_TimeUnit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.LightSlateGray
        Me.GroupBox4.Controls.Add(Me.Btn_Activate)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Txt_ChunkS)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Snow
        Me.GroupBox4.Location = New System.Drawing.Point(16, 380)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(256, 48)
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Slow Down Downloads"
        '
        'Btn_Activate
        '
        Me.Btn_Activate.BackColor = System.Drawing.SystemColors.Control
        Me.Btn_Activate.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Btn_Activate.Location = New System.Drawing.Point(6, 20)
        Me.Btn_Activate.Name = "Btn_Activate"
        Me.Btn_Activate.Size = New System.Drawing.Size(88, 24)
        Me.Btn_Activate.TabIndex = 7
        Me.Btn_Activate.Text = "Activate"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(96, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 16)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "ChunkSize"
        '
        'Txt_ChunkS
        '
        Me.Txt_ChunkS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ChunkS.Location = New System.Drawing.Point(176, 24)
        Me.Txt_ChunkS.MaxLength = 9
        Me.Txt_ChunkS.Name = "Txt_ChunkS"
        Me.Txt_ChunkS.Size = New System.Drawing.Size(72, 21)
        Me.Txt_ChunkS.TabIndex = 3
        Me.Txt_ChunkS.Text = "100"
        Me.Txt_ChunkS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txt_ChunkS.WordWrap = False
        '
        'Frm_Calib
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(288, 461)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Txt_TimeUnit)
        Me.Controls.Add(Me.Txt_VoltUnit)
        Me.Controls.Add(Me.Btn_SetAuto)
        Me.Controls.Add(Me.Status2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Btn_Current)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Btn_Set)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Calib"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manual Calibration"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.Status1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
