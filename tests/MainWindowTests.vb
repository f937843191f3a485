''' <summary>The main window's own jobs: the prefix (変更), the output folder check, help files, closing.</summary>
Public Class MainWindowTests

    Private Shared Sub AnswerInputBox(Answer As String, Optional Shown As List(Of String) = Nothing)
        Ui.Expect("接頭語・変更", Sub(f)
                                 Dim box = DirectCast(f, frmInputBox)
                                 If Shown IsNot Nothing Then Shown.Add(box.txtInputBox_Str.Text)
                                 If Answer Is Nothing Then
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

                   AnswerInputBox("abcdefghijk")
                   Ui.Expect("文字超過", DialogResult.OK)
                   main.Button2.PerformClick()
                   AnswerInputBox("a/b")
                   Ui.Expect("不正文字", DialogResult.OK)
                   main.Button2.PerformClick()
                   Assert.Equal({"接頭語・変更", "接頭語・変更", "接頭語・変更", "文字超過", "接頭語・変更", "不正文字"}, Ui.Seen.ToArray)
                   Assert.Contains("『/』", Ui.Texts.Last)
                   Assert.Equal("shot", SaveFileCName)
                   Assert.Equal("shot", main.txtSaveFileCName.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Output_folder_check_takes_a_real_folder_but_not_the_root_or_a_missing_one()
        Dim folder = Ui.NewFolder()
        Assert.True(DriveInfo_Check(folder))
        Assert.False(DriveInfo_Check("/"))
        Assert.False(DriveInfo_Check(Path.Combine(folder, "missing")))
    End Sub

    <Fact>
    Public Sub Help_menu_files_are_shipped_beside_the_program_and_handed_to_xdg_open()
        Dim bin = Ui.NewFolder(), log = Path.Combine(bin, "log")
        File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & log & """" & vbLf)
        Process.Start("chmod", "+x """ & Path.Combine(bin, "xdg-open") & """").WaitForExit()
        Dim oldPath = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", bin & ":" & oldPath)
        Try
            Ui.Run(Sub()
                       Ui.MainForm().ReadmetxtToolStripMenuItem.PerformClick()
                       Ui.MainForm().ご利用者様向けの説明書ToolStripMenuItem.PerformClick()
                       Ui.PumpUntil(Function() File.Exists(log) AndAlso File.ReadAllLines(log).Length = 2)
                       Assert.Empty(Ui.Seen)
                   End Sub)
        Finally
            Environment.SetEnvironmentVariable("PATH", oldPath)
        End Try
        Assert.Equal({Path.Combine(App_Path, "readme.txt"), Path.Combine(App_Path, "ご利用者様向けの説明書.txt")}, File.ReadAllLines(log))
        Assert.True(File.ReadAllLines(log).All(Function(f) File.Exists(f)))
    End Sub
End Class
