' A settings form that copies shared program settings into its controls on load and writes each
' change back to the shared variables as soon as the user makes it. Load sets Opening_Flg while it
' fills the controls, and every change handler returns early while it is set, so filling the form
' never writes values back. The form also runs a batch job: image paths picked in a file dialog or
' dropped onto two tab pages go into Convert_Image_FilePath_List, and grid_Watermark_Flg chooses
' between drawing grid lines and stamping watermark text. Do_Timer_Add_grid_line_Tick_Sub then
' converts each file into SaveFolderName and reports the result. The watermark text alone is
' stored only when the form closes.
Imports System.IO

Public Class frmSetting
    ''' <summary>
    ''' True only while Load assigns control values, so the Changed events those assignments raise
    ''' neither overwrite shared settings nor toggle enablement.
    ''' </summary>
    Private Opening_Flg As Boolean = False
    ''' <summary>
    ''' Created only by the drop handler; the processing sub stops, disposes and clears it on its
    ''' first tick, so it fires once.
    ''' </summary>
    Private Timer_Add_grid_line As System.Windows.Forms.Timer
    ''' <summary>
    ''' Paths for the next batch run, set by the file dialog or a drop and cleared after the run.
    ''' </summary>
    Private Convert_Image_FilePath_List As String()
    ''' <summary>
    ''' True means draw grid lines and False means stamp watermark text; it also picks the wording
    ''' of the completion message.
    ''' </summary>
    Private grid_Watermark_Flg As Boolean = False


    ''' <summary>
    ''' Runs after FormClosing, so the watermark text has already been copied into
    ''' Watermark_Caption_Str by then.
    ''' </summary>
    Private Sub frmSetting_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
        Me.DestroyHandle()
    End Sub
    Private Sub frmSetting_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' This is the only place the typed watermark text is stored. The TextChanged handler
        ' updates just the preview, so an empty box is saved as "SAMPLE". Batch watermarking
        ' reads the box itself, in the same way.
        Watermark_Caption_Str = If(txtWatermark_Caption_Str.Text = "", "SAMPLE", txtWatermark_Caption_Str.Text)
    End Sub

    Private Sub frmSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Raised before any control is touched and cleared only on the last line of Load.
        Opening_Flg = True
        Me.Icon = My.Resources.Resources._2010_11_06_飛騨旅行_015

        Me.Text = Application.ProductName & " 詳細設定画面"

        Value_Overflow_Range_Check_Set(Jpg_Quality_Flg, trkJpg_Quality_Flg, 85)
        Value_Overflow_Range_Check_Set(ClipBoard_Poling_Span, NumClipBoard_Poling_Span, 200)
        ' On/off settings are stored as integers, and only the value 1 shows as checked; 0 or any
        ' other number leaves the box clear.
        chkMoving_End_Flg.Checked = Moving_End_Flg = 1
        Value_Overflow_Range_Check_Set(Capture_Delay_Flg, numCapture_Delay_Flg, 0)
        chkCapture_Minimum_Flg.Checked = Capture_Minimum_Flg = 1
        Value_Overflow_Range_Check_Set(Capture_Minimum_Width, numCapture_Minimum_Width, 99)
        Value_Overflow_Range_Check_Set(Capture_Minimum_Height, numCapture_Minimum_Height, 39)
        ' Sub-options are enabled only while their parent box is checked, and the parent's change
        ' handler keeps this in step after load.
        grpCapture_Minimum_Flg.Enabled = chkCapture_Minimum_Flg.Checked

        ' The order of these items is the meaning of PrinterSize_Flg: 0 = A5, 1 = A4, 2 = B5, 3 =
        ' postcard. Reordering or inserting items changes what stored values mean.
        cmbPrinterSize.Items.Clear()
        cmbPrinterSize.Items.Add("A5")
        cmbPrinterSize.Items.Add("A4")
        cmbPrinterSize.Items.Add("B5")
        cmbPrinterSize.Items.Add("はがき")
        Application.DoEvents()
        ' A stored index outside 0–3, for example -1 or 4, is reset to 1 (A4) before it is
        ' assigned, so the combo always shows one of the four sizes.
        If PrinterSize_Flg < 0 Or PrinterSize_Flg > cmbPrinterSize.Items.Count - 1 Then PrinterSize_Flg = 1
        cmbPrinterSize.SelectedIndex = PrinterSize_Flg
        chkPrinterMove_Flg.Checked = PrinterMove_Flg = 1
        ' The size, no-output and no-dialog options only apply when printer move is on, as in
        ' chkPrinterMove_Flg_CheckedChanged.
        cmbPrinterSize.Enabled = chkPrinterMove_Flg.Checked
        chkPrinterNoOutput_Flg.Checked = PrinterNoOutput_Flg = 1
        chkPrinterNoOutput_Flg.Enabled = chkPrinterMove_Flg.Checked
        chkPrinterNoDialog_Flg.Checked = PrinterNoDialog_Flg = 1
        chkPrinterNoDialog_Flg.Enabled = chkPrinterMove_Flg.Checked


        ChkGrid_Draw_Flg.Checked = Grid_Draw_Flg = 1
        grpGrid_Setting.Enabled = ChkGrid_Draw_Flg.Checked
        Value_Overflow_Range_Check_Set(Grid_Draw_Span, NumGrid_Draw_Span, 100)
        Value_Overflow_Range_Check_Set(Grid_Draw_Bold, NumGrid_Draw_Bold, 10)
        Value_Overflow_Range_Check_Set(Grid_Trans_Point, NumGrid_Trans_Point, 128)
        BtnGrid_Draw_Color.BackColor = Grid_Draw_Color
        ChkGrid_Chk_Color_Span_Flg.Checked = Grid_Chk_Color_Span_Flg = 1
        Value_Overflow_Range_Check_Set(Grid_Chk_Color_Span_Count, NumGrid_Chk_Color_Span_Count, 5)
        ChkGrid_Chk_Color_Span_Bold.Checked = Grid_Chk_Color_Span_Bold = 1
        ChkGrid_Label_Flg.Checked = Grid_Label_Flg = 1


        chksnap_Date_Caption_Flg.Checked = snap_Date_Caption_Flg = 1
        grpsnap_Date_Caption.Enabled = chksnap_Date_Caption_Flg.Checked
        ' The preview label uses the stored font, but anything above 50 points is shown at 50 so
        ' it fits the label; a 72 pt font previews at 50 pt while the stored font stays 72 pt.
        Label19.Font = snap_Date_Caption_Font
        If snap_Date_Caption_Font.Size > 50 Then Label19.Font = New System.Drawing.Font(snap_Date_Caption_Font.Name, 50, snap_Date_Caption_Font.Style)
        Label19.ForeColor = snap_Date_Caption_Color
        btnsnap_Date_Caption_Color.BackColor = snap_Date_Caption_Color
        Dim chkStr As String, I As Byte
        For I = 0 To 5
            chkStr = "optsnap_Date_Format_Flg" & I.ToString
            ' Radio buttons are looked up by name with searchAllChildren True, because they sit
            ' inside containers; index 0 takes the first match.
            Dim findControl = Me.Controls.Find(chkStr, True)(0)
            CType(findControl, RadioButton).Text = Set_Date_Format_String(I, DateTime.Now)
            If I = snap_Date_Format_Flg Then CType(findControl, RadioButton).Checked = True
            findControl = Nothing

            ' There are only four position options, 0 to 3, against six format options, so
            ' positions are looked up only on the first four passes.
            If I <= 3 Then
                chkStr = "optsnap_Date_Position_Flg" & I.ToString
                findControl = Me.Controls.Find(chkStr, True)(0)
                If I = snap_Date_Position_Flg Then CType(findControl, RadioButton).Checked = True
            End If
            findControl = Nothing
        Next
        Value_Overflow_Range_Check_Set(snap_Date_Position_Span, numsnap_Date_Position_Span, 5)

        chkWatermark_Caption_Flg.Checked = Watermark_Caption_Flg = 1
        pnlWatermark_Caption_Flg.Enabled = chkWatermark_Caption_Flg.Checked
        Label23.Font = Watermark_Caption_Font
        If Watermark_Caption_Font.Size > 50 Then
            Label23.Font = New System.Drawing.Font(Watermark_Caption_Font.Name, 50, Watermark_Caption_Font.Style)
        End If
        Label23.ForeColor = Watermark_Caption_Color
        btnWatermark_Caption_Color.BackColor = Watermark_Caption_Color
        txtWatermark_Caption_Str.Text = Watermark_Caption_Str
        ' Because a local copy is passed, this call cannot change the shared
        ' Watermark_Caption_Alpha; that value changes only in
        ' numWatermark_Caption_Alpha_ValueChanged.
        Dim Ovf As Int32 = Watermark_Caption_Alpha
        Value_Overflow_Range_Check_Set(Ovf, numWatermark_Caption_Alpha, 128)


        ' From here on, control changes write through to the shared settings.
        Opening_Flg = False
    End Sub

    Private Sub chkPrinterMove_Flg_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkPrinterMove_Flg.CheckedChanged
        ' This guard pair recurs in the handlers: Opening_Flg skips events raised by Load, and the
        ' handle check skips events raised before the window exists, such as designer-set values.
        If Opening_Flg Then Exit Sub
        If Not (Me.IsHandleCreated) Then Exit Sub

        ' Stored as 1/0 to match the `= 1` test that Load uses when reading it back.
        PrinterMove_Flg = If(chkPrinterMove_Flg.Checked, 1, 0)
        cmbPrinterSize.Enabled = chkPrinterMove_Flg.Checked
        chkPrinterNoOutput_Flg.Enabled = chkPrinterMove_Flg.Checked
        chkPrinterNoDialog_Flg.Enabled = chkPrinterMove_Flg.Checked
    End Sub
    Private Sub cmbPrinterSize_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbPrinterSize.SelectedIndexChanged
        If Opening_Flg Then Exit Sub
        If Not (Me.IsHandleCreated) Then Exit Sub
        ' The index follows the item order set up in Load.
        PrinterSize_Flg = cmbPrinterSize.SelectedIndex
    End Sub

    Private Sub chkPrinterNoOutput_Flg_CheckedChanged(sender As Object, e As EventArgs) Handles chkPrinterNoOutput_Flg.CheckedChanged
        If Opening_Flg Then Exit Sub
        If Not (Me.IsHandleCreated) Then Exit Sub
        PrinterNoOutput_Flg = If(chkPrinterNoOutput_Flg.Checked, 1, 0)
    End Sub

    Private Sub chkPrinterNoDialog_Flg_CheckedChanged(sender As Object, e As EventArgs) Handles chkPrinterNoDialog_Flg.CheckedChanged
        If Opening_Flg Then Exit Sub
        If Not (Me.IsHandleCreated) Then Exit Sub
        PrinterNoDialog_Flg = If(chkPrinterNoDialog_Flg.Checked, 1, 0)
    End Sub


    Private Sub trkJpg_Quality_Flg_ValueChanged(sender As Object, e As System.EventArgs) Handles trkJpg_Quality_Flg.ValueChanged
        If Opening_Flg Then Exit Sub
        If Not (Me.IsHandleCreated) Then Exit Sub

        Jpg_Quality_Flg = trkJpg_Quality_Flg.Value
    End Sub

    Private Sub NumClipBoard_Poling_Span_ValueChanged(sender As Object, e As System.EventArgs) Handles NumClipBoard_Poling_Span.ValueChanged
        If Opening_Flg Then Exit Sub
        If Not (Me.IsHandleCreated) Then Exit Sub

        ' NumericUpDown.Value is Decimal and is converted to the variable's type on assignment;
        ' the same holds for the other numeric boxes.
        ClipBoard_Poling_Span = NumClipBoard_Poling_Span.Value
    End Sub


    ''' <summary>
    ''' No Opening_Flg guard is needed because only a click raises this. On Cancel both the button
    ''' color and Grid_Draw_Color stay as they were.
    ''' </summary>
    Private Sub Btn線の色_Click(sender As Object, e As System.EventArgs) Handles BtnGrid_Draw_Color.Click
        Using MyDlg = New ColorDialog()
            MyDlg.Color = BtnGrid_Draw_Color.BackColor
            MyDlg.AllowFullOpen = True
            MyDlg.SolidColorOnly = False

            If MyDlg.ShowDialog() = DialogResult.OK Then
                BtnGrid_Draw_Color.BackColor = MyDlg.Color
                Grid_Draw_Color = MyDlg.Color
            End If
        End Using
    End Sub

    Private Sub Num透明度_ValueChanged(sender As Object, e As System.EventArgs) Handles NumGrid_Trans_Point.ValueChanged
        If Opening_Flg Then Exit Sub
        If Not (Me.IsHandleCreated) Then Exit Sub

        Grid_Trans_Point = NumGrid_Trans_Point.Value
    End Sub

    Private Sub Num線の間隔_ValueChanged(sender As Object, e As System.EventArgs) Handles NumGrid_Draw_Span.ValueChanged
        If Opening_Flg Then Exit Sub
        If Not (Me.IsHandleCreated) Then Exit Sub
        Grid_Draw_Span = NumGrid_Draw_Span.Value
    End Sub

    Private Sub Num線の太さ_ValueChanged(sender As Object, e As System.EventArgs) Handles NumGrid_Draw_Bold.ValueChanged
        If Opening_Flg Then Exit Sub
        If Not (Me.IsHandleCreated) Then Exit Sub
        Grid_Draw_Bold = NumGrid_Draw_Bold.Value
    End Sub

    Private Sub Chk等間隔_CheckedChanged(sender As Object, e As System.EventArgs) Handles ChkGrid_Chk_Color_Span_Flg.CheckedChanged
        If Opening_Flg Then Exit Sub
        If Not (Me.IsHandleCreated) Then Exit Sub
        Grid_Chk_Color_Span_Flg = If(ChkGrid_Chk_Color_Span_Flg.Checked, 1, 0)
    End Sub

    Private Sub NumGrid_Chk_Color_Span_Count_ValueChanged(sender As Object, e As EventArgs) Handles NumGrid_Chk_Color_Span_Count.ValueChanged
        If Opening_Flg Then Exit Sub
        If Not (Me.IsHandleCreated) Then Exit Sub
        Grid_Chk_Color_Span_Count = NumGrid_Chk_Color_Span_Count.Value
    End Sub

    Private Sub ChkGrid_Chk_Color_Span_Bold_CheckedChanged(sender As Object, e As EventArgs) Handles ChkGrid_Chk_Color_Span_Bold.CheckedChanged
        If Opening_Flg Then Exit Sub
        If Not (Me.IsHandleCreated) Then Exit Sub
        Grid_Chk_Color_Span_Bold = If(ChkGrid_Chk_Color_Span_Bold.Checked, 1, 0)
    End Sub

    Private Sub ChkGrid_Draw_Flg_CheckedChanged(sender As Object, e As EventArgs) Handles ChkGrid_Draw_Flg.CheckedChanged
        If Opening_Flg Then Exit Sub
        If Not (Me.IsHandleCreated) Then Exit Sub
        Grid_Draw_Flg = If(ChkGrid_Draw_Flg.Checked, 1, 0)
        ' Disabling the group leaves the grid sub-settings stored but not editable.
        grpGrid_Setting.Enabled = ChkGrid_Draw_Flg.Checked
    End Sub

    Private Sub ChkGrid_Label_Flg_CheckedChanged(sender As Object, e As EventArgs) Handles ChkGrid_Label_Flg.CheckedChanged
        If Opening_Flg Then Exit Sub
        If Not (Me.IsHandleCreated) Then Exit Sub
        Grid_Label_Flg = If(ChkGrid_Label_Flg.Checked, 1, 0)
    End Sub

    ''' <summary>
    ''' One handler serves both batch buttons; sender decides the mode, and processing runs directly
    ''' on the UI thread without the timer.
    ''' </summary>
    Private Sub btnDraw_Grid_Line_Click(sender As Object, e As EventArgs) Handles btnDraw_Grid_Line.Click, btnWatermark_Caption.Click

        Using ofd1 As New OpenFileDialog()
            ' .zip files can be chosen here, but the processing loop skips any path without an
            ' image extension, so they are neither converted nor listed as failures.
            ofd1.Filter = "画像ファイル(*.jpg;*.png;*.gif;*.bmp)|*.jpg;*.jpeg;*.png;*.gif;*.bmp|Zipファイル(*.zip)|*.zip"
            'はじめのファイル種類を選択するようにする
            ofd1.FilterIndex = 1
            'タイトルバーに表示される文字列
            ofd1.Title = If(sender.Equals(btnDraw_Grid_Line), "グリッドを引く、", "透かしを入れる、") & "画像ファイルを選択してください"
            ofd1.Multiselect = True

            If ofd1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                '選択したファイルを処理する
                Try
                    ' FileNames holds every selected path because Multiselect is on.
                    Convert_Image_FilePath_List = ofd1.FileNames
                    ' btnDraw_Grid_Line gives grid mode; btnWatermark_Caption gives watermark
                    ' mode.
                    grid_Watermark_Flg = sender.Equals(btnDraw_Grid_Line)
                    ' The sub first stops and disposes any drop timer still pending, so a pending
                    ' drop batch does not run a second time.
                    Do_Timer_Add_grid_line_Tick_Sub()
                Catch ex As Exception

                End Try
            End If

        End Using
    End Sub

    Private Sub TabPage2_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles TabPage2.DragEnter, TabPage7.DragEnter
        ' Any exception jumps to L0, which refuses the drop.
        On Error GoTo L0

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Files are accepted only while the form is visible; otherwise control falls through
            ' to L0 and the drop is refused.
            If Me.Visible Then
                e.Effect = DragDropEffects.Copy
                Exit Sub
            End If
        End If

L0:     e.Effect = DragDropEffects.None

    End Sub

    Private Sub TabPage2_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TabPage2.DragDrop, TabPage7.DragDrop
        Try
            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                Dim fileNames() As String = e.Data.GetData(DataFormats.FileDrop)

                ' A single dropped folder expands to its top-level files only. Dropping one folder
                ' holding a.jpg and b.txt gives both paths, and b.txt is skipped later by the
                ' extension test.
                If fileNames.Length = 1 AndAlso IO.Directory.Exists(fileNames(0)) Then
                    Convert_Image_FilePath_List = IO.Directory.GetFiles(fileNames(0))
                Else
                    Convert_Image_FilePath_List = fileNames
                End If
                ' TabPage2 means grid lines and TabPage7 means watermark, matching the two
                ' buttons.
                grid_Watermark_Flg = sender.Equals(TabPage2)

                Try
                    ' Processing is deferred to a 10 ms timer, so DragDrop returns before the long
                    ' loop and the final message box run.
                    Timer_Add_grid_line = New System.Windows.Forms.Timer()
                    AddHandler Timer_Add_grid_line.Tick, Sub() Do_Timer_Add_grid_line_Tick_Sub()

                    Timer_Add_grid_line.Interval = 10
                    Timer_Add_grid_line.Enabled = True
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Do_Timer_Add_grid_line_Tick_Sub()
        Try
            ' Stopping the timer before anything else makes it fire once; the DoEvents calls below
            ' would otherwise let another Tick re-enter this sub.
            If Not Timer_Add_grid_line Is Nothing Then
                Timer_Add_grid_line.Enabled = False
                Timer_Add_grid_line.Dispose()
            End If
            Timer_Add_grid_line = Nothing
            ' Disabling the form blocks clicks while DoEvents pumps messages during the loop, and
            ' the grey background marks the busy state.
            Me.Enabled = False
            Me.BackColor = Color.Gainsboro
            btnDraw_Grid_Line.Text = "処理中...."
            btnWatermark_Caption.Text = btnDraw_Grid_Line.Text
            Application.DoEvents()
            ' cnt counts files that pass the extension test, Last_Saved_File keeps the last output
            ' path, and Err_Files builds a newline-separated list of failures.
            Dim cnt As Integer = 0, Last_Saved_File As String = "", Err_Files As String = ""

            For Each FilePath As String In Convert_Image_FilePath_List
                Dim Img As System.Drawing.Bitmap = Nothing
                Try
                    Dim extention = Path.GetExtension(FilePath).ToLower
                    ' The test is case-insensitive through ToLower, so "PHOTO.JPG" passes; any
                    ' other extension skips the file without counting it.
                    If extention <> ".jpg" AndAlso extention <> ".bmp" AndAlso extention <> ".gif" AndAlso extention <> ".png" AndAlso extention <> ".jpeg" Then Continue For
                    Using Src_Img As Image = Image.FromFile(FilePath)
                        If grid_Watermark_Flg Then
                            ' The loaded image is copied into a new Bitmap before drawing, and is
                            ' disposed (releasing the file) at End Using.
                            Img = Image_Add_grid_line(New System.Drawing.Bitmap(Src_Img))
                        Else
                            Img = New System.Drawing.Bitmap(Src_Img)
                            ' Watermark text is read from the box, with the same "SAMPLE" fallback
                            ' as FormClosing, so a run uses text that has not yet been saved.
                            Call Set_Now_Time_String_To_Image(Img, If(txtWatermark_Caption_Str.Text = "", "SAMPLE", txtWatermark_Caption_Str.Text), Watermark_Caption_Font, Watermark_Caption_Alpha, Watermark_Caption_Color, 99, True)

                        End If
                    End Using


                    ' Img is Nothing here only when Image_Add_grid_line returned Nothing in grid
                    ' mode; such files are listed as failures.
                    If Not (Img Is Nothing) Then
                        ' The output is the source's base name plus "_convert" in SaveFolderName,
                        ' for example C:\in\cat.png becomes SaveFolderName\cat_convert, and
                        ' cat.jpg and cat.png map to the same name.
                        Dim Saved_Filename As String = Path.Combine(SaveFolderName, Path.GetFileNameWithoutExtension(FilePath) & "_convert")
                        Bitmap_File_Output_Sub(Img, Saved_Filename)
                        Last_Saved_File = Saved_Filename
                        Img.Dispose()
                    Else
                        Err_Files &= Environment.NewLine & FilePath '//グリッド線の描画に失敗
                    End If
                    Img = Nothing

                Catch ex As Exception
                    '//読めない・保存できないファイルは、終了時に知らせる
                    Err_Files &= Environment.NewLine & FilePath
                    ' Releases a copy made before the failure, such as when saving threw.
                    If Img IsNot Nothing Then Img.Dispose()
                End Try

                cnt += 1
                ' Shows progress such as "処理中 3/10"; the total counts every path, skipped ones
                ' included, so the counter can stop below it.
                btnDraw_Grid_Line.Text = "処理中 " & cnt.ToString & "/" & Convert_Image_FilePath_List.Length
                btnWatermark_Caption.Text = btnDraw_Grid_Line.Text
                Application.DoEvents()
            Next

            ' Clearing the list stops a later call from running the same batch again.
            Convert_Image_FilePath_List = Nothing


            Me.Enabled = True
            Me.BackColor = SystemColors.Control
            btnDraw_Grid_Line.Text = "指定画像に" & Environment.NewLine & "グリッド線を引く"
            btnWatermark_Caption.Text = "指定画像に" & Environment.NewLine & "透かしを入れる"
            Application.DoEvents()

            ' When no file was written, only OK is offered, so nothing is opened.
            If MessageBox.Show(If(grid_Watermark_Flg, "グリッドを引く、", "透かしを入れる、") & "処理が、終了しました。" & Environment.NewLine &
                               If(Err_Files = "", "", "次のファイルは、処理できませんでした。" & Err_Files & Environment.NewLine) &
                               If(Last_Saved_File = "", "", "ファイルを開きますか？"), "完了", If(Last_Saved_File = "", MessageBoxButtons.OK, MessageBoxButtons.YesNo), MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then

                ' Only the last file written is offered for opening.
                Process_Start_File(Last_Saved_File)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub chksnap_Date_Caption_Flg_CheckedChanged(sender As Object, e As EventArgs) Handles chksnap_Date_Caption_Flg.CheckedChanged
        If Opening_Flg Then Exit Sub
        If Not (Me.IsHandleCreated) Then Exit Sub

        snap_Date_Caption_Flg = If(chksnap_Date_Caption_Flg.Checked, 1, 0)
        grpsnap_Date_Caption.Enabled = chksnap_Date_Caption_Flg.Checked
    End Sub

    ''' <summary>
    ''' Button1 edits the date caption font and btnWatermark_Caption_Font edits the watermark font;
    ''' the dialog starts from the matching stored font.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, btnWatermark_Caption_Font.Click

        Try
            Using dlg = New FontDialog()
                With dlg
                    If sender.Equals(btnWatermark_Caption_Font) Then
                        .Font = Watermark_Caption_Font
                    Else
                        .Font = snap_Date_Caption_Font
                    End If

                    ' The dialog allows 6–250 pt, while the preview labels cap the display at 50
                    ' pt.
                    .MaxSize = 250
                    .MinSize = 6
                    .FontMustExist = True
                    .AllowVerticalFonts = False
                    .ShowColor = False
                    .ShowEffects = True
                    .FixedPitchOnly = False
                    .AllowVectorFonts = True

                    ' Any result other than Cancel is taken as acceptance.
                    If .ShowDialog() <> DialogResult.Cancel Then
                        If sender.Equals(btnWatermark_Caption_Font) Then
                            Watermark_Caption_Font = .Font
                            Label23.Font = Watermark_Caption_Font
                            If Watermark_Caption_Font.Size > 50 Then
                                Label23.Font = New System.Drawing.Font(Watermark_Caption_Font.Name, 50, Watermark_Caption_Font.Style)
                            End If
                        Else
                            snap_Date_Caption_Font = .Font
                            Label19.Font = snap_Date_Caption_Font
                            If snap_Date_Caption_Font.Size > 50 Then
                                Label19.Font = New System.Drawing.Font(snap_Date_Caption_Font.Name, 50, snap_Date_Caption_Font.Style)
                            End If
                        End If
                    End If
                End With
            End Using

        Catch ex As Exception
            ' Catches exceptions raised while the font dialog is shown or its font is applied; the
            ' stored font changes only if they occur after the assignment.
            MessageBox.Show("フォントの指定時に、エラーが発生しました。" & Environment.NewLine &
                            "このソフトで、使用できないフォントを指定した可能性がございます。", "フォントエラー", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub btnsnap_Date_Caption_Color_Click(sender As Object, e As EventArgs) Handles btnsnap_Date_Caption_Color.Click, btnWatermark_Caption_Color.Click
        Using MyDlg = New ColorDialog()
            If sender.Equals(btnWatermark_Caption_Color) Then
                MyDlg.Color = Watermark_Caption_Color
            Else
                MyDlg.Color = snap_Date_Caption_Color
            End If
            MyDlg.AllowFullOpen = True
            MyDlg.SolidColorOnly = False

            If MyDlg.ShowDialog() = DialogResult.OK Then
                If sender.Equals(btnWatermark_Caption_Color) Then
                    Watermark_Caption_Color = MyDlg.Color
                    Label23.ForeColor = Watermark_Caption_Color
                Else
                    snap_Date_Caption_Color = MyDlg.Color
                    Label19.ForeColor = snap_Date_Caption_Color
                End If
                ' sender is late-bound, so whichever color button was clicked takes the new color
                ' as its background.
                sender.BackColor = MyDlg.Color
            End If
        End Using
    End Sub

    Private Sub optsnap_Date_Format_Flg4_CheckedChanged(sender As Object, e As EventArgs) Handles optsnap_Date_Format_Flg0.CheckedChanged, optsnap_Date_Format_Flg1.CheckedChanged, optsnap_Date_Format_Flg2.CheckedChanged, optsnap_Date_Format_Flg3.CheckedChanged, optsnap_Date_Format_Flg4.CheckedChanged, optsnap_Date_Format_Flg5.CheckedChanged
        If Opening_Flg Then Exit Sub
        If Not (Me.IsHandleCreated) Then Exit Sub
        ' CheckedChanged fires for both the button being cleared and the one being set; only the
        ' newly checked one updates the setting.
        If Not sender.Checked Then Exit Sub

        ' The index comes from the control's name suffix: optsnap_Date_Format_Flg4 gives "4" and
        ' then 4. If parsing fails, the stored value is kept.
        Dim ctrlName As String = sender.Name.Replace("optsnap_Date_Format_Flg", "")
        Dim Num As Byte = snap_Date_Format_Flg
        If Byte.TryParse(ctrlName, Num) Then snap_Date_Format_Flg = Num
    End Sub

    Private Sub optsnap_Date_Position_Flg3_CheckedChanged(sender As Object, e As EventArgs) Handles optsnap_Date_Position_Flg0.CheckedChanged, optsnap_Date_Position_Flg1.CheckedChanged, optsnap_Date_Position_Flg2.CheckedChanged, optsnap_Date_Position_Flg3.CheckedChanged
        If Opening_Flg Then Exit Sub
        If Not (Me.IsHandleCreated) Then Exit Sub
        If Not sender.Checked Then Exit Sub

        ' Same name-suffix parsing as the format options; optsnap_Date_Position_Flg2 gives 2.
        Dim ctrlName As String = sender.Name.Replace("optsnap_Date_Position_Flg", "")
        Dim Num As Byte = snap_Date_Position_Flg
        If Byte.TryParse(ctrlName, Num) Then snap_Date_Position_Flg = Num
    End Sub

    Private Sub numsnap_Date_Position_Span_ValueChanged(sender As Object, e As EventArgs) Handles numsnap_Date_Position_Span.ValueChanged
        If Opening_Flg Then Exit Sub
        If Not (Me.IsHandleCreated) Then Exit Sub
        snap_Date_Position_Span = sender.Value
    End Sub

    Private Sub chkWatermark_Caption_Flg_CheckedChanged(sender As Object, e As EventArgs) Handles chkWatermark_Caption_Flg.CheckedChanged
        If Opening_Flg Then Exit Sub
        If Not (Me.IsHandleCreated) Then Exit Sub
        Watermark_Caption_Flg = If(sender.Checked, 1, 0)
        pnlWatermark_Caption_Flg.Enabled = sender.Checked
    End Sub

    ''' <summary>
    ''' Updates only the preview, with no load guard, so it also runs when Load fills the box.
    ''' </summary>
    Private Sub txtWatermark_Caption_Str_TextChanged(sender As Object, e As EventArgs) Handles txtWatermark_Caption_Str.TextChanged
        Try
            Dim Chk_String As String = txtWatermark_Caption_Str.Text
            ' In Shift_JIS, ASCII characters take one byte and full-width characters take two, so
            ' the preview is capped at six bytes, not six characters.
            Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")

            '文字列をバイト配列に変換する
            Dim mystr_byte() As Byte = enc.GetBytes(Chk_String)
            'バイト数
            Dim strLen As Integer = enc.GetByteCount(Chk_String)

            ' An empty box has zero bytes and shows the placeholder "あAB1".
            Select Case strLen
                Case <= 0
                    Label23.Text = "あAB1"
                ' Up to six bytes are shown whole; "あいう" is exactly six bytes and previews in
                ' full.
                Case <= 6
                    Label23.Text = txtWatermark_Caption_Str.Text
                Case Else
                    Dim tmp As String = enc.GetString(mystr_byte, 0, 6)
                    ' When the 6th byte is the first half of a full-width character, the cut is
                    ' made at 5 bytes instead. For example, "aあいう" is previewed as "aあい".
                    If Not Chk_String.StartsWith(tmp, StringComparison.Ordinal) Then tmp = enc.GetString(mystr_byte, 0, 5)
                    ' Removes any NUL characters from the cut preview text.
                    Label23.Text = tmp.Replace(Convert.ToChar(0), "")
            End Select

        Catch ex As Exception
            ' Any error, including failure to get the Shift_JIS encoding, falls back to the
            ' placeholder.
            Label23.Text = "あAB1"
        End Try
    End Sub

    Private Sub numWatermark_Caption_Alpha_ValueChanged(sender As Object, e As EventArgs) Handles numWatermark_Caption_Alpha.ValueChanged
        If Opening_Flg Then Exit Sub
        If Not (Me.IsHandleCreated) Then Exit Sub
        ' sender is late-bound, so Value is read from whichever control raised the event.
        Watermark_Caption_Alpha = sender.Value
    End Sub


    Private Sub chkMoving_End_Flg_CheckedChanged(sender As Object, e As EventArgs) Handles chkMoving_End_Flg.CheckedChanged
        If Opening_Flg Then Exit Sub
        If Not (Me.IsHandleCreated) Then Exit Sub
        Moving_End_Flg = If(chkMoving_End_Flg.Checked, 1, 0)
    End Sub

    Private Sub numCapture_Delay_Flg_ValueChanged(sender As Object, e As EventArgs) Handles numCapture_Delay_Flg.ValueChanged
        If Opening_Flg Then Exit Sub
        If Not (Me.IsHandleCreated) Then Exit Sub
        ' Same write-through pattern: the Decimal value is converted into the shared capture
        ' setting.
        Capture_Delay_Flg = numCapture_Delay_Flg.Value

    End Sub

    Private Sub numCapture_Minimum_Width_ValueChanged(sender As Object, e As EventArgs) Handles numCapture_Minimum_Width.ValueChanged
        If Opening_Flg Then Exit Sub
        If Not (Me.IsHandleCreated) Then Exit Sub
        Capture_Minimum_Width = numCapture_Minimum_Width.Value
    End Sub
    Private Sub numCapture_Minimum_Height_ValueChanged(sender As Object, e As EventArgs) Handles numCapture_Minimum_Height.ValueChanged
        If Opening_Flg Then Exit Sub
        If Not (Me.IsHandleCreated) Then Exit Sub
        Capture_Minimum_Height = numCapture_Minimum_Height.Value
    End Sub

    Private Sub chkCapture_Minimum_Flg_CheckedChanged(sender As Object, e As EventArgs) Handles chkCapture_Minimum_Flg.CheckedChanged
        If Opening_Flg Then Exit Sub
        If Not (Me.IsHandleCreated) Then Exit Sub

        Capture_Minimum_Flg = If(chkCapture_Minimum_Flg.Checked, 1, 0)
        ' Disables the width and height boxes while the minimum-size check is off, matching Load.
        grpCapture_Minimum_Flg.Enabled = chkCapture_Minimum_Flg.Checked
    End Sub
End Class
