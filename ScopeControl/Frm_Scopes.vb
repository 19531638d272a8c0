''' <summary>
''' A settings form for four instrument slots, each with a list, two pairs of option buttons, text
''' boxes and a tab page. Picking an entry in a slot's list fills that slot's option buttons and
''' text boxes with preset values. Setting the slot's Txt_SN box renames the matching tab. Closing
''' is cancelled and the form is only hidden. Before hiding, the checked options are copied into the
''' eight public fields, so callers can read them from the same instance afterwards and show it
''' again.
''' </summary>
Public Class Frm_Scopes
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Set only when the form closes, to "1" or "2" through implicit Integer-to-String conversion.
    ''' If neither option in the slot is checked, the field keeps its previous value, which is
    ''' Nothing before the first close.
    ''' </summary>
    Public XSMethod1 As String
    Public XSMethod2 As String
    Public XSMethod3 As String
    Public XSMethod4 As String
    ''' <summary>
    ''' Filled the same way as the XSMethod fields, from the Opt_cmd option pairs.
    ''' </summary>
    Public WfmCmd1 As String
    Public WfmCmd2 As String
    Public WfmCmd3 As String
    Public WfmCmd4 As String

    ''' <summary>
    ''' Each Txt_SN box drives the caption of the tab at the same zero-based index (1 to 0, up to 4
    ''' to 3). Tab1 therefore needs at least four pages, or the indexer throws.
    ''' </summary>
    Private Sub Txt_SN1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_SN1.TextChanged
        Tab1.TabPages.Item(0).Text = Txt_SN1.Text
    End Sub

    Private Sub Txt_SN2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_SN2.TextChanged
        Tab1.TabPages.Item(1).Text = Txt_SN2.Text
    End Sub

    Private Sub Txt_SN3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_SN3.TextChanged
        Tab1.TabPages.Item(2).Text = Txt_SN3.Text
    End Sub

    Private Sub Txt_SN4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_SN4.TextChanged
        Tab1.TabPages.Item(3).Text = Txt_SN4.Text
    End Sub

    Private Sub Frm_Scopes_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Cancelling keeps the form and its controls alive, so the public fields stay readable and
        ' the same instance can be shown again.
        e.Cancel = True
        ' All "_1" checks run before all "_2" checks. If both options of a pair were checked, the
        ' later assignment of 2 would win.
        If Opt_XS1_1.Checked = True Then
            XSMethod1 = 1
        End If
        If Opt_XS2_1.Checked = True Then
            XSMethod2 = 1
        End If
        If Opt_XS3_1.Checked = True Then
            XSMethod3 = 1
        End If
        If Opt_XS4_1.Checked = True Then
            XSMethod4 = 1
        End If
        If Opt_XS1_2.Checked = True Then
            XSMethod1 = 2
        End If
        If Opt_XS2_2.Checked = True Then
            XSMethod2 = 2
        End If
        If Opt_XS3_2.Checked = True Then
            XSMethod3 = 2
        End If
        If Opt_XS4_2.Checked = True Then
            XSMethod4 = 2
        End If
        If Opt_cmd1_1.Checked = True Then
            WfmCmd1 = 1
        End If
        If Opt_cmd2_1.Checked = True Then
            WfmCmd2 = 1
        End If
        If Opt_cmd3_1.Checked = True Then
            WfmCmd3 = 1
        End If
        If Opt_cmd4_1.Checked = True Then
            WfmCmd4 = 1
        End If
        If Opt_cmd1_2.Checked = True Then
            WfmCmd1 = 2
        End If
        If Opt_cmd2_2.Checked = True Then
            WfmCmd2 = 2
        End If
        If Opt_cmd3_2.Checked = True Then
            WfmCmd3 = 2
        End If
        If Opt_cmd4_2.Checked = True Then
            WfmCmd4 = 2
        End If
        ' Hide replaces the cancelled close. The caller sees the form disappear either way.
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Each Set button goes through Close, so the Closing handler captures the options and hides
    ''' the form.
    ''' </summary>
    Private Sub Btn_Set4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Set4.Click
        Me.Close()

    End Sub

    Private Sub Btn_Set3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Set3.Click
        Me.Close()
    End Sub

    Private Sub Btn_Set2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Set2.Click
        Me.Close()
    End Sub

    Private Sub Btn_Set1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Set1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fixed positions 0 and 1 give every list the same order. Load fires only on first display,
    ''' and hiding does not unload, so the entries are added once per instance.
    ''' </summary>
    Private Sub LoadScopes()
        Lst_scopes1.Items.Insert(0, "TDS200")
        Lst_Scopes2.Items.Insert(0, "TDS200")
        Lst_Scopes3.Items.Insert(0, "TDS200")
        Lst_Scopes4.Items.Insert(0, "TDS200")
        Lst_scopes1.Items.Insert(1, "TDS600")
        Lst_Scopes2.Items.Insert(1, "TDS600")
        Lst_Scopes3.Items.Insert(1, "TDS600")
        Lst_Scopes4.Items.Insert(1, "TDS600")
    End Sub

    Private Sub Frm_Scopes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadScopes()
    End Sub

    Private Sub Lst_scopes1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lst_scopes1.SelectedIndexChanged
        ' Matching is on the displayed text, so only these two exact strings apply presets. For
        ' example, choosing "TDS600" checks the "_2" options, giving XSMethod1 = "2" and WfmCmd1 =
        ' "2" on close. It also sets Txt_NP1 to "2000", and writing Txt_SN1 renames tab 0 through
        ' its TextChanged handler.
        If Lst_scopes1.Text = "TDS200" Then
            Opt_XS1_1.Checked = True
            Opt_cmd1_1.Checked = True
            Txt_BD1.Text = "8"
            Txt_NP1.Text = "2500"
            Txt_SN1.Text = "TDS200"
        End If
        If Lst_scopes1.Text = "TDS600" Then
            Opt_XS1_2.Checked = True
            Opt_cmd1_2.Checked = True
            Txt_BD1.Text = "8"
            Txt_NP1.Text = "2000"
            Txt_SN1.Text = "TDS600"
        End If
    End Sub

    ''' <summary>
    ''' Same presets as slot 1, applied to slot 2's controls and tab 1.
    ''' </summary>
    Private Sub Lst_Scopes2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lst_Scopes2.SelectedIndexChanged
        If Lst_Scopes2.Text = "TDS200" Then
            Opt_XS2_1.Checked = True
            Opt_cmd2_1.Checked = True
            Txt_BD2.Text = "8"
            Txt_NP2.Text = "2500"
            Txt_SN2.Text = "TDS200"
        End If
        If Lst_Scopes2.Text = "TDS600" Then
            Opt_XS2_2.Checked = True
            Opt_cmd2_2.Checked = True
            Txt_BD2.Text = "8"
            Txt_NP2.Text = "2000"
            Txt_SN2.Text = "TDS600"
        End If
    End Sub

    ''' <summary>
    ''' Same presets for slot 3, renaming tab 2.
    ''' </summary>
    Private Sub Lst_Scopes3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lst_Scopes3.SelectedIndexChanged
        If Lst_Scopes3.Text = "TDS200" Then
            Opt_XS3_1.Checked = True
            Opt_cmd3_1.Checked = True
            Txt_BD3.Text = "8"
            Txt_NP3.Text = "2500"
            Txt_SN3.Text = "TDS200"
        End If
        If Lst_Scopes3.Text = "TDS600" Then
            Opt_XS3_2.Checked = True
            Opt_cmd3_2.Checked = True
            Txt_BD3.Text = "8"
            Txt_NP3.Text = "2000"
            Txt_SN3.Text = "TDS600"
        End If
    End Sub

    ''' <summary>
    ''' Same presets for slot 4, renaming tab 3.
    ''' </summary>
    Private Sub Lst_Scopes4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lst_Scopes4.SelectedIndexChanged
        If Lst_Scopes4.Text = "TDS200" Then
            Opt_XS4_1.Checked = True
            Opt_cmd4_1.Checked = True
            Txt_BD4.Text = "8"
            Txt_NP4.Text = "2500"
            Txt_SN4.Text = "TDS200"
        End If
        If Lst_Scopes4.Text = "TDS600" Then
            Opt_XS4_2.Checked = True
            Opt_cmd4_2.Checked = True
            Txt_BD4.Text = "8"
            Txt_NP4.Text = "2000"
            Txt_SN4.Text = "TDS600"
        End If
    End Sub

End Class
