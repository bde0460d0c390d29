''' <summary>
''' Converts a file list on the clipboard into plain text, with either each file's full path or only
''' its final path segment, one per line. The first command-line argument chooses the mode and
''' defaults to "name". Holding Shift swaps "name" and "path". Any other argument acts like "name".
''' </summary>
Module MyModule
    Public Sub Main()
        Dim args() As String
        Dim command As String
        args = Environment.GetCommandLineArgs()

        ' Element 0 is the program itself, so a length of 1 means no argument was passed.
        If args.Length = 1 Then
            command = "name"
        Else
            command = args(1)
        End If

        If My.Computer.Keyboard.ShiftKeyDown Then
            If command = "name" Then
                command = "path"
            Else
                command = "name"
            End If
        End If

        Dim result As String = ""
        Dim delimStr As String = "\"
        Dim delimiter As Char() = delimStr.ToCharArray()

        If My.Computer.Clipboard.ContainsFileDropList Then
            Dim files As System.Collections.Specialized.StringCollection = My.Computer.Clipboard.GetFileDropList
            For Each file As String In files
                If command = "path" Then
                    result = result & file & vbNewLine
                Else
                    ' Splitting on backslash keeps the text after the last one, so "C:\a\b.txt"
                    ' yields "b.txt".
                    Dim words() As String = file.Split(delimiter)
                    result = result & words(words.Length - 1) & vbNewLine
                End If
            Next
            ' The clipboard is replaced only when it held a file list; otherwise it is left
            ' untouched.
            My.Computer.Clipboard.SetText(result)
        End If
    End Sub

End Module
