''' <summary>詳細設定's batch jobs: grid lines and watermarks on image files dropped on their tabs.</summary>
Public Class BatchTests

    ''' <summary>Drops Paths on Tab as Explorer would, and answers the end message with いいえ.</summary>
    Private Shared Sub DropFiles(Tab As Control, Paths As String())
        Dim data As New DataObject(DataFormats.FileDrop, Paths)
        ' OnDragDrop is protected, so reflection reaches it; invoking it raises the tab's DragDrop
        ' event as a real drop would.
        Dim onDragDrop = GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' Counting the 完了 messages seen so far makes the wait below need a new one, not one from
        ' an earlier drop in this test.
        Dim done = Ui.Seen.FindAll(Function(t) t = "完了").Count
        Ui.Expect("完了", DialogResult.No)
        onDragDrop.Invoke(Tab, {New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)})
        Assert.True(Ui.PumpUntil(Function() Ui.Seen.FindAll(Function(t) t = "完了").Count > done))
    End Sub

    <Fact>
    Public Sub Dropped_images_get_the_grid_in_the_chosen_format_other_files_are_skipped_and_repeats_are_numbered()
        Ui.Run(Sub()
                   Dim src = Ui.NewFolder(), dest = Ui.NewFolder()
                   SaveFolderName = dest : optExport_Flg = 0
                   ' Every 50 pixels a 2-pixel, fully opaque red line; with
                   ' Grid_Chk_Color_Span_Flg 0 no line is darkened, so each grid pixel is exactly
                   ' Color.Red.
                   Grid_Draw_Span = 50 : Grid_Draw_Bold = 2 : Grid_Trans_Point = 255 : Grid_Draw_Color = Color.FromArgb(255, 255, 0, 0)
                   Grid_Chk_Color_Span_Flg = 0 : Grid_Label_Flg = 0
                   ' A text file sits between the two images, so the run must skip it and still
                   ' convert b.png.
                   Dim files = {Ui.MakePng(src, "a.png", Color.White), Path.Combine(src, "notes.txt"), Ui.MakePng(src, "b.png", Color.White)}
                   File.WriteAllText(files(1), "not an image")
                   SettingsTests.InSettingDialog(Sub(dlg)
                                                     DropFiles(dlg.TabPage2, files)
                                                     ' a_convert.bmp already exists, so the second and
                                                     ' third drops of a.png give a_convert_convert[0].bmp
                                                     ' and then [1].bmp.
                                                     DropFiles(dlg.TabPage2, {files(0)})
                                                     DropFiles(dlg.TabPage2, {files(0)})
                                                 End Sub)
                   ' Ordinal order puts '.' before '_', so a_convert.bmp comes before
                   ' a_convert_convert[0].bmp; notes.txt leaves no file.
                   Assert.Equal({"a_convert.bmp", "a_convert_convert[0].bmp", "a_convert_convert[1].bmp", "b_convert.bmp"}, Directory.GetFiles(dest).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f, StringComparer.Ordinal).ToArray)
                   Dim a = Path.Combine(dest, "a_convert.bmp")
                   ' (100, 10) is on the line x = 100, (10, 150) on y = 150, and (25, 25) midway
                   ' between lines, so it stays white.
                   Assert.Equal(Color.Red.ToArgb, Ui.Pixel(a, 100, 10).ToArgb)
                   Assert.Equal(Color.Red.ToArgb, Ui.Pixel(a, 10, 150).ToArgb)
                   Assert.Equal(Color.White.ToArgb, Ui.Pixel(a, 25, 25).ToArgb)
               End Sub)
    End Sub

    <Fact>
    Public Sub A_file_that_cannot_be_read_or_saved_is_named_in_the_end_message_and_nothing_is_offered_to_open()
        Ui.Run(Sub()
                   Dim src = Ui.NewFolder(), dest = Ui.NewFolder()
                   SaveFolderName = dest : optExport_Flg = 3
                   Dim good = Ui.MakePng(src, "good.png", Color.White), bad = Path.Combine(src, "bad.png")
                   ' bad.png has an image name but text content, so reading it fails.
                   File.WriteAllText(bad, "not an image")
                   Dim unreadable = "", unsaved = ""
                   SettingsTests.InSettingDialog(Sub(dlg)
                                                     ' bad comes first, so good must still be converted
                                                     ' after a failure, and the end message must name
                                                     ' only bad.
                                                     DropFiles(dlg.TabPage7, {bad, good})
                                                     unreadable = Ui.Texts.Last
                                                     Directory.Delete(dest, True)
                                                     DropFiles(dlg.TabPage7, {good})
                                                     unsaved = Ui.Texts.Last
                                                 End Sub)
                   Assert.Contains(bad, unreadable)
                   Assert.DoesNotContain(good, unreadable)
                   Assert.Contains(good, unsaved)
                   Assert.DoesNotContain("開きますか", unsaved)
               End Sub)
    End Sub

    ''' <summary>Output must be Source with Text drawn in the centre as the watermark, pixel for pixel.</summary>
    Private Shared Sub AssertWatermark(Source As String, Text As String, Output As String)
        Using original = Image.FromFile(Source), actual As New Bitmap(Output)
            Dim expected As New Bitmap(original)
            ' The expected image is a copy of the source passed through the same drawing call with
            ' the module's current font, alpha and colour.
            Set_Now_Time_String_To_Image(expected, Text, Watermark_Caption_Font, Watermark_Caption_Alpha, Watermark_Caption_Color, 99, True)
            ' Index i maps to (i Mod 400, i \ 400), e.g. 401 gives (1, 1), covering a 400×300
            ' area.
            Dim pixels = Enumerable.Range(0, 400 * 300).Select(Function(i) New Point(i Mod 400, i \ 400)).ToArray
            Assert.True(pixels.All(Function(p) expected.GetPixel(p.X, p.Y).ToArgb = actual.GetPixel(p.X, p.Y).ToArgb))
            ' The source is white, so this fails when nothing was drawn, which the equality check
            ' alone would pass.
            Assert.True(pixels.Any(Function(p) actual.GetPixel(p.X, p.Y).ToArgb <> Color.White.ToArgb))
            expected.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub Dropped_images_get_the_watermark_typed_in_the_box_or_SAMPLE_in_the_centre()
        Ui.Run(Sub()
                   Dim src = Ui.NewFolder(), dest = Ui.NewFolder()
                   SaveFolderName = dest : optExport_Flg = 3
                   ' WWW is the module value the box overrides: the results must show III, and
                   ' SAMPLE rather than WWW once the box is empty.
                   Watermark_Caption_Str = "WWW" : Watermark_Caption_Color = Color.Black : Watermark_Caption_Alpha = 255
                   Watermark_Caption_Font = New Font("DejaVu Sans", 40)
                   Dim c = Ui.MakePng(src, "c.png", Color.White)
                   SettingsTests.InSettingDialog(Sub(dlg)
                                                     dlg.txtWatermark_Caption_Str.Text = "III"
                                                     DropFiles(dlg.TabPage7, {c})
                                                     dlg.txtWatermark_Caption_Str.Text = ""
                                                     DropFiles(dlg.TabPage7, {c})
                                                 End Sub)
                   AssertWatermark(c, "III", Path.Combine(dest, "c_convert.png"))
                   ' c_convert.png exists after the first drop, so the second output is numbered.
                   AssertWatermark(c, "SAMPLE", Path.Combine(dest, "c_convert_convert[0].png"))
               End Sub)
    End Sub
End Class
