' Watches the clipboard for new screen captures and saves each one as an image file, optionally
' printing it as well. Button3 starts a session after checking the output folder, and Timer1_Tick
' then polls the clipboard on each tick. A new image is compared byte-for-byte with the last one
' seen, optionally re-shot after a delay, decorated with grid, date and watermark, and then
' written to SaveFolderName. Form1_Load and Form1_FormClosing bracket the session by loading and
' saving settings, and a second running copy is closed before it can touch them.
Option Explicit On
Imports System.IO        '//ファイル操作のための名前空間をインポート

Public Class Form1
    ''' <summary>
    ''' Number of images written to disk in the current session; Button3 resets it at start and
    ''' reports it at stop.
    ''' </summary>
    Private C_Count As Integer = 0
    ''' <summary>
    ''' Number of failed ticks in the current session, counted by Err_Function; any non-zero value
    ''' switches the stop summary to the warning form.
    ''' </summary>
    Private Err_Count As Integer = 0
    Private Open_Flg As Boolean          '//起動時宣言指定

    Private Moving_Flg As Boolean        '//循環中宣言指定

    Private First_Flg As Boolean = False      '//初回起動後宣言指定
    Private MultiBoot_Flg As Boolean = False  '//二重起動宣言指定

    ''' <summary>
    ''' BMP bytes of the clipboard image last seen by Timer1_Tick, the baseline that decides whether
    ''' the clipboard holds something new.
    ''' </summary>
    Private bf_Clip_Image() As Byte = Nothing
    ''' <summary>
    ''' Working bitmap built and disposed within a single tick; it is only non-Nothing while a
    ''' capture is being processed.
    ''' </summary>
    Private output_print_img As Bitmap = Nothing

    Private Ctrl_Key_Down_Flg As Boolean = False  '//コントロールキーが押されているか

    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Runs after FormClosing has saved settings and released its own objects, so the form's
        ' handle goes last.
        Dispose()
        DestroyHandle()
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        '//終了か閉じるボタップ時

        If Timer1.Enabled = True AndAlso Moving_End_Flg = 1 Then '//動画撮影中の終了に関して。
            If MessageBox.Show("現在、画面撮影中ですが、このまま、終了しますか？", "終了の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                e.Cancel = True '// 閉じない。
                Exit Sub
            End If
        End If

        ' A duplicate instance closes during Load before reading settings, so skipping the save
        ' keeps it from overwriting the running copy's settings.
        If MultiBoot_Flg = False Then
            INI_Save_Load(True)    '//設定の読み書き
        End If

        '//各オブジェクトの解放
        Timer1.Dispose()
        MenuStrip1.Dispose()
        PrintDialog1.Dispose()

        If output_print_img Is Nothing = False Then
            output_print_img.Dispose()
        End If
        output_print_img = Nothing

        If printer_img Is Nothing = False Then
            printer_img.Dispose()
        End If
        printer_img = Nothing

        bf_Clip_Image = Nothing
    End Sub

    Private Sub Form1_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Treats the app as already running when more than one process has this process's
            ' name, or when Mono_Other_Copy_Running reports another copy.
            If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 OrElse Mono_Other_Copy_Running() Then
                MultiBoot_Flg = True
                MessageBox.Show("同時に" & Application.ProductName & "を、" & System.Environment.NewLine & "二つ以上起動することは、出来ません。", "二重起動", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                ' Closing inside Load still raises FormClosing, where MultiBoot_Flg stops the
                ' settings save.
                Me.Close()
                Exit Sub
            End If

            MultiBoot_Flg = False

            ' Stays True while settings are applied so the Select calls below do not fire the
            ' radio-button handler and write optExport_Flg back.
            Open_Flg = True               '//起動時宣言指定

            INI_Save_Load(False)    '//設定の読み書き

            Me.TopMost = False
            Me.Icon = My.Resources._2010_11_06_飛騨旅行_015
            Me.Text = Application.ProductName & " " & My.Application.Info.Version.ToString
            画像保存先出力先フォルダToolStripMenuItem.Text = Label1.Text & "・選択"
            保存画像ファイル名接頭語ToolStripMenuItem.Text = Label2.Text & "・変更"

            Timer1.Enabled = False  ' ON/OFF
            txtSaveFolderName.Text = SaveFolderName
            txtSaveFileCName.Text = SaveFileCName

            ' Maps the saved format number to its radio button: 1 to rdboptExport_Flg2, 2 to 3, 3
            ' to 4; 0 and any other value select rdboptExport_Flg1.
            Select Case optExport_Flg
                Case 1
                    rdboptExport_Flg2.Select()
                Case 2
                    rdboptExport_Flg3.Select()
                Case 3
                    rdboptExport_Flg4.Select()
                Case Else
                    rdboptExport_Flg1.Select()
            End Select

        Catch ex As Exception
            MessageBox.Show("起動エラーです。 : " & System.Environment.NewLine & ex.Message, "起動エラー", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Me.Close()
            Exit Sub
        End Try

        ' Reached only on the success path; after a load error the form is closing anyway.
        Open_Flg = False               '//起動時宣言指定
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        SaveFolderName_Change()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        SaveFileCName_Change()
    End Sub

    ''' <summary>
    ''' One handler serves all four buttons, and its writes to optExport_Flg are ignored during Load
    ''' or before the handle exists.
    ''' </summary>
    Private Sub rdboptExport_Flg1_CheckedChanged(sender As Object, e As EventArgs) Handles rdboptExport_Flg1.CheckedChanged, rdboptExport_Flg2.CheckedChanged, rdboptExport_Flg3.CheckedChanged, rdboptExport_Flg4.CheckedChanged
        If Open_Flg OrElse Me.IsHandleCreated = False Then
            Exit Sub
        End If
        ' A change of choice raises CheckedChanged twice, once for the button being cleared; only
        ' the newly checked one is acted on.
        If Not sender.Checked Then
            Exit Sub
        End If

        If sender.Equals(rdboptExport_Flg1) = True Then  '//bmp
            optExport_Flg = 0
        ElseIf sender.Equals(rdboptExport_Flg2) = True Then '//jpg
            optExport_Flg = 1
        ElseIf sender.Equals(rdboptExport_Flg3) = True Then '//gif
            optExport_Flg = 2
        ElseIf sender.Equals(rdboptExport_Flg4) = True Then '//png
            optExport_Flg = 3
        End If

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Timer1 being disabled means no session is running, so this click starts one; otherwise
        ' it stops the current one.
        If Timer1.Enabled = False Then
Reput_Folder2:
            ' Loops back through the label until the folder exists and passes DriveInfo_Check; a
            ' False return from SaveFolderName_Change (no new folder chosen) abandons the start.
            If System.IO.Directory.Exists(SaveFolderName) = False Then
                MessageBox.Show("指定されている出力先フォルダ" & System.Environment.NewLine & SaveFolderName & System.Environment.NewLine & "が、存在しません。" & System.Environment.NewLine & "再度設定してください。", "出力先フォルダがありません", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                If SaveFolderName_Change() = False Then
                    Exit Sub
                End If
                GoTo Reput_Folder2
            ElseIf DriveInfo_Check(SaveFolderName) = False Then
                MessageBox.Show("指定されている出力先フォルダ" & System.Environment.NewLine & SaveFolderName & System.Environment.NewLine & "は、対応したフォルダ／ドライブでは、ありません。" & System.Environment.NewLine & "再度設定してください。", "書き換えができないドライブ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                If SaveFolderName_Change() = False Then
                    Exit Sub
                End If
                GoTo Reput_Folder2
            End If

            ' Settings are stored before polling begins, so the folder just chosen survives even
            ' if the session ends abnormally.
            INI_Save_Load(True)             '//設定書き込み

            If MessageBox.Show("画面の連続撮影を開始します。" & System.Environment.NewLine & System.Environment.NewLine & "PrtSc(プリントスクリーン)キーで、" & System.Environment.NewLine & "画面の連続キャプチャーが出来ます。" & System.Environment.NewLine & "キャプチャーされた画像は、" & System.Environment.NewLine & SaveFolderName & System.Environment.NewLine & "に、出力されます。", "開始します。", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Cancel Then
                ' Cancel in the prompt leaves the session stopped and these counters untouched.
                C_Count = 0
                Err_Count = 0
                Moving_Flg = False       '//循環中
                ' Makes the first tick record the current clipboard contents as the baseline
                ' instead of saving them.
                First_Flg = True         '//初回起動後
                bf_Clip_Image = Nothing

                Timer1.Interval = ClipBoard_Poling_Span

                On_Off_Switch(False)         '//ソフトのActive設定を切り替 ON/OFF設定

            End If
        Else
            On_Off_Switch(True)         '//ソフトのActive設定を切り替 ON/OFF設定

            ' Summary choice: images saved with no errors gives an information box, and any error
            ' gives a warning box. Zero images with zero errors shows nothing.
            If C_Count > 0 And Err_Count = 0 Then
                If MessageBox.Show("連続キャプチャーが、終了しました。" & Zenkaku_Convert(C_Count.ToString) & "枚撮影。" & System.Environment.NewLine & "その保存先フォルダを、表示しますか？", "完了", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                    ' Opens a new Explorer window on the output folder; the quotes keep paths with
                    ' spaces intact.
                    System.Diagnostics.Process.Start("EXPLORER.EXE", "/n, """ & SaveFolderName & """")
                End If
            ElseIf Err_Count > 0 Then
                If MessageBox.Show("連続キャプチャーが、終了しました。" & Zenkaku_Convert(C_Count.ToString) & "枚撮影。" & Zenkaku_Convert(Err_Count.ToString) & "回の撮影エラー" & System.Environment.NewLine & "その保存先フォルダを、表示しますか？", "完了", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                    System.Diagnostics.Process.Start("EXPLORER.EXE", "/n, """ & SaveFolderName & """")
                End If
            End If
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        '//クリップボードの監視。新しい画像が入っていれば、加工して保存（または印刷）する。
        If Moving_Flg = True Then Exit Sub '//前の画像を処理中
        Moving_Flg = True
        Dim Clip_Image As Image = Nothing
        Try
            Clip_Image = My.Computer.Clipboard.GetImage
            Dim Clip_Bytes() As Byte = Image_To_Bytes(Clip_Image)

            ' The baseline is stored even when the clipboard holds no image, in which case
            ' bf_Clip_Image becomes Nothing.
            If First_Flg = True Then
                '//開始時にクリップボードにあった画像は、比較の基準とし、保存しない。
                First_Flg = False
                bf_Clip_Image = Clip_Bytes
                Exit Try
            End If
            If Clip_Image Is Nothing Then Exit Try
            ' Byte equality of the BMP encodings decides sameness, so an image left on the
            ' clipboard is saved only once however many ticks see it.
            If bf_Clip_Image IsNot Nothing AndAlso bf_Clip_Image.SequenceEqual(Clip_Bytes) Then Exit Try '//前回と同じ画像
            bf_Clip_Image = Clip_Bytes

            '//指定したサイズ以下の画像は、取り扱わない
            If Capture_Minimum_Flg = 1 AndAlso Clip_Image.Width <= Capture_Minimum_Width AndAlso Clip_Image.Height <= Capture_Minimum_Height Then Exit Try

            ' A negative GetAsyncKeyState result has the high bit set, meaning Ctrl is held now;
            ' this is sampled once, when the new image is noticed.
            Ctrl_Key_Down_Flg = GetAsyncKeyState(Keys.ControlKey) < 0 '//画像が来た時に、コントロールキーが押されているか
            Dim Snap_Time As DateTime = DateTime.Now

            If Capture_Delay_Flg > 0 Then
                '//撮影遅延時間(全画面のみ)：待ってから、もう一度、画面全体を撮影する。
                Dim Start_Time As Long = MM_GetTime()
                ' Elapsed ticks are taken modulo 2^32 so a counter wrap is survived: start
                ' 4294967290 and now 10 give (10 − 4294967290 + 4294967296) mod 2^32 = 16. With
                ' Capture_Delay_Flg 3 the loop runs until 3000 have elapsed.
                While (CLng(MM_GetTime()) - Start_Time + &H100000000L) Mod &H100000000L < Capture_Delay_Flg * 1000L
                    Application.DoEvents()
                    System.Threading.Thread.Sleep(10)
                End While
                My.Computer.Clipboard.Clear()
                Dim Screen_Image As Image = Print_Screen_Sub()
                If Screen_Image IsNot Nothing Then
                    Clip_Image.Dispose()
                    Clip_Image = Screen_Image
                    ' The baseline becomes the recaptured image, so later ticks compare the
                    ' clipboard against what was actually saved; the file time is also moved to
                    ' the recapture moment.
                    bf_Clip_Image = Image_To_Bytes(Screen_Image)
                    Snap_Time = DateTime.Now
                End If
            End If

            ' Decorations are drawn on this copy, never on the clipboard image, which the Finally
            ' block disposes.
            output_print_img = New Bitmap(Clip_Image)
            If Grid_Draw_Flg = 1 Then
                output_print_img = Image_Add_grid_line(output_print_img)
                If output_print_img Is Nothing Then Throw New Exception("グリッド線の描画に、失敗しました。")
            End If
            If snap_Date_Caption_Flg = 1 Then
                Set_Now_Time_String_To_Image(output_print_img, Set_Date_Format_String(snap_Date_Format_Flg, Snap_Time), snap_Date_Caption_Font, snap_Date_Caption_Color.A, snap_Date_Caption_Color, snap_Date_Position_Flg, False)
            End If
            If Watermark_Caption_Flg = 1 Then
                ' The watermark uses its own alpha setting and a fixed position value of 99
                ' instead of a user position setting.
                Set_Now_Time_String_To_Image(output_print_img, Watermark_Caption_Str, Watermark_Caption_Font, Watermark_Caption_Alpha, Watermark_Caption_Color, 99, False)
            End If

            ' The name is the prefix plus the capture time as eight date digits, an underscore,
            ' six time digits, an underscore and three millisecond digits. Captures in different
            ' milliseconds therefore get different names.
            Dim bmp_FileName As String = SaveFileCName & Snap_Time.ToString("yyyyMMdd_HHmmss_fff")
            ' Printing needs both the printer setting and Ctrl held when the image arrived. With
            ' PrinterNoOutput_Flg 1 the tick ends after printing, so nothing is written and
            ' C_Count does not grow.
            If PrinterMove_Flg = 1 AndAlso Ctrl_Key_Down_Flg = True Then
                '//直接プリントアウト
                printer_img = New Bitmap(output_print_img)
                PrinterControl_PrintOut(bmp_FileName)
                If PrinterNoOutput_Flg = 1 Then Exit Try '//ファイルに出力しない
            End If

            bmp_FileName = Path.Combine(SaveFolderName, bmp_FileName)
            Bitmap_File_Output_Sub(output_print_img, bmp_FileName)
            ' The file's existence at this exact path is the only success test; a missing file is
            ' reported through the error dialog like any other exception.
            If File.Exists(bmp_FileName) = False Then Throw New Exception(bmp_FileName & Environment.NewLine & "に、画像を出力できませんでした。")
            C_Count += 1
        Catch ex As Exception
            Err_Function(ex.Message, True)
        Finally
            ' Runs on every exit path, including Exit Try and errors, so the images are released
            ' and Moving_Flg is always cleared for the next tick.
            If Clip_Image IsNot Nothing Then Clip_Image.Dispose()
            If output_print_img IsNot Nothing Then output_print_img.Dispose()
            output_print_img = Nothing
            Moving_Flg = False
        End Try
    End Sub

    ''' <summary>
    ''' Returns Nothing for Nothing; otherwise the image is encoded as BMP so two captures can be
    ''' compared as plain byte arrays.
    ''' </summary>
    Private Function Image_To_Bytes(img As Image) As Byte()
        '//画像の比較用に、ビットマップ形式のバイト列にする。
        If img Is Nothing Then Return Nothing
        Using ms As New MemoryStream
            img.Save(ms, System.Drawing.Imaging.ImageFormat.Bmp)
            Return ms.ToArray
        End Using
    End Function

    ''' <summary>
    ''' Counts the error, then asks whether to stop; Yes stops the session through
    ''' On_Off_Switch(True) and returns True, while No keeps polling and returns False.
    ''' </summary>
    Private Function Err_Function(err_str As String, Folder_Check_Flg As Boolean) As Boolean
        Err_Count += 1
        If MessageBox.Show("処理中にエラーが、発生しました。" & System.Environment.NewLine & err_str & System.Environment.NewLine & System.Environment.NewLine & "撮影をやめますか？" & If(Folder_Check_Flg = True, System.Environment.NewLine & System.Environment.NewLine & "また、画像保存先フォルダが、適切か？確認してください。", ""), "動作エラー", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Yes Then
            Call On_Off_Switch(True)         '//ソフトのActive設定を切り替 ON/OFF設定
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub 終了ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 終了ToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub 画像保存先出力先フォルダToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 画像保存先出力先フォルダToolStripMenuItem.Click
        SaveFolderName_Change()
    End Sub

    Private Sub 保存画像ファイル名接頭語ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 保存画像ファイル名接頭語ToolStripMenuItem.Click
        SaveFileCName_Change()
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        frmSetting.ShowDialog()

        ' Brings the main form back to the front after the modal settings dialog closes.
        Activate()
    End Sub

    Private Sub ReadmetxtToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReadmetxtToolStripMenuItem.Click
        Help_File_txt_Open("readme.txt")
    End Sub

    Private Sub ご利用者様向けの説明書ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ご利用者様向けの説明書ToolStripMenuItem.Click
        Help_File_txt_Open("ご利用者様向けの説明書.txt")
    End Sub

    Private Sub 設定初期化ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 設定初期化ToolStripMenuItem.Click
        ' After Setting_Syokika the form closes, and the message asks the user to start the app
        ' again.
        If MessageBox.Show("設定を初期化します。" & System.Environment.NewLine & "なお、設定初期化に当たり、一度、このソフトを閉じます。" & System.Environment.NewLine & "なので、再度このソフトを立ち上げて頂くように、お願いします。" & System.Environment.NewLine & System.Environment.NewLine & "よろしいですか？", "設定初期化", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Setting_Syokika()
            Me.Close()
        End If
    End Sub

    Private Sub 最小化ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 最小化ToolStripMenuItem.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub btnPrtSc_Click(sender As Object, e As EventArgs) Handles btnPrtSc.Click
        ' Refuses while a tick is still processing, so a second PrtSc cannot arrive mid-capture.
        If Moving_Flg = True Then
            MessageBox.Show("現在画面撮影の処理中です。" & System.Environment.NewLine & "もうしばらく待って押してください。", "撮影処理中", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
        Else
            Me.Visible = False
            ' Thread.Sleep takes milliseconds, so a Capture_Delay_Flg of 2 gives a 1002 ms pause
            ' before checking the window.
            System.Threading.Thread.Sleep(Capture_Delay_Flg + 1000)
            ' Pumps messages until the window is really hidden, so the PrtSc shot below does not
            ' include this form.
            While IsWindowVisible(CInt(Me.Handle)) = True
                System.Windows.Forms.Application.DoEvents()
            End While
            ' The screenshot lands on the clipboard, where Timer1's polling picks it up while a
            ' session is running.
            SendKeys.Send("{PRTSC}")
            Me.Visible = True
            Me.Refresh()
            Application.DoEvents()
        End If
    End Sub
End Class
