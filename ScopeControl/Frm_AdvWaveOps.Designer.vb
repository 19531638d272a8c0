Partial Class Frm_AdvWaveOps
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Friend WithEvents Txt_GN As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Btn_Go As System.Windows.Forms.Button
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Txt_Result As System.Windows.Forms.TextBox
    Friend WithEvents Lst_Oper2 As System.Windows.Forms.ComboBox
    Friend WithEvents Lst_Oper1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Opt_Regress As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_Hist As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_FFT As System.Windows.Forms.RadioButton
    Friend WithEvents Lbl_Oper As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Frm_AdvWaveOps))
        Me.Txt_GN = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Btn_Go = New System.Windows.Forms.Button
        Me.Btn_Cancel = New System.Windows.Forms.Button
        Me.Txt_Result = New System.Windows.Forms.TextBox
        Me.Lst_Oper2 = New System.Windows.Forms.ComboBox
        Me.Lst_Oper1 = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Opt_Regress = New System.Windows.Forms.RadioButton
        Me.Opt_Hist = New System.Windows.Forms.RadioButton
        Me.Opt_FFT = New System.Windows.Forms.RadioButton
        Me.Lbl_Oper = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Txt_GN
        '
        Me.Txt_GN.Location = New System.Drawing.Point(112, 152)
        Me.Txt_GN.Name = "Txt_GN"
        Me.Txt_GN.Size = New System.Drawing.Size(32, 20)
        Me.Txt_GN.TabIndex = 3
        Me.Txt_GN.Text = "6"
        Me.Txt_GN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(-2, 152)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 16)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Graph Number"
        '
        'Btn_Go
        '
        Me.Btn_Go.BackColor = System.Drawing.Color.CadetBlue
        Me.Btn_Go.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Btn_Go.Location = New System.Drawing.Point(14, 184)
        Me.Btn_Go.Name = "Btn_Go"
        Me.Btn_Go.Size = New System.Drawing.Size(120, 24)
        Me.Btn_Go.TabIndex = 7
        Me.Btn_Go.Text = "Calculate"
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.BackColor = System.Drawing.Color.CadetBlue
        Me.Btn_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btn_Cancel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Btn_Cancel.Location = New System.Drawing.Point(150, 184)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(120, 24)
        Me.Btn_Cancel.TabIndex = 8
        Me.Btn_Cancel.Text = "Cancel"
        '
        'Txt_Result
        '
        Me.Txt_Result.Location = New System.Drawing.Point(6, 112)
        Me.Txt_Result.Name = "Txt_Result"
        Me.Txt_Result.Size = New System.Drawing.Size(136, 20)
        Me.Txt_Result.TabIndex = 2
        Me.Txt_Result.Text = "FFT-Result"
        '
        'Lst_Oper2
        '
        Me.Lst_Oper2.Location = New System.Drawing.Point(6, 72)
        Me.Lst_Oper2.Name = "Lst_Oper2"
        Me.Lst_Oper2.Size = New System.Drawing.Size(136, 21)
        Me.Lst_Oper2.TabIndex = 1
        Me.Lst_Oper2.Text = "Choose Data"
        '
        'Lst_Oper1
        '
        Me.Lst_Oper1.Location = New System.Drawing.Point(6, 16)
        Me.Lst_Oper1.Name = "Lst_Oper1"
        Me.Lst_Oper1.Size = New System.Drawing.Size(136, 21)
        Me.Lst_Oper1.TabIndex = 0
        Me.Lst_Oper1.Text = "Choose Data"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Opt_Regress)
        Me.GroupBox1.Controls.Add(Me.Opt_Hist)
        Me.GroupBox1.Controls.Add(Me.Opt_FFT)
        Me.GroupBox1.Location = New System.Drawing.Point(150, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(128, 128)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Operations"
        '
        'Opt_Regress
        '
        Me.Opt_Regress.Location = New System.Drawing.Point(16, 88)
        Me.Opt_Regress.Name = "Opt_Regress"
        Me.Opt_Regress.TabIndex = 6
        Me.Opt_Regress.Text = "Regression Fit"
        '
        'Opt_Hist
        '
        Me.Opt_Hist.Location = New System.Drawing.Point(16, 48)
        Me.Opt_Hist.Name = "Opt_Hist"
        Me.Opt_Hist.TabIndex = 5
        Me.Opt_Hist.Text = "Histogram"
        '
        'Opt_FFT
        '
        Me.Opt_FFT.Checked = True
        Me.Opt_FFT.Location = New System.Drawing.Point(16, 16)
        Me.Opt_FFT.Name = "Opt_FFT"
        Me.Opt_FFT.TabIndex = 4
        Me.Opt_FFT.TabStop = True
        Me.Opt_FFT.Text = "FFT Magnitude"
        '
        'Lbl_Oper
        '
        Me.Lbl_Oper.BackColor = System.Drawing.Color.Gainsboro
        Me.Lbl_Oper.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Oper.Location = New System.Drawing.Point(62, 40)
        Me.Lbl_Oper.Name = "Lbl_Oper"
        Me.Lbl_Oper.Size = New System.Drawing.Size(64, 24)
        Me.Lbl_Oper.TabIndex = 12
        Me.Lbl_Oper.Text = "FFT"
        Me.Lbl_Oper.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Frm_AdvWaveOps
        '
        Me.AcceptButton = Me.Btn_Go
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.CancelButton = Me.Btn_Cancel
        Me.ClientSize = New System.Drawing.Size(292, 221)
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
        Me.Name = "Frm_AdvWaveOps"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Advanced  Waveform Operations"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
