#Region "Imports and Option Statements"

Imports MSChart20Lib
Imports Microsoft.VisualBasic.Compatibility

#End Region

Partial Public Class Form1

    Inherits System.Windows.Forms.Form

#Region "Menu Actions"

#Region "Wave Math Menu Actions"

    ''' <summary>
    ''' Fills both operand lists from the ten tab captions, then applies the chosen operation to two
    ''' stored waveforms or to one waveform and a constant. The result is graphed into the slot
    ''' typed on the form, and the operation is logged.
    ''' </summary>
    Private Sub Mnu_WaveMath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_WaveMath.Click

        Dim constant As Single
        Dim array1(,) As Single
        Dim array2(,) As Single
        ' This 2x2 placeholder is what gets graphed if no operation option is checked.
        Dim newarray(1, 1) As Single
        Dim ConstFound As Boolean = False
        Dim ConvCheck As Boolean = False
        Dim GN1 As Integer
        Dim GN2 As Integer
        Dim logstring As String = ""
        Dim IsDataSet As Boolean = False
        Dim GrType1, GrType2 As Short
        Dim OpName1, OpName2 As String
        Dim ValidDataset As Boolean = False

        ' Covers every step below, including a non-numeric Txt_GN in the CInt calls. Any such
        ' failure ends in the generic message.
        On Error GoTo ErrHandler

        'Gets operand names and populates the appropriate Lists in Wave Math form
        Frm_wavemath.Lst_Oper1.Items.Clear()
        Frm_wavemath.Lst_Oper2.Items.Clear()
        ' Assumes exactly ten tab pages. Each operand's name is later matched against these
        ' captions.
        For m As Integer = 0 To 9
            Dim thisBox As String = Tab1.TabPages.Item(m).Text
            Frm_wavemath.Lst_Oper1.Items.Insert(m, thisBox)
            Frm_wavemath.Lst_Oper2.Items.Insert(m, thisBox)
        Next

        'Show WaveMath Form
        Frm_wavemath.ShowDialog()
        Me.Focus()
        ' A Tag of 0 from the dialog means nothing should be done.
        If Frm_wavemath.Tag = 0 Then Exit Sub


        'Gets operand names and stores appropriate value in local variables
        OpName1 = Frm_wavemath.Lst_Oper1.Text
        OpName2 = Frm_wavemath.Lst_Oper2.Text

        'Determines if Second Operand is a constant or a DataSet
        For m As Integer = 0 To 9
            Dim thisBox As String = Tab1.TabPages.Item(m).Text
            If OpName1 = thisBox Then ValidDataset = True
            ' A second operand that matches no tab caption is taken as a constant rather than
            ' rejected. Only the first operand must name a tab.
            If OpName2 = thisBox Then IsDataSet = True
        Next

        If Not ValidDataset Then GoTo NotValid

        'Get Constant
        If Not IsDataSet Then
            ' Val reads only the leading number, so "2.5V" gives 2.5 and text with no leading
            ' number gives 0 without raising an error.
            constant = Val(OpName2)
            ConstFound = True
        End If


        'Retrieves necessary items for first DataDet operand and stores in local variables
        GN1 = GetGraphnumber(OpName1)
        GrType1 = GetGraphType(GN1)
        array1 = GetArray(GN1)

        'If second operand is a dataset then it retrieves necessary items and stores in local variables
        If Not ConstFound Then
            'Retrieves necessary items for second DataDet operand and stores in local variables
            GN2 = GetGraphnumber(OpName2)
            ' The graph types are compared before the second array is fetched. A volts set is
            ' never combined with a histogram or FFT set.
            GrType2 = GetGraphType(GN2)

            'Checks to ensure that the data types are the same
            If GrType1 <> GrType2 Then
                MsgBox("Data types do not match.", MsgBoxStyle.Information, "ScopeComm")
                Exit Sub
            End If

            array2 = GetArray(GN2)


            'Checks to ensure that datasets have the same sizes and time bases
            ConvCheck = Checksize(array1, array2)
            If Not ConvCheck Then GoTo BadSize
            ConvCheck = False
            ' Runs only after Checksize passes, since CheckTime reads fixed entries of both
            ' arrays.
            ConvCheck = CheckTime(array1, array2)
            If Not ConvCheck Then GoTo BadTime

            'Performs selected operation on Data Sets returns result in form of array
            If Frm_wavemath.Opt_Sum.Checked Then newarray = WaveMath.ArrayMath.SumOf(array1, array2)
            If Frm_wavemath.Opt_Diff.Checked Then newarray = WaveMath.ArrayMath.DiffOf(array1, array2)
            If Frm_wavemath.Opt_Prod.Checked Then newarray = WaveMath.ArrayMath.ProdOf(array1, array2)
            If Frm_wavemath.Opt_Div.Checked Then newarray = WaveMath.ArrayMath.DivOf(array1, array2)

            'Writes operation information to log string
            If Frm_wavemath.Opt_Sum.Checked Then logstring = _
                "Added waveform " + OpName1 + " to " + OpName2 + " to produce " & Frm_wavemath.Txt_Result.Text
            ' The log names OpName2 as subtracted from OpName1. Keep this wording in step with the
            ' argument order given to DiffOf.
            If Frm_wavemath.Opt_Diff.Checked Then logstring = _
                "Subtracted waveform " + OpName2 + " from " + OpName1 + " to produce " & Frm_wavemath.Txt_Result.Text
            If Frm_wavemath.Opt_Prod.Checked Then logstring = _
                "Multiplied waveform " + OpName1 + " by " + OpName2 + " to produce " & Frm_wavemath.Txt_Result.Text
            If Frm_wavemath.Opt_Div.Checked Then logstring = _
                "Divided waveform " + OpName1 + " by " + OpName2 + " to produce " & Frm_wavemath.Txt_Result.Text
        End If


        'If second operand is a constant then performs necessary operation on inputted constant and stores in local variables
        If ConstFound Then
            'Performs selected operation on Data Set with constant returns result in form of array
            If Frm_wavemath.Opt_Sum.Checked Then newarray = WaveMath.ArrayMath.SumCOf(array1, constant)
            If Frm_wavemath.Opt_Diff.Checked Then newarray = WaveMath.ArrayMath.DiffCOf(array1, constant)
            If Frm_wavemath.Opt_Prod.Checked Then newarray = WaveMath.ArrayMath.ProdCOf(array1, constant)
            If Frm_wavemath.Opt_Div.Checked Then newarray = WaveMath.ArrayMath.DivCOf(array1, constant)

            'Writes operation information to log string
            If Frm_wavemath.Opt_Sum.Checked Then _
            logstring = "Added constant " + CStr(constant) + " to " + OpName1 + " to produce " & Frm_wavemath.Txt_Result.Text
            If Frm_wavemath.Opt_Diff.Checked Then _
            logstring = "Subtracted constant " + CStr(constant) + " from " + OpName1 + " to produce " & Frm_wavemath.Txt_Result.Text
            If Frm_wavemath.Opt_Prod.Checked Then _
            logstring = "Multiplied waveform " + OpName1 + " by " + CStr(constant) + " to produce " & Frm_wavemath.Txt_Result.Text
            If Frm_wavemath.Opt_Div.Checked Then _
            logstring = "Divided waveform " + OpName1 + " by " + CStr(constant) + " to produce " & Frm_wavemath.Txt_Result.Text
        End If

        'Displays DataSet result of math operation in Graph
        'Check the HORZ mode
        If GrType1 = 0 Then
            GraphData(newarray, CInt(Frm_wavemath.Txt_GN.Text), Frm_wavemath.Txt_Result.Text, "volts")
        End If
        If GrType1 = 1 Then
            GraphData(newarray, CInt(Frm_wavemath.Txt_GN.Text), Frm_wavemath.Txt_Result.Text, "hist")
        End If
        If GrType1 = 2 Then
            GraphData(newarray, CInt(Frm_wavemath.Txt_GN.Text), Frm_wavemath.Txt_Result.Text, "fft")
        End If

        'Writes information of operation to Status Bar
        StatusBar1.Panels.Item(1).Text = logstring
        ' An empty logstring is logged if no operation option was checked.
        LOgger.Input.Add2Log(logstring)
        Exit Sub


' These labels are reached only by GoTo. Each one ends with Exit Sub so control never falls into
' the next label.
BadSize:
        MsgBox("Data Sets do not have the same dimensions.  Operation cannot be performed.", MsgBoxStyle.Exclamation, "ScopeComm Error")
        Exit Sub

BadTime:
        MsgBox("Data Sets do not have the same time base.  Operation cannot be performed.", MsgBoxStyle.Exclamation, "ScopeComm Error")
        Exit Sub

ErrHandler:     ' Error-handling routine.
        MsgBox("Unknown error encountered in Waveform Math.", MsgBoxStyle.Exclamation, "ScopeComm Error")
        Exit Sub

NotValid:
        MsgBox("Did not recognize value as either a constant or a data set.", MsgBoxStyle.Exclamation, "ScopeComm Error")
        Exit Sub

    End Sub

#End Region

#Region "Advanced Waveform Operations"

    ''' <summary>
    ''' Runs an FFT, a histogram or a regression on stored waveforms. Any error below, such as a
    ''' non-numeric graph number, ends in the generic message.
    ''' </summary>
    Private Sub Mnu_AdvOps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_AdvOps.Click
        Dim array1(,) As Single
        ' A placeholder. It is replaced only on the regression path, the only one that uses a
        ' second operand.
        Dim array2(1, 1) As Single
        Dim GN1 As Integer
        Dim GN2 As Integer
        Dim OpName1 As String
        Dim OpName2 As String = ""
        Dim Resultarray(,) As Single
        Dim ValidOperand As Boolean = False
        Dim idx As Integer
        Dim ConvCheck As Boolean = False
        Dim GrType1, GrType2 As Short
        Dim IsDataset As Boolean = False
        Dim FitResults As String = ""
        On Error GoTo ErrHandler

        'Gets available Operands and populates appropriate boxes in Advanced Operations from
        Frm_AdvWaveOps.Lst_Oper1.Items.Clear()
        Frm_AdvWaveOps.Lst_Oper2.Items.Clear()
        For m As Integer = 0 To 9
            Dim boxes As String = Tab1.TabPages.Item(m).Text
            Frm_AdvWaveOps.Lst_Oper1.Items.Insert(m, boxes)
            Frm_AdvWaveOps.Lst_Oper2.Items.Insert(m, boxes)
        Next

        'Shows Advanced Operations form
        Frm_AdvWaveOps.ShowDialog()
        Me.Focus()
        ' A Tag of 0 from the dialog means nothing should be done.
        If Frm_AdvWaveOps.Tag = 0 Then Exit Sub


        'Gets Operand names and stores appropriate values in local operands
        OpName1 = Frm_AdvWaveOps.Lst_Oper1.Text
        ' The first operand must match one of the ten tab captions. Unlike in Waveform Math, no
        ' constant is accepted.
        For idx = 0 To 9
            Dim chkTab As String = Tab1.TabPages.Item(idx).Text
            If OpName1 = chkTab Then ValidOperand = True
        Next
        If Not ValidOperand Then GoTo NotValid

        'Retrieves necessary items for first DataDet. operand
        GN1 = GetGraphnumber(OpName1)
        GrType1 = GetGraphType(GN1)
        array1 = GetArray(GN1)

        'Gets necessary items for second operand if operations are the regressions
        If Frm_AdvWaveOps.Opt_Regress.Checked Then
            ' The second list is read and checked only for a regression. For FFT and histogram its
            ' selection is ignored.
            OpName2 = Frm_AdvWaveOps.Lst_Oper2.Text
            For n As Integer = 0 To 9
                Dim chktab = Tab1.TabPages.Item(n).Text
                If OpName2 = chktab Then IsDataset = True
            Next
            If Not IsDataset Then GoTo NotValid

            GN2 = GetGraphnumber(OpName2)
            GrType2 = GetGraphType(GN2)
            array2 = GetArray(GN2)
            ' Same size and time-base checks as in Waveform Math, applied before RegressFit sees
            ' the two arrays.
            ConvCheck = Checksize(array1, array2)
            If Not ConvCheck Then GoTo BadSize
            ConvCheck = False
            ConvCheck = CheckTime(array1, array2)
            If Not ConvCheck Then GoTo BadTime
        End If


        'Performs selected option and stores in local variables
        If Frm_AdvWaveOps.Opt_FFT.Checked Then
            ' FFT input must be graph type 0 (volts/time). Histogram or FFT results cannot be
            ' transformed again.
            If GrType1 > 0 Then
                MsgBox("FFTs can only be applied to volts/time data.", MsgBoxStyle.Information, "ScopeComm")
                Exit Sub
            End If
            Resultarray = WaveMath.Fourier.CalcMagnFFT(array1)

            'Writes operation information to Status Bar
            StatusBar1.Panels.Item(1).Text = "FFT has been performed on " & OpName1 & " to produce " & _
            Frm_AdvWaveOps.Txt_Result.Text & "."

            GraphData(Resultarray, CInt(Frm_AdvWaveOps.Txt_GN.Text), Frm_AdvWaveOps.Txt_Result.Text, "fft")
        End If

        ' Each branch writes its own text to status panel 1, and that panel's text is what the
        ' final log call records. A new branch must set it too, or the previous status message
        ' gets logged.
        If Frm_AdvWaveOps.Opt_Hist.Checked Then
            If GrType1 > 0 Then
                MsgBox("Histograms can only be applied to volts/time data.", MsgBoxStyle.Information, "ScopeComm")
                Exit Sub
            End If
            Resultarray = WaveMath.Histogram.HistogramMono(array1)

            'Writes operation information to Status Bar
            StatusBar1.Panels.Item(1).Text = "Histogram has been performed on " & OpName1 & " to produce " & _
            Frm_AdvWaveOps.Txt_Result.Text & "."

            'Displays result of selected operation
            GraphData(Resultarray, CInt(Frm_AdvWaveOps.Txt_GN.Text), Frm_AdvWaveOps.Txt_Result.Text, "hist")
        End If

        If Frm_AdvWaveOps.Opt_Regress.Checked Then
            ' GrType2 is set only on the regression path, so both operands must be volts/time
            ' here.
            If GrType1 > 0 Or GrType2 > 0 Then
                MsgBox("Regressions can only be applied to volts/time data.", MsgBoxStyle.Information, "ScopeComm")
                Exit Sub
            End If
            Resultarray = WaveMath.Regression.RegressFit(array1, array2, FitResults)

            'Writes operation information to Status Bar
            StatusBar1.Panels.Item(1).Text = "A regression has been performed on " & OpName1 & " and " & OpName2 & " to produce " & _
            Frm_AdvWaveOps.Txt_Result.Text & "."
            ' Panel 0 shows FitResults as it stands after the RegressFit call.
            StatusBar1.Panels.Item(0).Text = FitResults

            'Displays results of operation
            GraphData(Resultarray, CInt(Frm_AdvWaveOps.Txt_GN.Text), Frm_AdvWaveOps.Txt_Result.Text, "volts")
        End If

        'Writes results of operation to LogFile
        LOgger.Input.Add2Log(StatusBar1.Panels.Item(1).Text)
        Exit Sub

BadSize:
        MsgBox("Data Sets do not have the same dimensions.  Operation cannot be performed.", MsgBoxStyle.Exclamation, "ScopeComm Error")
        Exit Sub

BadTime:
        MsgBox("Data Sets do not have the same time base.  Operation cannot be performed.", MsgBoxStyle.Exclamation, "ScopeComm Error")
        Exit Sub

ErrHandler:
        MsgBox("Unknown error encountered in Advanced Operations.", MsgBoxStyle.Exclamation, "ScopeComm Error")
        Exit Sub

NotValid:
        MsgBox("Did not recognize value as a data set.", MsgBoxStyle.Exclamation, "ScopeComm Error")
    End Sub

#End Region

#Region "Live View Menu Actions"



    ''' <summary>
    ''' Starts a polling loop that fetches, scales, graphs and optionally autosaves channel 1 until
    ''' LiveView goes False.
    ''' </summary>
    Private Sub Mnu_Ch1LV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Ch1LV.Click

        Dim bit_nr, bin_wid As Integer
        Dim Source_org As String = ""
        Dim sourcecheck As Boolean = False
        Dim Src1 As String
        Dim Pts As Integer
        ' Clicking a channel that is already live does nothing, so a second loop is not started
        ' for it.
        If Mnu_Ch1LV.Checked Then
        Else

            On Error GoTo ErrHandler
            Mnu_Ch1LV.Checked = True
            Mnu_Ch2LV.Checked = False
            Mnu_Ch3LV.Checked = False
            Mnu_Ch4LV.Checked = False
            ' LiveView is shared by all four channels. Any cancel or error clears it for every
            ' running loop.
            LiveView = True
            Check4Channel("ch1")
            StatusBar1.Panels.Item(1).Text = "Setting up Data Source"

            'Checks and sets data source
            mytvc.WriteString("DATa:source?")
            Src1 = mytvc.ReadString()
            ' The reply is lowercased before comparing, so DAT:SOURCE is sent only when the scope
            ' reports a different source.
            If Src1.ToLower <> "ch1" Then
                mytvc.WriteString("DAT:SOURCE CH1")
                StatusBar1.Panels.Item(1).Text = "Source set to Channel 1"
            End If

            'Stores the waveform parameters
            Pts = CInt(WaveformPara("ch1", "nr_pt"))
            bit_nr = CInt(WaveformPara("ch1", "bit_nr"))
            bin_wid = 5

            If Autosized Then AutoSizeChannel("ch1", bin_wid, Pts, bit_nr)

            On Error GoTo ErrHandler
            ' Another channel's handler can start inside this loop's DoEvents. It then runs
            ' nested, this loop resumes only after it ends, and one cancel stops both.
            While LiveView

                'Loops until Live View is cancelled
                Application.DoEvents()

                'Retrieves data from oscilloscope and stores in array format after conversion to Integers, then performs data array parsing, scaling and store in new array
                ch1arr = Bin2Array(Source_org, 2, Pts, bit_nr, bin_wid)

                'Scales array
                ch1arr = ScaleArray(ch1arr, "ch1")

                'Displays data in graph
                StatusBar1.Panels.Item(1).Text = "Retrieved Binary data from Channel 1.  Data Scaled. Displaying..."
                GraphData(ch1arr, 1, "Channel 1", "volts")
                StatusBar1.Panels.Item(1).Text = "Retrieved Binary data from Channel 1.  Data Scaled. Displayed."

                'Performs AutoSave
                If Autosave Then AutoSaveData(ch1arr, "ch1")

                'Try and update stats
                If RichTextBox1.Visible Then Mnu_GetStats.PerformClick()

                'Queries the data source again
                mytvc.WriteString("DATa:source?")
                Src1 = mytvc.ReadString()
            End While
            Mnu_Ch1LV.Checked = False
        End If
        Exit Sub

ErrHandler:
        MsgBox("Error during LiveView.", MsgBoxStyle.Exclamation, "ScopeComm Error")
        ' Clearing the shared flag also stops any outer live loop this one was nested in.
        LiveView = False
        Mnu_Ch1LV.Checked = False
    End Sub

    ''' <summary>
    ''' The shared flag is cleared and every running loop exits on its next pass. The menu checks
    ''' are reset here as well.
    ''' </summary>
    Private Sub Mnu_CancelLiveView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_CancelLiveView.Click
        LiveView = False
        StatusBar1.Panels.Item(1).Text = "Live View has been cancelled."
        Mnu_Ch3LV.Checked = False
        Mnu_Ch2LV.Checked = False
        Mnu_Ch1LV.Checked = False
        Mnu_Ch4LV.Checked = False
    End Sub

    ''' <summary>
    ''' Same sequence as channel 1, for channel 2 into graph slot 2.
    ''' </summary>
    Private Sub Mnu_Ch2LV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Ch2LV.Click
        Dim bit_nr, bin_wid As Integer
        Dim Source_org As String = ""
        Dim sourcecheck As Boolean = False
        Dim Src1 As String
        Dim Pts As Integer

        If Mnu_Ch2LV.Checked Then
        Else
            On Error GoTo ErrHandler
            Mnu_Ch2LV.Checked = True
            Mnu_Ch1LV.Checked = False
            Mnu_Ch3LV.Checked = False
            Mnu_Ch4LV.Checked = False
            LiveView = True
            Check4Channel("ch2")
            StatusBar1.Panels.Item(1).Text = "Setting up Data Source"

            'Checks and sets data source
            mytvc.WriteString("DATa:source?")
            Src1 = mytvc.ReadString()
            If Src1.ToLower <> "ch2" Then
                mytvc.WriteString("DAT:SOURCE CH2")
                StatusBar1.Panels.Item(1).Text = "Source set to Channel 2"
            End If

            'stores the waveform parameters
            Pts = CInt(WaveformPara("ch2", "nr_pt"))
            bit_nr = CInt(WaveformPara("ch2", "bit_nr"))
            bin_wid = 5

            If Autosized Then AutoSizeChannel("ch2", bin_wid, Pts, bit_nr)

            On Error GoTo ErrHandler
            While LiveView

                'Loops until Live View is cancelled
                Application.DoEvents()

                'Retrieves data from oscilloscope and stores in array format after conversion to Integers, then performs data array parsing, scaling and store in new array
                ch2arr = Bin2Array(Source_org, 2, Pts, bit_nr, bin_wid)

                'Scales array
                ch2arr = ScaleArray(ch2arr, "ch2")
                StatusBar1.Panels.Item(1).Text = "Retrieved Binary data from Channel 2.  Data Scaled. Displaying..."

                'Displays data in graph
                GraphData(ch2arr, 2, "Channel 2", "volts")
                StatusBar1.Panels.Item(1).Text = "Retrieved Binary data from Channel 2.  Data Scaled. Displayed."

                'Performs AutoSave
                If Autosave Then AutoSaveData(ch2arr, "ch2")

                'Try and update stats
                If RichTextBox2.Visible Then Mnu_GetStats.PerformClick()

                'Queries the data source again
                mytvc.WriteString("DATa:source?")
                Src1 = mytvc.ReadString()
            End While
            Mnu_Ch2LV.Checked = False
        End If
        Exit Sub
ErrHandler:
        MsgBox("Error during LiveView.", MsgBoxStyle.Exclamation, "ScopeComm Error")
        LiveView = False
        Mnu_Ch2LV.Checked = False
    End Sub

    ''' <summary>
    ''' The source code comes from Txt_ch3, so this menu can watch any channel that CheckChCode
    ''' accepts. It always graphs into slot 3.
    ''' </summary>
    Private Sub Mnu_Ch3LV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Ch3LV.Click
        Dim bit_nr, bin_wid As Integer
        Dim Ch As String = Txt_ch3.Text
        Dim Source_org As String = ""

        ' Validated before the error trap is set, so an invalid code returns silently.
        If Not CheckChCode(Ch) Then Exit Sub

        On Error GoTo ErrHandler
        Dim Src1 As String
        Dim Pts As Integer
        Dim sourcecheck As Boolean = False
        If Mnu_Ch3LV.Checked Then
        Else
            On Error GoTo ErrHandler
            Mnu_Ch3LV.Checked = True
            Mnu_Ch2LV.Checked = False
            Mnu_Ch1LV.Checked = False
            Mnu_Ch4LV.Checked = False
            LiveView = True
            Check4Channel(Ch)
            StatusBar1.Panels.Item(1).Text = "Setting up Data Source"

            'Checks and sets data source
            mytvc.WriteString("DATa:source?")

            Src1 = mytvc.ReadString()

            ' Only the reply is lowercased. A code typed with uppercase letters never matches, and
            ' then the source is simply sent again.
            If Src1.ToLower <> Ch Then
                mytvc.WriteString("DAT:SOURCE " & Ch)
                StatusBar1.Panels.Item(1).Text = "Source set to " & Ch
            End If

            'Get the current settings for the channel.
            Pts = CInt(WaveformPara(Ch, "nr_pt"))
            bit_nr = CInt(WaveformPara(Ch, "bit_nr"))
            bin_wid = 5

            If Autosized Then AutoSizeChannel(Ch, bin_wid, Pts, bit_nr)

            On Error GoTo ErrHandler
            While LiveView

                'Loops until Live View is cancelled
                Application.DoEvents()

                'Retrieves data from oscilloscope and stores in array format after conversion to Integers, then performs data array parsing, scaling and store in new array
                ch3arr = Bin2Array(Source_org, 2, Pts, bit_nr, bin_wid)

                'Scales array
                ch3arr = ScaleArray(ch3arr, Ch)
                StatusBar1.Panels.Item(1).Text = "Retrieved Binary data from Channel 3.  Data Scaled. Displaying..."

                'Displays data in graph
                GraphData(ch3arr, 3, Ch, "volts")
                StatusBar1.Panels.Item(1).Text = "Retrieved Binary data from Channel 3.  Data Scaled. Displayed."

                'Performs AutoSave
                If Autosave Then AutoSaveData(ch3arr, Ch)

                'Try and update stats
                If RichTextBox3.Visible Then Mnu_GetStats.PerformClick()

                'Queries the data source again
                mytvc.WriteString("DATa:source?")
                Src1 = mytvc.ReadString()
            End While
            Mnu_Ch3LV.Checked = False
        End If
        Exit Sub
ErrHandler:
        MsgBox("Error during LiveView.", MsgBoxStyle.Exclamation, "ScopeComm Error")
        LiveView = False
        Mnu_Ch3LV.Checked = False
    End Sub

    ''' <summary>
    ''' Same as the third live view, with the code taken from Txt_Ch4 and graph slot 4.
    ''' </summary>
    Private Sub Mnu_Ch4LV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Ch4LV.Click
        'Sets the channel earlier
        Dim bit_nr, bin_wid As Integer
        Dim Ch As String = Txt_Ch4.Text
        Dim Source_org As String = ""

        'check the channel code and bail if it is in error.
        If Not CheckChCode(Ch) Then Exit Sub


        ' Set after CheckChCode, so a rejected code returns without a message.
        On Error GoTo ErrHandler
        Dim Src1 As String
        Dim Pts As Integer
        Dim sourcecheck As Boolean = False
        If Mnu_Ch4LV.Checked Then
        Else
            On Error GoTo ErrHandler
            Mnu_Ch4LV.Checked = True
            Mnu_Ch2LV.Checked = False
            Mnu_Ch1LV.Checked = False
            Mnu_Ch3LV.Checked = False
            LiveView = True
            Check4Channel(Ch)
            StatusBar1.Panels.Item(1).Text = "Setting up Data Source"

            'Checks and sets data source
            mytvc.WriteString("DATa:source?")
            Src1 = mytvc.ReadString()
            If Src1.ToLower <> Ch Then
                mytvc.WriteString("DAT:SOURCE " & Ch)
                StatusBar1.Panels.Item(1).Text = "Source set to " & Ch
            End If

            'Stores the waveform parameters
            Pts = CInt(WaveformPara(Ch, "nr_pt"))
            bit_nr = CInt(WaveformPara(Ch, "bit_nr"))
            bin_wid = 5

            If Autosized Then AutoSizeChannel(Ch, bin_wid, Pts, bit_nr)

            On Error GoTo ErrHandler
            While LiveView

                'Loops until Live View is cancelled
                Application.DoEvents()

                'Retrieves data from oscilloscope and stores in array format after conversion to Integers, then performs data array parsing, scaling and store in new array
                ch4arr = Bin2Array(Source_org, 2, Pts, bit_nr, bin_wid)

                'Scales array
                ch4arr = ScaleArray(ch4arr, Ch)
                StatusBar1.Panels.Item(1).Text = "Retrieved Binary data from Channel 4.  Data Scaled. Displaying..."

                'Displays data in graph
                GraphData(ch4arr, 4, Ch, "volts")
                StatusBar1.Panels.Item(1).Text = "Retrieved Binary data from Channel 4.  Data Scaled. Displayed."

                'Performs AutoSave
                If Autosave Then AutoSaveData(ch4arr, Ch)

                'Try and update stats
                If RichTextBox4.Visible Then Mnu_GetStats.PerformClick()

                'Queries the data source again
                mytvc.WriteString("DATa:source?")
                Src1 = mytvc.ReadString()
            End While
            Mnu_Ch4LV.Checked = False
        End If
        Exit Sub

ErrHandler:
        MsgBox("Error during LiveView.", MsgBoxStyle.Exclamation, "ScopeComm Error")
        LiveView = False
        Mnu_Ch4LV.Checked = False
    End Sub

#End Region

#Region "Popup Menu Actions"

    Private Sub Chart1_MouseUpEvent(ByVal sender As System.Object, ByVal e As AxMSChart20Lib._DMSChartEvents_MouseUpEvent) Handles Chart1.MouseUpEvent
        ' Button code 2 is the right mouse button, and only a right click opens the popup menu at
        ' the cursor.
        If e.button.ToString = "2" Then PopUp.Show(Me, New System.Drawing.Point(e.x, e.y))
    End Sub

    Private Sub Mnu_PopProps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_PopProps.Click
        Mnu_GraphProperties.PerformClick()
    End Sub

    Private Sub Mnu_PopSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_PopSave.Click
        Mnu_SaveData.PerformClick()
    End Sub

    Private Sub Mnu_PopCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_PopCopy.Click
        Mnu_SaveImage.PerformClick()
    End Sub

#Region "Move Data"

    ''' <summary>
    ''' Only slots 5 to 9 are offered as destinations. Slots 1 to 4 are written by the live channel
    ''' views.
    ''' </summary>
    Private Sub Mnu_G5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_G5.Click
        MoveData(5)
    End Sub

    Private Sub Mnu_G6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_G6.Click
        MoveData(6)
    End Sub

    Private Sub Mnu_G7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_G7.Click
        MoveData(7)
    End Sub

    Private Sub Mnu_G8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_G8.Click
        MoveData(8)
    End Sub

    Private Sub Mnu_G9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_G9.Click
        MoveData(9)
    End Sub

#End Region

#End Region

#End Region
#Region "Form Subs"
    ''' <summary>
    ''' True only when both dimensions have equal upper bounds. The contents are not compared, and
    ''' the result defaults to False.
    ''' </summary>
    Private Function Checksize(ByRef arr1(,) As Single, ByRef arr2(,) As Single) As Boolean
        Dim dimy_1, dimy_2 As Integer
        Dim dimx_1, dimx_2 As Integer
        dimx_1 = UBound(arr1, 1)
        dimy_1 = UBound(arr1, 2)
        dimx_2 = UBound(arr2, 1)
        dimy_2 = UBound(arr2, 2)

        ' For example, bounds (499, 9) against (499, 9) pass, and (499, 9) against (999, 9) fail.
        If dimx_1 = dimx_2 And dimy_1 = dimy_2 Then Checksize = True
    End Function

    ''' <summary>
    ''' Reads entries 3, 5 and 8 at first index 0, so both arrays need a second-dimension upper
    ''' bound of at least 8. The values must match exactly as Singles.
    ''' </summary>
    Private Function CheckTime(ByRef arr1(,) As Single, ByRef arr2(,) As Single) As Boolean
        'checks to ensure that time bases are the same
        If arr1(0, 3) = arr2(0, 3) And arr1(0, 5) = arr2(0, 5) And arr1(0, 8) = arr2(0, 8) Then CheckTime = True
    End Function

    ''' <summary>
    ''' Returns a 1-based slot number, which is the tab index plus 1. If no caption matches it
    ''' returns 0, and with duplicate captions the last match wins.
    ''' </summary>
    Private Function GetGraphnumber(ByRef sname As String) As Integer
        Dim gn As Integer
        For idx As Integer = 0 To 9
            Dim chktab As String = Tab1.TabPages.Item(idx).Text
            If sname = chktab Then gn = idx + 1
        Next
        GetGraphnumber = gn
    End Function

    ''' <summary>
    ''' The stored array is returned, not a copy, so writing to the result changes that slot's data.
    ''' A slot outside 1 to 10 yields a 2x2 array of zeros.
    ''' </summary>
    Private Function GetArray(ByRef gn As Integer) As Single(,)
        Dim chart(1, 1) As Single
        Dim garray(,) As Single
        garray = chart
        If gn = 1 Then garray = ch1arr
        If gn = 2 Then garray = ch2arr
        If gn = 3 Then garray = ch3arr
        If gn = 4 Then garray = ch4arr
        If gn = 5 Then garray = ch5arr
        If gn = 6 Then garray = ch6arr
        If gn = 7 Then garray = ch7arr
        If gn = 8 Then garray = ch8arr
        If gn = 9 Then garray = ch9arr
        If gn = 10 Then garray = ch10arr
        GetArray = garray
    End Function

    ''' <summary>
    ''' A slot outside 1 to 10 yields 0, which callers treat as volts/time data.
    ''' </summary>
    Private Function GetGraphType(ByRef gn As Integer) As Short
        Dim gt As Short
        If gn = 1 Then gt = TabFreq1
        If gn = 2 Then gt = TabFreq2
        If gn = 3 Then gt = TabFreq3
        If gn = 4 Then gt = TabFreq4
        If gn = 5 Then gt = TabFreq5
        If gn = 6 Then gt = TabFreq6
        If gn = 7 Then gt = TabFreq7
        If gn = 8 Then gt = TabFreq8
        If gn = 9 Then gt = TabFreq9
        If gn = 10 Then gt = TabFreq10
        GetGraphType = gt
    End Function

#End Region

End Class
