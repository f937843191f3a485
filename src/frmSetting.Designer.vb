<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetting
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
        Me.chkPrinterMove_Flg = New System.Windows.Forms.CheckBox()
        Me.cmbPrinterSize = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkPrinterNoOutput_Flg = New System.Windows.Forms.CheckBox()
        Me.chkPrinterNoDialog_Flg = New System.Windows.Forms.CheckBox()
        Me.trkJpg_Quality_Flg = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.grpCapture_Minimum_Flg = New System.Windows.Forms.GroupBox()
        Me.numCapture_Minimum_Width = New System.Windows.Forms.NumericUpDown()
        Me.numCapture_Minimum_Height = New System.Windows.Forms.NumericUpDown()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.chkCapture_Minimum_Flg = New System.Windows.Forms.CheckBox()
        Me.chkMoving_End_Flg = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NumClipBoard_Poling_Span = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.numCapture_Delay_Flg = New System.Windows.Forms.NumericUpDown()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.grpsnap_Date_Caption = New System.Windows.Forms.GroupBox()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.btnsnap_Date_Caption_Color = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.optsnap_Date_Format_Flg5 = New System.Windows.Forms.RadioButton()
        Me.optsnap_Date_Format_Flg4 = New System.Windows.Forms.RadioButton()
        Me.optsnap_Date_Format_Flg3 = New System.Windows.Forms.RadioButton()
        Me.optsnap_Date_Format_Flg2 = New System.Windows.Forms.RadioButton()
        Me.optsnap_Date_Format_Flg1 = New System.Windows.Forms.RadioButton()
        Me.optsnap_Date_Format_Flg0 = New System.Windows.Forms.RadioButton()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.numsnap_Date_Position_Span = New System.Windows.Forms.NumericUpDown()
        Me.optsnap_Date_Position_Flg3 = New System.Windows.Forms.RadioButton()
        Me.optsnap_Date_Position_Flg2 = New System.Windows.Forms.RadioButton()
        Me.optsnap_Date_Position_Flg1 = New System.Windows.Forms.RadioButton()
        Me.optsnap_Date_Position_Flg0 = New System.Windows.Forms.RadioButton()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.chksnap_Date_Caption_Flg = New System.Windows.Forms.CheckBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.btnWatermark_Caption = New System.Windows.Forms.Button()
        Me.pnlWatermark_Caption_Flg = New System.Windows.Forms.Panel()
        Me.numWatermark_Caption_Alpha = New System.Windows.Forms.NumericUpDown()
        Me.txtWatermark_Caption_Str = New System.Windows.Forms.TextBox()
        Me.btnWatermark_Caption_Color = New System.Windows.Forms.Button()
        Me.btnWatermark_Caption_Font = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.chkWatermark_Caption_Flg = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnDraw_Grid_Line = New System.Windows.Forms.Button()
        Me.ChkGrid_Draw_Flg = New System.Windows.Forms.CheckBox()
        Me.grpGrid_Setting = New System.Windows.Forms.GroupBox()
        Me.ChkGrid_Label_Flg = New System.Windows.Forms.CheckBox()
        Me.ChkGrid_Chk_Color_Span_Bold = New System.Windows.Forms.CheckBox()
        Me.ChkGrid_Chk_Color_Span_Flg = New System.Windows.Forms.CheckBox()
        Me.BtnGrid_Draw_Color = New System.Windows.Forms.Button()
        Me.NumGrid_Chk_Color_Span_Count = New System.Windows.Forms.NumericUpDown()
        Me.NumGrid_Trans_Point = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.NumGrid_Draw_Span = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NumGrid_Draw_Bold = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.trkJpg_Quality_Flg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.grpCapture_Minimum_Flg.SuspendLayout()
        CType(Me.numCapture_Minimum_Width, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCapture_Minimum_Height, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.NumClipBoard_Poling_Span, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCapture_Delay_Flg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.grpsnap_Date_Caption.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.numsnap_Date_Position_Span, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        Me.pnlWatermark_Caption_Flg.SuspendLayout()
        CType(Me.numWatermark_Caption_Alpha, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.grpGrid_Setting.SuspendLayout()
        CType(Me.NumGrid_Chk_Color_Span_Count, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumGrid_Trans_Point, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumGrid_Draw_Span, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumGrid_Draw_Bold, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkPrinterMove_Flg
        '
        Me.chkPrinterMove_Flg.AutoSize = True
        Me.chkPrinterMove_Flg.BackColor = System.Drawing.Color.Ivory
        Me.chkPrinterMove_Flg.ForeColor = System.Drawing.Color.Black
        Me.chkPrinterMove_Flg.Location = New System.Drawing.Point(10, 13)
        Me.chkPrinterMove_Flg.Name = "chkPrinterMove_Flg"
        Me.chkPrinterMove_Flg.Size = New System.Drawing.Size(203, 40)
        Me.chkPrinterMove_Flg.TabIndex = 2
        Me.chkPrinterMove_Flg.Text = "「Ctrl」キーを長押ししながら" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "「PrtSc」キーを押下げることで、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "直接、プリンターで、プリントアウトする。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ToolTip1.SetToolTip(Me.chkPrinterMove_Flg, "チェックを入れると、「Ctrl」キーを長押ししている状態において" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "「PrtSc」キーを押下げるなど、クリップボードにコピーした画像を、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "プリンタで直接、印刷することができます。")
        Me.chkPrinterMove_Flg.UseVisualStyleBackColor = False
        '
        'cmbPrinterSize
        '
        Me.cmbPrinterSize.BackColor = System.Drawing.Color.Ivory
        Me.cmbPrinterSize.ForeColor = System.Drawing.Color.Black
        Me.cmbPrinterSize.FormattingEnabled = True
        Me.cmbPrinterSize.Location = New System.Drawing.Point(234, 32)
        Me.cmbPrinterSize.Name = "cmbPrinterSize"
        Me.cmbPrinterSize.Size = New System.Drawing.Size(98, 20)
        Me.cmbPrinterSize.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.cmbPrinterSize, "プリンタで直接、印刷する場合に最初から設定されている" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "用紙サイズを指定します。")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Ivory
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(226, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 12)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "初期設定用紙サイズ"
        Me.ToolTip1.SetToolTip(Me.Label2, "プリンタで直接、印刷する場合に最初から設定されている" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "用紙サイズを指定します。")
        '
        'chkPrinterNoOutput_Flg
        '
        Me.chkPrinterNoOutput_Flg.AutoSize = True
        Me.chkPrinterNoOutput_Flg.BackColor = System.Drawing.Color.Ivory
        Me.chkPrinterNoOutput_Flg.ForeColor = System.Drawing.Color.Black
        Me.chkPrinterNoOutput_Flg.Location = New System.Drawing.Point(10, 65)
        Me.chkPrinterNoOutput_Flg.Name = "chkPrinterNoOutput_Flg"
        Me.chkPrinterNoOutput_Flg.Size = New System.Drawing.Size(167, 28)
        Me.chkPrinterNoOutput_Flg.TabIndex = 40
        Me.chkPrinterNoOutput_Flg.Text = "直接プリントアウトした場合は、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ファイルに出力しない。"
        Me.ToolTip1.SetToolTip(Me.chkPrinterNoOutput_Flg, "チェックを入れると、プリンタで直接、印刷した場合は、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "キャプチャした画像は、ファイルとして出力されません。")
        Me.chkPrinterNoOutput_Flg.UseVisualStyleBackColor = False
        '
        'chkPrinterNoDialog_Flg
        '
        Me.chkPrinterNoDialog_Flg.AutoSize = True
        Me.chkPrinterNoDialog_Flg.BackColor = System.Drawing.Color.Ivory
        Me.chkPrinterNoDialog_Flg.ForeColor = System.Drawing.Color.Black
        Me.chkPrinterNoDialog_Flg.Location = New System.Drawing.Point(212, 65)
        Me.chkPrinterNoDialog_Flg.Name = "chkPrinterNoDialog_Flg"
        Me.chkPrinterNoDialog_Flg.Size = New System.Drawing.Size(138, 28)
        Me.chkPrinterNoDialog_Flg.TabIndex = 41
        Me.chkPrinterNoDialog_Flg.Text = "印刷ダイアログを、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "表示しないで印刷する。"
        Me.ToolTip1.SetToolTip(Me.chkPrinterNoDialog_Flg, "チェックを入れると、プリンタで直接、印刷する際に" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "印刷ダイアログが表示されず、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "直接。初期設定用紙サイズで、印刷が始まるようになります。")
        Me.chkPrinterNoDialog_Flg.UseVisualStyleBackColor = False
        '
        'trkJpg_Quality_Flg
        '
        Me.trkJpg_Quality_Flg.BackColor = System.Drawing.SystemColors.Control
        Me.trkJpg_Quality_Flg.Location = New System.Drawing.Point(135, 14)
        Me.trkJpg_Quality_Flg.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.trkJpg_Quality_Flg.Name = "trkJpg_Quality_Flg"
        Me.trkJpg_Quality_Flg.Size = New System.Drawing.Size(53, 19)
        Me.trkJpg_Quality_Flg.TabIndex = 43
        Me.trkJpg_Quality_Flg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.trkJpg_Quality_Flg, "出力する際に、jpg画像の品質を指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "数値が小さいほど、荒く軽いファイルになります。")
        Me.trkJpg_Quality_Flg.Value = New Decimal(New Integer() {75, 0, 0, 0})
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Location = New System.Drawing.Point(15, 14)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(114, 19)
        Me.Label11.TabIndex = 42
        Me.Label11.Text = "出力jpg画像の品質："
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label11, "出力する際に、jpg画像の品質を指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "数値が小さいほど、荒く軽いファイルになります。")
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(407, 285)
        Me.TabControl1.TabIndex = 44
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.grpCapture_Minimum_Flg)
        Me.TabPage1.Controls.Add(Me.chkCapture_Minimum_Flg)
        Me.TabPage1.Controls.Add(Me.chkMoving_End_Flg)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.NumClipBoard_Poling_Span)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.numCapture_Delay_Flg)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.trkJpg_Quality_Flg)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(399, 259)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "基本・印刷設定"
        '
        'grpCapture_Minimum_Flg
        '
        Me.grpCapture_Minimum_Flg.BackColor = System.Drawing.Color.Honeydew
        Me.grpCapture_Minimum_Flg.Controls.Add(Me.numCapture_Minimum_Width)
        Me.grpCapture_Minimum_Flg.Controls.Add(Me.numCapture_Minimum_Height)
        Me.grpCapture_Minimum_Flg.Controls.Add(Me.Label30)
        Me.grpCapture_Minimum_Flg.Controls.Add(Me.Label31)
        Me.grpCapture_Minimum_Flg.Controls.Add(Me.Label29)
        Me.grpCapture_Minimum_Flg.Controls.Add(Me.Label32)
        Me.grpCapture_Minimum_Flg.Location = New System.Drawing.Point(168, 90)
        Me.grpCapture_Minimum_Flg.Name = "grpCapture_Minimum_Flg"
        Me.grpCapture_Minimum_Flg.Size = New System.Drawing.Size(215, 45)
        Me.grpCapture_Minimum_Flg.TabIndex = 46
        Me.grpCapture_Minimum_Flg.TabStop = False
        '
        'numCapture_Minimum_Width
        '
        Me.numCapture_Minimum_Width.BackColor = System.Drawing.Color.Honeydew
        Me.numCapture_Minimum_Width.Location = New System.Drawing.Point(27, 15)
        Me.numCapture_Minimum_Width.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numCapture_Minimum_Width.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numCapture_Minimum_Width.Name = "numCapture_Minimum_Width"
        Me.numCapture_Minimum_Width.Size = New System.Drawing.Size(48, 19)
        Me.numCapture_Minimum_Width.TabIndex = 43
        Me.numCapture_Minimum_Width.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.numCapture_Minimum_Width, "チェックを入れると、この項目で指定したサイズより小さい画像は" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "キャプチャしなくなり、関知しないようになります。")
        Me.numCapture_Minimum_Width.Value = New Decimal(New Integer() {999, 0, 0, 0})
        '
        'numCapture_Minimum_Height
        '
        Me.numCapture_Minimum_Height.BackColor = System.Drawing.Color.Honeydew
        Me.numCapture_Minimum_Height.Location = New System.Drawing.Point(140, 15)
        Me.numCapture_Minimum_Height.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numCapture_Minimum_Height.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numCapture_Minimum_Height.Name = "numCapture_Minimum_Height"
        Me.numCapture_Minimum_Height.Size = New System.Drawing.Size(48, 19)
        Me.numCapture_Minimum_Height.TabIndex = 43
        Me.numCapture_Minimum_Height.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.numCapture_Minimum_Height, "チェックを入れると、この項目で指定したサイズより小さい画像は" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "キャプチャしなくなり、関知しないようになります。")
        Me.numCapture_Minimum_Height.Value = New Decimal(New Integer() {999, 0, 0, 0})
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Honeydew
        Me.Label30.Location = New System.Drawing.Point(4, 18)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(20, 19)
        Me.Label30.TabIndex = 42
        Me.Label30.Text = "幅"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Honeydew
        Me.Label31.Location = New System.Drawing.Point(112, 18)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(29, 19)
        Me.Label31.TabIndex = 42
        Me.Label31.Text = "高さ"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Honeydew
        Me.Label29.Location = New System.Drawing.Point(80, 15)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(33, 19)
        Me.Label29.TabIndex = 42
        Me.Label29.Text = "px　Ｘ"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Honeydew
        Me.Label32.Location = New System.Drawing.Point(193, 15)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(20, 19)
        Me.Label32.TabIndex = 42
        Me.Label32.Text = "px"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'chkCapture_Minimum_Flg
        '
        Me.chkCapture_Minimum_Flg.AutoSize = True
        Me.chkCapture_Minimum_Flg.BackColor = System.Drawing.Color.Honeydew
        Me.chkCapture_Minimum_Flg.Location = New System.Drawing.Point(17, 99)
        Me.chkCapture_Minimum_Flg.Name = "chkCapture_Minimum_Flg"
        Me.chkCapture_Minimum_Flg.Size = New System.Drawing.Size(129, 28)
        Me.chkCapture_Minimum_Flg.TabIndex = 45
        Me.chkCapture_Minimum_Flg.Text = "指定したサイズ以下の" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "画像は、取り扱わない"
        Me.ToolTip1.SetToolTip(Me.chkCapture_Minimum_Flg, "チェックを入れると、この項目で指定したサイズより小さい画像は" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "キャプチャしなくなり、関知しないようになります。")
        Me.chkCapture_Minimum_Flg.UseVisualStyleBackColor = False
        '
        'chkMoving_End_Flg
        '
        Me.chkMoving_End_Flg.AutoSize = True
        Me.chkMoving_End_Flg.Location = New System.Drawing.Point(17, 73)
        Me.chkMoving_End_Flg.Name = "chkMoving_End_Flg"
        Me.chkMoving_End_Flg.Size = New System.Drawing.Size(222, 16)
        Me.chkMoving_End_Flg.TabIndex = 45
        Me.chkMoving_End_Flg.Text = "撮影中に終了する場合はメッセージを出す"
        Me.ToolTip1.SetToolTip(Me.chkMoving_End_Flg, "チェックを入れると、撮影中に終了しようとすると、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ソフトを終了してよいか。確認のメッセージボックスが表示されます。")
        Me.chkMoving_End_Flg.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Ivory
        Me.Panel1.Controls.Add(Me.chkPrinterMove_Flg)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.chkPrinterNoOutput_Flg)
        Me.Panel1.Controls.Add(Me.cmbPrinterSize)
        Me.Panel1.Controls.Add(Me.chkPrinterNoDialog_Flg)
        Me.Panel1.Location = New System.Drawing.Point(17, 146)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(356, 107)
        Me.Panel1.TabIndex = 44
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Location = New System.Drawing.Point(360, 43)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(33, 19)
        Me.Label28.TabIndex = 42
        Me.Label28.Text = "秒"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Location = New System.Drawing.Point(360, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 19)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "ms"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Location = New System.Drawing.Point(201, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 43)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "クリップボードの" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "監視動作の間隔"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label1, "クリップボードに入ってくる画像データの監視間隔を設定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "短くするほど、ＰＣへの負荷が増えます。")
        '
        'NumClipBoard_Poling_Span
        '
        Me.NumClipBoard_Poling_Span.BackColor = System.Drawing.SystemColors.Control
        Me.NumClipBoard_Poling_Span.Location = New System.Drawing.Point(301, 14)
        Me.NumClipBoard_Poling_Span.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.NumClipBoard_Poling_Span.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumClipBoard_Poling_Span.Name = "NumClipBoard_Poling_Span"
        Me.NumClipBoard_Poling_Span.Size = New System.Drawing.Size(53, 19)
        Me.NumClipBoard_Poling_Span.TabIndex = 43
        Me.NumClipBoard_Poling_Span.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.NumClipBoard_Poling_Span, "クリップボードに入ってくる画像データの監視間隔を設定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "短くするほど、ＰＣへの負荷が増えます。")
        Me.NumClipBoard_Poling_Span.Value = New Decimal(New Integer() {200, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Location = New System.Drawing.Point(112, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(183, 19)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "撮影遅延時間(全画面のみ)："
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label3, "0以外の値に設定した場合、この設定が有効になります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "クリップボードに新しい画像データが入ってから、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "設定した遅延時間後に、もう一度、画面全体の撮影処理を行います。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "この遅延設定は、基本的に全画面を対象とした撮影のみ可能です。")
        '
        'numCapture_Delay_Flg
        '
        Me.numCapture_Delay_Flg.BackColor = System.Drawing.SystemColors.Control
        Me.numCapture_Delay_Flg.Location = New System.Drawing.Point(301, 43)
        Me.numCapture_Delay_Flg.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numCapture_Delay_Flg.Name = "numCapture_Delay_Flg"
        Me.numCapture_Delay_Flg.Size = New System.Drawing.Size(53, 19)
        Me.numCapture_Delay_Flg.TabIndex = 43
        Me.numCapture_Delay_Flg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.numCapture_Delay_Flg, "0以外の値に設定した場合、この設定が有効になります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "クリップボードに新しい画像データが入ってから、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "設定した遅延時間後に、もう一度、画面全体の撮影処理を行います。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "この遅延設定は、基本的に全画面を対象とした撮影のみ可能です。")
        Me.numCapture_Delay_Flg.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.grpsnap_Date_Caption)
        Me.TabPage3.Controls.Add(Me.chksnap_Date_Caption_Flg)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(399, 259)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "日時表示"
        '
        'grpsnap_Date_Caption
        '
        Me.grpsnap_Date_Caption.Controls.Add(Me.TabControl2)
        Me.grpsnap_Date_Caption.Location = New System.Drawing.Point(16, 37)
        Me.grpsnap_Date_Caption.Name = "grpsnap_Date_Caption"
        Me.grpsnap_Date_Caption.Size = New System.Drawing.Size(360, 201)
        Me.grpsnap_Date_Caption.TabIndex = 8
        Me.grpsnap_Date_Caption.TabStop = False
        Me.grpsnap_Date_Caption.Text = "焼き付ける文字設定"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Location = New System.Drawing.Point(13, 38)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(334, 141)
        Me.TabControl2.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.TabControl2, "グリッド線を引きたい既存の画像を、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "この枠線内にドラッグ・アンド・ドロップすると、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "その画像に、ここ" &
            "で設定されているグリッド線が、引かれます。")
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.btnsnap_Date_Caption_Color)
        Me.TabPage4.Controls.Add(Me.Button1)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.Label19)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(326, 115)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "フォント設定"
        '
        'btnsnap_Date_Caption_Color
        '
        Me.btnsnap_Date_Caption_Color.BackColor = System.Drawing.Color.Red
        Me.btnsnap_Date_Caption_Color.Location = New System.Drawing.Point(268, 80)
        Me.btnsnap_Date_Caption_Color.Name = "btnsnap_Date_Caption_Color"
        Me.btnsnap_Date_Caption_Color.Size = New System.Drawing.Size(36, 19)
        Me.btnsnap_Date_Caption_Color.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.btnsnap_Date_Caption_Color, "画像に焼き付ける日時の文字の色を指定します。")
        Me.btnsnap_Date_Caption_Color.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Location = New System.Drawing.Point(268, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(36, 19)
        Me.Button1.TabIndex = 25
        Me.Button1.Text = "..."
        Me.ToolTip1.SetToolTip(Me.Button1, "画像に焼き付ける日時の文字のフォントを指定します。")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(266, 65)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(41, 12)
        Me.Label16.TabIndex = 23
        Me.Label16.Text = "文字色"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label16, "画像に焼き付ける日時の文字の色を指定します。")
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(266, 13)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(38, 12)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "フォント"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label15, "画像に焼き付ける日時の文字のフォントを指定します。")
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Location = New System.Drawing.Point(12, 14)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(248, 85)
        Me.Label19.TabIndex = 24
        Me.Label19.Text = "あAB1"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Controls.Add(Me.optsnap_Date_Format_Flg5)
        Me.TabPage5.Controls.Add(Me.optsnap_Date_Format_Flg4)
        Me.TabPage5.Controls.Add(Me.optsnap_Date_Format_Flg3)
        Me.TabPage5.Controls.Add(Me.optsnap_Date_Format_Flg2)
        Me.TabPage5.Controls.Add(Me.optsnap_Date_Format_Flg1)
        Me.TabPage5.Controls.Add(Me.optsnap_Date_Format_Flg0)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(326, 115)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "書式設定"
        '
        'optsnap_Date_Format_Flg5
        '
        Me.optsnap_Date_Format_Flg5.AutoSize = True
        Me.optsnap_Date_Format_Flg5.Location = New System.Drawing.Point(192, 80)
        Me.optsnap_Date_Format_Flg5.Name = "optsnap_Date_Format_Flg5"
        Me.optsnap_Date_Format_Flg5.Size = New System.Drawing.Size(92, 16)
        Me.optsnap_Date_Format_Flg5.TabIndex = 0
        Me.optsnap_Date_Format_Flg5.TabStop = True
        Me.optsnap_Date_Format_Flg5.Text = "RadioButton1"
        Me.optsnap_Date_Format_Flg5.UseVisualStyleBackColor = True
        '
        'optsnap_Date_Format_Flg4
        '
        Me.optsnap_Date_Format_Flg4.AutoSize = True
        Me.optsnap_Date_Format_Flg4.Location = New System.Drawing.Point(192, 58)
        Me.optsnap_Date_Format_Flg4.Name = "optsnap_Date_Format_Flg4"
        Me.optsnap_Date_Format_Flg4.Size = New System.Drawing.Size(92, 16)
        Me.optsnap_Date_Format_Flg4.TabIndex = 0
        Me.optsnap_Date_Format_Flg4.TabStop = True
        Me.optsnap_Date_Format_Flg4.Text = "RadioButton1"
        Me.optsnap_Date_Format_Flg4.UseVisualStyleBackColor = True
        '
        'optsnap_Date_Format_Flg3
        '
        Me.optsnap_Date_Format_Flg3.AutoSize = True
        Me.optsnap_Date_Format_Flg3.Location = New System.Drawing.Point(22, 80)
        Me.optsnap_Date_Format_Flg3.Name = "optsnap_Date_Format_Flg3"
        Me.optsnap_Date_Format_Flg3.Size = New System.Drawing.Size(92, 16)
        Me.optsnap_Date_Format_Flg3.TabIndex = 0
        Me.optsnap_Date_Format_Flg3.TabStop = True
        Me.optsnap_Date_Format_Flg3.Text = "RadioButton1"
        Me.optsnap_Date_Format_Flg3.UseVisualStyleBackColor = True
        '
        'optsnap_Date_Format_Flg2
        '
        Me.optsnap_Date_Format_Flg2.AutoSize = True
        Me.optsnap_Date_Format_Flg2.Location = New System.Drawing.Point(22, 58)
        Me.optsnap_Date_Format_Flg2.Name = "optsnap_Date_Format_Flg2"
        Me.optsnap_Date_Format_Flg2.Size = New System.Drawing.Size(92, 16)
        Me.optsnap_Date_Format_Flg2.TabIndex = 0
        Me.optsnap_Date_Format_Flg2.TabStop = True
        Me.optsnap_Date_Format_Flg2.Text = "RadioButton1"
        Me.optsnap_Date_Format_Flg2.UseVisualStyleBackColor = True
        '
        'optsnap_Date_Format_Flg1
        '
        Me.optsnap_Date_Format_Flg1.AutoSize = True
        Me.optsnap_Date_Format_Flg1.Location = New System.Drawing.Point(22, 36)
        Me.optsnap_Date_Format_Flg1.Name = "optsnap_Date_Format_Flg1"
        Me.optsnap_Date_Format_Flg1.Size = New System.Drawing.Size(92, 16)
        Me.optsnap_Date_Format_Flg1.TabIndex = 0
        Me.optsnap_Date_Format_Flg1.TabStop = True
        Me.optsnap_Date_Format_Flg1.Text = "RadioButton1"
        Me.optsnap_Date_Format_Flg1.UseVisualStyleBackColor = True
        '
        'optsnap_Date_Format_Flg0
        '
        Me.optsnap_Date_Format_Flg0.AutoSize = True
        Me.optsnap_Date_Format_Flg0.Location = New System.Drawing.Point(22, 14)
        Me.optsnap_Date_Format_Flg0.Name = "optsnap_Date_Format_Flg0"
        Me.optsnap_Date_Format_Flg0.Size = New System.Drawing.Size(92, 16)
        Me.optsnap_Date_Format_Flg0.TabIndex = 0
        Me.optsnap_Date_Format_Flg0.TabStop = True
        Me.optsnap_Date_Format_Flg0.Text = "RadioButton1"
        Me.optsnap_Date_Format_Flg0.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage6.Controls.Add(Me.numsnap_Date_Position_Span)
        Me.TabPage6.Controls.Add(Me.optsnap_Date_Position_Flg3)
        Me.TabPage6.Controls.Add(Me.optsnap_Date_Position_Flg2)
        Me.TabPage6.Controls.Add(Me.optsnap_Date_Position_Flg1)
        Me.TabPage6.Controls.Add(Me.optsnap_Date_Position_Flg0)
        Me.TabPage6.Controls.Add(Me.Label20)
        Me.TabPage6.Controls.Add(Me.Label18)
        Me.TabPage6.Controls.Add(Me.Label17)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(326, 115)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = "位置設定"
        '
        'numsnap_Date_Position_Span
        '
        Me.numsnap_Date_Position_Span.Location = New System.Drawing.Point(221, 66)
        Me.numsnap_Date_Position_Span.Name = "numsnap_Date_Position_Span"
        Me.numsnap_Date_Position_Span.Size = New System.Drawing.Size(61, 19)
        Me.numsnap_Date_Position_Span.TabIndex = 18
        Me.numsnap_Date_Position_Span.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.numsnap_Date_Position_Span, "画像に焼き付ける日時の文字の、画像端からの位置を指定します。")
        Me.numsnap_Date_Position_Span.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'optsnap_Date_Position_Flg3
        '
        Me.optsnap_Date_Position_Flg3.AutoSize = True
        Me.optsnap_Date_Position_Flg3.Location = New System.Drawing.Point(98, 69)
        Me.optsnap_Date_Position_Flg3.Name = "optsnap_Date_Position_Flg3"
        Me.optsnap_Date_Position_Flg3.Size = New System.Drawing.Size(47, 16)
        Me.optsnap_Date_Position_Flg3.TabIndex = 1
        Me.optsnap_Date_Position_Flg3.TabStop = True
        Me.optsnap_Date_Position_Flg3.Text = "右下"
        Me.optsnap_Date_Position_Flg3.UseVisualStyleBackColor = True
        '
        'optsnap_Date_Position_Flg2
        '
        Me.optsnap_Date_Position_Flg2.AutoSize = True
        Me.optsnap_Date_Position_Flg2.Location = New System.Drawing.Point(98, 47)
        Me.optsnap_Date_Position_Flg2.Name = "optsnap_Date_Position_Flg2"
        Me.optsnap_Date_Position_Flg2.Size = New System.Drawing.Size(47, 16)
        Me.optsnap_Date_Position_Flg2.TabIndex = 1
        Me.optsnap_Date_Position_Flg2.TabStop = True
        Me.optsnap_Date_Position_Flg2.Text = "右上"
        Me.optsnap_Date_Position_Flg2.UseVisualStyleBackColor = True
        '
        'optsnap_Date_Position_Flg1
        '
        Me.optsnap_Date_Position_Flg1.AutoSize = True
        Me.optsnap_Date_Position_Flg1.Location = New System.Drawing.Point(22, 69)
        Me.optsnap_Date_Position_Flg1.Name = "optsnap_Date_Position_Flg1"
        Me.optsnap_Date_Position_Flg1.Size = New System.Drawing.Size(47, 16)
        Me.optsnap_Date_Position_Flg1.TabIndex = 1
        Me.optsnap_Date_Position_Flg1.TabStop = True
        Me.optsnap_Date_Position_Flg1.Text = "左下"
        Me.optsnap_Date_Position_Flg1.UseVisualStyleBackColor = True
        '
        'optsnap_Date_Position_Flg0
        '
        Me.optsnap_Date_Position_Flg0.AutoSize = True
        Me.optsnap_Date_Position_Flg0.Location = New System.Drawing.Point(22, 47)
        Me.optsnap_Date_Position_Flg0.Name = "optsnap_Date_Position_Flg0"
        Me.optsnap_Date_Position_Flg0.Size = New System.Drawing.Size(47, 16)
        Me.optsnap_Date_Position_Flg0.TabIndex = 1
        Me.optsnap_Date_Position_Flg0.TabStop = True
        Me.optsnap_Date_Position_Flg0.Text = "左上"
        Me.optsnap_Date_Position_Flg0.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(288, 71)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(17, 12)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "px"
        Me.ToolTip1.SetToolTip(Me.Label20, "画像に焼き付ける日時の文字の、画像端からの位置を指定します。")
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(174, 47)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(131, 12)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "■画像への描画時の間隙"
        Me.ToolTip1.SetToolTip(Me.Label18, "画像に焼き付ける日時の文字の、画像端からの位置を指定します。")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(20, 22)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(143, 12)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "■画像への描画位置の設定"
        Me.ToolTip1.SetToolTip(Me.Label17, "画像に焼き付ける日時の文字の位置を指定します。")
        '
        'chksnap_Date_Caption_Flg
        '
        Me.chksnap_Date_Caption_Flg.AutoSize = True
        Me.chksnap_Date_Caption_Flg.Location = New System.Drawing.Point(16, 15)
        Me.chksnap_Date_Caption_Flg.Name = "chksnap_Date_Caption_Flg"
        Me.chksnap_Date_Caption_Flg.Size = New System.Drawing.Size(198, 16)
        Me.chksnap_Date_Caption_Flg.TabIndex = 2
        Me.chksnap_Date_Caption_Flg.Text = "画面撮影日時を、画像に焼き付ける"
        Me.ToolTip1.SetToolTip(Me.chksnap_Date_Caption_Flg, "チェックを入れると、キャプチャした画像に" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "キャプチャした日時が、記述されるようになります。")
        Me.chksnap_Date_Caption_Flg.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.AllowDrop = True
        Me.TabPage7.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage7.Controls.Add(Me.Label27)
        Me.TabPage7.Controls.Add(Me.btnWatermark_Caption)
        Me.TabPage7.Controls.Add(Me.pnlWatermark_Caption_Flg)
        Me.TabPage7.Controls.Add(Me.chkWatermark_Caption_Flg)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(399, 259)
        Me.TabPage7.TabIndex = 3
        Me.TabPage7.Text = "透かし"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.Location = New System.Drawing.Point(14, 242)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(324, 11)
        Me.Label27.TabIndex = 15
        Me.Label27.Text = "※この枠にＤ＆Ｄした画像ファイルには、透かしを入れる処理が行われます。"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnWatermark_Caption
        '
        Me.btnWatermark_Caption.BackColor = System.Drawing.Color.LemonChiffon
        Me.btnWatermark_Caption.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnWatermark_Caption.ForeColor = System.Drawing.Color.Black
        Me.btnWatermark_Caption.Location = New System.Drawing.Point(248, 7)
        Me.btnWatermark_Caption.Name = "btnWatermark_Caption"
        Me.btnWatermark_Caption.Size = New System.Drawing.Size(128, 30)
        Me.btnWatermark_Caption.TabIndex = 5
        Me.btnWatermark_Caption.Text = "指定画像に" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "透かしを入れる"
        Me.ToolTip1.SetToolTip(Me.btnWatermark_Caption, "既存の画像ファイルに、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "以下の枠で設定した透かしを入れることが出来ます。")
        Me.btnWatermark_Caption.UseVisualStyleBackColor = False
        '
        'pnlWatermark_Caption_Flg
        '
        Me.pnlWatermark_Caption_Flg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlWatermark_Caption_Flg.Controls.Add(Me.numWatermark_Caption_Alpha)
        Me.pnlWatermark_Caption_Flg.Controls.Add(Me.txtWatermark_Caption_Str)
        Me.pnlWatermark_Caption_Flg.Controls.Add(Me.btnWatermark_Caption_Color)
        Me.pnlWatermark_Caption_Flg.Controls.Add(Me.btnWatermark_Caption_Font)
        Me.pnlWatermark_Caption_Flg.Controls.Add(Me.Label21)
        Me.pnlWatermark_Caption_Flg.Controls.Add(Me.Label25)
        Me.pnlWatermark_Caption_Flg.Controls.Add(Me.Label24)
        Me.pnlWatermark_Caption_Flg.Controls.Add(Me.Label22)
        Me.pnlWatermark_Caption_Flg.Controls.Add(Me.Label23)
        Me.pnlWatermark_Caption_Flg.Location = New System.Drawing.Point(16, 42)
        Me.pnlWatermark_Caption_Flg.Name = "pnlWatermark_Caption_Flg"
        Me.pnlWatermark_Caption_Flg.Size = New System.Drawing.Size(360, 192)
        Me.pnlWatermark_Caption_Flg.TabIndex = 4
        '
        'numWatermark_Caption_Alpha
        '
        Me.numWatermark_Caption_Alpha.Location = New System.Drawing.Point(87, 48)
        Me.numWatermark_Caption_Alpha.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numWatermark_Caption_Alpha.Name = "numWatermark_Caption_Alpha"
        Me.numWatermark_Caption_Alpha.Size = New System.Drawing.Size(61, 19)
        Me.numWatermark_Caption_Alpha.TabIndex = 33
        Me.numWatermark_Caption_Alpha.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.numWatermark_Caption_Alpha, "文字の透かし度合いを指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "数値が大きいほど文字が濃くなります。")
        Me.numWatermark_Caption_Alpha.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'txtWatermark_Caption_Str
        '
        Me.txtWatermark_Caption_Str.Location = New System.Drawing.Point(87, 17)
        Me.txtWatermark_Caption_Str.Name = "txtWatermark_Caption_Str"
        Me.txtWatermark_Caption_Str.Size = New System.Drawing.Size(207, 19)
        Me.txtWatermark_Caption_Str.TabIndex = 32
        '
        'btnWatermark_Caption_Color
        '
        Me.btnWatermark_Caption_Color.BackColor = System.Drawing.Color.Red
        Me.btnWatermark_Caption_Color.Location = New System.Drawing.Point(302, 158)
        Me.btnWatermark_Caption_Color.Name = "btnWatermark_Caption_Color"
        Me.btnWatermark_Caption_Color.Size = New System.Drawing.Size(36, 19)
        Me.btnWatermark_Caption_Color.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.btnWatermark_Caption_Color, "透かしの文字の色を指定します。")
        Me.btnWatermark_Caption_Color.UseVisualStyleBackColor = False
        '
        'btnWatermark_Caption_Font
        '
        Me.btnWatermark_Caption_Font.BackColor = System.Drawing.SystemColors.Control
        Me.btnWatermark_Caption_Font.Location = New System.Drawing.Point(302, 108)
        Me.btnWatermark_Caption_Font.Name = "btnWatermark_Caption_Font"
        Me.btnWatermark_Caption_Font.Size = New System.Drawing.Size(36, 19)
        Me.btnWatermark_Caption_Font.TabIndex = 30
        Me.btnWatermark_Caption_Font.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnWatermark_Caption_Font, "透かしの文字のフォントを指定します。")
        Me.btnWatermark_Caption_Font.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(300, 143)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(41, 12)
        Me.Label21.TabIndex = 28
        Me.Label21.Text = "文字色"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label21, "透かしの文字の色を指定します。")
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(8, 50)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(73, 12)
        Me.Label25.TabIndex = 27
        Me.Label25.Text = "不透明度"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label25, "文字の透かし度合いを指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "数値が大きいほど文字が濃くなります。")
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(8, 20)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(73, 12)
        Me.Label24.TabIndex = 27
        Me.Label24.Text = "透かす文字列"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label24, "ここで記述した文字が、画像中央に透かしとして入ります。")
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(300, 91)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(38, 12)
        Me.Label22.TabIndex = 27
        Me.Label22.Text = "フォント"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label22, "透かしの文字のフォントを指定します。")
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.DarkGray
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Location = New System.Drawing.Point(10, 92)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(284, 85)
        Me.Label23.TabIndex = 29
        Me.Label23.Text = "あAB1"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkWatermark_Caption_Flg
        '
        Me.chkWatermark_Caption_Flg.AutoSize = True
        Me.chkWatermark_Caption_Flg.Location = New System.Drawing.Point(16, 15)
        Me.chkWatermark_Caption_Flg.Name = "chkWatermark_Caption_Flg"
        Me.chkWatermark_Caption_Flg.Size = New System.Drawing.Size(137, 16)
        Me.chkWatermark_Caption_Flg.TabIndex = 3
        Me.chkWatermark_Caption_Flg.Text = "画像に、透かしを入れる"
        Me.ToolTip1.SetToolTip(Me.chkWatermark_Caption_Flg, "チェックを入れると、キャプチャした画像の中央に" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "この項目で指定した文字が透かしとして記述されます。")
        Me.chkWatermark_Caption_Flg.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.AllowDrop = True
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.btnDraw_Grid_Line)
        Me.TabPage2.Controls.Add(Me.ChkGrid_Draw_Flg)
        Me.TabPage2.Controls.Add(Me.grpGrid_Setting)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(399, 259)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "グリッド線"
        '
        'btnDraw_Grid_Line
        '
        Me.btnDraw_Grid_Line.BackColor = System.Drawing.Color.LemonChiffon
        Me.btnDraw_Grid_Line.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDraw_Grid_Line.ForeColor = System.Drawing.Color.Black
        Me.btnDraw_Grid_Line.Location = New System.Drawing.Point(248, 7)
        Me.btnDraw_Grid_Line.Name = "btnDraw_Grid_Line"
        Me.btnDraw_Grid_Line.Size = New System.Drawing.Size(128, 30)
        Me.btnDraw_Grid_Line.TabIndex = 2
        Me.btnDraw_Grid_Line.Text = "指定画像に" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "グリッド線を引く"
        Me.ToolTip1.SetToolTip(Me.btnDraw_Grid_Line, "既存の画像ファイルに、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "以下の枠で設定したグリッド線が引くことが出来ます。")
        Me.btnDraw_Grid_Line.UseVisualStyleBackColor = False
        '
        'ChkGrid_Draw_Flg
        '
        Me.ChkGrid_Draw_Flg.AutoSize = True
        Me.ChkGrid_Draw_Flg.Location = New System.Drawing.Point(16, 15)
        Me.ChkGrid_Draw_Flg.Name = "ChkGrid_Draw_Flg"
        Me.ChkGrid_Draw_Flg.Size = New System.Drawing.Size(180, 16)
        Me.ChkGrid_Draw_Flg.TabIndex = 1
        Me.ChkGrid_Draw_Flg.Text = "キャプチャ画像に、グリッド線を引く"
        Me.ToolTip1.SetToolTip(Me.ChkGrid_Draw_Flg, "チェックを入れると、キャプチャした画像に" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "この項目で指定したグリッド線を引くことが出来ます。")
        Me.ChkGrid_Draw_Flg.UseVisualStyleBackColor = True
        '
        'grpGrid_Setting
        '
        Me.grpGrid_Setting.Controls.Add(Me.ChkGrid_Label_Flg)
        Me.grpGrid_Setting.Controls.Add(Me.ChkGrid_Chk_Color_Span_Bold)
        Me.grpGrid_Setting.Controls.Add(Me.ChkGrid_Chk_Color_Span_Flg)
        Me.grpGrid_Setting.Controls.Add(Me.BtnGrid_Draw_Color)
        Me.grpGrid_Setting.Controls.Add(Me.NumGrid_Chk_Color_Span_Count)
        Me.grpGrid_Setting.Controls.Add(Me.NumGrid_Trans_Point)
        Me.grpGrid_Setting.Controls.Add(Me.Label9)
        Me.grpGrid_Setting.Controls.Add(Me.Label5)
        Me.grpGrid_Setting.Controls.Add(Me.Label6)
        Me.grpGrid_Setting.Controls.Add(Me.NumGrid_Draw_Span)
        Me.grpGrid_Setting.Controls.Add(Me.Label8)
        Me.grpGrid_Setting.Controls.Add(Me.NumGrid_Draw_Bold)
        Me.grpGrid_Setting.Controls.Add(Me.Label7)
        Me.grpGrid_Setting.Controls.Add(Me.Label12)
        Me.grpGrid_Setting.Controls.Add(Me.Label13)
        Me.grpGrid_Setting.Controls.Add(Me.Label14)
        Me.grpGrid_Setting.Controls.Add(Me.Label10)
        Me.grpGrid_Setting.Location = New System.Drawing.Point(16, 37)
        Me.grpGrid_Setting.Name = "grpGrid_Setting"
        Me.grpGrid_Setting.Size = New System.Drawing.Size(360, 187)
        Me.grpGrid_Setting.TabIndex = 0
        Me.grpGrid_Setting.TabStop = False
        Me.grpGrid_Setting.Text = "グリッド線の設定"
        '
        'ChkGrid_Label_Flg
        '
        Me.ChkGrid_Label_Flg.AutoSize = True
        Me.ChkGrid_Label_Flg.Location = New System.Drawing.Point(188, 131)
        Me.ChkGrid_Label_Flg.Name = "ChkGrid_Label_Flg"
        Me.ChkGrid_Label_Flg.Size = New System.Drawing.Size(149, 16)
        Me.ChkGrid_Label_Flg.TabIndex = 22
        Me.ChkGrid_Label_Flg.Text = "等間隔に目盛りを付ける。"
        Me.ToolTip1.SetToolTip(Me.ChkGrid_Label_Flg, "チェックを入れると、画像ファイルに引く、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "グリッド線の色の隣に、指定した間隔ごとに目盛りの数値をふります。")
        Me.ChkGrid_Label_Flg.UseVisualStyleBackColor = True
        '
        'ChkGrid_Chk_Color_Span_Bold
        '
        Me.ChkGrid_Chk_Color_Span_Bold.AutoSize = True
        Me.ChkGrid_Chk_Color_Span_Bold.Location = New System.Drawing.Point(26, 131)
        Me.ChkGrid_Chk_Color_Span_Bold.Name = "ChkGrid_Chk_Color_Span_Bold"
        Me.ChkGrid_Chk_Color_Span_Bold.Size = New System.Drawing.Size(135, 16)
        Me.ChkGrid_Chk_Color_Span_Bold.TabIndex = 20
        Me.ChkGrid_Chk_Color_Span_Bold.Text = "等間隔に線を太くする。"
        Me.ToolTip1.SetToolTip(Me.ChkGrid_Chk_Color_Span_Bold, "チェックを入れると、画像ファイルに引く、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "グリッド線の色が、指定した間隔ごとに太くなります。")
        Me.ChkGrid_Chk_Color_Span_Bold.UseVisualStyleBackColor = True
        '
        'ChkGrid_Chk_Color_Span_Flg
        '
        Me.ChkGrid_Chk_Color_Span_Flg.AutoSize = True
        Me.ChkGrid_Chk_Color_Span_Flg.Location = New System.Drawing.Point(26, 109)
        Me.ChkGrid_Chk_Color_Span_Flg.Name = "ChkGrid_Chk_Color_Span_Flg"
        Me.ChkGrid_Chk_Color_Span_Flg.Size = New System.Drawing.Size(157, 16)
        Me.ChkGrid_Chk_Color_Span_Flg.TabIndex = 21
        Me.ChkGrid_Chk_Color_Span_Flg.Text = "等間隔に線の色を暗くする。"
        Me.ToolTip1.SetToolTip(Me.ChkGrid_Chk_Color_Span_Flg, "チェックを入れると、画像ファイルに引く、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "グリッド線の色が、指定した間隔ごとに暗くなります。")
        Me.ChkGrid_Chk_Color_Span_Flg.UseVisualStyleBackColor = True
        '
        'BtnGrid_Draw_Color
        '
        Me.BtnGrid_Draw_Color.BackColor = System.Drawing.Color.Red
        Me.BtnGrid_Draw_Color.Location = New System.Drawing.Point(251, 57)
        Me.BtnGrid_Draw_Color.Name = "BtnGrid_Draw_Color"
        Me.BtnGrid_Draw_Color.Size = New System.Drawing.Size(61, 19)
        Me.BtnGrid_Draw_Color.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.BtnGrid_Draw_Color, "画像ファイルに引く、グリッド線の色を指定します。")
        Me.BtnGrid_Draw_Color.UseVisualStyleBackColor = False
        '
        'NumGrid_Chk_Color_Span_Count
        '
        Me.NumGrid_Chk_Color_Span_Count.Location = New System.Drawing.Point(234, 153)
        Me.NumGrid_Chk_Color_Span_Count.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumGrid_Chk_Color_Span_Count.Name = "NumGrid_Chk_Color_Span_Count"
        Me.NumGrid_Chk_Color_Span_Count.Size = New System.Drawing.Size(61, 19)
        Me.NumGrid_Chk_Color_Span_Count.TabIndex = 15
        Me.NumGrid_Chk_Color_Span_Count.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.NumGrid_Chk_Color_Span_Count, "ここで指定した間隔ごとに線の変化や目盛りがふられます。")
        Me.NumGrid_Chk_Color_Span_Count.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'NumGrid_Trans_Point
        '
        Me.NumGrid_Trans_Point.Location = New System.Drawing.Point(91, 54)
        Me.NumGrid_Trans_Point.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumGrid_Trans_Point.Name = "NumGrid_Trans_Point"
        Me.NumGrid_Trans_Point.Size = New System.Drawing.Size(61, 19)
        Me.NumGrid_Trans_Point.TabIndex = 18
        Me.NumGrid_Trans_Point.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.NumGrid_Trans_Point, "画像ファイルに引く、グリッド線の不透明度を指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "数値が大きいほど線が濃くなります。")
        Me.NumGrid_Trans_Point.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(90, 153)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(138, 19)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "色を暗く／太くする間隔"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label9, "ここで指定した間隔ごとに線の変化や目盛りがふられます。")
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(187, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 19)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "■線の色"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label5, "画像ファイルに引く、グリッド線の色を指定します。")
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 19)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "■不透明度"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label6, "画像ファイルに引く、グリッド線の不透明度を指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "数値が大きいほど線が濃くなります。")
        '
        'NumGrid_Draw_Span
        '
        Me.NumGrid_Draw_Span.Location = New System.Drawing.Point(92, 26)
        Me.NumGrid_Draw_Span.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumGrid_Draw_Span.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumGrid_Draw_Span.Name = "NumGrid_Draw_Span"
        Me.NumGrid_Draw_Span.Size = New System.Drawing.Size(61, 19)
        Me.NumGrid_Draw_Span.TabIndex = 17
        Me.NumGrid_Draw_Span.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.NumGrid_Draw_Span, "画像ファイルに引く、グリッド線の間隔を指定します。")
        Me.NumGrid_Draw_Span.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(301, 153)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 19)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "本ごと"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolTip1.SetToolTip(Me.Label8, "ここで指定した間隔ごとに線の変化や目盛りがふられます。")
        '
        'NumGrid_Draw_Bold
        '
        Me.NumGrid_Draw_Bold.Location = New System.Drawing.Point(251, 28)
        Me.NumGrid_Draw_Bold.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.NumGrid_Draw_Bold.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumGrid_Draw_Bold.Name = "NumGrid_Draw_Bold"
        Me.NumGrid_Draw_Bold.Size = New System.Drawing.Size(61, 19)
        Me.NumGrid_Draw_Bold.TabIndex = 16
        Me.NumGrid_Draw_Bold.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.NumGrid_Draw_Bold, "画像ファイルに引く、グリッド線の太さを指定します。")
        Me.NumGrid_Draw_Bold.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(159, 54)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 19)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "pt"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(159, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 19)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "px"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolTip1.SetToolTip(Me.Label12, "画像ファイルに引く、グリッド線の間隔を指定します。")
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(16, 26)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(73, 19)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "■線の間隔"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label13, "画像ファイルに引く、グリッド線の間隔を指定します。")
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(185, 28)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 19)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "■線の太さ"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label14, "画像ファイルに引く、グリッド線の太さを指定します。")
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(318, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(25, 19)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "px"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolTip1.SetToolTip(Me.Label10, "画像ファイルに引く、グリッド線の太さを指定します。")
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.Location = New System.Drawing.Point(14, 236)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(323, 11)
        Me.Label26.TabIndex = 14
        Me.Label26.Text = "※この枠にＤ＆Ｄした画像ファイルには、グリッド線を引く処理が行われます。"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(431, 309)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSetting"
        CType(Me.trkJpg_Quality_Flg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.grpCapture_Minimum_Flg.ResumeLayout(False)
        CType(Me.numCapture_Minimum_Width, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCapture_Minimum_Height, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.NumClipBoard_Poling_Span, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCapture_Delay_Flg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.grpsnap_Date_Caption.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.numsnap_Date_Position_Span, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.pnlWatermark_Caption_Flg.ResumeLayout(False)
        Me.pnlWatermark_Caption_Flg.PerformLayout()
        CType(Me.numWatermark_Caption_Alpha, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.grpGrid_Setting.ResumeLayout(False)
        Me.grpGrid_Setting.PerformLayout()
        CType(Me.NumGrid_Chk_Color_Span_Count, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumGrid_Trans_Point, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumGrid_Draw_Span, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumGrid_Draw_Bold, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkPrinterMove_Flg As System.Windows.Forms.CheckBox
    Friend WithEvents cmbPrinterSize As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkPrinterNoOutput_Flg As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrinterNoDialog_Flg As System.Windows.Forms.CheckBox
    Friend WithEvents trkJpg_Quality_Flg As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NumClipBoard_Poling_Span As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents grpGrid_Setting As System.Windows.Forms.GroupBox
    Friend WithEvents ChkGrid_Chk_Color_Span_Bold As System.Windows.Forms.CheckBox
    Friend WithEvents ChkGrid_Chk_Color_Span_Flg As System.Windows.Forms.CheckBox
    Friend WithEvents BtnGrid_Draw_Color As System.Windows.Forms.Button
    Friend WithEvents NumGrid_Chk_Color_Span_Count As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumGrid_Trans_Point As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NumGrid_Draw_Span As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents NumGrid_Draw_Bold As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ChkGrid_Draw_Flg As System.Windows.Forms.CheckBox
    Friend WithEvents ChkGrid_Label_Flg As System.Windows.Forms.CheckBox
    Friend WithEvents btnDraw_Grid_Line As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents chksnap_Date_Caption_Flg As System.Windows.Forms.CheckBox
    Friend WithEvents grpsnap_Date_Caption As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents btnsnap_Date_Caption_Color As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents optsnap_Date_Format_Flg0 As System.Windows.Forms.RadioButton
    Friend WithEvents optsnap_Date_Format_Flg5 As System.Windows.Forms.RadioButton
    Friend WithEvents optsnap_Date_Format_Flg4 As System.Windows.Forms.RadioButton
    Friend WithEvents optsnap_Date_Format_Flg3 As System.Windows.Forms.RadioButton
    Friend WithEvents optsnap_Date_Format_Flg2 As System.Windows.Forms.RadioButton
    Friend WithEvents optsnap_Date_Format_Flg1 As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents optsnap_Date_Position_Flg0 As System.Windows.Forms.RadioButton
    Friend WithEvents optsnap_Date_Position_Flg3 As System.Windows.Forms.RadioButton
    Friend WithEvents optsnap_Date_Position_Flg2 As System.Windows.Forms.RadioButton
    Friend WithEvents optsnap_Date_Position_Flg1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents numsnap_Date_Position_Span As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents chkWatermark_Caption_Flg As System.Windows.Forms.CheckBox
    Friend WithEvents pnlWatermark_Caption_Flg As System.Windows.Forms.Panel
    Friend WithEvents btnWatermark_Caption_Color As System.Windows.Forms.Button
    Friend WithEvents btnWatermark_Caption_Font As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtWatermark_Caption_Str As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents numWatermark_Caption_Alpha As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents btnWatermark_Caption As Button
    Friend WithEvents Label27 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents chkMoving_End_Flg As CheckBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label3 As Label
    Friend WithEvents numCapture_Delay_Flg As NumericUpDown
    Friend WithEvents Label28 As Label
    Friend WithEvents chkCapture_Minimum_Flg As CheckBox
    Friend WithEvents Label29 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents numCapture_Minimum_Width As NumericUpDown
    Friend WithEvents numCapture_Minimum_Height As NumericUpDown
    Friend WithEvents Label32 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents grpCapture_Minimum_Flg As GroupBox
End Class
