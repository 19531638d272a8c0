<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Measure
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Measure))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Chk_Chn4 = New System.Windows.Forms.CheckBox
        Me.Chk_Chn2 = New System.Windows.Forms.CheckBox
        Me.Chk_Chn3 = New System.Windows.Forms.CheckBox
        Me.Chk_Chn1 = New System.Windows.Forms.CheckBox
        Me.Txt_StatsFile = New System.Windows.Forms.TextBox
        Me.Btn_SaveStats = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Chk_SaveWave = New System.Windows.Forms.CheckBox
        Me.Btn_SaveWave = New System.Windows.Forms.Button
        Me.Txt_WaveFIle = New System.Windows.Forms.TextBox
        Me.Txt_TimePeriod = New System.Windows.Forms.TextBox
        Me.Txt_NumPoints = New System.Windows.Forms.TextBox
        Me.Chk_Beep = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Chk_Mean = New System.Windows.Forms.CheckBox
        Me.Chk_Peri = New System.Windows.Forms.CheckBox
        Me.ChkPK2pk = New System.Windows.Forms.CheckBox
        Me.Chk_CRMs = New System.Windows.Forms.CheckBox
        Me.Chk_PWID = New System.Windows.Forms.CheckBox
        Me.Chk_NWID = New System.Windows.Forms.CheckBox
        Me.Chk_FALL = New System.Windows.Forms.CheckBox
        Me.Chk_Ris = New System.Windows.Forms.CheckBox
        Me.Chk_Freq = New System.Windows.Forms.CheckBox
        Me.Btn_Cancel = New System.Windows.Forms.Button
        Me.Btn_Set = New System.Windows.Forms.Button
        Me.Chk_MeanWatch = New System.Windows.Forms.CheckBox
        Me.Chk_PeakWatch = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Txt_AutoSave = New System.Windows.Forms.TextBox
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Chk_Chn4)
        Me.Panel1.Controls.Add(Me.Chk_Chn2)
        Me.Panel1.Controls.Add(Me.Chk_Chn3)
        Me.Panel1.Controls.Add(Me.Chk_Chn1)
        Me.Panel1.Location = New System.Drawing.Point(14, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(106, 129)
        Me.Panel1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.Panel1, "Select Channels")
        '
        'Chk_Chn4
        '
        Me.Chk_Chn4.AutoSize = True
        Me.Chk_Chn4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Chn4.Location = New System.Drawing.Point(12, 93)
        Me.Chk_Chn4.Name = "Chk_Chn4"
        Me.Chk_Chn4.Size = New System.Drawing.Size(86, 20)
        Me.Chk_Chn4.TabIndex = 3
        Me.Chk_Chn4.Text = "Channel 4"
        Me.Chk_Chn4.UseVisualStyleBackColor = True
        '
        'Chk_Chn2
        '
        Me.Chk_Chn2.AutoSize = True
        Me.Chk_Chn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Chn2.Location = New System.Drawing.Point(12, 41)
        Me.Chk_Chn2.Name = "Chk_Chn2"
        Me.Chk_Chn2.Size = New System.Drawing.Size(86, 20)
        Me.Chk_Chn2.TabIndex = 2
        Me.Chk_Chn2.Text = "Channel 2"
        Me.Chk_Chn2.UseVisualStyleBackColor = True
        '
        'Chk_Chn3
        '
        Me.Chk_Chn3.AutoSize = True
        Me.Chk_Chn3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Chn3.Location = New System.Drawing.Point(12, 67)
        Me.Chk_Chn3.Name = "Chk_Chn3"
        Me.Chk_Chn3.Size = New System.Drawing.Size(86, 20)
        Me.Chk_Chn3.TabIndex = 1
        Me.Chk_Chn3.Text = "Channel 3"
        Me.Chk_Chn3.UseVisualStyleBackColor = True
        '
        'Chk_Chn1
        '
        Me.Chk_Chn1.AutoSize = True
        Me.Chk_Chn1.Checked = True
        Me.Chk_Chn1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Chn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Chn1.Location = New System.Drawing.Point(12, 15)
        Me.Chk_Chn1.Name = "Chk_Chn1"
        Me.Chk_Chn1.Size = New System.Drawing.Size(86, 20)
        Me.Chk_Chn1.TabIndex = 0
        Me.Chk_Chn1.Text = "Channel 1"
        Me.Chk_Chn1.UseVisualStyleBackColor = True
        '
        'Txt_StatsFile
        '
        Me.Txt_StatsFile.Location = New System.Drawing.Point(135, 36)
        Me.Txt_StatsFile.Name = "Txt_StatsFile"
        Me.Txt_StatsFile.Size = New System.Drawing.Size(274, 20)
        Me.Txt_StatsFile.TabIndex = 1
        Me.Txt_StatsFile.Text = "Stats File"
        Me.ToolTip1.SetToolTip(Me.Txt_StatsFile, "Stats File Name")
        '
        'Btn_SaveStats
        '
        Me.Btn_SaveStats.Location = New System.Drawing.Point(415, 37)
        Me.Btn_SaveStats.Name = "Btn_SaveStats"
        Me.Btn_SaveStats.Size = New System.Drawing.Size(27, 21)
        Me.Btn_SaveStats.TabIndex = 2
        Me.Btn_SaveStats.Text = "F"
        Me.ToolTip1.SetToolTip(Me.Btn_SaveStats, "Opens Save Dialog Box")
        Me.Btn_SaveStats.UseVisualStyleBackColor = True
        '
        'Chk_SaveWave
        '
        Me.Chk_SaveWave.AutoSize = True
        Me.Chk_SaveWave.Location = New System.Drawing.Point(133, 72)
        Me.Chk_SaveWave.Name = "Chk_SaveWave"
        Me.Chk_SaveWave.Size = New System.Drawing.Size(108, 17)
        Me.Chk_SaveWave.TabIndex = 4
        Me.Chk_SaveWave.Text = "Save Waveforms"
        Me.ToolTip1.SetToolTip(Me.Chk_SaveWave, "Check if you wish to save waveforms to a folder")
        Me.Chk_SaveWave.UseVisualStyleBackColor = True
        '
        'Btn_SaveWave
        '
        Me.Btn_SaveWave.Enabled = False
        Me.Btn_SaveWave.Location = New System.Drawing.Point(413, 95)
        Me.Btn_SaveWave.Name = "Btn_SaveWave"
        Me.Btn_SaveWave.Size = New System.Drawing.Size(27, 21)
        Me.Btn_SaveWave.TabIndex = 6
        Me.Btn_SaveWave.Text = "F"
        Me.ToolTip1.SetToolTip(Me.Btn_SaveWave, "Opens Save Dialog Box")
        Me.Btn_SaveWave.UseVisualStyleBackColor = True
        '
        'Txt_WaveFIle
        '
        Me.Txt_WaveFIle.Enabled = False
        Me.Txt_WaveFIle.Location = New System.Drawing.Point(133, 95)
        Me.Txt_WaveFIle.Name = "Txt_WaveFIle"
        Me.Txt_WaveFIle.Size = New System.Drawing.Size(274, 20)
        Me.Txt_WaveFIle.TabIndex = 5
        Me.Txt_WaveFIle.Text = "Wave File Root"
        Me.ToolTip1.SetToolTip(Me.Txt_WaveFIle, "Stats File Name")
        '
        'Txt_TimePeriod
        '
        Me.Txt_TimePeriod.Location = New System.Drawing.Point(11, 19)
        Me.Txt_TimePeriod.MaxLength = 10
        Me.Txt_TimePeriod.Name = "Txt_TimePeriod"
        Me.Txt_TimePeriod.Size = New System.Drawing.Size(74, 20)
        Me.Txt_TimePeriod.TabIndex = 4
        Me.Txt_TimePeriod.Text = "1.0"
        Me.Txt_TimePeriod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.Txt_TimePeriod, "Time between measurements")
        Me.Txt_TimePeriod.WordWrap = False
        '
        'Txt_NumPoints
        '
        Me.Txt_NumPoints.Location = New System.Drawing.Point(10, 62)
        Me.Txt_NumPoints.MaxLength = 10
        Me.Txt_NumPoints.Name = "Txt_NumPoints"
        Me.Txt_NumPoints.Size = New System.Drawing.Size(74, 20)
        Me.Txt_NumPoints.TabIndex = 6
        Me.Txt_NumPoints.Text = "32"
        Me.Txt_NumPoints.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.Txt_NumPoints, "Integer number of measurements")
        Me.Txt_NumPoints.WordWrap = False
        '
        'Chk_Beep
        '
        Me.Chk_Beep.AutoSize = True
        Me.Chk_Beep.Location = New System.Drawing.Point(358, 131)
        Me.Chk_Beep.Name = "Chk_Beep"
        Me.Chk_Beep.Size = New System.Drawing.Size(51, 17)
        Me.Chk_Beep.TabIndex = 11
        Me.Chk_Beep.Text = "Beep"
        Me.ToolTip1.SetToolTip(Me.Chk_Beep, "Beep at Acquisition")
        Me.Chk_Beep.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(132, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Stats File Name"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Txt_AutoSave)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Txt_NumPoints)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Txt_TimePeriod)
        Me.Panel2.Location = New System.Drawing.Point(16, 140)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(103, 125)
        Me.Panel2.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "No. of Data Points"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Time Period (s)"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Chk_Mean)
        Me.Panel3.Controls.Add(Me.Chk_Peri)
        Me.Panel3.Controls.Add(Me.ChkPK2pk)
        Me.Panel3.Controls.Add(Me.Chk_CRMs)
        Me.Panel3.Controls.Add(Me.Chk_PWID)
        Me.Panel3.Controls.Add(Me.Chk_NWID)
        Me.Panel3.Controls.Add(Me.Chk_FALL)
        Me.Panel3.Controls.Add(Me.Chk_Ris)
        Me.Panel3.Controls.Add(Me.Chk_Freq)
        Me.Panel3.Location = New System.Drawing.Point(138, 154)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(302, 110)
        Me.Panel3.TabIndex = 8
        '
        'Chk_Mean
        '
        Me.Chk_Mean.AutoSize = True
        Me.Chk_Mean.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Mean.Location = New System.Drawing.Point(12, 45)
        Me.Chk_Mean.Name = "Chk_Mean"
        Me.Chk_Mean.Size = New System.Drawing.Size(61, 20)
        Me.Chk_Mean.TabIndex = 12
        Me.Chk_Mean.Text = "Mean"
        Me.Chk_Mean.UseVisualStyleBackColor = True
        '
        'Chk_Peri
        '
        Me.Chk_Peri.AutoSize = True
        Me.Chk_Peri.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Peri.Location = New System.Drawing.Point(12, 79)
        Me.Chk_Peri.Name = "Chk_Peri"
        Me.Chk_Peri.Size = New System.Drawing.Size(67, 20)
        Me.Chk_Peri.TabIndex = 11
        Me.Chk_Peri.Text = "Period"
        Me.Chk_Peri.UseVisualStyleBackColor = True
        '
        'ChkPK2pk
        '
        Me.ChkPK2pk.AutoSize = True
        Me.ChkPK2pk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkPK2pk.Location = New System.Drawing.Point(101, 10)
        Me.ChkPK2pk.Name = "ChkPK2pk"
        Me.ChkPK2pk.Size = New System.Drawing.Size(98, 20)
        Me.ChkPK2pk.TabIndex = 10
        Me.ChkPK2pk.Text = "Peak2Peak"
        Me.ChkPK2pk.UseVisualStyleBackColor = True
        '
        'Chk_CRMs
        '
        Me.Chk_CRMs.AutoSize = True
        Me.Chk_CRMs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_CRMs.Location = New System.Drawing.Point(198, 10)
        Me.Chk_CRMs.Name = "Chk_CRMs"
        Me.Chk_CRMs.Size = New System.Drawing.Size(101, 20)
        Me.Chk_CRMs.TabIndex = 9
        Me.Chk_CRMs.Text = "Rt Mean Sqr"
        Me.Chk_CRMs.UseVisualStyleBackColor = True
        '
        'Chk_PWID
        '
        Me.Chk_PWID.AutoSize = True
        Me.Chk_PWID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_PWID.Location = New System.Drawing.Point(198, 45)
        Me.Chk_PWID.Name = "Chk_PWID"
        Me.Chk_PWID.Size = New System.Drawing.Size(88, 20)
        Me.Chk_PWID.TabIndex = 8
        Me.Chk_PWID.Text = "Pos Width"
        Me.Chk_PWID.UseVisualStyleBackColor = True
        '
        'Chk_NWID
        '
        Me.Chk_NWID.AutoSize = True
        Me.Chk_NWID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_NWID.Location = New System.Drawing.Point(198, 79)
        Me.Chk_NWID.Name = "Chk_NWID"
        Me.Chk_NWID.Size = New System.Drawing.Size(90, 20)
        Me.Chk_NWID.TabIndex = 7
        Me.Chk_NWID.Text = "Neg Width"
        Me.Chk_NWID.UseVisualStyleBackColor = True
        '
        'Chk_FALL
        '
        Me.Chk_FALL.AutoSize = True
        Me.Chk_FALL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_FALL.Location = New System.Drawing.Point(101, 79)
        Me.Chk_FALL.Name = "Chk_FALL"
        Me.Chk_FALL.Size = New System.Drawing.Size(83, 20)
        Me.Chk_FALL.TabIndex = 6
        Me.Chk_FALL.Text = "Fall Time"
        Me.Chk_FALL.UseVisualStyleBackColor = True
        '
        'Chk_Ris
        '
        Me.Chk_Ris.AutoSize = True
        Me.Chk_Ris.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Ris.Location = New System.Drawing.Point(101, 45)
        Me.Chk_Ris.Name = "Chk_Ris"
        Me.Chk_Ris.Size = New System.Drawing.Size(89, 20)
        Me.Chk_Ris.TabIndex = 5
        Me.Chk_Ris.Text = "Rise Time"
        Me.Chk_Ris.UseVisualStyleBackColor = True
        '
        'Chk_Freq
        '
        Me.Chk_Freq.AutoSize = True
        Me.Chk_Freq.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Freq.Location = New System.Drawing.Point(12, 10)
        Me.Chk_Freq.Name = "Chk_Freq"
        Me.Chk_Freq.Size = New System.Drawing.Size(91, 20)
        Me.Chk_Freq.TabIndex = 4
        Me.Chk_Freq.Text = "Frequency"
        Me.Chk_Freq.UseVisualStyleBackColor = True
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Location = New System.Drawing.Point(14, 275)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(202, 24)
        Me.Btn_Cancel.TabIndex = 9
        Me.Btn_Cancel.Text = "Cancel"
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'Btn_Set
        '
        Me.Btn_Set.Location = New System.Drawing.Point(239, 275)
        Me.Btn_Set.Name = "Btn_Set"
        Me.Btn_Set.Size = New System.Drawing.Size(201, 24)
        Me.Btn_Set.TabIndex = 10
        Me.Btn_Set.Text = "Set"
        Me.Btn_Set.UseVisualStyleBackColor = True
        '
        'Chk_MeanWatch
        '
        Me.Chk_MeanWatch.AutoSize = True
        Me.Chk_MeanWatch.Location = New System.Drawing.Point(239, 131)
        Me.Chk_MeanWatch.Name = "Chk_MeanWatch"
        Me.Chk_MeanWatch.Size = New System.Drawing.Size(88, 17)
        Me.Chk_MeanWatch.TabIndex = 12
        Me.Chk_MeanWatch.Text = "Auto Position"
        Me.ToolTip1.SetToolTip(Me.Chk_MeanWatch, "Adjusts Y Pos. after each acquisition to keep mean in the middle")
        Me.Chk_MeanWatch.UseVisualStyleBackColor = True
        '
        'Chk_PeakWatch
        '
        Me.Chk_PeakWatch.AutoSize = True
        Me.Chk_PeakWatch.Location = New System.Drawing.Point(139, 131)
        Me.Chk_PeakWatch.Name = "Chk_PeakWatch"
        Me.Chk_PeakWatch.Size = New System.Drawing.Size(78, 17)
        Me.Chk_PeakWatch.TabIndex = 13
        Me.Chk_PeakWatch.Text = "Auto Scale"
        Me.ToolTip1.SetToolTip(Me.Chk_PeakWatch, "Adjusts Scale to guard against clipping")
        Me.Chk_PeakWatch.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "AutoSave (pts)"
        '
        'Txt_AutoSave
        '
        Me.Txt_AutoSave.Location = New System.Drawing.Point(11, 101)
        Me.Txt_AutoSave.MaxLength = 10
        Me.Txt_AutoSave.Name = "Txt_AutoSave"
        Me.Txt_AutoSave.Size = New System.Drawing.Size(74, 20)
        Me.Txt_AutoSave.TabIndex = 8
        Me.Txt_AutoSave.Text = "8"
        Me.Txt_AutoSave.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.Txt_AutoSave, "Saves the stats every N points")
        Me.Txt_AutoSave.WordWrap = False
        '
        'Frm_Measure
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(449, 309)
        Me.Controls.Add(Me.Chk_PeakWatch)
        Me.Controls.Add(Me.Chk_MeanWatch)
        Me.Controls.Add(Me.Chk_Beep)
        Me.Controls.Add(Me.Btn_Set)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Btn_SaveWave)
        Me.Controls.Add(Me.Txt_WaveFIle)
        Me.Controls.Add(Me.Chk_SaveWave)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btn_SaveStats)
        Me.Controls.Add(Me.Txt_StatsFile)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Measure"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "0"
        Me.Text = "Periodic Measurements"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Chk_Chn1 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_Chn4 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_Chn2 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_Chn3 As System.Windows.Forms.CheckBox
    Friend WithEvents Txt_StatsFile As System.Windows.Forms.TextBox
    Friend WithEvents Btn_SaveStats As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Chk_SaveWave As System.Windows.Forms.CheckBox
    Friend WithEvents Btn_SaveWave As System.Windows.Forms.Button
    Friend WithEvents Txt_WaveFIle As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txt_TimePeriod As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_NumPoints As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Chk_Mean As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_Peri As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPK2pk As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_CRMs As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_PWID As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_NWID As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_FALL As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_Ris As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_Freq As System.Windows.Forms.CheckBox
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Btn_Set As System.Windows.Forms.Button
    Friend WithEvents Chk_Beep As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_MeanWatch As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_PeakWatch As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txt_AutoSave As System.Windows.Forms.TextBox
End Class
