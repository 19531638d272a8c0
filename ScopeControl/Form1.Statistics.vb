' Computes statistics over 2-D Single arrays laid out as x/y row pairs: even rows hold x values,
' odd rows hold y values, and the last row and last column are spare. It also builds a synthetic
' test waveform and merges waveforms into one array. MaxOf, MinOf and MeanOf scan the y rows of
' every pair, RangeMaxOf and RangeMinOf scan the x rows, and FWHMOf handles a single pair only.
' CombineArray keeps this layout, so its output can be passed straight back to these functions.
' Each chart's PointSelected handler moves a label to the cursor and shows the clicked point.
' SetRegistry stores file and scope settings through SaveSetting under the "ScopeComm" application
' name.
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Series indices are 1-based, so series i takes its legend text from DataName column i-1 of
    ''' the given tab. A blank name leaves that series' existing legend text in place. The legend is
    ''' switched on afterwards in every case.
    ''' </summary>
    Private Function ShowLegend(ByVal tabno As Integer) As Boolean
        MsgBox("Get ShpwLegend to list data names in legend")
        Dim i As Short
        For i = 1 To Chart10.RowCount
            If DataName(tabno, i - 1) <> "" Then
                Chart10.Plot.SeriesCollection(i).LegendText = DataName(tabno, i - 1)
            End If
        Next i
        Chart10.ShowLegend = True

    End Function

    ''' <summary>
    ''' Returns arr2's pairs followed by one more pair taken from arr1 rows 0 and 1, plus a new
    ''' spare row. For example, arr2 with row UBound 2 (one pair and a spare) gives arr3 with row
    ''' UBound 4: arr2's pair goes to rows 0 and 1, arr1's pair to rows 2 and 3, and row 4 is left
    ''' at zero.
    ''' </summary>
    Private Function CombineArray(ByRef arr1(,) As Single, ByRef arr2(,) As Single) As Single(,)
        Dim arr3(,) As Single
        Dim i, j As Integer
        Dim rows, cols As Integer

        rows = UBound(arr2, 1)
        Dim cols1 = UBound(arr1, 2)
        Dim cols2 = UBound(arr2, 2)

        ' The result is as wide as the wider input, and the column bounds count the spare column.
        ' When both are equal, cols2 is used.
        If cols2 >= cols1 Then cols = cols2
        If cols1 > cols2 Then cols = cols1

        ' Two extra rows give room for arr1's pair while keeping a spare last row.
        rows = rows + 2

        ReDim arr3(rows, cols)

        ' Copies arr2 rows 0 to UBound-1, which drops its spare row. Only columns below cols2 are
        ' copied, so the spare column is skipped.
        For i = 0 To rows - 3
            For j = 0 To cols2 - 1
                arr3(i, j) = arr2(i, j)
            Next
        Next i


        ' arr1's pair lands in the two rows just before the new spare. If arr1 is narrower than
        ' arr2, the rest of those rows stays zero.
        For j = 0 To cols1 - 1
            arr3(rows - 2, j) = arr1(0, j)
            arr3(rows - 1, j) = arr1(1, j)
        Next j

        Return arr3

    End Function

    ''' <summary>
    ''' Returns the largest y value over all pairs and sets maxloc to the column where it occurs.
    ''' Because the comparison is strict, a tie keeps the first column found. The scan goes pair by
    ''' pair, then column by column. With no columns to scan, it returns Single.MinValue and leaves
    ''' maxloc as passed in.
    ''' </summary>
    Function MaxOf(ByRef arr(,) As Single, ByRef maxloc As Integer) As Single
        Dim i, j As Integer
        Dim amax As Single = Single.MinValue
        Dim rows, cols As Integer
        rows = UBound(arr, 1)
        cols = UBound(arr, 2)

        ' (rows + 1) \ 2 is the pair count with or without the spare row, so UBound 3 or 4 scans
        ' rows 1 and 3. Column UBound is the spare and is never read.
        For i = 0 To (rows + 1) \ 2 - 1
            For j = 0 To cols - 1
                If arr(1 + 2 * i, j) > amax Then
                    amax = arr(1 + 2 * i, j)
                    maxloc = j
                End If
            Next j
        Next i
        MaxOf = amax
    End Function
    ''' <summary>
    ''' Mirrors MaxOf for the smallest y value. Here minloc gets the first column reaching that
    ''' value, and Single.MaxValue is returned when nothing is scanned.
    ''' </summary>
    Function MinOf(ByRef arr(,) As Single, ByRef minloc As Integer) As Single
        Dim i, j As Integer
        Dim amin As Single = Single.MaxValue
        Dim rows, cols As Integer
        rows = UBound(arr, 1)
        cols = UBound(arr, 2)
        For i = 0 To (rows + 1) \ 2 - 1
            For j = 0 To cols - 1
                If arr(1 + 2 * i, j) < amin Then
                    amin = arr(1 + 2 * i, j)
                    minloc = j
                End If
            Next j
        Next i
        MinOf = amin
    End Function

    ''' <summary>
    ''' Uses the same scan as MaxOf but reads the even x rows, so the result is the right end of the
    ''' x extent.
    ''' </summary>
    Function RangeMaxOf(ByRef arr(,) As Single, ByRef maxloc As Integer) As Single
        Dim i, j As Integer
        Dim amax As Single = Single.MinValue
        Dim rows, cols As Integer
        rows = UBound(arr, 1)
        cols = UBound(arr, 2)

        For i = 0 To (rows + 1) \ 2 - 1
            For j = 0 To cols - 1
                If arr(2 * i, j) > amax Then
                    amax = arr(2 * i, j)
                    maxloc = j
                End If
            Next j
        Next i
        RangeMaxOf = amax
    End Function

    ''' <summary>
    ''' Reads the even x rows like RangeMaxOf and returns the smallest x value, which is the left
    ''' end of the x extent.
    ''' </summary>
    Function RangeMinOf(ByRef arr(,) As Single, ByRef minloc As Integer) As Single
        Dim i, j As Integer
        Dim amin As Single = Single.MaxValue
        Dim rows, cols As Integer
        rows = UBound(arr, 1)
        cols = UBound(arr, 2)
        For i = 0 To (rows + 1) \ 2 - 1
            For j = 0 To cols - 1
                If arr(2 * i, j) < amin Then
                    amin = arr(2 * i, j)
                    minloc = j
                End If
            Next j
        Next i
        RangeMinOf = amin
    End Function


    ''' <summary>
    ''' Returns the average of every y value across all pairs, and reports through np the number of
    ''' columns used per pair. The spare column is excluded from that count.
    ''' </summary>
    Function MeanOf(ByRef arr(,) As Single, ByRef np As Integer) As Single
        Dim i, j As Integer
        Dim mean As Single
        Dim rows, cols As Integer
        rows = UBound(arr, 1)
        cols = UBound(arr, 2)
        np = cols
        mean = 0
        For i = 0 To (rows + 1) \ 2 - 1
            For j = 0 To cols - 1
                mean += arr(1 + 2 * i, j)
            Next j
        Next i
        ' The divisor is columns times pairs. For arr(2, 100) that is 100 columns and (2 + 1) \ 2
        ' = 1 pair, so the sum is divided by 100.
        MeanOf = mean / (np * ((rows + 1) \ 2))
    End Function

    ''' <summary>
    ''' Measures the full width at half maximum of the first pair. It finds the peak y, walks
    ''' outward to the first sample below half the peak on each side, and linearly interpolates the
    ''' x of each crossing.
    ''' </summary>
    Function FWHMOf(ByRef arr(,) As Single) As Single
        Dim j As Integer
        Dim amax As Single = Single.MinValue
        Dim maxloc As Integer
        Dim xa, xb As Single
        Dim rows, cols As Integer

        xa = 0
        xb = 0
        maxloc = 0
        rows = UBound(arr, 1)
        cols = UBound(arr, 2)
        ' Any runtime error jumps to L3, so the result becomes 0 instead of raising. This includes
        ' the left walk running past column 0 when there is no crossing on that side.
        On Error GoTo L3
        ' A row UBound above 2 means more than one pair, and that case goes straight to the 0
        ' result.
        If rows <= 2 Then
            'calculate x at max y
            For j = 0 To cols - 1
                If arr(1, j) > amax Then
                    amax = arr(1, j)
                    maxloc = j
                End If
            Next j

            'calculate xa
            For j = maxloc To 0 Step -1
                ' On exit, j is the first column left of the peak that is below half, so column
                ' j+1 is still above half.
                If arr(1, j) < amax / 2 Then
                    ' Worked case: amax 10, column j at x 1.0 with y 4, and column j+1 at x 1.5
                    ' with y 6. The interpolation below gives xa = 1.0 + 0.5 * (5 - 4) / (6 - 4) =
                    ' 1.25.
                    xa = arr(0, j)
                    Exit For
                End If
            Next j
            ' xa is interpolated between the samples at j and j + 1 on either side of the crossing.
            xa = xa + (arr(0, j + 1) - xa) * (amax / 2 - arr(1, j)) / (arr(1, j + 1) - arr(1, j))

            'calculate xb
            For j = maxloc To cols - 1
                ' Walking right from the peak, the first column below half marks the right
                ' crossing, and j-1 is the last column above half.
                If arr(1, j) < amax / 2 Then
                    xb = arr(0, j)
                    Exit For
                End If
            Next j
            ' xb is interpolated between the last sample above half (j - 1) and the first below it (j).
            xb = arr(0, j - 1) + (arr(0, j) - arr(0, j - 1)) * (amax / 2 - arr(1, j - 1)) / (arr(1, j) - arr(1, j - 1))
            FWHMOf = xb - xa
            Exit Function
        End If
' Reached for arrays with more than one pair and for any error inside the calculation.
L3:     FWHMOf = 0
    End Function

    ''' <summary>
    ''' Builds one pair of np samples. The x values start at -0.005 and step by 0.01 / np; with np =
    ''' 100, column 50 is 0 and column 99 is 0.0049. The y values are a scaled sin(x)/x-like shape
    ''' that is symmetric about column np / 2. If an error occurs, the function returns Nothing.
    ''' </summary>
    Function CreateWave(ByRef np As Integer, ByRef scale As Single) As Single(,)
        ' Bounds of 2 and np add the spare row and the spare column, matching the layout the
        ' statistics functions expect.
        Dim arr(2, np) As Single
        ' Only row 1 of this buffer is filled. It holds half of the curve, indexed by distance
        ' from the centre.
        Dim fd(2, np / 2 + 1) As Single
        Dim i As Integer
        On Error GoTo L3    'handle exceptions

        For i = 0 To np - 1
            arr(0, i) = (i * 1.0E-2 / np) - 5.0E-03
        Next i
        For i = 0 To np / 2 - 1
            ' Sample k is scale * sin(8πk/np) / (k/np). For np = 100 and k = 1, this is scale *
            ' sin(0.2513) / 0.01, about 24.87 * scale.
            fd(1, i) = scale * Sin(8 * PI * i / np) / (i / np)
        Next i
        ' Column np/2 + k takes sample k, which fills the right half.
        For i = np / 2 + 1 To np - 1
            arr(1, i) = fd(1, i - np / 2)
        Next i
        ' Column np/2 - k takes the same sample k as column np/2 + k, which mirrors the right half
        ' onto the left.
        For i = 0 To np / 2 - 1
            arr(1, i) = fd(1, np / 2 - i)
        Next i
        ' fd has row UBound 2, so MaxOf scans its row 1 only. The peak of the half curve becomes
        ' the centre value. Passing i simply lets MaxOf overwrite it with the peak column.
        arr(1, np / 2) = MaxOf(fd, i)
        Return arr
l3:
    End Function

    ''' <summary>
    ''' Moves Lbl_Point1 to the cursor, measured relative to the form and Tab1 and shifted 50 pixels
    ''' up. It then shows the clicked point. Any error, such as a column outside ch1arr, ends the
    ''' handler silently, possibly after the label has already moved.
    ''' </summary>
    Private Sub Chart1_PointSelected(ByVal sender As System.Object, ByVal e As AxMSChart20Lib._DMSChartEvents_PointSelectedEvent) Handles Chart1.PointSelected
        On Error GoTo l3
        Dim pt, val As Single
        Dim LastpointX, LastPointY As Long
        LastpointX = System.Windows.Forms.Cursor.Position.X - (Me.Left + Tab1.Left)
        LastPointY = System.Windows.Forms.Cursor.Position.Y - (Me.Top + Tab1.Top) - 50
        LBl_Point1.Top = LastPointY
        LBl_Point1.Left = LastpointX
        ' e.dataPoint is 1-based, while the arrays are 0-based.
        pt = e.dataPoint - 1
        val = ch1arr(1, pt)
        ' pt is reused: it held the column index, and now it holds that column's x value.
        pt = ch1arr(0, pt)
        LBl_Point1.Text = "Point (" & pt & ", " & val & ")"
        LBl_Point1.Visible = True
l3:
    End Sub

    ''' <summary>
    ''' Reads y from ch2arr but x from ch1arr row 0. Each later handler does the same, so every
    ''' chart's label uses chart 1's x values.
    ''' </summary>
    Private Sub Chart2_PointSelected(ByVal sender As System.Object, ByVal e As AxMSChart20Lib._DMSChartEvents_PointSelectedEvent) Handles Chart2.PointSelected
        On Error GoTo l3
        Dim pt, val As Single
        Dim LastpointX, LastPointY As Long
        LastpointX = System.Windows.Forms.Cursor.Position.X - (Me.Left + Tab1.Left)
        LastPointY = System.Windows.Forms.Cursor.Position.Y - (Me.Top + Tab1.Top) - 50
        Lbl_Point2.Top = LastPointY
        Lbl_Point2.Left = LastpointX
        pt = e.dataPoint - 1
        val = ch2arr(1, pt)
        pt = ch1arr(0, pt)
        Lbl_Point2.Text = "Point (" & pt & ", " & val & ")"
        Lbl_Point2.Visible = True
l3:
    End Sub

    ''' <summary>
    ''' Follows the Chart1 handler with ch3arr for y and Lbl_Point3 for the label.
    ''' </summary>
    Private Sub Chart3_PointSelected(ByVal sender As System.Object, ByVal e As AxMSChart20Lib._DMSChartEvents_PointSelectedEvent) Handles Chart3.PointSelected
        On Error GoTo l3

        Dim pt, val As Single
        Dim LastpointX, LastPointY As Long
        LastpointX = System.Windows.Forms.Cursor.Position.X - (Me.Left + Tab1.Left)
        LastPointY = System.Windows.Forms.Cursor.Position.Y - (Me.Top + Tab1.Top) - 50
        Lbl_Point3.Top = LastPointY
        Lbl_Point3.Left = LastpointX
        pt = e.dataPoint - 1
        val = ch3arr(1, pt)
        pt = ch1arr(0, pt)
        Lbl_Point3.Text = "Point (" & pt & ", " & val & ")"
        Lbl_Point3.Visible = True
l3:
    End Sub

    ''' <summary>
    ''' Follows the Chart1 handler with ch4arr for y and Lbl_Point4 for the label.
    ''' </summary>
    Private Sub Chart4_PointSelected(ByVal sender As System.Object, ByVal e As AxMSChart20Lib._DMSChartEvents_PointSelectedEvent) Handles Chart4.PointSelected
        On Error GoTo l3
        Dim pt, val As Single
        Dim LastpointX, LastPointY As Long
        LastpointX = System.Windows.Forms.Cursor.Position.X - (Me.Left + Tab1.Left)
        LastPointY = System.Windows.Forms.Cursor.Position.Y - (Me.Top + Tab1.Top) - 50
        Lbl_Point4.Top = LastPointY
        Lbl_Point4.Left = LastpointX
        pt = e.dataPoint - 1
        val = ch4arr(1, pt)
        pt = ch1arr(0, pt)
        Lbl_Point4.Text = "Point (" & pt & ", " & val & ")"
        Lbl_Point4.Visible = True
l3:
    End Sub

    ''' <summary>
    ''' Follows the Chart1 handler with ch5arr for y and Lbl_Point5 for the label.
    ''' </summary>
    Private Sub Chart5_PointSelected(ByVal sender As System.Object, ByVal e As AxMSChart20Lib._DMSChartEvents_PointSelectedEvent) Handles Chart5.PointSelected
        On Error GoTo l3
        Dim pt, val As Single
        Dim LastpointX, LastPointY As Long
        LastpointX = System.Windows.Forms.Cursor.Position.X - (Me.Left + Tab1.Left)
        LastPointY = System.Windows.Forms.Cursor.Position.Y - (Me.Top + Tab1.Top) - 50
        Lbl_Point5.Top = LastPointY
        Lbl_Point5.Left = LastpointX
        pt = e.dataPoint - 1
        val = ch5arr(1, pt)
        pt = ch1arr(0, pt)
        Lbl_Point5.Text = "Point (" & pt & ", " & val & ")"
        Lbl_Point5.Visible = True
l3:
    End Sub

    ''' <summary>
    ''' Follows the Chart1 handler with ch6arr for y and Lbl_Point6 for the label.
    ''' </summary>
    Private Sub Chart6_PointSelected(ByVal sender As System.Object, ByVal e As AxMSChart20Lib._DMSChartEvents_PointSelectedEvent) Handles Chart6.PointSelected
        On Error GoTo l3
        Dim pt, val As Single
        Dim LastpointX, LastPointY As Long
        LastpointX = System.Windows.Forms.Cursor.Position.X - (Me.Left + Tab1.Left)
        LastPointY = System.Windows.Forms.Cursor.Position.Y - (Me.Top + Tab1.Top) - 50
        Lbl_Point6.Top = LastPointY
        Lbl_Point6.Left = LastpointX
        pt = e.dataPoint - 1
        val = ch6arr(1, pt)
        pt = ch1arr(0, pt)
        Lbl_Point6.Text = "Point (" & pt & ", " & val & ")"
        Lbl_Point6.Visible = True
l3:
    End Sub

    ''' <summary>
    ''' Follows the Chart1 handler with ch7arr for y and Lbl_Point7 for the label.
    ''' </summary>
    Private Sub Chart7_PointSelected(ByVal sender As System.Object, ByVal e As AxMSChart20Lib._DMSChartEvents_PointSelectedEvent) Handles Chart7.PointSelected
        On Error GoTo l3
        Dim pt, val As Single
        Dim LastpointX, LastPointY As Integer
        LastpointX = System.Windows.Forms.Cursor.Position.X - (Me.Left + Tab1.Left)
        LastPointY = System.Windows.Forms.Cursor.Position.Y - (Me.Top + Tab1.Top) - 50
        Lbl_Point7.Top = LastPointY
        Lbl_Point7.Left = LastpointX
        pt = e.dataPoint - 1
        val = ch7arr(1, pt)
        pt = ch1arr(0, pt)
        Lbl_Point7.Text = "Point (" & pt & ", " & val & ")"
        Lbl_Point7.Visible = True
l3:
    End Sub

    ''' <summary>
    ''' Follows the Chart1 handler with ch8arr for y and Lbl_Point8 for the label.
    ''' </summary>
    Private Sub Chart8_PointSelected(ByVal sender As System.Object, ByVal e As AxMSChart20Lib._DMSChartEvents_PointSelectedEvent) Handles Chart8.PointSelected
        On Error GoTo l3
        Dim pt, val As Single
        Dim LastpointX, LastPointY As Integer
        LastpointX = System.Windows.Forms.Cursor.Position.X - (Me.Left + Tab1.Left)
        LastPointY = System.Windows.Forms.Cursor.Position.Y - (Me.Top + Tab1.Top) - 50
        Lbl_Point8.Top = LastPointY
        Lbl_Point8.Left = LastpointX
        pt = e.dataPoint - 1
        val = ch8arr(1, pt)
        pt = ch1arr(0, pt)
        Lbl_Point8.Text = "Point (" & pt & ", " & val & ")"
        Lbl_Point8.Visible = True
l3:
    End Sub

    ''' <summary>
    ''' Follows the Chart1 handler with ch9arr for y and Lbl_Point9 for the label.
    ''' </summary>
    Private Sub Chart9_PointSelected(ByVal sender As System.Object, ByVal e As AxMSChart20Lib._DMSChartEvents_PointSelectedEvent) Handles Chart9.PointSelected
        On Error GoTo l3
        Dim pt, val As Single
        Dim LastpointX, LastPointY As Integer
        LastpointX = System.Windows.Forms.Cursor.Position.X - (Me.Left + Tab1.Left)
        LastPointY = System.Windows.Forms.Cursor.Position.Y - (Me.Top + Tab1.Top) - 50
        Lbl_Point9.Top = LastPointY
        Lbl_Point9.Left = LastpointX
        pt = e.dataPoint - 1
        val = ch9arr(1, pt)
        pt = ch1arr(0, pt)
        Lbl_Point9.Text = "Point (" & pt & ", " & val & ")"
        Lbl_Point9.Visible = True
l3:
    End Sub

    ''' <summary>
    ''' Follows the Chart1 handler with ch10arr for y and Lbl_Point10 for the label.
    ''' </summary>
    Private Sub Chart10_PointSelected(ByVal sender As System.Object, ByVal e As AxMSChart20Lib._DMSChartEvents_PointSelectedEvent) Handles Chart10.PointSelected
        On Error GoTo l3
        Dim pt, val As Single
        Dim LastpointX, LastPointY As Integer
        LastpointX = System.Windows.Forms.Cursor.Position.X - (Me.Left + Tab1.Left)
        LastPointY = System.Windows.Forms.Cursor.Position.Y - (Me.Top + Tab1.Top) - 50
        Lbl_Point10.Top = LastPointY
        Lbl_Point10.Left = LastpointX
        pt = e.dataPoint - 1
        val = ch10arr(1, pt)
        pt = ch1arr(0, pt)
        Lbl_Point10.Text = "Point (" & pt & ", " & val & ")"
        Lbl_Point10.Visible = True
l3:
    End Sub

    ''' <summary>
    ''' Saves the last opened file name, the six fields of each of the four scopes on Frm_Scopes,
    ''' and which scope menu entry is checked.
    ''' </summary>
    Private Sub SetRegistry()
        Dim currentscope As String = ""
        ' With Resume Next, a SaveSetting that fails is skipped and the remaining settings are
        ' still written.
        On Error Resume Next

        ' Each setting is stored under section and key names that are fixed here, with one section
        ' per scope.
        Call SaveSetting("ScopeComm", "FileIO", "Open", OpenDialog1.FileName)

        Call SaveSetting("ScopeComm", "Scope1", "ScopeName", Frm_Scopes.Txt_SN1.Text)
        Call SaveSetting("ScopeComm", "Scope1", "ScopeDesc", Frm_Scopes.Txt_Desc1.Text)
        Call SaveSetting("ScopeComm", "Scope1", "ScopeXscale", Frm_Scopes.XSMethod1)
        Call SaveSetting("ScopeComm", "Scope1", "ScopeWfmCmd", Frm_Scopes.WfmCmd1)
        Call SaveSetting("ScopeComm", "Scope1", "ScopeNP", Frm_Scopes.Txt_NP1.Text)
        Call SaveSetting("ScopeComm", "Scope1", "ScopeBD", Frm_Scopes.Txt_BD1.Text)

        Call SaveSetting("ScopeComm", "Scope2", "ScopeName", Frm_Scopes.Txt_SN2.Text)
        Call SaveSetting("ScopeComm", "Scope2", "ScopeDesc", Frm_Scopes.Txt_Desc2.Text)
        Call SaveSetting("ScopeComm", "Scope2", "ScopeXscale", Frm_Scopes.XSMethod2)
        Call SaveSetting("ScopeComm", "Scope2", "ScopeWfmCmd", Frm_Scopes.WfmCmd2)
        Call SaveSetting("ScopeComm", "Scope2", "ScopeNP", Frm_Scopes.Txt_NP2.Text)
        Call SaveSetting("ScopeComm", "Scope2", "ScopeBD", Frm_Scopes.Txt_BD2.Text)

        Call SaveSetting("ScopeComm", "Scope3", "ScopeName", Frm_Scopes.Txt_SN3.Text)
        Call SaveSetting("ScopeComm", "Scope3", "ScopeDesc", Frm_Scopes.Txt_Desc3.Text)
        Call SaveSetting("ScopeComm", "Scope3", "ScopeXscale", Frm_Scopes.XSMethod3)
        Call SaveSetting("ScopeComm", "Scope3", "ScopeWfmCmd", Frm_Scopes.WfmCmd3)
        Call SaveSetting("ScopeComm", "Scope3", "ScopeNP", Frm_Scopes.Txt_NP3.Text)
        Call SaveSetting("ScopeComm", "Scope3", "ScopeBD", Frm_Scopes.Txt_BD3.Text)

        Call SaveSetting("ScopeComm", "Scope4", "ScopeName", Frm_Scopes.Txt_SN4.Text)
        Call SaveSetting("ScopeComm", "Scope4", "ScopeDesc", Frm_Scopes.Txt_Desc4.Text)
        Call SaveSetting("ScopeComm", "Scope4", "ScopeXscale", Frm_Scopes.XSMethod4)
        Call SaveSetting("ScopeComm", "Scope4", "ScopeWfmCmd", Frm_Scopes.WfmCmd4)
        Call SaveSetting("ScopeComm", "Scope4", "ScopeNP", Frm_Scopes.Txt_NP4.Text)
        Call SaveSetting("ScopeComm", "Scope4", "ScopeBD", Frm_Scopes.Txt_BD4.Text)

        ' When several entries are checked, the later test wins, so scope4 takes priority. When
        ' none is checked, the initial value of currentscope is saved.
        If Mnu_Scope1.Checked Then currentscope = "scope1"
        If Mnu_Scope2.Checked Then currentscope = "scope2"
        If Mnu_Scope3.Checked Then currentscope = "scope3"
        If Mnu_Scope4.Checked Then currentscope = "scope4"

        Call SaveSetting("ScopeComm", "Scope", "CurScope", currentscope)


    End Sub

End Class
