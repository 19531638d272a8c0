' Writes a whole string to a file in one call, replacing earlier contents, and returns True once
' written.
Option Strict Off
Option Explicit On
Module FileIO
	
	Public Class Save
		
		Public Shared Function Beeps() As Boolean
			Beep()
			Beep()
		End Function
		
		Public Shared Function AsAscii(ByRef file As String, ByRef text As String) As Boolean
			Dim outfile As System.IO.StreamWriter
			
			' False replaces an existing file's contents instead of appending.
			outfile = New System.IO.StreamWriter(file, False, System.Text.Encoding.Default)
			outfile.Write(text)
			' Close flushes buffered text to the file.
			outfile.Close()
			Return True
		End Function
	End Class
	
End Module
