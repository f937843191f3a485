<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtSaveFileCName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txtSaveFolderName = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdboptExport_Flg4 = New System.Windows.Forms.RadioButton()
        Me.rdboptExport_Flg3 = New System.Windows.Forms.RadioButton()
        Me.rdboptExport_Flg2 = New System.Windows.Forms.RadioButton()
        Me.rdboptExport_Flg1 = New System.Windows.Forms.RadioButton()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ファイルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.画像保存先出力先フォルダToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.保存画像ファイル名接頭語ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.設定初期化ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.画面ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.最小化ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadmetxtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ご利用者様向けの説明書ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnPrtSc = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(24, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(391, 51)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "画像保存先（出力先）フォルダ"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(355, 81)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(51, 20)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "選択"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'txtSaveFileCName
        '
        Me.txtSaveFileCName.BackColor = System.Drawing.Color.White
        Me.txtSaveFileCName.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSaveFileCName.ForeColor = System.Drawing.Color.Black
        Me.txtSaveFileCName.Location = New System.Drawing.Point(35, 138)
        Me.txtSaveFileCName.Name = "txtSaveFileCName"
        Me.txtSaveFileCName.ReadOnly = True
        Me.txtSaveFileCName.Size = New System.Drawing.Size(314, 20)
        Me.txtSaveFileCName.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtSaveFileCName, "テキストボックスに示されたファイル名を基本として、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "キャプチャーした" &
        "画像ファイルが出力されます。")
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label2.Location = New System.Drawing.Point(27, 121)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(388, 51)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "保存画像ファイル名・接頭語"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(355, 138)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(51, 20)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "変更"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'txtSaveFolderName
        '
        Me.txtSaveFolderName.BackColor = System.Drawing.Color.White
        Me.txtSaveFolderName.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSaveFolderName.ForeColor = System.Drawing.Color.Black
        Me.txtSaveFolderName.Location = New System.Drawing.Point(35, 81)
        Me.txtSaveFolderName.Name = "txtSaveFolderName"
        Me.txtSaveFolderName.ReadOnly = True
        Me.txtSaveFolderName.Size = New System.Drawing.Size(314, 20)
        Me.txtSaveFolderName.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtSaveFolderName, "右側の「選択」ボタンにて設定し、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "このテキストボックス" &
        "に示されたフォルダに、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "画面のキャプチャー画" &
        "像ファイルが出力されます。")
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.rdboptExport_Flg4)
        Me.GroupBox1.Controls.Add(Me.rdboptExport_Flg3)
        Me.GroupBox1.Controls.Add(Me.rdboptExport_Flg2)
        Me.GroupBox1.Controls.Add(Me.rdboptExport_Flg1)
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(30, 189)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(232, 50)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "画像出力形式"
        Me.ToolTip1.SetToolTip(Me.GroupBox1, "選択した画像形式でねキャプチャーした画像が出力されます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'rdboptExport_Flg4
        '
        Me.rdboptExport_Flg4.AutoSize = True
        Me.rdboptExport_Flg4.Location = New System.Drawing.Point(165, 19)
        Me.rdboptExport_Flg4.Name = "rdboptExport_Flg4"
        Me.rdboptExport_Flg4.Size = New System.Drawing.Size(44, 17)
        Me.rdboptExport_Flg4.TabIndex = 0
        Me.rdboptExport_Flg4.TabStop = True
        Me.rdboptExport_Flg4.Text = "png"
        Me.rdboptExport_Flg4.UseVisualStyleBackColor = True
        '
        'rdboptExport_Flg3
        '
        Me.rdboptExport_Flg3.AutoSize = True
        Me.rdboptExport_Flg3.Location = New System.Drawing.Point(121, 19)
        Me.rdboptExport_Flg3.Name = "rdboptExport_Flg3"
        Me.rdboptExport_Flg3.Size = New System.Drawing.Size(38, 17)
        Me.rdboptExport_Flg3.TabIndex = 0
        Me.rdboptExport_Flg3.TabStop = True
        Me.rdboptExport_Flg3.Text = "gif"
        Me.rdboptExport_Flg3.UseVisualStyleBackColor = True
        '
        'rdboptExport_Flg2
        '
        Me.rdboptExport_Flg2.AutoSize = True
        Me.rdboptExport_Flg2.Location = New System.Drawing.Point(75, 19)
        Me.rdboptExport_Flg2.Name = "rdboptExport_Flg2"
        Me.rdboptExport_Flg2.Size = New System.Drawing.Size(40, 17)
        Me.rdboptExport_Flg2.TabIndex = 0
        Me.rdboptExport_Flg2.TabStop = True
        Me.rdboptExport_Flg2.Text = "jpg"
        Me.rdboptExport_Flg2.UseVisualStyleBackColor = True
        '
        'rdboptExport_Flg1
        '
        Me.rdboptExport_Flg1.AutoSize = True
        Me.rdboptExport_Flg1.Location = New System.Drawing.Point(22, 19)
        Me.rdboptExport_Flg1.Name = "rdboptExport_Flg1"
        Me.rdboptExport_Flg1.Size = New System.Drawing.Size(47, 17)
        Me.rdboptExport_Flg1.TabIndex = 0
        Me.rdboptExport_Flg1.TabStop = True
        Me.rdboptExport_Flg1.Text = "bmp"
        Me.rdboptExport_Flg1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(292, 189)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(123, 50)
        Me.Button3.TabIndex = 6
        Me.Button3.Text = "連続撮影開始"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルToolStripMenuItem, Me.設定ToolStripMenuItem, Me.画面ToolStripMenuItem, Me.ヘルプToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(436, 24)
        Me.MenuStrip1.TabIndex = 7
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルToolStripMenuItem
        '
        Me.ファイルToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.終了ToolStripMenuItem})
        Me.ファイルToolStripMenuItem.Name = "ファイルToolStripMenuItem"
        Me.ファイルToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.ファイルToolStripMenuItem.Text = "ファイル"
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.終了ToolStripMenuItem.Text = "終了"
        '
        '設定ToolStripMenuItem
        '
        Me.設定ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.画像保存先出力先フォルダToolStripMenuItem, Me.保存画像ファイル名接頭語ToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripMenuItem1, Me.設定初期化ToolStripMenuItem})
        Me.設定ToolStripMenuItem.Name = "設定ToolStripMenuItem"
        Me.設定ToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.設定ToolStripMenuItem.Text = "設定"
        '
        '画像保存先出力先フォルダToolStripMenuItem
        '
        Me.画像保存先出力先フォルダToolStripMenuItem.Name = "画像保存先出力先フォルダToolStripMenuItem"
        Me.画像保存先出力先フォルダToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.画像保存先出力先フォルダToolStripMenuItem.Text = "画像保存先（出力先）フォルダ"
        '
        '保存画像ファイル名接頭語ToolStripMenuItem
        '
        Me.保存画像ファイル名接頭語ToolStripMenuItem.Name = "保存画像ファイル名接頭語ToolStripMenuItem"
        Me.保存画像ファイル名接頭語ToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.保存画像ファイル名接頭語ToolStripMenuItem.Text = "保存画像ファイル名・接頭語"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(229, 22)
        Me.ToolStripMenuItem2.Text = "詳細設定・追加機能"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(226, 6)
        '
        '設定初期化ToolStripMenuItem
        '
        Me.設定初期化ToolStripMenuItem.Name = "設定初期化ToolStripMenuItem"
        Me.設定初期化ToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.設定初期化ToolStripMenuItem.Text = "設定初期化"
        '
        '画面ToolStripMenuItem
        '
        Me.画面ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.最小化ToolStripMenuItem})
        Me.画面ToolStripMenuItem.Name = "画面ToolStripMenuItem"
        Me.画面ToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.画面ToolStripMenuItem.Text = "画面"
        '
        '最小化ToolStripMenuItem
        '
        Me.最小化ToolStripMenuItem.Name = "最小化ToolStripMenuItem"
        Me.最小化ToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.最小化ToolStripMenuItem.Text = "最小化"
        '
        'ヘルプToolStripMenuItem
        '
        Me.ヘルプToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadmetxtToolStripMenuItem, Me.ご利用者様向けの説明書ToolStripMenuItem})
        Me.ヘルプToolStripMenuItem.Name = "ヘルプToolStripMenuItem"
        Me.ヘルプToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ヘルプToolStripMenuItem.Text = "ヘルプ"
        '
        'ReadmetxtToolStripMenuItem
        '
        Me.ReadmetxtToolStripMenuItem.Name = "ReadmetxtToolStripMenuItem"
        Me.ReadmetxtToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.ReadmetxtToolStripMenuItem.Text = "readme.txt"
        '
        'ご利用者様向けの説明書ToolStripMenuItem
        '
        Me.ご利用者様向けの説明書ToolStripMenuItem.Name = "ご利用者様向けの説明書ToolStripMenuItem"
        Me.ご利用者様向けの説明書ToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.ご利用者様向けの説明書ToolStripMenuItem.Text = "ご利用者様向けの説明書"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label3.Location = New System.Drawing.Point(24, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(281, 27)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "画面連続キャプチャー中"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'btnPrtSc
        '
        Me.btnPrtSc.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.btnPrtSc.ForeColor = System.Drawing.Color.Black
        Me.btnPrtSc.Location = New System.Drawing.Point(311, 27)
        Me.btnPrtSc.Name = "btnPrtSc"
        Me.btnPrtSc.Size = New System.Drawing.Size(104, 32)
        Me.btnPrtSc.TabIndex = 9
        Me.btnPrtSc.Text = "撮影"
        Me.btnPrtSc.UseVisualStyleBackColor = False
        Me.btnPrtSc.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(436, 256)
        Me.Controls.Add(Me.btnPrtSc)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtSaveFolderName)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtSaveFileCName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txtSaveFileCName As System.Windows.Forms.TextBox
    Friend WithEvents txtSaveFolderName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdboptExport_Flg1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdboptExport_Flg2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdboptExport_Flg3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdboptExport_Flg4 As System.Windows.Forms.RadioButton
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ファイルToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents 画像保存先出力先フォルダToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 保存画像ファイル名接頭語ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadmetxtToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ご利用者様向けの説明書ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 設定初期化ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 画面ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 最小化ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnPrtSc As System.Windows.Forms.Button

End Class
