Option Strict On
Module Collapse
    ''' <summary>
    ''' Set to true if an error occurs
    ''' </summary>
    Public ErrorEncountered As Boolean
    Private AppPath As String
    Private HomePath As String
    Public TarpPro As Boolean = False

    ''' <summary>
    ''' Reads a line from a binary file
    ''' </summary>
    ''' <param name="FileSpec">The file spec of the file to read from</param>
    ''' <returns>A string from the binary file</returns>
    Public Function ReadBinaryLine(ByVal FileSpec As Integer) As String
        Dim Row As String = ""
        Dim RowB As Byte
        Do
            FileGet(FileSpec, RowB)
            Row = Row & Chr(RowB)
            ' Checked after every byte, so a lone CR or LF stays in the row; only the CR LF pair
            ' ends it.
            If Row Like "*" & vbCrLf Then
                Row = Mid(Row, 1, Len(Row) - 2)
                Exit Do
            End If
            ' A last line without CR LF is returned whole, with nothing stripped.
            If EOF(FileSpec) Then
                '' End of file reached
                Exit Do
            End If
        Loop
        Return Row
    End Function
End Module
