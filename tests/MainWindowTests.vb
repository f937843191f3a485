''' <summary>The main window's own jobs: the prefix (変更), the output folder check, help files, closing.</summary>
Public Class MainWindowTests

    Private Shared Sub AnswerInputBox(Answer As String, Optional Shown As List(Of String) = Nothing)
        ' Registers the answer for the 接頭語・変更 box before Button2 opens it; Shown collects the text
        ' the box holds when it appears, which frmInputBox's Load took from InputBox_default_str.
        Ui.Expect("接頭語・変更", Sub(f)
                                 Dim box = DirectCast(f, frmInputBox)
                                 If Shown IsNot Nothing Then Shown.Add(box.txtInputBox_Str.Text)
                                 If Answer Is Nothing Then
                                     ' Cancel never sets InputBox_Str, as frmInputBox only writes
                                     ' it on OK.
                                     box.btnCancel.PerformClick()
                                 Else
                                     box.txtInputBox_Str.Text = Answer
                                     box.btnOK.PerformClick()
                                 End If
                             End Sub)
    End Sub

    <Fact>
    Public Sub Prefix_button_takes_a_good_prefix_and_keeps_the_old_one_otherwise()
        Ui.Run(Sub()
                   Dim main = Ui.MainForm()
                   SaveFileCName = "before"
                   Dim shown As New List(Of String)
                   AnswerInputBox("shot", shown)
                   main.Button2.PerformClick()
                   Assert.Equal({"before"}, shown.ToArray)
                   Assert.Equal("shot", SaveFileCName)
                   Assert.Equal("shot", main.txtSaveFileCName.Text)

                   AnswerInputBox(Nothing, shown)
                   main.Button2.PerformClick()
                   Assert.Equal("shot", shown.Last)
                   Assert.Equal({"接頭語・変更", "接頭語・変更"}, Ui.Seen.ToArray)

                   ' Eleven characters is over the limit, so 文字超過 follows the box.
                   AnswerInputBox("abcdefghijk")
                   Ui.Expect("文字超過", DialogResult.OK)
                   main.Button2.PerformClick()
                   ' A slash is refused with 不正文字, and the message names the character inside 『』.
                   AnswerInputBox("a/b")
                   Ui.Expect("不正文字", DialogResult.OK)
                   main.Button2.PerformClick()
                   Assert.Equal({"接頭語・変更", "接頭語・変更", "接頭語・変更", "文字超過", "接頭語・変更", "不正文字"}, Ui.Seen.ToArray)
                   Assert.Contains("『/』", Ui.Texts.Last)
                   ' Neither rejected answer changed the stored prefix or the text box.
                   Assert.Equal("shot", SaveFileCName)
                   Assert.Equal("shot", main.txtSaveFileCName.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Output_folder_check_takes_a_real_folder_but_not_the_root_or_a_missing_one()
        Dim folder = Ui.NewFolder()
        Assert.True(DriveInfo_Check(folder))
        ' The root is refused though it exists, as is a folder that is missing.
        Assert.False(DriveInfo_Check("/"))
        Assert.False(DriveInfo_Check(Path.Combine(folder, "missing")))
    End Sub

    <Fact>
    Public Sub Help_menu_files_are_shipped_beside_the_program_and_handed_to_xdg_open()
        Dim bin = Ui.NewFolder(), log = Path.Combine(bin, "log")
        ' A fake xdg-open that appends its first argument to log; put first on PATH, it records
        ' what the program opens instead of opening it.
        File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & log & """" & vbLf)
        Process.Start("chmod", "+x """ & Path.Combine(bin, "xdg-open") & """").WaitForExit()
        Dim oldPath = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", bin & ":" & oldPath)
        Try
            Ui.Run(Sub()
                       Ui.MainForm().ReadmetxtToolStripMenuItem.PerformClick()
                       Ui.MainForm().ご利用者様向けの説明書ToolStripMenuItem.PerformClick()
                       ' Both menu items have run once their two paths are in the log.
                       Ui.PumpUntil(Function() File.Exists(log) AndAlso File.ReadAllLines(log).Length = 2)
                       Assert.Empty(Ui.Seen)
                   End Sub)
        Finally
            ' PATH is restored even on failure, since it is process-wide.
            Environment.SetEnvironmentVariable("PATH", oldPath)
        End Try
        ' The readme comes first, then the user guide, each from App_Path, and both files must
        ' exist there.
        Assert.Equal({Path.Combine(App_Path, "readme.txt"), Path.Combine(App_Path, "ご利用者様向けの説明書.txt")}, File.ReadAllLines(log))
        Assert.True(File.ReadAllLines(log).All(Function(f) File.Exists(f)))
    End Sub

    ''' <summary>The built part.exe, started as the README does (the stubs on PATH, MONO_IOMAP=all).</summary>
    Private Shared Function StartCopy() As Process
        Dim si As New ProcessStartInfo("mono", """" & Path.Combine(App_Path, "part.exe") & """") With {.UseShellExecute = False}
        ' The stubs folder four levels above App_Path goes first on PATH, so its programs are
        ' found before any installed ones.
        si.EnvironmentVariables("PATH") = Path.GetFullPath(Path.Combine(App_Path, "../../../../stubs")) & ":" & si.EnvironmentVariables("PATH")
        ' MONO_IOMAP=all has Mono ignore case in paths and accept backslashes.
        si.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(si)
    End Function

    Private Shared Function Xdotool(Args As String) As String()
        Using p = Process.Start(New ProcessStartInfo("xdotool", Args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True, .StandardOutputEncoding = Text.Encoding.UTF8})
            Dim out = p.StandardOutput.ReadToEnd
            p.WaitForExit()
            Return out.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function

    ''' <summary>The X windows titled Title (xdotool's search does not match Japanese titles, so each name is read).</summary>
    Private Shared Function WindowsTitled(Title As String) As String()
        ' Lists every window and reads each name with its own xdotool call, keeping exact matches
        ' only.
        Return Xdotool("search --name .").Where(Function(w) Xdotool("getwindowname " & w).FirstOrDefault = Title).ToArray
    End Function

    <Fact>
    Public Sub A_second_copy_says_so_and_exits_leaving_the_first_and_the_settings_file_alone()
        ' The main window's title is part followed by the assembly version.
        Dim ini = Path.Combine(App_Path, INI_Name), title = "part " & GetType(Form1).Assembly.GetName.Version.ToString
        Dim first As Process = Nothing, second As Process = Nothing
        Ui.Run(Sub()
                   Try
                       ' Windows already carrying the title are counted first, so only the new
                       ' copy's window ends the wait.
                       Dim before = WindowsTitled(title).Length
                       first = StartCopy()
                       Assert.True(Ui.PumpUntil(Function() WindowsTitled(title).Length > before, 30))
                       Dim stamp = New DateTime(2001, 1, 1, 0, 0, 0, DateTimeKind.Utc)
                       ' An old fixed time on the settings file shows any rewrite by the second
                       ' copy as a changed time.
                       File.SetLastWriteTimeUtc(ini, stamp)
                       second = StartCopy()
                       Assert.True(Ui.PumpUntil(Function() WindowsTitled("二重起動").Length = 1, 30))
                       ' Focusing the 二重起動 message and pressing Return dismisses it so the second
                       ' copy can exit.
                       Xdotool("windowfocus " & WindowsTitled("二重起動")(0) & " key Return")
                       Assert.True(second.WaitForExit(10000))
                       Assert.False(first.HasExited)
                       Assert.Equal(stamp, File.GetLastWriteTimeUtc(ini))
                   Finally
                       ' Whatever copy is still running is killed, even when an assertion failed.
                       For Each p In {first, second}.Where(Function(c) c IsNot Nothing AndAlso Not c.HasExited)
                           p.Kill()
                           p.WaitForExit()
                       Next
                   End Try
               End Sub)
    End Sub
End Class
