Option Strict Off
Option Explicit On
Module PlotIO

    ''' <summary>
    ''' A waveform file is delimited text, one line per point and one column per row of the array
    ''' (x, y, then x2, y2 ...). The arrays keep the program's layout: rows in x/y pairs with one
    ''' spare row and one spare column at the upper bounds, so a saved file loads back with the same
    ''' bounds and values.
    ''' </summary>
    Public Class File

        ''' <summary>
        ''' An empty filename asks with an open dialog and the chosen name comes back through
        ''' filename; a cancelled dialog gives a 2 x 2 array of zeros. The first skiplines lines
        ''' are passed over, and the file's columns fill the array from row firstrow on.
        ''' </summary>
        Public Shared Function LoadWFM(ByRef filename As String, ByVal delim As String, ByVal skiplines As Integer, ByVal firstrow As Integer) As Single(,)
            Dim arr(1, 1) As Single
            Dim i, j As Integer
            If filename = "" Then
                Dim Dlg As New OpenFileDialog()
                Dlg.Title = "ScopeComm: Open Waveform File"
                Dlg.Filter = "Comma Separated Value File|*.csv|Text File|*.txt|All Files|*.*"
                If Dlg.ShowDialog() <> DialogResult.OK Then Return arr
                filename = Dlg.FileName
            End If

            Dim lines As New List(Of String)
            For Each line As String In System.IO.File.ReadAllLines(filename).Skip(skiplines)
                If line.Trim() <> "" Then lines.Add(line)
            Next
            Dim cols As Integer = lines(0).Split(delim).Length
            ReDim arr(firstrow + cols, lines.Count)
            For j = 0 To lines.Count - 1
                Dim fields() As String = lines(j).Split(delim)
                For i = 0 To cols - 1
                    arr(firstrow + i, j) = Single.Parse(fields(i).Trim(), System.Globalization.CultureInfo.InvariantCulture)
                Next
            Next
            Return arr
        End Function

        ''' <summary>
        ''' Writes the array's rows from firstrow on and returns the name written. An empty
        ''' filename asks with a save dialog; a cancelled dialog writes nothing and returns "".
        ''' </summary>
        Public Shared Function SaveWFM(ByRef arr(,) As Single, ByVal filename As String, ByVal delim As String, ByVal firstrow As Integer) As String
            Dim i, j As Integer
            If filename = "" Then
                Dim Dlg As New SaveFileDialog()
                Dlg.Title = "ScopeComm: Save Waveform File"
                Dlg.Filter = "Comma Separated Value File|*.csv|Text File|*.txt"
                If Dlg.ShowDialog() <> DialogResult.OK Then Return ""
                filename = Dlg.FileName
            End If

            Dim text As New System.Text.StringBuilder
            For j = 0 To UBound(arr, 2) - 1
                For i = firstrow To UBound(arr, 1) - 1
                    If i > firstrow Then text.Append(delim)
                    text.Append(arr(i, j).ToString("R", System.Globalization.CultureInfo.InvariantCulture))
                Next
                text.AppendLine()
            Next
            System.IO.File.WriteAllText(filename, text.ToString())
            Return filename
        End Function
    End Class

End Module
