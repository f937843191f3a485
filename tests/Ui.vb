Imports System.Collections.Concurrent
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test body on one UI thread: My.Forms keeps its default instances (Form1, frmSetting,
''' frmInputBox) per thread. Answers the modal windows that the program opens, by their titles.
''' </summary>
Module Ui
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly Worker As Thread = StartWorker()
    Private ReadOnly Replies As New List(Of KeyValuePair(Of String, Action(Of Form)))
    Private WithEvents Watcher As System.Windows.Forms.Timer
    ''' <summary>Titles of the windows answered, in order; an unexpected message box is closed and listed too.</summary>
    Public ReadOnly Seen As New List(Of String)
    ''' <summary>The text of each message box answered.</summary>
    Public ReadOnly Texts As New List(Of String)
    ' A window is answered from the second tick that finds it open, so that its Load has ended.
    Private ReadOnly Found As New HashSet(Of Form)

    Private Function StartWorker() As Thread
        Dim t As New Thread(Sub()
                                For Each a In Work.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        Return t
    End Function

    Public Sub Run(body As Action)
        Dim err As Exception = Nothing
        Using done As New ManualResetEventSlim
            Work.Add(Sub()
                         Try
                             Replies.Clear()
                             Seen.Clear()
                             Texts.Clear()
                             If Watcher Is Nothing Then Watcher = New System.Windows.Forms.Timer With {.Interval = 50, .Enabled = True}
                             MainForm() ' opened (and its settings loaded) before the test sets any
                             body()
                         Catch ex As Exception
                             err = ex
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If err IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    ''' <summary>The next window titled Title gets Reply.</summary>
    Public Sub Expect(Title As String, Reply As Action(Of Form))
        Replies.Add(New KeyValuePair(Of String, Action(Of Form))(Title, Reply))
    End Sub

    Public Sub Expect(Title As String, Result As DialogResult)
        Expect(Title, Sub(f) f.DialogResult = Result)
    End Sub

    Private Sub Watcher_Tick(sender As Object, e As EventArgs) Handles Watcher.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not f.Visible OrElse Found.Add(f) Then Continue For
            Dim i = Replies.FindIndex(Function(r) r.Key = f.Text)
            If i >= 0 Then
                Dim reply = Replies(i).Value
                Replies.RemoveAt(i)
                Seen.Add(f.Text)
                Texts.Add(CStr(f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(f)))
                f.BeginInvoke(reply, f) ' outside this tick, so that the windows the reply opens are answered too
            ElseIf f.GetType.Name = "MessageBoxForm" Then
                Seen.Add("unexpected: " & f.Text)
                f.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub

    ''' <summary>Pumps messages until Done is true or the time runs out.</summary>
    Public Function PumpUntil(Done As Func(Of Boolean), Optional Seconds As Double = 10) As Boolean
        Dim limit = DateTime.Now.AddSeconds(Seconds)
        While Not Done()
            If DateTime.Now > limit Then Return False
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        Return True
    End Function

    ''' <summary>The main window, shown (and so loaded) as the program starts it.</summary>
    Public Function MainForm() As Form1
        Dim f = 画面連続撮影機.My.MyProject.Forms.Form1
        If Not f.Visible Then f.Show()
        Application.DoEvents()
        Return f
    End Function

    Public Function NewFolder() As String
        Dim d = Path.Combine(Path.GetTempPath(), "part-test-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>Writes a png of one colour (and size) into Folder and returns its path.</summary>
    Public Function MakePng(Folder As String, Name As String, Fill As Color, Optional W As Integer = 400, Optional H As Integer = 300) As String
        Dim p = Path.Combine(Folder, Name)
        Using bmp As New Bitmap(W, H), g = Graphics.FromImage(bmp)
            g.Clear(Fill)
            bmp.Save(p, Imaging.ImageFormat.Png)
        End Using
        Return p
    End Function

    ''' <summary>Puts a png file on the X11 CLIPBOARD, as another program would.</summary>
    Public Sub ToClipboard(PngPath As String)
        Using p = Process.Start(New ProcessStartInfo("xclip", "-selection clipboard -t image/png -i """ & PngPath & """") With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
    End Sub

    Public Function Pixel(ImagePath As String, X As Integer, Y As Integer) As Color
        Using bmp As New Bitmap(ImagePath)
            Return bmp.GetPixel(X, Y)
        End Using
    End Function
End Module
