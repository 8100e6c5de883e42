' Reads one CRLF-terminated line, byte by byte, from a file opened in binary mode, and drops the
' terminator.
Option Strict Off
Option Explicit On 
Module Expand
	
	Public ErrorEncountered As Boolean
	Public TarpPro As Boolean = False
	Private AppPath As String
	Private HomePath As String
	
	Function ReadBinaryLine(ByVal FileSpec As Integer) As String
		
		Dim Buffer As String
		Dim ReadChar As Byte
		
		Buffer = ""
		
		Do 
			
			FileGet(FileSpec, ReadChar)
			Buffer = Buffer & Chr(ReadChar)
			
			' A lone CR or LF byte stays in the text.
			If Buffer Like "*" & vbCrLf Then
				
				Buffer = Mid(Buffer, 1, Len(Buffer) - 2)
				Exit Do
				
			End If
			
			' If the file ends without a final CRLF, the remaining bytes come back as they are.
			If EOF(FileSpec) Then Exit Do
			
		Loop 
		
		ReadBinaryLine = Buffer
		
	End Function
End Module
