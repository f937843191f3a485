''' <summary>
''' Draws a semi-transparent grid onto a bitmap in place, driven by the module-level settings. Lines
''' run every Grid_Draw_Span pixels in each direction, and every Grid_Chk_Color_Span_Count-th line
''' can be darker, twice as wide, or both. When Grid_Label_Flg is 1, pixel-coordinate labels are
''' drawn at those emphasized positions. The same bitmap is returned on success and Nothing on any
''' error.
''' </summary>
Module mod画像にグリッド線描画
    Public Grid_Draw_Flg As Byte = 0
    Public Grid_Draw_Bold As Integer = 10
    Public Grid_Draw_Span As Integer = 100
    ''' <summary>
    ''' Alpha for lines and labels, passed to Color.FromArgb; it must lie in 0 to 255, or FromArgb
    ''' throws and the function returns Nothing.
    ''' </summary>
    Public Grid_Trans_Point As Integer = 128
    Public Grid_Draw_Color As Color = Color.Red
    Public Grid_Chk_Color_Span_Flg As Byte = 0
    Public Grid_Chk_Color_Span_Bold As Byte = 0
    ''' <summary>
    ''' Every this-many-th line is emphasized; zero makes Count Mod 0 throw once a line is drawn, so
    ''' Nothing is returned.
    ''' </summary>
    Public Grid_Chk_Color_Span_Count As Integer = 5
    Public Grid_Label_Flg As Byte = 0
    Public Function Image_Add_grid_line(Base_Image As Bitmap) As Bitmap
        Dim grphc As Graphics = Nothing, pen As Pen = Nothing
        Try

            '元画像から画像を生成し、事前にGraphicsオブジェクトを取得しておく
            grphc = Graphics.FromImage(Base_Image)

            '描画ペンを作成
            pen = New System.Drawing.Pen(Color.FromArgb(Grid_Trans_Point, Grid_Draw_Color), Grid_Draw_Bold)


            Dim Count As Integer = 0
            ' For a 1280x450 image with span 100 and count 5, this loop draws horizontal lines at
            ' y 100 to 400 with none emphasized; the next draws vertical lines at x 100 to 1200,
            ' emphasizing the 5th and 10th, at 500 and 1000.
            If Grid_Draw_Span <= Base_Image.Height Then
                '縦線用ループ部分
                For To_Draw_Y As Integer = Grid_Draw_Span To Base_Image.Height Step Grid_Draw_Span
                    Count += 1
                    If (Count Mod Grid_Chk_Color_Span_Count = 0 And Grid_Chk_Color_Span_Flg = 1) Then
                        ' The darker shade halves each channel with integer division, so red
                        ' 255,0,0 becomes 127,0,0.
                        pen.Color = Color.FromArgb(Grid_Trans_Point, Grid_Draw_Color.R \ 2, Grid_Draw_Color.G \ 2, Grid_Draw_Color.B \ 2)
                    Else
                        pen.Color = Color.FromArgb(Grid_Trans_Point, Grid_Draw_Color)
                    End If
                    ' Width emphasis is independent of color emphasis; both are reset for ordinary
                    ' lines because the one pen is reused.
                    If (Count Mod Grid_Chk_Color_Span_Count = 0 And Grid_Chk_Color_Span_Bold = 1) Then
                        pen.Width = Grid_Draw_Bold * 2
                    Else
                        pen.Width = Grid_Draw_Bold
                    End If
                    grphc.DrawLine(pen, 0, To_Draw_Y, Base_Image.Width, To_Draw_Y)
                Next
            End If
            ' Reset so the emphasis pattern restarts from the first vertical line.
            Count = 0
            If Grid_Draw_Span <= Base_Image.Width Then
                '横線用ループ部分
                For To_Draw_X As Integer = Grid_Draw_Span To Base_Image.Width Step Grid_Draw_Span
                    Count += 1
                    If (Count Mod Grid_Chk_Color_Span_Count = 0 And Grid_Chk_Color_Span_Flg = 1) Then
                        pen.Color = Color.FromArgb(Grid_Trans_Point, Grid_Draw_Color.R \ 2, Grid_Draw_Color.G \ 2, Grid_Draw_Color.B \ 2)
                    Else
                        pen.Color = Color.FromArgb(Grid_Trans_Point, Grid_Draw_Color)
                    End If

                    If (Count Mod Grid_Chk_Color_Span_Count = 0 And Grid_Chk_Color_Span_Bold = 1) Then
                        pen.Width = Grid_Draw_Bold * 2
                    Else
                        pen.Width = Grid_Draw_Bold
                    End If
                    grphc.DrawLine(pen, To_Draw_X, 0, To_Draw_X, Base_Image.Height)
                Next
            End If

            If Grid_Label_Flg = 1 Then
                ' Labels use the darkened color whenever darkening is on, regardless of the width
                ' setting.
                Using brush As SolidBrush = New SolidBrush(Color.FromArgb(Grid_Trans_Point, If(Grid_Chk_Color_Span_Flg = 1, Color.FromArgb(Grid_Trans_Point, Grid_Draw_Color.R \ 2, Grid_Draw_Color.G \ 2, Grid_Draw_Color.B \ 2), Grid_Draw_Color)))


                    ' Labels go only at emphasized positions; span 100 and count 5 put them at
                    ' 500, 1000 and so on.
                    Dim D_SP As Integer = Grid_Draw_Span * Grid_Chk_Color_Span_Count
                    ' Font size grows in steps of 13 with line width: width 10 gives (2+1)*13 =
                    ' 39, width 4 gives 13.
                    Dim B_sz As Single = ((Grid_Draw_Bold \ 5) + 1) * 13
                    Dim fnt As New Font(Form1.Font.Name, B_sz, FontStyle.Bold)

                    If D_SP <= Base_Image.Height Then
                        '縦線用ループ部分
                        For To_Draw_Y As Integer = D_SP To Base_Image.Height Step D_SP
                            ' A failure on one label skips only that label.
                            Try
                                Dim s As SizeF = grphc.MeasureString(To_Draw_Y.ToString & "px", fnt)
                                ' Places the label just above the line; pen.Width here is whatever
                                ' the last grid line used.
                                grphc.DrawString(To_Draw_Y.ToString & "px", fnt, brush, 0, To_Draw_Y - s.Height - pen.Width \ 3)
                            Catch ex As Exception
                            End Try
                        Next
                    End If
                    If D_SP <= Base_Image.Width Then
                        '横線用ループ部分
                        For To_Draw_X As Integer = D_SP To Base_Image.Width Step D_SP
                            Try
                                Dim s As SizeF = grphc.MeasureString(To_Draw_X.ToString & "px", fnt)
                                ' Places the label at the top edge, ending just left of the
                                ' vertical line.
                                grphc.DrawString(To_Draw_X.ToString & "px", fnt, brush, To_Draw_X - s.Width - pen.Width \ 2, 0)
                            Catch ex As Exception
                            End Try
                        Next
                    End If

                    fnt.Dispose()
                    fnt = Nothing
                End Using

            End If
            ' Only the pen and Graphics are disposed; the bitmap belongs to the caller and is
            ' returned modified.
            pen.Dispose()
            pen = Nothing
            grphc.Dispose()
            grphc = Nothing
            '画像描画
            Return Base_Image
        Catch ex As Exception
            If pen IsNot Nothing Then pen.Dispose()
            If grphc IsNot Nothing Then grphc.Dispose()
            ' Lines drawn before the failure stay on the caller's bitmap even though Nothing is
            ' returned.
            Return Nothing
        End Try
    End Function
End Module
