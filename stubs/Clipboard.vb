' Stand-in for My.Computer.Clipboard members that Mono can't share; xclip does their work.
Namespace My
    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property Clipboard As New XClipboard
    End Class

    Friend Class XClipboard
        Public Function GetFileDropList() As Specialized.StringCollection
            GetFileDropList = New Specialized.StringCollection
            Dim xclip = Process.Start(New ProcessStartInfo("xclip", "-o -sel clip -t text/uri-list") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            For Each line In xclip.StandardOutput.ReadToEnd().Split(vbCrLf.ToCharArray())
                If line.StartsWith("file:") Then GetFileDropList.Add(New Uri(line).LocalPath)
            Next
        End Function

        Public Function ContainsFileDropList() As Boolean
            Return GetFileDropList.Count > 0
        End Function

        ''' <summary>
        ''' Null or empty text goes to xclip unchecked, unlike WinForms, whose Clipboard.SetText
        ''' throws ArgumentNullException for it.
        ''' </summary>
        Public Sub SetText(text As String)
            Dim xclip = Process.Start(New ProcessStartInfo("xclip", "-sel clip") With {.UseShellExecute = False, .RedirectStandardInput = True})
            xclip.StandardInput.Write(text)
            xclip.StandardInput.Close()
            xclip.WaitForExit()
        End Sub
    End Class
End Namespace
