''' <summary>詳細設定's batch jobs: grid lines and watermarks on image files dropped on their tabs.</summary>
Public Class BatchTests

    ''' <summary>Drops Paths on Tab as Explorer would, and answers the end message with いいえ.</summary>
    Private Shared Sub DropFiles(Tab As Control, Paths As String())
        Dim data As New DataObject(DataFormats.FileDrop, Paths)
        Dim onDragDrop = GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Ui.Expect("完了", DialogResult.No)
        onDragDrop.Invoke(Tab, {New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)})
        Assert.True(Ui.PumpUntil(Function() Ui.Seen.Contains("完了")))
    End Sub

    <Fact>
    Public Sub Dropped_images_get_the_grid_in_the_chosen_format_and_other_files_are_skipped()
        Ui.Run(Sub()
                   Dim src = Ui.NewFolder(), dest = Ui.NewFolder()
                   SaveFolderName = dest : optExport_Flg = 0
                   Grid_Draw_Span = 50 : Grid_Draw_Bold = 2 : Grid_Trans_Point = 255 : Grid_Draw_Color = Color.FromArgb(255, 255, 0, 0)
                   Grid_Chk_Color_Span_Flg = 0 : Grid_Label_Flg = 0
                   Dim files = {Ui.MakePng(src, "a.png", Color.White), Path.Combine(src, "notes.txt"), Ui.MakePng(src, "b.png", Color.White)}
                   File.WriteAllText(files(1), "not an image")
                   SettingsTests.InSettingDialog(Sub(dlg) DropFiles(dlg.TabPage2, files))
                   Assert.Equal({"a_convert.bmp", "b_convert.bmp"}, Directory.GetFiles(dest).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray)
                   Dim a = Path.Combine(dest, "a_convert.bmp")
                   Assert.Equal(Color.Red.ToArgb, Ui.Pixel(a, 100, 10).ToArgb)
                   Assert.Equal(Color.Red.ToArgb, Ui.Pixel(a, 10, 150).ToArgb)
                   Assert.Equal(Color.White.ToArgb, Ui.Pixel(a, 25, 25).ToArgb)
               End Sub)
    End Sub

    <Fact>
    Public Sub Dropped_images_get_the_watermark_in_the_centre()
        Ui.Run(Sub()
                   Dim src = Ui.NewFolder(), dest = Ui.NewFolder()
                   SaveFolderName = dest : optExport_Flg = 3
                   Watermark_Caption_Str = "WWW" : Watermark_Caption_Color = Color.Black : Watermark_Caption_Alpha = 255
                   Watermark_Caption_Font = New Font("DejaVu Sans", 40)
                   SettingsTests.InSettingDialog(Sub(dlg) DropFiles(dlg.TabPage7, {Ui.MakePng(src, "c.png", Color.White)}))
                   Dim c = Path.Combine(dest, "c_convert.png")
                   Using bmp As New Bitmap(c)
                       Dim centre = From x In Enumerable.Range(150, 100), y In Enumerable.Range(130, 40) Where bmp.GetPixel(x, y).ToArgb <> Color.White.ToArgb
                       Assert.NotEmpty(centre)
                       For Each p In {New Point(0, 0), New Point(399, 0), New Point(0, 299), New Point(399, 299)}
                           Assert.Equal(Color.White.ToArgb, bmp.GetPixel(p.X, p.Y).ToArgb)
                       Next
                   End Using
               End Sub)
    End Sub
End Class
