' Declares the main form's shared state and its designer controls, and keeps the window set usable
' while dialogs come and go. The constructor builds the controls, then hooks Application.Idle so
' ReEnableForms runs each time the message loop empties its queue. ReEnableForms does nothing
' while any modal form is visible; otherwise it enables every disabled open form. Dispose unhooks
' that handler before releasing components. The Public Shared fields are reachable through the
' class name without an instance, so they are shared by every Form1 and by code outside it.
Imports TVCLib
Imports MSChart20Lib
Imports System.Threading
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared initializers run once for the type, so every Form1 instance and any caller of
    ''' Form1.mytvc or Form1.Frm_Log works with the same Tvc object and the same log form.
    ''' </summary>
    Public Shared mytvc As New Tvc
    Public Shared Frm_Log As New Frm_Log
    ''' <summary>
    ''' These helper forms are instance fields, so each Form1 creates its own set during
    ''' construction, right after MyBase.New and before InitializeComponent runs in the constructor
    ''' body.
    ''' </summary>
    Dim Frm_About As New frmAbout
    Dim Frm_Calib As New Frm_Calib
    Dim frm_GraphNumber As New Frm_GraphNumber
    Dim Frm_wavemath As New Frm_WaveMath
    Dim Frm_Scopes As New Frm_Scopes
    Dim Frm_AdvWaveOps As New Frm_AdvWaveOps
    ''' <summary>
    ''' Starts at 0 for each new Form1.
    ''' </summary>
    Dim count As Integer = 0
    ''' <summary>
    ''' Two parallel groups of five Singles, the first suffixed 1 and the second suffixed 2; as
    ''' shared numeric fields each starts at 0 until assigned.
    ''' </summary>
    Public Shared Xincr1, Xoffs1, Ymult1, Yoffs1, Yzero1 As Single
    Public Shared Xincr2, Xoffs2, Ymult2, Yoffs2, Yzero2 As Single

    ''' <summary>
    ''' Ten two-dimensional arrays declared without bounds, so each is Nothing until a ReDim sizes
    ''' it, and indexing one earlier throws a NullReferenceException.
    ''' </summary>
    Dim ch1arr(,), ch2arr(,), ch3arr(,), ch4arr(,), ch5arr(,), ch6arr(,), ch7arr(,), ch8arr(,), ch9arr(,), ch10arr(,) As Single
    ''' <summary>
    ''' Upper bounds in VB are inclusive, so this is an 11 by 11 array with indices 0 to 10 in both
    ''' dimensions, and every element starts as Nothing.
    ''' </summary>
    Dim DataName(10, 10) As String
    Dim LiveView As Boolean = False
    Dim Autosave As Boolean = False
    Dim Autosized As Boolean = False


    ''' <summary>
    ''' Both flags are shared and start False.
    ''' </summary>
    Public Shared ManCalib1 As Boolean = False
    Public Shared ManCalib2 As Boolean = False

    Public Shared SlowDown As Boolean = False
    ''' <summary>
    ''' Shared and starts at 100; SlowDown above starts False.
    ''' </summary>
    Public Shared ChunkSize As Integer = 100
    ''' <summary>
    ''' One declaration covers both names, and each starts False.
    ''' </summary>
    Public Shared TDS210, TDS640 As Boolean
    Public Shared scope1 As Boolean
    Public Shared scope2 As Boolean
    Public Shared scope3 As Boolean
    Public Shared scope4 As Boolean

    ''' <summary>
    ''' Shared Integers that start at 0 until assigned.
    ''' </summary>
    Public Shared XscaleMethod As Integer
    Public Shared WfmCmd As Integer

    ''' <summary>
    ''' Root starts as the text Root, while OldRoot and dragname start as Nothing.
    ''' </summary>
    Dim Root As String = "Root"
    Dim OldRoot As String
    Dim dragname As String
    Dim Demo As Boolean = False

    Dim gc As Integer = 0 'used to time the verification of the location of the files.

    'Variables for the timer for live view
    Dim TabFreq1 As Short = 0
    Dim TabFreq2 As Short = 0
    Dim TabFreq3 As Short = 0
    Dim TabFreq4 As Short = 0
    Dim TabFreq5 As Short = 0
    Dim TabFreq6 As Short = 0
    Dim TabFreq7 As Short = 0
    Dim TabFreq8 As Short = 0
    Dim TabFreq9 As Short = 0
    Dim TabFreq10 As Short = 0
    ''' <summary>
    ''' Declared outside the designer region but with WithEvents, so event handlers can still bind
    ''' to these two controls through Handles clauses.
    ''' </summary>
    Friend WithEvents Mnu_PerMeas As System.Windows.Forms.MenuItem
    Friend WithEvents Lbl_Demo As System.Windows.Forms.Label


#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The order matters: the base form is built first, InitializeComponent then creates the
    ''' controls, and only after that is the idle handler attached, so ReEnableForms never runs
    ''' against a half-built form.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Application.Idle is a static event, so this subscription holds a reference to the form
        ' until Dispose removes it.
        AddHandler Application.Idle, AddressOf ReEnableForms
    End Sub

    ''' <summary>
    ''' Under Mono a modal dialog gives back the windows it disabled only when it closes, and the
    ''' program's dialogs hide instead, so once no dialog is showing every window is enabled again.
    ''' </summary>
    Private Sub ReEnableForms(ByVal sender As Object, ByVal e As EventArgs)
        ' If any open form is both modal and visible, the pass ends here and leaves disabled
        ' windows alone; for example, while the log form is shown as a modal dialog, nothing is
        ' re-enabled until it is hidden or closed.
        For Each f As Form In Application.OpenForms
            If f.Modal AndAlso f.Visible Then Exit Sub
        Next
        ' Reached only when no modal form is visible; every disabled open form is enabled,
        ' including one disabled on purpose, so a form that must stay disabled is re-enabled on
        ' the next idle pass.
        For Each f As Form In Application.OpenForms
            If Not f.Enabled Then f.Enabled = True
        Next
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' A fresh AddressOf for the same method on the same instance compares equal to the
        ' delegate added in the constructor, so this removes that subscription and lets the static
        ' event release the form.
        RemoveHandler Application.Idle, AddressOf ReEnableForms
        ' components stays Nothing when the designer created no container components, so the check
        ' avoids calling Dispose on Nothing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form disposes its controls and window handle after this class has released its
        ' own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls declared WithEvents are assigned in InitializeComponent, and assigning them wires
    ''' every method that names them in a Handles clause.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents Tab1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Chart1 through Chart10 are ActiveX chart wrappers; as ActiveX hosts they need an STA thread.
    ''' </summary>
    Friend WithEvents Chart1 As AxMSChart20Lib.AxMSChart
    Friend WithEvents Mnu_Open As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_SaveData As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_SaveImage As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Help As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Exit As System.Windows.Forms.MenuItem
    Friend WithEvents Btn_ScopeID As System.Windows.Forms.Button
    Friend WithEvents Btn_Start As System.Windows.Forms.Button
    Friend WithEvents Btn_Trigger As System.Windows.Forms.Button
    Friend WithEvents GBtn_GetBoth As System.Windows.Forms.Button
    Friend WithEvents Btn_GetChnl2 As System.Windows.Forms.Button
    Friend WithEvents Btn_GetChn1 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents Panel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents OpenDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Chart2 As AxMSChart20Lib.AxMSChart
    Friend WithEvents Chart3 As AxMSChart20Lib.AxMSChart
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Chart5 As AxMSChart20Lib.AxMSChart
    Friend WithEvents Chart6 As AxMSChart20Lib.AxMSChart
    Friend WithEvents Lbl_Point2 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Point3 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Point4 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Point5 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Point6 As System.Windows.Forms.Label
    Friend WithEvents LBl_Point1 As System.Windows.Forms.Label
    Friend WithEvents Btn_SaveData As System.Windows.Forms.Button
    Friend WithEvents Btn_GetChnl4 As System.Windows.Forms.Button
    Friend WithEvents Btn_GetChnl3 As System.Windows.Forms.Button
    Friend WithEvents Mnu_GraphProperties As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' PictureBox, FontDialog and the file dialogs are plain Windows Forms components created in
    ''' InitializeComponent.
    ''' </summary>
    Friend WithEvents Picture1 As System.Windows.Forms.PictureBox
    Friend WithEvents Mnu_Special As System.Windows.Forms.MenuItem
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents Btn_SendCommand As System.Windows.Forms.Button
    Friend WithEvents Txt_Command As System.Windows.Forms.TextBox
    Friend WithEvents Mnu_AutoSave As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_GetStats As System.Windows.Forms.MenuItem
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Chart4 As AxMSChart20Lib.AxMSChart
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox3 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox4 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox5 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox6 As System.Windows.Forms.RichTextBox
    Friend WithEvents Mnu_RemoveStats As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_ScopeType As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Graph1 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Graph2 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Graph3 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Graph4 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Graph5 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Graph6 As System.Windows.Forms.MenuItem
    Friend WithEvents Txt_ch3 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Ch4 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents RichTextBox7 As System.Windows.Forms.RichTextBox
    Friend WithEvents Lbl_Point7 As System.Windows.Forms.Label
    Friend WithEvents Mnu_Graph7 As System.Windows.Forms.MenuItem
    Friend WithEvents Chart7 As AxMSChart20Lib.AxMSChart
    Friend WithEvents Mnu_AutoScale As System.Windows.Forms.MenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents RichTextBox8 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox9 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox10 As System.Windows.Forms.RichTextBox
    ''' <summary>
    ''' An ActiveX-hosted Tvc control on the form, a separate object from the shared mytvc created
    ''' in code above.
    ''' </summary>
    Friend WithEvents Tvc1 As AxTVCLib.AxTvc
    Friend WithEvents Mnu_Graph8 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Graph9 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Graph10 As System.Windows.Forms.MenuItem
    Friend WithEvents Lbl_Point8 As System.Windows.Forms.Label
    Friend WithEvents Chart8 As AxMSChart20Lib.AxMSChart
    Friend WithEvents Lbl_Point9 As System.Windows.Forms.Label
    Friend WithEvents Chart9 As AxMSChart20Lib.AxMSChart
    Friend WithEvents Lbl_Point10 As System.Windows.Forms.Label
    Friend WithEvents Chart10 As AxMSChart20Lib.AxMSChart
    Friend WithEvents Mnu_Scope3 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Scope4 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_AddScope As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' MenuItem4 and MenuItem1 keep their default designer names.
    ''' </summary>
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Scope1 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Scope2 As System.Windows.Forms.MenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Ten menu items follow, named with the suffixes 1 through 10.
    ''' </summary>
    Friend WithEvents Mnu_Recent As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_wv1 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_wv2 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_wv3 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_wv4 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_wv5 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_wv6 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_wv7 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_wv8 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_wv9 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_wv10 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_WaveMath As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_AdvOps As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Live view menu entries: one for each of four channels plus one to cancel.
    ''' </summary>
    Friend WithEvents Mnu_LiveView As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Ch1LV As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Ch2LV As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Ch3LV As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Ch4LV As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_CancelLiveView As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Mnu_SendData As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Items 5 through 10 match the upper graph slots.
    ''' </summary>
    Friend WithEvents Mnu_G5 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_G6 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_G7 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_G8 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_G9 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_G10 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Four items whose names begin with Mnu_Pop.
    ''' </summary>
    Friend WithEvents Mnu_PopProps As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_PopSave As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_PopCopy As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_PopStats As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Help1 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_About1 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Mnu_AddData and its six items, numbered 5 through 10, match the G5 to G10 items above.
    ''' </summary>
    Friend WithEvents Mnu_AddData As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Add5 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Add6 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Add7 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Add8 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Add9 As System.Windows.Forms.MenuItem
    Friend WithEvents Mnu_Add10 As System.Windows.Forms.MenuItem
#End Region


End Class
