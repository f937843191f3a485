' 代替 (stand-in): My.Computer.Clipboard の画像の読み取りと消去。Mono のクリップボードは画像を保持しないため、
' Windows 以外では X11 の CLIPBOARD セレクションを Debian の xclip で読む。part.vbproj が Windows 以外でのみ取り込む。
Namespace My

    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property Clipboard As XClipboard
            Get
                Return New XClipboard
            End Get
        End Property
    End Class

    Friend Class XClipboard

        ''' <summary>
        ''' CLIPBOARD に png 画像があれば、その画像。無ければ Nothing。
        ''' </summary>
        Public Function GetImage() As Image
            ' Only image/png is read, so an image held in another format gives Nothing here; the
            ' Windows Forms GetImage reads the bitmap format.
            Dim psi As New ProcessStartInfo("xclip", "-selection clipboard -t image/png -o") With {
                .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
            Using ms As New IO.MemoryStream, p As Process = Process.Start(psi)
                p.StandardOutput.BaseStream.CopyTo(ms)
                p.WaitForExit()
                If p.ExitCode <> 0 OrElse ms.Length = 0 Then Return Nothing
                Try
                    Using img As Image = Image.FromStream(ms)
                        Return New Bitmap(img)
                    End Using
                Catch ex As Exception
                    Return Nothing
                End Try
            End Using
        End Function

        ''' <summary>
        ''' CLIPBOARD を空(画像なし)にする。
        ''' </summary>
        Public Sub Clear()
            Using p As Process = Process.Start(New ProcessStartInfo("xclip", "-selection clipboard -i /dev/null") With {.UseShellExecute = False})
                p.WaitForExit()
            End Using
        End Sub
    End Class
End Namespace
