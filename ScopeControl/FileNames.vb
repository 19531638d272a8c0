Module FileNames
	
	Public Class GiveMe
		
		Public Shared Function Test() As Boolean
			
			Beep()
			
			
		End Function
		
		
		Public Shared Function PathName(ByRef sFileName As String) As String
			
			Dim i As Short
			
			For i = Len(sFileName) To 1 Step - 1
				
				If InStr("/", Mid(sFileName, i, 1)) Then Exit For
				If InStr("\", Mid(sFileName, i, 1)) Then Exit For
				
			Next i
			
			' Keeps the text before the last / or \, so "C:\data\run.txt" gives "C:\data"; a name
			' with no separator is in the current folder, ".".
			If i = 0 Then Return "."
			Return sFileName.Substring(0, i - 1)
			
		End Function
		
		
		Public Shared Function FileExten(ByRef sFileName As String) As String
			
			Dim i As Short
			
			For i = Len(sFileName) To 1 Step - 1
				
				If InStr(".", Mid(sFileName, i, 1)) Then Exit For
				
			Next i
			
			' Returns the text after the last dot, without the dot, so "run.txt" gives "txt"; a name
			' with no dot gives "".
			If i = 0 Then Return ""
			Return sFileName.Substring(i, Len(sFileName) - i)
			
			
		End Function
	End Class
	
	Public Class TakeOff
		
		Public Shared Function FileExten(ByRef sFileName As String) As String
			
			Dim i As Short
			
			For i = 1 To Len(sFileName)
				
				If InStr(".", Mid(sFileName, i, 1)) Then Exit For
				
			Next i
			
			' Cuts at the first dot, so "run.v2.txt" gives "run".
			Return sFileName.Substring(0, i - 1)
			
		End Function
		
		
		Public Shared Function PathName(ByRef sFileName As String) As String
			
			Dim i As Short
			
			For i = Len(sFileName) To 1 Step - 1
				
				If InStr("/", Mid(sFileName, i, 1)) Then Exit For
				If InStr("\", Mid(sFileName, i, 1)) Then Exit For
				
			Next i
			
			' Keeps the text after the last separator, so "C:\data\run.txt" gives "run.txt".
			Return sFileName.Substring(i, Len(sFileName) - i)
			
		End Function
	End Class
	
End Module
