Partial Public Class Frm_Log
	Inherits System.Windows.Forms.Form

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
	Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
	Friend WithEvents Btn_Save As System.Windows.Forms.ToolBarButton
	Friend WithEvents Btn_Close As System.Windows.Forms.ToolBarButton
	Friend WithEvents Txt_Log As System.Windows.Forms.RichTextBox
	Friend WithEvents Btn_Comment As System.Windows.Forms.ToolBarButton
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Txt_Comment As System.Windows.Forms.TextBox
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Frm_Log))
        Me.Txt_Log = New System.Windows.Forms.RichTextBox
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.Btn_Save = New System.Windows.Forms.ToolBarButton
        Me.Btn_Comment = New System.Windows.Forms.ToolBarButton
        Me.Btn_Close = New System.Windows.Forms.ToolBarButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.Txt_Comment = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Txt_Log
        '
        Me.Txt_Log.AcceptsTab = True
        Me.Txt_Log.DetectUrls = False
        Me.Txt_Log.Location = New System.Drawing.Point(8, 32)
        Me.Txt_Log.Name = "Txt_Log"
        Me.Txt_Log.ReadOnly = True
        Me.Txt_Log.Size = New System.Drawing.Size(672, 280)
        Me.Txt_Log.TabIndex = 0
        Me.Txt_Log.Text = ""
        '
        'ToolBar1
        '
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.Btn_Save, Me.Btn_Comment, Me.Btn_Close})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(72, 18)
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(688, 28)
        Me.ToolBar1.TabIndex = 1
        Me.ToolBar1.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'Btn_Save
        '
        Me.Btn_Save.Text = "Save"
        Me.Btn_Save.ToolTipText = "Save Log to File"
        '
        'Btn_Comment
        '
        Me.Btn_Comment.Text = "Comment"
        Me.Btn_Comment.ToolTipText = "Add Comment to Log"
        '
        'Btn_Close
        '
        Me.Btn_Close.Text = "Hide"
        Me.Btn_Close.ToolTipText = "Hide this Window"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(233, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Comment:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_Comment
        '
        Me.Txt_Comment.Location = New System.Drawing.Point(313, 6)
        Me.Txt_Comment.Name = "Txt_Comment"
        Me.Txt_Comment.Size = New System.Drawing.Size(352, 20)
        Me.Txt_Comment.TabIndex = 3
        Me.Txt_Comment.Text = "C:"
        '
        'Frm_Log
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Blue
        Me.ClientSize = New System.Drawing.Size(688, 317)
        Me.Controls.Add(Me.Txt_Comment)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.Txt_Log)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Log"
        Me.Text = "ScopeComm Processing Log"
        Me.ResumeLayout(False)

    End Sub

End Class
