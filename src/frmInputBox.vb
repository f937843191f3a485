''' <summary>
''' Shows a prompt whose title, label and starting text are read from the shared InputBox_title,
''' InputBox_text and InputBox_default_str at Load, and on OK stores the box's text in InputBox_Str
''' before closing.
''' </summary>
Public Class frmInputBox

    ''' <summary>
    ''' 閉じると破棄されるので、呼び出しのたびに新しいインスタンスが、その回の文言と既定値を表示する。
    ''' </summary>
    Private Sub frmInputBox_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub frmInputBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = InputBox_title
        lblInputBox_text.Text = InputBox_text
        txtInputBox_Str.Text = InputBox_default_str
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        '//入力された文字列を返す。キャンセル時は、InputBox_Str は "" のまま。
        InputBox_Str = txtInputBox_Str.Text
        Me.Close()
    End Sub
End Class
