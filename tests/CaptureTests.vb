''' <summary>Capture sessions (連続撮影開始 → Timer1 → files) and direct printing.</summary>
Public Class CaptureTests

    ''' <summary>
    ''' The print tests detect a finished job by counting PDF files in this folder.
    ''' </summary>
    Private Shared ReadOnly PdfFolder As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")

    ''' <summary>Chooses Folder, the prefix "cap" and png, and starts a session as 連続撮影開始 does.</summary>
    Private Shared Function StartSession(Folder As String) As Form1
        Dim main = Ui.MainForm()
        SaveFolderName = Folder
        SaveFileCName = "cap"
        main.rdboptExport_Flg4.PerformClick()
        ClipBoard_Poling_Span = 100
        Ui.Expect("開始します。", DialogResult.OK)
        main.Button3.PerformClick()
        Assert.True(main.Timer1.Enabled)
        Ui.PumpUntil(Function() False, 0.5) ' the first tick takes what is on the clipboard as the baseline
        Return main
    End Function

    Private Shared Function Files(Folder As String) As String()
        ' Only names with the cap prefix set in StartSession are counted.
        Return Directory.GetFiles(Folder, "cap*")
    End Function

    ''' <summary>Puts the image on the clipboard and waits until the folder holds Expected files (or a while).</summary>
    Private Shared Sub Capture(PngPath As String, Folder As String, Expected As Integer)
        Ui.ToClipboard(PngPath)
        ' The first wait ends once Expected files exist or times out; the second adds a short
        ' pause so a late save is counted too. Where no file should be added, callers pass one
        ' more than the right count, so the first wait runs to its limit before the check.
        Ui.PumpUntil(Function() Files(Folder).Length >= Expected, 5)
        Ui.PumpUntil(Function() False, 0.6)
    End Sub

    <Fact>
    Public Sub A_session_saves_each_new_clipboard_image_once_and_reports_the_count()
        Ui.Run(Sub()
                   Dim src = Ui.NewFolder(), dest = Ui.NewFolder()
                   ' Capture_Minimum_Flg 1 makes the 50×20 capture below go unsaved; the module
                   ' flags are shared, so each one the test relies on is set here.
                   Grid_Draw_Flg = 0 : Capture_Minimum_Flg = 1 : Capture_Delay_Flg = 0 : PrinterMove_Flg = 0
                   Dim main = StartSession(dest)
                   Capture(Ui.MakePng(src, "red.png", Color.Red), dest, 1)
                   Assert.Single(Files(dest))
                   Assert.EndsWith(".png", Files(dest)(0))
                   ' Same colour and size as the last image, so it is not a new image: Expected 2
                   ' only lengthens the wait, and one file must remain.
                   Capture(Ui.MakePng(src, "red2.png", Color.Red), dest, 2)
                   Assert.Single(Files(dest))
                   Capture(Ui.MakePng(src, "blue.png", Color.Blue), dest, 2)
                   Assert.Equal(2, Files(dest).Length)
                   Capture(Ui.MakePng(src, "small.png", Color.Green, 50, 20), dest, 3)
                   Assert.Equal(2, Files(dest).Length)

                   ' Grid on: blue, 2 pixels wide every 50, so (50, 25) sits on x = 50, (25, 100)
                   ' on y = 100, and (25, 25) between lines.
                   Grid_Draw_Flg = 1 : Grid_Draw_Span = 50 : Grid_Draw_Bold = 2 : Grid_Trans_Point = 255
                   Grid_Draw_Color = Color.FromArgb(255, 0, 0, 255) : Grid_Chk_Color_Span_Flg = 0 : Grid_Label_Flg = 0
                   Capture(Ui.MakePng(src, "white.png", Color.White), dest, 3)
                   Dim gridded = Files(dest).OrderBy(Function(f) File.GetLastWriteTime(f)).Last
                   Assert.Equal(3, Files(dest).Length)
                   Assert.Equal(Color.Blue.ToArgb, Ui.Pixel(gridded, 50, 25).ToArgb)
                   Assert.Equal(Color.Blue.ToArgb, Ui.Pixel(gridded, 25, 100).ToArgb)
                   Assert.Equal(Color.White.ToArgb, Ui.Pixel(gridded, 25, 25).ToArgb)

                   Grid_Draw_Flg = 0
                   ' Position 3 puts the date at the bottom right, the area checked below.
                   snap_Date_Caption_Flg = 1 : snap_Date_Position_Flg = 3 : snap_Date_Caption_Color = Color.Black : snap_Date_Caption_Font = New Font("DejaVu Sans", 20)
                   Watermark_Caption_Flg = 1 : Watermark_Caption_Str = "WWW" : Watermark_Caption_Color = Color.Black : Watermark_Caption_Alpha = 255
                   Watermark_Caption_Font = New Font("DejaVu Sans", 40)
                   ' 401 wide, so it differs in size from the previous white capture and is saved.
                   Capture(Ui.MakePng(src, "white2.png", Color.White, 401, 300), dest, 4)
                   snap_Date_Caption_Flg = 0 : Watermark_Caption_Flg = 0
                   Dim captioned = Files(dest).OrderBy(Function(f) File.GetLastWriteTime(f)).Last
                   Using bmp As New Bitmap(captioned)
                       ' True when any pixel of the w×h block at (x0, y0) is not white; e.g. (250,
                       ' 250, 145, 45) covers x 250–394, y 250–294.
                       Dim Marked = Function(x0 As Integer, y0 As Integer, w As Integer, h As Integer) (From x In Enumerable.Range(x0, w), y In Enumerable.Range(y0, h) Where bmp.GetPixel(x, y).ToArgb <> Color.White.ToArgb).Any
                       Assert.True(Marked(250, 250, 145, 45)) ' date, bottom right
                       ' Around the centre of the 401×300 image, (200, 150).
                       Assert.True(Marked(150, 130, 100, 40)) ' watermark, centre
                       ' The top-left corner stays white, so the marks are not spread over the
                       ' whole image.
                       Assert.False(Marked(0, 0, 100, 100))
                   End Using

                   ' Pressing Button3 again ends the session and shows the end message, answered
                   ' No.
                   Ui.Expect("完了", DialogResult.No)
                   main.Button3.PerformClick()
                   Assert.False(main.Timer1.Enabled)
                   Assert.Equal({"開始します。", "完了"}, Ui.Seen.ToArray)
                   ' Four saved images: red, blue, the gridded white and the captioned white.
                   Assert.Contains("４枚撮影", Ui.Texts.Last)
               End Sub)
    End Sub

    <Fact>
    Public Sub With_a_delay_the_whole_screen_is_taken_instead_of_the_clipboard_image()
        Ui.Run(Sub()
                   Dim src = Ui.NewFolder(), dest = Ui.NewFolder()
                   Grid_Draw_Flg = 0 : Capture_Minimum_Flg = 1 : PrinterMove_Flg = 0
                   Dim main = StartSession(dest)
                   ' Set after the session starts, so the baseline tick reads the clipboard as
                   ' usual; Finally clears it even if the capture fails, as later tests share it.
                   Capture_Delay_Flg = 1
                   Try
                       Capture(Ui.MakePng(src, "late.png", Color.Red), dest, 1)
                   Finally
                       Capture_Delay_Flg = 0
                   End Try
                   Assert.Single(Files(dest))
                   Using shot As New Bitmap(Files(dest)(0))
                       ' The saved image has the primary screen's size rather than the clipboard
                       ' image's.
                       Assert.Equal(Screen.PrimaryScreen.Bounds.Size, shot.Size)
                   End Using
                   Ui.Expect("完了", DialogResult.No)
                   main.Button3.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub Closing_during_a_session_asks_first_and_No_keeps_the_window()
        Ui.Run(Sub()
                   Moving_End_Flg = 1
                   Dim main = StartSession(Ui.NewFolder())
                   Ui.Expect("終了の確認", DialogResult.No)
                   main.Close()
                   ' No cancels the close, so the form stays undisposed, visible and still
                   ' capturing.
                   Assert.False(main.IsDisposed)
                   Assert.True(main.Visible AndAlso main.Timer1.Enabled)
                   main.Button3.PerformClick()
                   Assert.Equal({"開始します。", "終了の確認"}, Ui.Seen.ToArray)
               End Sub)
    End Sub

    Private Shared Function PdfCount() As Integer
        ' 0 when the folder does not exist yet, so the count taken before printing still works.
        Return If(Directory.Exists(PdfFolder), Directory.GetFiles(PdfFolder, "*.pdf").Length, 0)
    End Function

    <Fact>
    Public Sub A_wide_image_prints_as_one_landscape_page()
        Ui.Run(Sub()
                   PrinterNoDialog_Flg = 1 : PrinterSize_Flg = 1
                   Dim before = PdfCount()
                   Dim img As New Bitmap(1600, 900)
                   printer_img = img
                   PrinterControl_PrintOut("wide")
                   ' The print call disposes printer_img's bitmap; Width on a disposed Bitmap
                   ' throws ArgumentException.
                   Assert.Throws(Of ArgumentException)(Function() img.Width)
                   Assert.True(Ui.PumpUntil(Function() PdfCount() > before, 30))
                   Ui.PumpUntil(Function() False, 1)
                   Dim pdf = Directory.GetFiles(PdfFolder, "*.pdf").OrderBy(Function(f) File.GetLastWriteTime(f)).Last
                   Dim info = Process.Start(New ProcessStartInfo("pdfinfo", """" & pdf & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd
                   Assert.Matches("Pages:\s+1\b", info)
                   Dim size = Text.RegularExpressions.Regex.Match(info, "Page size:\s+([\d.]+) x ([\d.]+)")
                   ' Width above height means a landscape page; info is the failure message.
                   Assert.True(CDbl(size.Groups(1).Value) > CDbl(size.Groups(2).Value), info)
                   Assert.Empty(Ui.Seen)
               End Sub)
    End Sub

    <Fact>
    Public Sub With_Ctrl_held_a_capture_is_printed_and_no_file_is_written()
        Ui.Run(Sub()
                   Dim src = Ui.NewFolder(), dest = Ui.NewFolder()
                   Grid_Draw_Flg = 0 : Capture_Minimum_Flg = 1 : Capture_Delay_Flg = 0
                   PrinterMove_Flg = 1 : PrinterNoOutput_Flg = 1 : PrinterNoDialog_Flg = 1
                   Dim before = PdfCount()
                   Dim main = StartSession(dest)
                   ' Holds Ctrl down in the X session while the capture happens; Finally releases
                   ' it so it cannot stay pressed for later tests.
                   Process.Start("xdotool", "keydown ctrl").WaitForExit()
                   Try
                       Capture(Ui.MakePng(src, "print.png", Color.Orange), dest, 1)
                   Finally
                       Process.Start("xdotool", "keyup ctrl").WaitForExit()
                   End Try
                   Assert.True(Ui.PumpUntil(Function() PdfCount() > before, 30))
                   Assert.Empty(Files(dest))
                   main.Button3.PerformClick()
                   PrinterMove_Flg = 0
                   Assert.Equal({"開始します。"}, Ui.Seen.ToArray)
               End Sub)
    End Sub
End Class
