''' <summary>
''' Writes A CR LF, then B CR C LF 233 CR LF, then a bare D, and expects three reads: A, the middle
''' run with its lone CR and LF kept, and D at end of file.
''' </summary>
Public Class ExpandTests
	<Fact>
	Public Sub ReadBinaryLineEndsOnlyAtCrLf()
		Dim Path As String = IO.Path.GetTempFileName()
		IO.File.WriteAllBytes(Path, New Byte() {65, 13, 10, 66, 13, 67, 10, 233, 13, 10, 68})
		Dim FileNumber As Integer = FreeFile()
		FileOpen(FileNumber, Path, OpenMode.Binary)
		Assert.Equal("A", ReadBinaryLine(FileNumber))
		Assert.Equal("B" & vbCr & "C" & vbLf & Chr(233), ReadBinaryLine(FileNumber))
		Assert.Equal("D", ReadBinaryLine(FileNumber))
		Assert.True(EOF(FileNumber))
		FileClose(FileNumber)
		IO.File.Delete(Path)
	End Sub
End Class
