' Moves oscilloscope waveform data between the instrument, two-row Single arrays and CSV files.
' Bin2Array reads a binary curve from mytvc, and Text2Array parses a delimited text curve. In
' these arrays row 0 holds sample positions and row 1 holds raw values. ScaleArray converts raw
' values to physical units with preamble values that WaveformPara queries from the scope, while
' ManScaleArray uses constants stored per channel. Arrays are written through PlotIO.File.SaveWFM,
' either for the graph on the selected tab or by AutoSaveData under a name numbered by the
' form-level counter gc.
Imports TVCLib

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the channel array whose number matches the selected tab's Tag, from 1 to 10. An array
    ''' whose second upper bound is below 2, meaning fewer than three samples, is routed to the
    ''' error message. SaveWFM gets an empty filename, and the name it returns goes to the
    ''' recent-file list.
    ''' </summary>
    Private Sub Btn_SaveData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_SaveData.Click
        Dim err As Integer = 0
        Dim filename As String = ""

        ' Any runtime error, including UBound on an unassigned array, lands on the same message
        ' box.
        On Error GoTo err_saveData
        If Tab1.SelectedTab.Tag = 1 Then
            err = UBound(ch1arr, 2)
            If err < 2 Then GoTo err_saveData
            filename = PlotIO.File.SaveWFM(ch1arr, "", ",", 0)
        End If

        If Tab1.SelectedTab.Tag = 2 Then
            err = UBound(ch2arr, 2)
            If err < 2 Then GoTo err_saveData
            filename = PlotIO.File.SaveWFM(ch2arr, "", ",", 0)
        End If

        If Tab1.SelectedTab.Tag = 3 Then
            err = UBound(ch3arr, 2)
            If err < 2 Then GoTo err_saveData
            filename = PlotIO.File.SaveWFM(ch3arr, "", ",", 0)
        End If

        If Tab1.SelectedTab.Tag = 4 Then
            err = UBound(ch4arr, 2)
            If err < 2 Then GoTo err_saveData
            filename = PlotIO.File.SaveWFM(ch4arr, "", ",", 0)
        End If

        If Tab1.SelectedTab.Tag = 5 Then
            err = UBound(ch5arr, 2)
            If err < 2 Then GoTo err_saveData
            filename = PlotIO.File.SaveWFM(ch5arr, "", ",", 0)
        End If

        If Tab1.SelectedTab.Tag = 6 Then
            err = UBound(ch6arr, 2)
            If err < 2 Then GoTo err_saveData
            filename = PlotIO.File.SaveWFM(ch6arr, "", ",", 0)
        End If

        If Tab1.SelectedTab.Tag = 7 Then
            err = UBound(ch7arr, 2)
            If err < 2 Then GoTo err_saveData
            filename = PlotIO.File.SaveWFM(ch7arr, "", ",", 0)
        End If

        If Tab1.SelectedTab.Tag = 8 Then
            err = UBound(ch8arr, 2)
            If err < 2 Then GoTo err_saveData
            filename = PlotIO.File.SaveWFM(ch8arr, "", ",", 0)
        End If

        If Tab1.SelectedTab.Tag = 9 Then
            err = UBound(ch9arr, 2)
            If err < 2 Then GoTo err_saveData
            filename = PlotIO.File.SaveWFM(ch9arr, "", ",", 0)
        End If

        If Tab1.SelectedTab.Tag = 10 Then
            err = UBound(ch10arr, 2)
            If err < 2 Then GoTo err_saveData
            filename = PlotIO.File.SaveWFM(ch10arr, "", ",", 0)
        End If

        ' If Tag matches none of the cases, filename is still empty here and the status and log
        ' messages are still written.
        Add2RecentFileList(filename)
        StatusBar1.Panels(0).Text = "Data from graph " & Tab1.SelectedTab.Tag & " saved to file."
        Logger.Input.Add2Log("Data from graph " & Tab1.SelectedTab.Tag & " saved to file.")
        Exit Sub
err_saveData:
        MsgBox("Error Saving Data to File.", MsgBoxStyle.Exclamation, "ScopeComm Error")

    End Sub

    ''' <summary>
    ''' Writes one channel array to a CSV file named from Root, the channel and the running counter
    ''' gc, then reports the name on the status bar.
    ''' </summary>
    Public Function AutoSaveData(ByRef arr(,) As Single, ByVal chnl As String) As Boolean
        Dim writestr As String
        Dim filename As String

        On Error GoTo err_auto

        Dim gctext As String
        gctext = gc

        ' Pads gc to three digits. For gc 7, this gives "07", and the next test overwrites it with
        ' "007". gc 42 gives "042", and gc 150 stays "150".
        If gc < 100 Then
            gctext = "0" & gc
        End If

        If gc < 10 Then
            gctext = "00" & gc
        End If

        ' With chnl "2" and gc 7, the name ends in "-2007.csv". The part in front is whatever
        ' FileNames.TakeOff.FileExten returns for Root.
        filename = FileNames.TakeOff.FileExten(Root) & "-" & chnl & gctext & ".csv"
        writestr = PlotIO.File.SaveWFM(arr, filename, ",", 0)

        StatusBar1.Panels(0).Text = "Data saved to " & filename


        ' The counter advances only after SaveWFM returns without error, so a failed save reuses
        ' the same number next time.
        gc = gc + 1

        Exit Function
err_auto:
        MsgBox("Error in AutoSave. Check that filenames are correct.", MsgBoxStyle.Exclamation, "ScopeComm Error")
    End Function

    ''' <summary>
    ''' Reads five preamble values through WaveformPara on every call; each reply string is
    ''' converted to Single on assignment. Y is always (raw - yoff) * ymult + yzero. XscaleMethod
    ''' chooses one of two X forms, and any other value leaves the result all zeros. On error,
    ''' LiveView is switched off and the function returns Nothing.
    ''' </summary>
    Public Function ScaleArray(ByRef arr(,) As Single, ByRef chnl As String) As Single(,)
        Dim scarr(,) As Single

        Dim xx, yy As Integer
        Dim Xinc, Xzero As Single
        Dim Ymul, Yoff, Yzer As Single
        Dim i As Integer
        On Error GoTo Err_ScaleArray
        xx = UBound(arr, 1)
        yy = UBound(arr, 2)
        ' ReDim gives yy + 1 columns but both loops stop at yy - 1, so the last column stays 0.
        ReDim scarr(xx, yy)

        Xinc = WaveformPara(chnl, "xincr")
        Xzero = WaveformPara(chnl, "xzero")
        Ymul = WaveformPara(chnl, "ymult")
        Yzer = WaveformPara(chnl, "yzero")
        Yoff = WaveformPara(chnl, "yoff")

        ' Example: index 10 with xincr 1E-06 and xzero -0.0005 gives x = -0.00049. Raw 140 with
        ' yoff 128, ymult 0.04 and yzero 0 gives y = 0.48.
        If XscaleMethod = 1 Then
            For i = 0 To yy - 1
                scarr(1, i) = (arr(1, i) - Yoff) * Ymul + Yzer
                scarr(0, i) = arr(0, i) * Xinc + Xzero
            Next
        End If

        ' Here xzero is subtracted as a point count. With WfmCmd 2, the "xzero" query asks for
        ' pt_off, so index 10 with pt_off 5 and xincr 1E-06 gives x = 5E-06.
        If XscaleMethod = 2 Then
            For i = 0 To yy - 1
                scarr(1, i) = (arr(1, i) - Yoff) * Ymul + Yzer
                scarr(0, i) = (arr(0, i) - Xzero) * Xinc
            Next
        End If

        Return scarr

Err_ScaleArray:
        LiveView = False
        MsgBox("Error in ScaleArray", MsgBoxStyle.Exclamation, "ScopeComm Error")

    End Function

    ''' <summary>
    ''' Uses the same Y form and linear X form as ScaleArray, but takes the constants from stored
    ''' form fields instead of querying the scope. Only channels "1" and "2" are known. Any other
    ''' name leaves every factor at 0, so each scaled point becomes (0, 0).
    ''' </summary>
    Public Function ManScaleArray(ByRef arr(,) As Single, ByRef chnl As String) As Single(,)
        Dim scarr(,) As Single
        Dim xx, yy As Integer
        Dim Xinc, Xzero As Single
        Dim Ymul, Yoff, Yzer As Single
        Dim i As Integer
        On Error GoTo Err_ManScaleArray
        xx = UBound(arr, 1)
        yy = UBound(arr, 2)
        ReDim scarr(xx, yy)

        If chnl = "1" Then
            Xinc = Xincr1
            Xzero = Xoffs1
            Ymul = Ymult1
            Yzer = Yzero1
            Yoff = Yoffs1
        End If

        If chnl = "2" Then
            Xinc = Xincr2
            Xzero = Xoffs2
            Ymul = Ymult2
            Yzer = Yzero2
            Yoff = Yoffs2
        End If

        For i = 0 To yy - 1
            scarr(1, i) = (arr(1, i) - Yoff) * Ymul + Yzer
            scarr(0, i) = arr(0, i) * Xinc + Xzero
        Next

        Return scarr
Err_ManScaleArray:

        MsgBox("Error in ManScaleArray", MsgBoxStyle.Exclamation)
    End Function


    ''' <summary>
    ''' Sends "Curve?" and reads the reply into text, which the caller also receives through ByRef.
    ''' The return value is set to a 2 by 2 zero array before ReDim replaces temp, so both error
    ''' paths return that small array rather than the sized one.
    ''' </summary>
    Public Function Bin2Array(ByRef text As String, ByVal xs As Integer, ByVal ys As Integer, _
                              ByVal bitd As Integer, ByVal buffs As Integer) As Single(,)


        Dim i As Integer
        Dim udp As String
        Dim buff As Integer

        Dim temp(1, 1) As Single
        Bin2Array = temp
        On Error GoTo err_Bin2Array
        ReDim temp(xs, ys)
        mytvc.WriteString("Curve?")
        text = mytvc.ReadString()

        StatusBar1.Panels(1).Text = "Retrieved Binary data from Scope.  Now scaling..."
        ' Reading starts at index buffs + 1, which skips buffs header characters plus one more,
        ' because Substring counts from 0.
        buff = buffs + 1

        ' Reading ys characters from index buffs + 1 needs at least ys + buffs + 1 characters. For
        ' example, buffs 6 and ys 500 need 507.
        If Len(text) <= (ys + buffs) Then GoTo err_outofdata
        ' Only 8-bit data is decoded: each character's Asc code becomes the raw value, and its
        ' position becomes x. Any other bit depth returns the sized array unfilled.
        If bitd = 8 Then
            For i = 0 To ys - 1
                udp = text.Substring(buff, 1)
                temp(1, i) = Asc(udp)
                temp(0, i) = i
                buff = buff + 1
            Next
        End If

        Return temp

err_Bin2Array:
        MsgBox("Error in Bin2Array, Suggest re-activating and re-initializing the scope.", MsgBoxStyle.Exclamation, "ScopeComm Error")
        LiveView = False
        Exit Function

err_outofdata:
        MsgBox("Error in Bin2Array, Size of data stream was smaller than what was expected. Suggest re-activating and re-initializing the scope.", MsgBoxStyle.Exclamation, "ScopeComm Error")
        LiveView = False
        ' Only the short-data path also clears Form1.PM.DeSavewave.
        Form1.PM.DeSavewave = False

    End Function


    ''' <summary>
    ''' Sets the transfer range from point 1 to nr_pt - 1; for example, nr_pt 2500 sends "DATa:Stop
    ''' 2499". Errors are ignored, so if the query fails NrPt stays 0 and a stop value of -1 is
    ''' sent.
    ''' </summary>
    Private Sub ResetData(ByRef chnl As String)
        Dim NrPt As Integer
        On Error Resume Next
        NrPt = CInt(WaveformPara(chnl, "nr_pt"))
        mytvc.WriteString("DATa:Start 1")
        mytvc.WriteString("DATa:Stop " & NrPt - 1)

    End Sub

    ''' <summary>
    ''' Parses one field per sample into row 1 and leaves row 0 at zero. Each field string is
    ''' converted to Single on assignment, so a non-numeric field jumps to the handler, which
    ''' returns Nothing.
    ''' </summary>
    Public Function Text2Array(ByRef text As String, ByRef xs As Integer, ByRef ys As Integer, _
                               ByRef bitd As Integer, ByRef buffs As Integer, ByRef delm As String) As Single(,)

        Dim mychx(,) As Single
        Dim i, j As Integer
        Dim delta As Integer = 6
        Dim udp As String
        Dim buff As Integer
        Dim bytesPerNr, crlfcnt As Integer


        On Error GoTo Err_Text2Array
        ReDim mychx(xs, ys)
        bytesPerNr = CInt(bitd / 8)
        crlfcnt = 0
        ' Skips the buffs header characters plus the first character, as Bin2Array does.
        buff = 1 + buffs
        ReDim mychx(xs, ys)

        ' Each field is taken as at most delta (6) characters, enough for a 16-bit value such as
        ' -32768; with no delimiter in that span, 6 characters are read and the next one is
        ' skipped. With buffs 0, "#12,-3,40" gives 12, -3, 40.
        For i = 0 To ys - 1
            For j = 0 To delta - 1
                udp = ""
                ' Past the end of text, udp stays "", which ends the field just as a delimiter
                ' would.
                If j + buff < Len(text) Then udp = text.Substring(j + buff, 1)
                If udp = vbCrLf Then
                    crlfcnt = 1
                End If
                If udp = delm Or udp = vbCrLf Or udp = "" Then
                    Exit For
                End If
            Next
            ' When the field reaches the end of text, everything from buff onward is taken instead
            ' of j characters.
            If j + buff + crlfcnt < Len(text) Then
                udp = text.Substring(buff + crlfcnt, j)
            Else
                udp = text.Remove(0, buff + crlfcnt)
            End If
            ' Moves past the field and its single delimiter character.
            buff = buff + j + 1
            crlfcnt = 0
            mychx(1, i) = udp
        Next

        Return mychx

Err_Text2Array:

        MsgBox("Error in Text2Array possibly caused by an incorrect format", MsgBoxStyle.Exclamation)
    End Function


    ''' <summary>
    ''' Pulls one named field out of a semicolon-separated preamble string that has already been
    ''' read, without querying the scope. The names map to field positions 0 to 15, and an unknown
    ''' name keeps xx at 0 and returns the first field. Because info is ByRef, the caller's variable
    ''' is lowercased too.
    ''' </summary>
    Public Shared Function WaveformInfo(ByRef text As String, ByRef info As String) As String
        Dim udp As String = ""
        Dim cnt, i, hopback, hopfront As Integer
        Dim xx As Integer
        cnt = 0
        hopfront = 0
        hopback = 0
        info = info.ToLower
        If info = "byt_nr" Then
            xx = 0
        End If
        If info = "bit_nr" Then
            xx = 1
        End If
        If info = "encdg" Then
            xx = 2
        End If
        If info = "bn_fmt" Then
            xx = 3
        End If
        If info = "byt_or" Then
            xx = 4
        End If
        If info = "nr_pt" Then
            xx = 5
        End If
        If info = "wfid" Then
            xx = 6
        End If
        If info = "pt_fmt" Then
            xx = 7
        End If
        If info = "xincr" Then
            xx = 8
        End If
        If info = "pt_off" Then
            xx = 9
        End If
        If info = "xzero" Then
            xx = 10
        End If
        If info = "xunit" Then
            xx = 11
        End If
        If info = "ymult" Then
            xx = 12
        End If
        If info = "yzero" Then
            xx = 13
        End If
        If info = "yoff" Then
            xx = 14
        End If
        If info = "yunit" Then
            xx = 15
        End If

        ' A field ends at the semicolon that follows it: "1;8;BIN;" with bit_nr stops at the
        ' second semicolon and returns "8". The last field ends at the end of the text.
        For i = 0 To Len(text) - 1
            udp = text.Substring(i, 1)
            If udp = ";" Then
                cnt = cnt + 1
                If cnt = xx + 1 Then Exit For
            End If
        Next
        udp = ";"
        ' Walks back to the previous semicolon. For the first field none is found, so hopback ends
        ' at -1 and the substring starts at 0. For example, "1;8;BIN;" with byt_nr gives "1".
        For hopback = i - 1 To 0 Step -1
            If udp = text.Substring(hopback, 1) Then
                Exit For
            End If
        Next
        ' When no closing semicolon was counted, i is Len(text) after the first loop, so the last
        ' field runs to the end of the text.
        udp = text.Substring(hopback + 1, i - hopback - 1)

        Return udp
    End Function

    ''' <summary>
    ''' Queries one preamble value and returns the reply string unconverted; callers convert it.
    ''' WfmCmd 1 sends the name with no channel, and WfmCmd 2 puts the channel in the header for
    ''' every listed name except bit_nr. Any other WfmCmd returns "". Because info is ByRef, the
    ''' caller's variable is lowercased too.
    ''' </summary>
    Public Shared Function WaveformPara(ByRef chnl As String, ByRef info As String) As String
        Dim query As String = ""
        Dim udp As String = ""
        info = info.ToLower
        WaveformPara = udp
        If WfmCmd = 1 Then
            query = "WFMPre:" & info & "?"
            mytvc.WriteString(query)
            udp = mytvc.ReadString
            WaveformPara = udp
        End If
        If WfmCmd = 2 Then
            If info = "nr_pt" Then
                query = "WFMPre:" & chnl & ":" & info & "?"
            End If
            If info = "bit_nr" Then
                query = "WFMPre:" & info & "?"
            End If
            If info = "xincr" Then
                query = "WFMPre:" & chnl & ":" & info & "?"
            End If
            If info = "ymult" Then
                query = "WFMPre:" & chnl & ":" & info & "?"
            End If
            If info = "yzero" Then
                query = "WFMPre:" & chnl & ":" & info & "?"
            End If
            If info = "yoff" Then
                query = "WFMPre:" & chnl & ":" & info & "?"
            End If
            ' Both xoff and xzero are answered from the channel's pt_off. A name not listed here
            ' leaves query empty, and that empty string is still written and a reply read.
            If info = "xoff" Then
                query = "WFMPre:" & chnl & ":pt_off?"
            End If
            If info = "xzero" Then
                query = "WFMPre:" & chnl & ":pt_off?"
            End If

            mytvc.WriteString(query)
            udp = mytvc.ReadString

            WaveformPara = udp
        End If
        Return WaveformPara
    End Function


End Class
