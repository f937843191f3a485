''' <summary>Settings kept in part.ini (kernel32 INI stand-in), the settings dialog and 設定初期化.</summary>
Public Class SettingsTests

    Private Shared ReadOnly Ini As String = Path.Combine(App_Path, INI_Name)

    <Fact>
    Public Sub Saved_settings_come_back_including_Japanese_text_colours_and_fonts()
        Ui.Run(Sub()
                   ' Japanese text, a colour, a font and a number are set, saved with True,
                   ' overwritten, then loaded with False, which must bring each back.
                   Watermark_Caption_Str = "透かし"
                   SaveFileCName = "画面"
                   Grid_Draw_Color = Color.FromArgb(255, 10, 20, 30)
                   snap_Date_Caption_Font = New Font("DejaVu Sans", 33)
                   Grid_Draw_Span = 42
                   INI_Save_Load(True)
                   Watermark_Caption_Str = "x" : SaveFileCName = "y" : Grid_Draw_Color = Color.Red : snap_Date_Caption_Font = New Font("DejaVu Sans", 8) : Grid_Draw_Span = 1
                   INI_Save_Load(False)
                   Assert.Equal("透かし", Watermark_Caption_Str)
                   Assert.Equal("画面", SaveFileCName)
                   ' Compared through ToArgb because Color equality also compares how the colour
                   ' was made, not only its channels.
                   Assert.Equal(Color.FromArgb(255, 10, 20, 30).ToArgb, Grid_Draw_Color.ToArgb)
                   Assert.Equal(33.0F, snap_Date_Caption_Font.Size)
                   Assert.Equal(42, Grid_Draw_Span)
               End Sub)
    End Sub

    <Fact>
    Public Sub A_missing_or_broken_settings_file_is_written_anew_with_the_defaults()
        Ui.Run(Sub()
                   ' With the file gone, loading must recreate it with the defaults and replace
                   ' kept? in memory.
                   File.Delete(Ini)
                   SaveFileCName = "kept?"
                   INI_Save_Load(False)
                   Assert.True(File.Exists(Ini))
                   Assert.Equal("snapshot", SaveFileCName)
                   Assert.Equal("snapshot", GetIni("Data", "SaveFileCName", "", Ini))

                   PutIni("Data", "SaveFileCName", "mine", Ini)
                   ' One value that is not a number makes the load reset every setting, so the
                   ' valid mine is replaced too.
                   PutIni("Data", "optExport_Flg", "abc", Ini)
                   INI_Save_Load(False)
                   Assert.Equal("snapshot", SaveFileCName)
                   ' 1 is the default export option, and the file is rewritten with it.
                   Assert.Equal(1, optExport_Flg)
                   Assert.Equal("1", GetIni("Data", "optExport_Flg", "", Ini))
                   Assert.Equal("snapshot", GetIni("Data", "SaveFileCName", "", Ini))
               End Sub)
    End Sub

    ''' <summary>Opens 詳細設定 from the menu, as the program does, and runs Body while it is open.</summary>
    Friend Shared Sub InSettingDialog(Body As Action(Of frmSetting))
        Dim main = Ui.MainForm()
        ' Registered before the menu click opens the dialog; Body runs while it is shown, and
        ' closing it lets the test check what it stored.
        Ui.Expect("part 詳細設定画面", Sub(f)
                                      Body(DirectCast(f, frmSetting))
                                      f.Close()
                                  End Sub)
        main.ToolStripMenuItem2.PerformClick()
    End Sub

    <Fact>
    Public Sub Settings_dialog_shows_the_stored_settings_and_writes_changes_back()
        Ui.Run(Sub()
                   Grid_Draw_Span = 30
                   Watermark_Caption_Str = "old"
                   Dim shownSpan As Decimal
                   InSettingDialog(Sub(dlg)
                                       ' The dialog shows 30, the value held in the module.
                                       shownSpan = dlg.NumGrid_Draw_Span.Value
                                       dlg.NumGrid_Draw_Span.Value = 50
                                       ' An empty caption is stored as SAMPLE.
                                       dlg.txtWatermark_Caption_Str.Text = ""
                                   End Sub)
                   Assert.Equal(30D, shownSpan)
                   Assert.Equal(50, Grid_Draw_Span)
                   Assert.Equal("SAMPLE", Watermark_Caption_Str)
               End Sub)
    End Sub

    <Fact>
    Public Sub Reset_menu_stores_the_defaults_and_closes_the_program()
        Ui.Run(Sub()
                   Dim main = Ui.MainForm()
                   SaveFileCName = "zzz"
                   Grid_Draw_Span = 77
                   ' zzz and 77 are saved first, so the file holding the defaults afterwards shows
                   ' the reset rewrote it.
                   INI_Save_Load(True)
                   Ui.Expect("設定初期化", DialogResult.Yes)
                   main.設定初期化ToolStripMenuItem.PerformClick()
                   ' Answering Yes closes the main form, which ends the program.
                   Assert.True(main.IsDisposed)
                   Assert.Equal("snapshot", GetIni("Data", "SaveFileCName", "", Ini))
                   Assert.Equal("20", GetIni("Data", "Grid_Draw_Span", "", Ini))
               End Sub)
    End Sub
End Class
