''' <summary>
''' Prints the bitmap in printer_img on one page, at a paper size chosen by PrinterSize_Flg.
''' PrinterControl_PrintOut picks the paper, optionally shows Form1's print dialog, computes the
''' drawing size into printer_width and printer_height, and then calls Print. The pd_PrintPage
''' handler draws the image at that size, so both fields must be set before Print raises PrintPage.
''' </summary>
Module modPrinterControl
    Private printer_width As Integer
    Private printer_height As Integer
    Public printer_img As Bitmap

    Public Sub PrinterControl_PrintOut(ByVal DocName As String)
        If printer_img Is Nothing Then Return
        Try
            Using pd = New System.Drawing.Printing.PrintDocument()
                Dim pm As New System.Drawing.Printing.Margins(10, 10, 10, 10)
                pd.DefaultPageSettings.Margins = pm
                pd.DocumentName = DocName
                AddHandler pd.PrintPage, AddressOf pd_PrintPage
                Dim pr_set = New System.Drawing.Printing.PrinterSettings()
                Form1.PrintDialog1.PrinterSettings = pr_set

                ' PrinterSize_Flg 0 to 3 selects A5, A4, B5 or Japanese postcard; any other value
                ' leaves the zero value, PaperKind.Custom.
                Dim Kind_choose As Drawing.Printing.PaperKind
                Select Case PrinterSize_Flg
                    Case 0
                        Kind_choose = Drawing.Printing.PaperKind.A5
                    Case 1
                        Kind_choose = Drawing.Printing.PaperKind.A4
                    Case 2
                        Kind_choose = Drawing.Printing.PaperKind.B5
                    Case 3
                        Kind_choose = Drawing.Printing.PaperKind.JapanesePostcard
                End Select

                ' Uses the first paper size the printer lists with the chosen kind; if none
                ' matches, the default paper size stays.
                For Each a_Size As Drawing.Printing.PaperSize In pd.PrinterSettings.PaperSizes
                    If a_Size.Kind = Kind_choose Then
                        pd.DefaultPageSettings.PaperSize = a_Size
                        Exit For
                    End If
                Next a_Size

                ' Unless PrinterNoDialog_Flg is 1, the form is restored and brought to the front
                ' so the dialog appears over it. Cancelling exits the Try without printing.
                If PrinterNoDialog_Flg <> 1 Then
                    Form1.PrintDialog1.Document = pd
                    If Form1.WindowState = FormWindowState.Minimized Then
                        Form1.WindowState = FormWindowState.Normal
                        Application.DoEvents()
                    End If
                    Form1.BringToFront()
                    Application.DoEvents()

                    If Form1.PrintDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Try

                End If

                pd.DefaultPageSettings.Landscape = False
                Application.DoEvents()
                ' An image smaller than the page bounds in both directions is printed at its own
                ' pixel size, without scaling.
                If printer_img.Width < pd.DefaultPageSettings.Bounds.Width Then
                    If printer_img.Height < pd.DefaultPageSettings.Bounds.Height Then
                        printer_width = printer_img.Width
                        printer_height = printer_img.Height
                        pd.Print()
                        Exit Try
                    End If
                End If
                ' Wider images print landscape and the rest portrait. Each fits 95% of one page
                ' side and scales the other side by integer division, switching sides if it
                ' overflows. Example: portrait bounds 827 by 1169 and an image of 2000 by 3000.
                ' Width 786 gives height 1179, which is too tall, so height 1111 gives width 740.
                If printer_img.Width > printer_img.Height = True Then
                    pd.DefaultPageSettings.Landscape = True
                    Do
                        printer_height = pd.DefaultPageSettings.Bounds.Height * 0.95F
                        printer_width = printer_img.Width * printer_height \ printer_img.Height
                        If printer_width <= pd.DefaultPageSettings.Bounds.Width Then Exit Do
                        printer_width = pd.DefaultPageSettings.Bounds.Width * 0.95F
                        printer_height = printer_img.Height * printer_width \ printer_img.Width
                        If printer_height <= pd.DefaultPageSettings.Bounds.Height Then Exit Do
                    Loop
                Else
                    pd.DefaultPageSettings.Landscape = False
                    Do
                        printer_width = pd.DefaultPageSettings.Bounds.Width * 0.95F
                        printer_height = printer_img.Height * printer_width \ printer_img.Width
                        If printer_height <= pd.DefaultPageSettings.Bounds.Height Then Exit Do
                        printer_height = pd.DefaultPageSettings.Bounds.Height * 0.95F
                        printer_width = printer_img.Width * printer_height \ printer_img.Height
                        If printer_width <= pd.DefaultPageSettings.Bounds.Width Then Exit Do
                    Loop
                End If
                pd.Print()
            End Using
        Catch ex As Exception
            MessageBox.Show("印刷準備行動時に、エラーが発生しました。" & System.Environment.NewLine & ex.Message, "印刷準備エラー",
                          MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Runs after every path, whether printed, cancelled or failed, so a new printer_img must
        ' be assigned before the next call.
        If (printer_img IsNot Nothing) Then printer_img.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the whole image into a rectangle at the page origin, sized by the fields computed
    ''' above, and reports a single page.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Try
            e.Graphics.DrawImage(printer_img, New Rectangle(0, 0, printer_width, printer_height))
            e.HasMorePages = False
        Catch ex As Exception
            MessageBox.Show("印刷時に、エラーが発生しました。" & System.Environment.NewLine & ex.Message, "印刷エラー",
                           MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Module
