''' <summary>
''' Holds the settings for a timestamp caption and a watermark, draws a text string onto a bitmap,
''' and formats a date and time in one of several styles. Set_Now_Time_String_To_Image measures the
''' text and picks a corner or the center from a position code. It then draws the text with the
''' given alpha and color, taking the corner margin from snap_Date_Position_Span.
''' Set_Date_Format_String turns a format number into the date string to draw.
''' </summary>
Module mod画像に撮影時刻を追加
    Public snap_Date_Caption_Flg As Byte = 0
    Public snap_Date_Caption_Color As Color = Color.Orange
    Public snap_Date_Caption_Font As Font = New Font(Form1.Font.Name, 20)
    Public snap_Date_Format_Flg As Byte = 0
    ''' <summary>
    ''' 3 selects the bottom-right corner in Set_Now_Time_String_To_Image.
    ''' </summary>
    Public snap_Date_Position_Flg As Byte = 3
    Public snap_Date_Position_Span As Integer = 5
    Public Watermark_Caption_Flg As Byte = 0
    Public Watermark_Caption_Color As Color = Color.LightGray
    Public Watermark_Caption_Font As Font = New Font(Form1.Font.Name, 50)
    Public Watermark_Caption_Str As String = "SAMPLE"
    Public Watermark_Caption_Alpha As Integer = 128

    ''' <summary>
    ''' Draws Info_Str onto orig in place; success leaves at Exit Sub, while a Nothing image, empty
    ''' text or a drawing error reaches the end, where Err_Nothing_Flg True sets the caller's
    ''' variable to Nothing.
    ''' </summary>
    Public Sub Set_Now_Time_String_To_Image(ByRef orig As Bitmap, Info_Str As String, d_Font As Font, d_Alpha As Integer, d_Color As Color, d_Position As Byte, Err_Nothing_Flg As Boolean)

        If Not orig Is Nothing AndAlso Not Info_Str = "" Then
            Try

                Using gr = Graphics.FromImage(orig)

                    '文字列を描画する領域を取得
                    Dim Text_size As SizeF = gr.MeasureString(Info_Str, d_Font)

                    '文字描画位置シードの取得
                    Dim tempSpan As Integer = snap_Date_Position_Span
                    Dim spanX As Integer = 0
                    Dim SpanY As Integer = 0
                    ' 0 is top-left, 1 bottom-left, 2 top-right, 99 centered, and 3 or any other
                    ' value bottom-right; for a 1920x1080 image, 200x30 text and margin 5, code 3
                    ' gives x 1715, y 1045.
                    Select Case d_Position
                        Case 0
                            spanX = tempSpan
                            SpanY = tempSpan
                        Case 1
                            spanX = tempSpan
                            SpanY = orig.Height - (Text_size.Height) - tempSpan
                        Case 2
                            spanX = orig.Width - (Text_size.Width) - tempSpan
                            SpanY = tempSpan

                        Case 3
                            spanX = orig.Width - (Text_size.Width) - tempSpan
                            SpanY = orig.Height - (Text_size.Height) - tempSpan
                        Case 99
                            ' Centering ignores the margin; integer division gives (1920-200)\2 =
                            ' 860.
                            spanX = (orig.Width - Text_size.Width) \ 2
                            SpanY = (orig.Height - Text_size.Height) \ 2
                        Case Else
                            spanX = orig.Width - (Text_size.Width) - tempSpan
                            SpanY = orig.Height - (Text_size.Height) - tempSpan
                    End Select

                    gr.CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.Default
                    Using B_Br As SolidBrush = New SolidBrush(Color.FromArgb(d_Alpha, d_Color))
                        gr.DrawString(Info_Str, d_Font, B_Br, spanX, SpanY)
                    End Using
                End Using

            Catch ex As Exception
                GoTo Relese_DrawString_Flg
            End Try
            Exit Sub
Relese_DrawString_Flg:
        End If
        ' Only the caller's reference is cleared; the bitmap is not disposed here.
        If Err_Nothing_Flg = True Then
            orig = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Format numbers: 1 is a Japanese-era date with time, 2 a Western-year date, 3 a Japanese-era
    ''' date, 4 and 5 are 24-hour times, and anything else uses the default culture format; 14:05:09
    ''' becomes "14:05:09" under 4 and "14時05分09秒" under 5.
    ''' </summary>
    Public Function Set_Date_Format_String(Format_No As Byte, Print_DateTime As DateTime) As String
        Try
            Dim cultureja As New System.Globalization.CultureInfo("ja-JP", True)
            ' With JapaneseCalendar, gg gives the era name and yy the year within that era.
            cultureja.DateTimeFormat.Calendar = New System.Globalization.JapaneseCalendar()


            Select Case Format_No
                Case 1
                    Return Print_DateTime.ToString("ggyy年MM月dd日 HH時mm分ss秒", cultureja) '和暦 + 時間
                Case 2
                    Return Print_DateTime.ToString("yyyy年MM月dd日") '西暦
                Case 3
                    Return Print_DateTime.ToString("ggyy年MM月dd日", cultureja) '和暦
                Case 4
                    Return Print_DateTime.ToString("HH:mm:ss") '0~23表記
                Case 5
                    Return Print_DateTime.ToString("HH時mm分ss秒") ' 0～23時表示
                Case Else
                    Return Print_DateTime.ToString() 'System Default
            End Select
        Catch ex As Exception
            ' Any formatting failure falls back to the default format.
            Return Print_DateTime.ToString()
        End Try
    End Function
End Module
