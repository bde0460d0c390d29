''' <summary>
''' Each case puts two file URIs on the clipboard through xclip, runs an optional further shell
''' command, runs App.exe under mono with the given argument, and checks the clipboard text read
''' back. In the third case plain text replaces the URI list first, and that text is expected back
''' unchanged.
''' </summary>
Public Class Tests
    <Theory>
    <InlineData("", "", "b.txt" & vbCrLf & "d e.txt" & vbCrLf)>
    <InlineData("path", "", "C:\a\b.txt" & vbCrLf & "C:\c\d e.txt" & vbCrLf)>
    <InlineData("", "; printf text | xclip -sel clip", "text")>
    Public Sub Job(arg As String, thenCopy As String, expected As String)
        Dim sh = Process.Start(New ProcessStartInfo("sh", "-c ""(printf 'file:///C:/a/b.txt\r\nfile:///C:/c/d%%20e.txt\r\n' | xclip -sel clip -t text/uri-list" & thenCopy & "; mono App.exe " & arg & ") >/dev/null && xclip -sel clip -o""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Assert.Equal(expected, sh.StandardOutput.ReadToEnd())
    End Sub
End Class
