Option Strict Off
Option Explicit On
Module Logger

    Public Class Input

        ''' <summary>
        ''' Appends one line, stamped with the date and time, to the shared log window.
        ''' </summary>
        Public Shared Function Add2Log(ByRef text As String) As Boolean
            Form1.Frm_Log.Txt_Log.AppendText(System.DateTime.Now & "  " & text & vbCrLf)
            Return True
        End Function
    End Class

End Module
