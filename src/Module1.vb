''' <summary>
''' Shared helpers for a screenshot program: they choose and validate the save folder and file-name
''' prefix, switch the main form between idle and continuous-capture mode, grab the screen, write a
''' bitmap in the chosen format, and open files or detect another running copy. The folder and
''' prefix setters validate the user's input first. Only then do they write SaveFolderName or
''' SaveFileCName and the matching Form1 text box. Bitmap_File_Output_Sub appends the extension and
''' lets Output_FileName_Overwrite_Check pick a free name. For JPEG it asks Get_Jpg_EncoderInfo for
''' the encoder. Help_File_txt_Open goes through Process_Start_File, which uses xdg-open on Unix.
''' </summary>
Module Module1
    Public Declare Function IsWindowVisible Lib "user32" Alias "IsWindowVisible" (ByVal hWnd As Integer) As Boolean
    ''' <summary>
    ''' timeGetTime returns milliseconds since Windows started as an unsigned 32-bit count, so it
    ''' wraps to zero after about 49.7 days.
    ''' </summary>
    Public Declare Function MM_GetTime Lib "winmm.dll" Alias "timeGetTime" () As UInt32
    ''' <summary>
    ''' The most significant bit of the result is set while the key is held down, so a negative
    ''' Short means pressed.
    ''' </summary>
    Public Declare Function GetAsyncKeyState Lib "user32.dll" (vKey As Keys) As Short

    ''' <summary>
    ''' Folder of the running executable rather than the current directory; it is the folder
    ''' browser's fallback start and the base for help files.
    ''' </summary>
    Public Readonly App_Path As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
    Public Readonly desktop_path As String = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

    ''' <summary>
    ''' Returns True only when the user confirms a folder that passes DriveInfo_Check; cancelling or
    ''' a rejected folder returns False and leaves SaveFolderName and the text box as they were.
    ''' </summary>
    Public Function SaveFolderName_Change() As Boolean
        Using ofd As New FolderBrowserDialog
            With ofd
                ofd.Description = "画像保存先フォルダを、選択してください。"
                ' Starts the dialog in the current save folder if it still exists, else in the
                ' program folder.
                If System.IO.Directory.Exists(path:=SaveFolderName) = True Then
                    '存在するディレクトリの場合
                    .SelectedPath = SaveFolderName
                Else
                    .SelectedPath = App_Path
                End If

                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Validation runs before any assignment, so a rejected choice is never stored.
                    Dim Chk_DriveInfo As Boolean = DriveInfo_Check(Check_Path:=ofd.SelectedPath)
                    If Chk_DriveInfo = False Then
                        MessageBox.Show(ofd.SelectedPath & Environment.NewLine & "は、適切な出力先ではありません。", "不適切な選択", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                    End If
                    SaveFolderName = ofd.SelectedPath
                    Form1.txtSaveFolderName.Text = SaveFolderName
                    Return True
                End If
                Return False
            End With
        End Using
    End Function
    ''' <summary>
    ''' Asks for a new file-name prefix and stores it in SaveFileCName and the form's text box only
    ''' if it is non-empty, at most 10 characters and free of every forbidden character; otherwise
    ''' it returns with the old prefix kept.
    ''' </summary>
    Public Sub SaveFileCName_Change()
        Dim S_str As String = "\a/a,a;a:a*a?a" & Convert.ToChar(34) & "a<a>a" & Convert.ToChar(124) & "a$a%a#a!a&a" & Convert.ToChar(39) & "a@a" & Convert.ToChar(&HD) & "a" & Convert.ToChar(&HA) & "a" & Convert.ToChar(0) & "a：a" & Convert.ToChar(255) & "a~a" & Convert.ToChar(254) & "a'a" & Convert.ToChar(63)
        Dim InputBox_Str As String = InputBox_Show(text:="画像ファイルの、接頭語となる文字を、指定してください。", Title:="接頭語・変更", Default_Str:=SaveFileCName)
        ' Splitting on the letter a turns S_str into the list of forbidden characters, one per
        ' element, so a itself is allowed; for example the prefix "img:" is rejected for its
        ' colon.
        Dim arr As String() = S_str.Split("a"c)
        ' An empty result leaves the prefix unchanged without any message.
        If InputBox_Str = "" Then
            Exit Sub
        End If
        ' Length counts UTF-16 units, so ten kanji pass and any eleven-character prefix is
        ' rejected.
        If InputBox_Str.Length > 10 Then
            MessageBox.Show(InputBox_Str & Environment.NewLine & "は、長すぎます。" & Environment.NewLine & "10文字以内で、お願いします。", "文字超過", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        For n = 0 To arr.Count - 1
            ' Ordinal search, so each listed character matches only itself; the first hit in list
            ' order is the one reported.
            If InputBox_Str.IndexOf(arr(n), StringComparison.Ordinal) >= 0 Then
                MessageBox.Show(InputBox_Str & Environment.NewLine & "に、不正な文字『" & arr(n) & "』がありました。この文字は、接頭語に使用できません。", "不正文字", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Next
        SaveFileCName = InputBox_Str
        Form1.txtSaveFileCName.Text = SaveFileCName
    End Sub
    ''' <summary>
    ''' Returns True only for an existing, listable folder on a fixed or removable drive that is
    ''' neither the system folder itself nor the root of the system drive; any exception along the
    ''' way gives False.
    ''' </summary>
    Public Function DriveInfo_Check(Check_Path As String) As Boolean
        Try

            Dim chk_Path_info As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(path:=Check_Path)
            ' GetDirectories throws for a missing or inaccessible folder, which sends control to
            ' the Catch.
            chk_Path_info.GetDirectories()
            '存在確認が取れた時点で、通過
            Dim chk_DriveInfo As System.IO.DriveInfo = New System.IO.DriveInfo(driveName:=Check_Path)

            Dim System_Folder_Path As String = Environment.GetFolderPath(Environment.SpecialFolder.System)
            ' Exact string comparison, so only the system folder's own path text is refused here,
            ' not its subfolders.
            If System_Folder_Path = Check_Path Then
                Return False
            End If
            ' An empty system folder path falls back to "/"; the drive's Name is its root, so with
            ' the system folder on C: the choice C:\ is refused while C:\Pictures can still pass.
            Dim System_Drive_info As New IO.DriveInfo(If(System_Folder_Path = "", "/", System_Folder_Path))
            If Check_Path = System_Drive_info.Name Then
                Return False
            End If
            With chk_DriveInfo
                ' Only Fixed and Removable drives are accepted; network, optical, RAM, unknown and
                ' rootless drives are refused.
                Select Case .DriveType
                    Case System.IO.DriveType.CDRom
                        Return False
                    Case System.IO.DriveType.Fixed
                        Return True
                    Case System.IO.DriveType.Network
                        Return False
                    Case System.IO.DriveType.NoRootDirectory
                        Return False
                    Case System.IO.DriveType.Ram
                        Return False
                    Case System.IO.DriveType.Removable
                        Return True
                    Case System.IO.DriveType.Unknown
                        Return False
                End Select
            End With
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' True restores the idle layout; False enters capture mode, disabling settings and buttons,
    ''' showing Label3 and btnPrtSc, recoloring the form, turning Button3 into the stop button and
    ''' starting Timer1, which runs only while s_Enabled is False.
    ''' </summary>
    Public Sub On_Off_Switch(ByVal s_Enabled As Boolean)

        With Form1
            .GroupBox1.Enabled = s_Enabled
            .Button1.Enabled = s_Enabled
            .Button2.Enabled = s_Enabled
            .Label3.Visible = Not s_Enabled
            .btnPrtSc.Visible = Not s_Enabled
            .設定ToolStripMenuItem.Enabled = s_Enabled
            .ヘルプToolStripMenuItem.Enabled = s_Enabled

            If s_Enabled Then
                ' FromOle reads the value as 0x00BBGGRR, so the byte order is reversed from an
                ' HTML color code.
                .BackColor = ColorTranslator.FromOle(&HE0E0E0)
                .Text = Application.ProductName & " " & My.Application.Info.Version.ToString
                .Button3.BackColor = ColorTranslator.FromOle(&HC0E0FF)
                .Button3.Text = "連続撮影開始"
            Else
                .BackColor = ColorTranslator.FromOle(&HFFC0C0)
                ' In capture mode the title shows Label3's text after the product name instead of
                ' the version.
                .Text = Application.ProductName & " " & .Label3.Text
                .Button3.BackColor = ColorTranslator.FromOle(&HC0C0FF)
                .Button3.Text = "連続撮影停止"
            End If
            .Timer1.Enabled = Not s_Enabled
        End With
    End Sub
    ''' <summary>
    ''' Both arguments are ByRef. The caller gets back the final file name, with its extension and
    ''' any numbered suffix. A failed save throws, with that file name in the message.
    ''' </summary>
    Public Sub Bitmap_File_Output_Sub(ByRef output_print_img As Bitmap, ByRef bmp_FileName As String)

        Try
            ' optExport_Flg picks the format: 1 is JPEG with the set quality, 2 GIF, 3 PNG, and
            ' any other value BMP.
            Select Case optExport_Flg
                Case 1
                    ' Jpg_Quality_Flg is converted to Long so the Long overload is used, which is
                    ' the value type the Quality encoder takes.
                    Dim myEncoderParameters As System.Drawing.Imaging.EncoderParameters = New System.Drawing.Imaging.EncoderParameters(1)
                    '1つ目のパラメータ。品質（Encoder.Quality）を指定。第２引数は品質(0～100)を指定。値が小さいほど、低品質となる。
                    Dim myEncoderParameter As System.Drawing.Imaging.EncoderParameter = New System.Drawing.Imaging.EncoderParameter(System.Drawing.Imaging.Encoder.Quality, CType(Jpg_Quality_Flg, Long))
                    'パラメータに設定を適用
                    myEncoderParameters.Param(0) = myEncoderParameter

                    'ImageCodecInfoの取得
                    Dim myImageCodecInfo As System.Drawing.Imaging.ImageCodecInfo = Get_Jpg_EncoderInfo()

                    ' The extension is added before the overwrite check so the check tests the
                    ' real file name; both changes reach the caller through ByRef.
                    bmp_FileName &= ".jpg"
                    Call Output_FileName_Overwrite_Check(bmp_FileName)
                    ' If no JPEG encoder was found, the image is still saved as JPEG but at the
                    ' default quality.
                    If Not myImageCodecInfo Is Nothing Then
                        output_print_img.Save(bmp_FileName, myImageCodecInfo, myEncoderParameters)
                    Else

                        output_print_img.Save(bmp_FileName, System.Drawing.Imaging.ImageFormat.Jpeg)
                    End If

                Case 2
                    bmp_FileName &= ".gif"
                    Call Output_FileName_Overwrite_Check(bmp_FileName)
                    output_print_img.Save(bmp_FileName, System.Drawing.Imaging.ImageFormat.Gif)

                Case 3
                    'Save the new BMP in PNG format on a path of your choosing.
                    bmp_FileName &= ".png"
                    'ファイルの上書き無効化機能
                    Call Output_FileName_Overwrite_Check(bmp_FileName)
                    output_print_img.Save(bmp_FileName, System.Drawing.Imaging.ImageFormat.Png)

                Case Else
                    ' Save the new BMP in BMP format on a path of your choosing.
                    bmp_FileName &= ".bmp"
                    Call Output_FileName_Overwrite_Check(bmp_FileName)
                    output_print_img.Save(bmp_FileName, System.Drawing.Imaging.ImageFormat.Bmp)

            End Select
        Catch ex As Exception
            '//保存の失敗は、呼び出し元に知らせる
            Throw New Exception(bmp_FileName & Environment.NewLine & "に、画像を出力できませんでした。" & Environment.NewLine & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each try is made from the name given: "a.png" becomes "a_convert[0].png", then
    ''' "a_convert[1].png". After 1001 tries the last candidate is returned whether or not it exists.
    ''' </summary>
    Public Sub Output_FileName_Overwrite_Check(ByRef Save_bmp_Path As String)

        ' A name that does not exist yet is left unchanged.
        If IO.File.Exists(Save_bmp_Path) = True Then
            Dim Base_Path As String = Save_bmp_Path
            For id As Integer = 0 To 1000

                ' For a bare name with no folder, GetDirectoryName gives an empty string and
                ' Combine returns just the new file name.
                Save_bmp_Path = IO.Path.Combine(IO.Path.GetDirectoryName(Base_Path), IO.Path.GetFileNameWithoutExtension(Base_Path) & "_convert[" & id.ToString & "]" & IO.Path.GetExtension(Base_Path))
                If IO.File.Exists(Save_bmp_Path) = False Then
                    Exit For
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Scans the installed GDI+ encoders for the one whose format ID is the JPEG GUID; Nothing
    ''' means none matched, and Bitmap_File_Output_Sub then saves without quality settings.
    ''' </summary>
    Public Function Get_Jpg_EncoderInfo() As System.Drawing.Imaging.ImageCodecInfo
        'ImageCodecInfoの配列を取得する
        Dim image_encoders As System.Drawing.Imaging.ImageCodecInfo() = _
            System.Drawing.Imaging.ImageCodecInfo.GetImageEncoders()
        Dim i As System.Int32
        For i = 0 To image_encoders.Length - 1
            If image_encoders(i).FormatID = System.Drawing.Imaging.ImageFormat.Jpeg.Guid Then
                Return image_encoders(i)
            End If
        Next i
        Return Nothing
    End Function
    ''' <summary>
    ''' Opens a file from the program folder with its associated program; a missing file and a
    ''' failed launch both end in the same not-found message.
    ''' </summary>
    Public Sub Help_File_txt_Open(Help_FilePath As String)
        Dim Target_File_Path As String = App_Path & "\" & Help_FilePath

        If IO.File.Exists(path:=Target_File_Path) Then
            Try
                Process_Start_File(Target_File_Path)
            Catch ex As Exception
                ' GoTo jumps into the Else branch so a launch failure reuses the missing-file
                ' message.
                GoTo Help_Can_Not_Open_Flg
            End Try
        Else
Help_Can_Not_Open_Flg:
            MessageBox.Show("残念ながら、" & Help_FilePath & "ファイルが、見つかりません。", Help_FilePath & "の喪失", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
    ''' <summary>
    ''' ファイルを、関連付けられたプログラムで開く。Mono(Linux) の Process.Start は関連付けを使わないため、
    ''' Windows 以外では xdg-open に渡す(区切りの "\" は "/" にする)。
    ''' </summary>
    Public Sub Process_Start_File(File_Path As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            ' The path is quoted so one containing spaces reaches xdg-open as a single argument.
            System.Diagnostics.Process.Start("xdg-open", """" & File_Path.Replace("\", "/") & """")
        Else
            System.Diagnostics.Process.Start(File_Path)
        End If
    End Sub
    ''' <summary>
    ''' Mono(Linux) では、他の Mono のプロセス名がすべて "mono-sgen" となり、GetProcessesByName では
    ''' 二重起動が分からない。そこで、/proc/(ID)/cmdline の、最初の(オプションでない)引数が、
    ''' この exe と同じファイル名のプロセスを、他に起動中のものとして数える。Windows では、常に False。
    ''' </summary>
    Public Function Mono_Other_Copy_Running() As Boolean
        If Environment.OSVersion.Platform <> PlatformID.Unix Then Return False
        Dim Exe_Name As String = IO.Path.GetFileName(System.Reflection.Assembly.GetExecutingAssembly.Location)
        Dim My_Id As Integer = Process.GetCurrentProcess.Id
        For Each p As Process In Process.GetProcesses
            Try
                ' cmdline holds NUL-separated arguments; for "mono", "--debug", "/opt/x/App.exe"
                ' and a trailing empty entry, Skip(1) drops the runtime, the option is passed
                ' over, and App.exe is compared with this program's file name.
                Dim Args As String() = IO.File.ReadAllText("/proc/" & p.Id & "/cmdline").Split(Convert.ToChar(0))
                Dim Exe_Arg As String = Args.Skip(1).FirstOrDefault(Function(a) Not a.StartsWith("-"))
                ' The current process is excluded by ID; the first match returns True at once.
                If p.Id <> My_Id AndAlso Exe_Arg IsNot Nothing AndAlso String.Equals(IO.Path.GetFileName(Exe_Arg), Exe_Name, StringComparison.OrdinalIgnoreCase) Then Return True
            Catch ex As Exception
                '//調べている間に終了したプロセスなどは、数えない
            End Try
        Next
        Return False
    End Function
    ''' <summary>
    ''' Sends Ctrl+PrintScreen and reads the clipboard image; if the clipboard holds none, it copies
    ''' the primary screen directly. Any exception yields Nothing, after disposing a fallback bitmap
    ''' already made.
    ''' </summary>
    Public Function Print_Screen_Sub() As Image
        Dim bmp As Bitmap = Nothing
        Try
            System.Windows.Forms.SendKeys.SendWait("^{PRTSC}")
            ' DoEvents lets pending messages be processed before the clipboard is read.
            Application.DoEvents()

            Dim ScreenCapture As Image
            ScreenCapture = My.Computer.Clipboard.GetImage
            If ScreenCapture Is Nothing Then

                ' The fallback covers only the primary screen, copied from point 0,0.
                bmp = New Bitmap(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.CopyFromScreen(New Point(0, 0), New Point(0, 0), bmp.Size)
                End Using
                ScreenCapture = bmp
            End If
            Return ScreenCapture
        Catch ex As Exception
            If bmp IsNot Nothing Then bmp.Dispose()
        End Try
        Return Nothing
    End Function
End Module
