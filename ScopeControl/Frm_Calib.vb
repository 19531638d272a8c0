' Reads a scope's waveform scaling values for the selected channel, lets the user edit them, and
' copies them into Form1 fields as a manual calibration for channel 1 or 2. The scope is queried
' and written through Form1.mytvc, and Form1.WaveformPara supplies each value. The TextChanged
' handlers turn the boxes into a preview of seconds per X unit and volts per Y unit. Closing only
' hides the form, so the same instance and its entered values are reused each time it is shown.
' Option Strict Off lets text boxes be assigned straight to numeric variables.
Option Strict Off
Option Explicit On
Public Class Frm_Calib

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Cancel.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Asks the scope for its current data source first, so DAT:SOURCE is sent only when the
    ''' lowercased reply differs from the chosen channel.
    ''' </summary>
    Private Sub Btn_Current_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Current.Click
        Dim temp As String
        Dim chnel As String = ""
        Status2.Panels(0).Text = "Setting up Data Source"
        Form1.mytvc.WriteString("DATa:source?")
        temp = Form1.mytvc.ReadString()

        'take the current channel, and get the corresponding
        'scope current manual configuration, and then, enter it into each text box
        If Opt_Ch1.Checked = True Then
            chnel = "ch1"
            If temp.ToLower <> "ch1" Then
                Form1.mytvc.WriteString("DAT:SOURCE CH1")
                Status2.Panels(0).Text = "Source set to Channel 1"
            End If
        End If


        If Opt_Ch2.Checked = True Then
            chnel = "ch2"
            If temp.ToLower <> "ch2" Then
                Form1.mytvc.WriteString("DAT:SOURCE CH2")
                Status2.Panels(0).Text = "Source set to Channel 2"
            End If
        End If

        Status2.Panels(0).Text = "Retrieving Calibration Information."

        '
        '--> Let's make it easy and get the whole curve attributes
        '
        Txt_NP.Text = Form1.WaveformPara(chnel, "nr_pt")
        Txt_Xincr.Text = Form1.WaveformPara(chnel, "xincr")
        Txt_Ymult.Text = Form1.WaveformPara(chnel, "ymult")
        Txt_Yzero.Text = Form1.WaveformPara(chnel, "yzero")
        Txt_Yoffs.Text = Form1.WaveformPara(chnel, "yoff")
        Txt_Xoffs.Text = Form1.WaveformPara(chnel, "xzero")
        Status2.Panels(0).Text = "Calibration Information Retreived."
    End Sub

    ''' <summary>
    ''' Cancelling the close and hiding keeps the form object alive, so it can be shown again with
    ''' its values.
    ''' </summary>
    Private Sub Frm_Calib_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        e.Cancel = True
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Clears manual calibration for both channels whatever option is selected. The stored Form1
    ''' values are left as they are.
    ''' </summary>
    Private Sub Btn_SetAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_SetAuto.Click
        Form1.ManCalib1 = False
        Form1.ManCalib2 = False
        Status2.Panels(0).Text = "Manual Calibration turned off."
    End Sub


    ''' <summary>
    ''' Each text is assigned unchanged to Form1's per-channel fields. The ManCalib flag is set only
    ''' after all five values are copied.
    ''' </summary>
    Private Sub Btn_Set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Set.Click

        If Opt_Ch1.Checked = True Then
            Form1.Xincr1 = Txt_Xincr.Text
            Form1.Xoffs1 = Txt_Xoffs.Text
            Form1.Ymult1 = Txt_Ymult.Text
            Form1.Yoffs1 = Txt_Yoffs.Text
            Form1.Yzero1 = Txt_Yzero.Text
            Form1.ManCalib1 = True

            Status2.Panels(0).Text = "Manual Calibration is set for Channel 1."
        End If
        If Opt_Ch2.Checked = True Then
            Form1.Xincr2 = Txt_Xincr.Text
            Form1.Xoffs2 = Txt_Xoffs.Text
            Form1.Ymult2 = Txt_Ymult.Text
            Form1.Yoffs2 = Txt_Yoffs.Text
            Form1.Yzero2 = Txt_Yzero.Text
            Form1.ManCalib2 = True

            Status2.Panels(0).Text = "Manual Calibration is set for Channel 2."
        End If

    End Sub

    Private Sub Txt_Xincr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Xincr.TextChanged

        ' Any failed conversion, such as an empty or non-numeric box, jumps to L0 and shows the
        ' blank placeholder.
        On Error GoTo L0
        Dim incr As Single
        Dim offs As Single
        Dim np As Integer
        Dim time As Single

        incr = Txt_Xincr.Text
        offs = Txt_Xoffs.Text
        np = Txt_NP.Text
        time = 0
        ' "/" is floating division. For example, np = 2500 and incr = 0.0004 give 2500 / 10 = 250,
        ' and 250 * 0.0004 = 0.1 seconds.
        time = np / 10 * incr
        Txt_TimeUnit.Text = "1 X scope unit = " & time & " seconds"
        Exit Sub
L0:
        Txt_TimeUnit.Text = "1 X scope unit = ___ seconds"

    End Sub

    ''' <summary>
    ''' Repeats the Xincr preview so that editing either X box refreshes the time text.
    ''' </summary>
    Private Sub Txt_Xoffs_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Xoffs.TextChanged
        On Error GoTo L0
        Dim incr As Single
        Dim offs As Single
        Dim np As Integer
        Dim time As Single

        incr = Txt_Xincr.Text
        offs = Txt_Xoffs.Text
        np = Txt_NP.Text
        time = 0
        time = np / 10 * incr
        Txt_TimeUnit.Text = "1 X scope unit = " & time & " seconds"
        Exit Sub
L0:
        Txt_TimeUnit.Text = "1 X scope unit = ___ seconds"

    End Sub


    Private Sub Txt_Ymult_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Ymult.TextChanged
        On Error GoTo L0
        Dim mult As Single
        Dim offs As Single
        Dim zero As Single
        Dim volts As Single

        mult = Txt_Ymult.Text
        offs = Txt_Yoffs.Text
        zero = Txt_Yzero.Text
        volts = 0

        ' offs and zero cancel out, so the result is always 25 * mult. For example, mult = 0.04
        ' gives 1 Volt.
        volts = ((25 - offs) * mult + zero) - (((0 - offs) * mult) + zero)
        Txt_VoltUnit.Text = "1 Y scope unit = " & volts & " Volts"
        Exit Sub
L0:
        Txt_VoltUnit.Text = "1 Y scope unit = ___ Volts"
    End Sub

    ''' <summary>
    ''' Same Y preview as the Ymult handler, so the volt text follows edits to Yzero too.
    ''' </summary>
    Private Sub Txt_Yzero_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Yzero.TextChanged
        On Error GoTo L0
        Dim mult As Single
        Dim offs As Single
        Dim zero As Single
        Dim volts As Single


        mult = Txt_Ymult.Text
        offs = Txt_Yoffs.Text
        zero = Txt_Yzero.Text
        volts = 0


        volts = ((25 - offs) * mult + zero) - (((0 - offs) * mult) + zero)
        Txt_VoltUnit.Text = "1 Y scope unit = " & volts & " Volts"
        Exit Sub

L0:
        Txt_VoltUnit.Text = "1 Y scope unit = ___ Volts"
    End Sub

    ''' <summary>
    ''' Same Y preview again, run when Yoffs changes.
    ''' </summary>
    Private Sub Txt_Yoffs_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Yoffs.TextChanged
        On Error GoTo L0
        Dim mult As Single
        Dim offs As Single
        Dim zero As Single
        Dim volts As Single


        mult = Txt_Ymult.Text
        offs = Txt_Yoffs.Text
        zero = Txt_Yzero.Text
        volts = 0

        volts = ((25 - offs) * mult + zero) - (((0 - offs) * mult) + zero)
        Txt_VoltUnit.Text = "1 Y scope unit = " & volts & " Volts"

        Exit Sub
L0:
        Txt_VoltUnit.Text = "1 Y scope unit = ___ Volts"
    End Sub


    ''' <summary>
    ''' Each click flips Form1.SlowDown and labels the button with the action the next click will
    ''' take.
    ''' </summary>
    Private Sub Btn_Activate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Activate.Click
        If Form1.SlowDown = False Then
            Form1.SlowDown = True
            Btn_Activate.Text = "De-Activate"
        Else
            Form1.SlowDown = False
            Btn_Activate.Text = "Activate"
        End If
        ' ChunkSize is taken from the box on every click, whether the click activates or
        ' de-activates.
        Form1.ChunkSize = Txt_ChunkS.Text
    End Sub


    Private Sub Frm_Calib_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Shows the X conversion formula for the model flag that is set. If both flags are true,
        ' the TDS640 text wins because it is assigned second. If neither is true, the label keeps
        ' its designer text.
        If Form1.TDS210 Then
            Label8.Text = "arr1(0, n) = arr(0, n) * xincr + xoffs"
        End If
        If Form1.TDS640 Then
            Label8.Text = "arr1(0, n) = (arr(0, n)-xoffs) * xincr"
        End If

    End Sub


End Class
