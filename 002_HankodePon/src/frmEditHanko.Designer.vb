<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditHanko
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditHanko))
        Me.cmbEditHanko = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tabPage = New System.Windows.Forms.TabControl()
        Me.tabpColorLine = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.nudDayLineThick = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.nudDayLineHeight = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkDayLineVisible = New System.Windows.Forms.CheckBox()
        Me.nudCircleThick = New System.Windows.Forms.NumericUpDown()
        Me.cmbImageColor = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tabpChar = New System.Windows.Forms.TabPage()
        Me.btnFont = New System.Windows.Forms.Button()
        Me.nudYScale = New System.Windows.Forms.NumericUpDown()
        Me.nudXScale = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.trkYScale = New System.Windows.Forms.TrackBar()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.trkXScale = New System.Windows.Forms.TrackBar()
        Me.nudY = New System.Windows.Forms.NumericUpDown()
        Me.nudX = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.trkY = New System.Windows.Forms.TrackBar()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.trkX = New System.Windows.Forms.TrackBar()
        Me.lblCharText2 = New System.Windows.Forms.Label()
        Me.lblCharText1 = New System.Windows.Forms.Label()
        Me.txtCharText = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkCharVisible = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbEditChar = New System.Windows.Forms.ComboBox()
        Me.tabpDay = New System.Windows.Forms.TabPage()
        Me.cmbDayFormat = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.chkDayGetNow = New System.Windows.Forms.CheckBox()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.picPreview = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tabPage.SuspendLayout()
        Me.tabpColorLine.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudDayLineThick, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDayLineHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCircleThick, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpChar.SuspendLayout()
        CType(Me.nudYScale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudXScale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkYScale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkXScale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpDay.SuspendLayout()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbEditHanko
        '
        Me.cmbEditHanko.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEditHanko.FormattingEnabled = True
        Me.cmbEditHanko.Items.AddRange(New Object() {"日付なし", "日付あり", "自由作成"})
        Me.cmbEditHanko.Location = New System.Drawing.Point(70, 12)
        Me.cmbEditHanko.Name = "cmbEditHanko"
        Me.cmbEditHanko.Size = New System.Drawing.Size(73, 20)
        Me.cmbEditHanko.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "編集対象"
        '
        'tabPage
        '
        Me.tabPage.Controls.Add(Me.tabpColorLine)
        Me.tabPage.Controls.Add(Me.tabpChar)
        Me.tabPage.Controls.Add(Me.tabpDay)
        Me.tabPage.Location = New System.Drawing.Point(13, 38)
        Me.tabPage.Name = "tabPage"
        Me.tabPage.SelectedIndex = 0
        Me.tabPage.Size = New System.Drawing.Size(250, 295)
        Me.tabPage.TabIndex = 1
        '
        'tabpColorLine
        '
        Me.tabpColorLine.BackColor = System.Drawing.SystemColors.Control
        Me.tabpColorLine.Controls.Add(Me.GroupBox1)
        Me.tabpColorLine.Controls.Add(Me.nudCircleThick)
        Me.tabpColorLine.Controls.Add(Me.cmbImageColor)
        Me.tabpColorLine.Controls.Add(Me.Label4)
        Me.tabpColorLine.Controls.Add(Me.Label3)
        Me.tabpColorLine.Location = New System.Drawing.Point(4, 21)
        Me.tabpColorLine.Name = "tabpColorLine"
        Me.tabpColorLine.Padding = New System.Windows.Forms.Padding(3)
        Me.tabpColorLine.Size = New System.Drawing.Size(242, 270)
        Me.tabpColorLine.TabIndex = 0
        Me.tabpColorLine.Text = "色・線"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.nudDayLineThick)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.nudDayLineHeight)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.chkDayLineVisible)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 68)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(94, 97)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "日付線"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "可視"
        '
        'nudDayLineThick
        '
        Me.nudDayLineThick.Location = New System.Drawing.Point(37, 65)
        Me.nudDayLineThick.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudDayLineThick.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDayLineThick.Name = "nudDayLineThick"
        Me.nudDayLineThick.Size = New System.Drawing.Size(44, 19)
        Me.nudDayLineThick.TabIndex = 4
        Me.nudDayLineThick.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDayLineThick.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 67)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(25, 12)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "太さ"
        '
        'nudDayLineHeight
        '
        Me.nudDayLineHeight.Location = New System.Drawing.Point(37, 40)
        Me.nudDayLineHeight.Maximum = New Decimal(New Integer() {70, 0, 0, 0})
        Me.nudDayLineHeight.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDayLineHeight.Name = "nudDayLineHeight"
        Me.nudDayLineHeight.Size = New System.Drawing.Size(44, 19)
        Me.nudDayLineHeight.TabIndex = 3
        Me.nudDayLineHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDayLineHeight.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 12)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "高さ"
        '
        'chkDayLineVisible
        '
        Me.chkDayLineVisible.AutoSize = True
        Me.chkDayLineVisible.Checked = True
        Me.chkDayLineVisible.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDayLineVisible.Location = New System.Drawing.Point(37, 18)
        Me.chkDayLineVisible.Name = "chkDayLineVisible"
        Me.chkDayLineVisible.Size = New System.Drawing.Size(15, 14)
        Me.chkDayLineVisible.TabIndex = 2
        Me.chkDayLineVisible.UseVisualStyleBackColor = True
        '
        'nudCircleThick
        '
        Me.nudCircleThick.Location = New System.Drawing.Point(83, 43)
        Me.nudCircleThick.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudCircleThick.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCircleThick.Name = "nudCircleThick"
        Me.nudCircleThick.Size = New System.Drawing.Size(44, 19)
        Me.nudCircleThick.TabIndex = 1
        Me.nudCircleThick.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudCircleThick.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cmbImageColor
        '
        Me.cmbImageColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbImageColor.FormattingEnabled = True
        Me.cmbImageColor.Location = New System.Drawing.Point(83, 12)
        Me.cmbImageColor.Name = "cmbImageColor"
        Me.cmbImageColor.Size = New System.Drawing.Size(127, 20)
        Me.cmbImageColor.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 12)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "外円線の太さ"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(60, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "色"
        '
        'tabpChar
        '
        Me.tabpChar.BackColor = System.Drawing.SystemColors.Control
        Me.tabpChar.Controls.Add(Me.btnFont)
        Me.tabpChar.Controls.Add(Me.nudYScale)
        Me.tabpChar.Controls.Add(Me.nudXScale)
        Me.tabpChar.Controls.Add(Me.Label13)
        Me.tabpChar.Controls.Add(Me.trkYScale)
        Me.tabpChar.Controls.Add(Me.Label14)
        Me.tabpChar.Controls.Add(Me.trkXScale)
        Me.tabpChar.Controls.Add(Me.nudY)
        Me.tabpChar.Controls.Add(Me.nudX)
        Me.tabpChar.Controls.Add(Me.Label12)
        Me.tabpChar.Controls.Add(Me.trkY)
        Me.tabpChar.Controls.Add(Me.Label11)
        Me.tabpChar.Controls.Add(Me.trkX)
        Me.tabpChar.Controls.Add(Me.lblCharText2)
        Me.tabpChar.Controls.Add(Me.lblCharText1)
        Me.tabpChar.Controls.Add(Me.txtCharText)
        Me.tabpChar.Controls.Add(Me.Label10)
        Me.tabpChar.Controls.Add(Me.chkCharVisible)
        Me.tabpChar.Controls.Add(Me.Label8)
        Me.tabpChar.Controls.Add(Me.cmbEditChar)
        Me.tabpChar.Location = New System.Drawing.Point(4, 21)
        Me.tabpChar.Name = "tabpChar"
        Me.tabpChar.Padding = New System.Windows.Forms.Padding(3)
        Me.tabpChar.Size = New System.Drawing.Size(242, 270)
        Me.tabpChar.TabIndex = 1
        Me.tabpChar.Text = "文字"
        '
        'btnFont
        '
        Me.btnFont.Location = New System.Drawing.Point(131, 235)
        Me.btnFont.Name = "btnFont"
        Me.btnFont.Size = New System.Drawing.Size(84, 24)
        Me.btnFont.TabIndex = 11
        Me.btnFont.Text = "フォント"
        Me.btnFont.UseVisualStyleBackColor = True
        '
        'nudYScale
        '
        Me.nudYScale.Location = New System.Drawing.Point(171, 204)
        Me.nudYScale.Maximum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.nudYScale.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudYScale.Name = "nudYScale"
        Me.nudYScale.Size = New System.Drawing.Size(44, 19)
        Me.nudYScale.TabIndex = 10
        Me.nudYScale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudYScale.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'nudXScale
        '
        Me.nudXScale.Location = New System.Drawing.Point(171, 166)
        Me.nudXScale.Maximum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.nudXScale.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudXScale.Name = "nudXScale"
        Me.nudXScale.Size = New System.Drawing.Size(44, 19)
        Me.nudXScale.TabIndex = 8
        Me.nudXScale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudXScale.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(18, 206)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 12)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "縦伸縮"
        '
        'trkYScale
        '
        Me.trkYScale.AutoSize = False
        Me.trkYScale.Location = New System.Drawing.Point(65, 197)
        Me.trkYScale.Maximum = 40
        Me.trkYScale.Minimum = 10
        Me.trkYScale.Name = "trkYScale"
        Me.trkYScale.Size = New System.Drawing.Size(100, 32)
        Me.trkYScale.TabIndex = 9
        Me.trkYScale.TickFrequency = 5
        Me.trkYScale.Value = 10
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(18, 168)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 12)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "横伸縮"
        '
        'trkXScale
        '
        Me.trkXScale.AutoSize = False
        Me.trkXScale.Location = New System.Drawing.Point(65, 159)
        Me.trkXScale.Maximum = 40
        Me.trkXScale.Minimum = 10
        Me.trkXScale.Name = "trkXScale"
        Me.trkXScale.Size = New System.Drawing.Size(100, 32)
        Me.trkXScale.TabIndex = 7
        Me.trkXScale.TickFrequency = 5
        Me.trkXScale.Value = 10
        '
        'nudY
        '
        Me.nudY.Location = New System.Drawing.Point(171, 128)
        Me.nudY.Maximum = New Decimal(New Integer() {195, 0, 0, 0})
        Me.nudY.Minimum = New Decimal(New Integer() {32, 0, 0, -2147483648})
        Me.nudY.Name = "nudY"
        Me.nudY.Size = New System.Drawing.Size(44, 19)
        Me.nudY.TabIndex = 6
        Me.nudY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudX
        '
        Me.nudX.Location = New System.Drawing.Point(171, 90)
        Me.nudX.Maximum = New Decimal(New Integer() {195, 0, 0, 0})
        Me.nudX.Minimum = New Decimal(New Integer() {32, 0, 0, -2147483648})
        Me.nudX.Name = "nudX"
        Me.nudX.Size = New System.Drawing.Size(44, 19)
        Me.nudX.TabIndex = 4
        Me.nudX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(18, 130)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 12)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "縦位置"
        '
        'trkY
        '
        Me.trkY.AutoSize = False
        Me.trkY.Location = New System.Drawing.Point(65, 121)
        Me.trkY.Maximum = 195
        Me.trkY.Minimum = -32
        Me.trkY.Name = "trkY"
        Me.trkY.Size = New System.Drawing.Size(100, 32)
        Me.trkY.TabIndex = 5
        Me.trkY.TickFrequency = 15
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(18, 92)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 12)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "横位置"
        '
        'trkX
        '
        Me.trkX.AutoSize = False
        Me.trkX.Location = New System.Drawing.Point(65, 83)
        Me.trkX.Maximum = 195
        Me.trkX.Minimum = -32
        Me.trkX.Name = "trkX"
        Me.trkX.Size = New System.Drawing.Size(100, 32)
        Me.trkX.TabIndex = 3
        Me.trkX.TickFrequency = 15
        '
        'lblCharText2
        '
        Me.lblCharText2.AutoSize = True
        Me.lblCharText2.Location = New System.Drawing.Point(171, 61)
        Me.lblCharText2.Name = "lblCharText2"
        Me.lblCharText2.Size = New System.Drawing.Size(68, 12)
        Me.lblCharText2.TabIndex = 8
        Me.lblCharText2.Text = "(10文字まで)"
        '
        'lblCharText1
        '
        Me.lblCharText1.AutoSize = True
        Me.lblCharText1.Location = New System.Drawing.Point(30, 61)
        Me.lblCharText1.Name = "lblCharText1"
        Me.lblCharText1.Size = New System.Drawing.Size(29, 12)
        Me.lblCharText1.TabIndex = 7
        Me.lblCharText1.Text = "内容"
        '
        'txtCharText
        '
        Me.txtCharText.Location = New System.Drawing.Point(65, 58)
        Me.txtCharText.MaxLength = 10
        Me.txtCharText.Name = "txtCharText"
        Me.txtCharText.Size = New System.Drawing.Size(100, 19)
        Me.txtCharText.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(30, 38)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 12)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "可視"
        '
        'chkCharVisible
        '
        Me.chkCharVisible.AutoSize = True
        Me.chkCharVisible.Location = New System.Drawing.Point(65, 38)
        Me.chkCharVisible.Name = "chkCharVisible"
        Me.chkCharVisible.Size = New System.Drawing.Size(15, 14)
        Me.chkCharVisible.TabIndex = 1
        Me.chkCharVisible.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 12)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "編集対象"
        '
        'cmbEditChar
        '
        Me.cmbEditChar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEditChar.FormattingEnabled = True
        Me.cmbEditChar.Items.AddRange(New Object() {"上段1", "上段2", "下段1", "下段2"})
        Me.cmbEditChar.Location = New System.Drawing.Point(65, 12)
        Me.cmbEditChar.Name = "cmbEditChar"
        Me.cmbEditChar.Size = New System.Drawing.Size(61, 20)
        Me.cmbEditChar.TabIndex = 0
        '
        'tabpDay
        '
        Me.tabpDay.BackColor = System.Drawing.SystemColors.Control
        Me.tabpDay.Controls.Add(Me.cmbDayFormat)
        Me.tabpDay.Controls.Add(Me.Label5)
        Me.tabpDay.Controls.Add(Me.Label15)
        Me.tabpDay.Controls.Add(Me.chkDayGetNow)
        Me.tabpDay.Location = New System.Drawing.Point(4, 21)
        Me.tabpDay.Name = "tabpDay"
        Me.tabpDay.Padding = New System.Windows.Forms.Padding(3)
        Me.tabpDay.Size = New System.Drawing.Size(242, 270)
        Me.tabpDay.TabIndex = 2
        Me.tabpDay.Text = "日付"
        '
        'cmbDayFormat
        '
        Me.cmbDayFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDayFormat.FormattingEnabled = True
        Me.cmbDayFormat.Items.AddRange(New Object() {"yyyy/MM/dd", "yy/MM/dd", "yy/M/d"})
        Me.cmbDayFormat.Location = New System.Drawing.Point(41, 37)
        Me.cmbDayFormat.Name = "cmbDayFormat"
        Me.cmbDayFormat.Size = New System.Drawing.Size(95, 20)
        Me.cmbDayFormat.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(143, 12)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "システム日付を自動取得する"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 40)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(29, 12)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "書式"
        '
        'chkDayGetNow
        '
        Me.chkDayGetNow.AutoSize = True
        Me.chkDayGetNow.Location = New System.Drawing.Point(155, 15)
        Me.chkDayGetNow.Name = "chkDayGetNow"
        Me.chkDayGetNow.Size = New System.Drawing.Size(15, 14)
        Me.chkDayGetNow.TabIndex = 0
        Me.chkDayGetNow.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(13, 339)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(250, 24)
        Me.btnUpdate.TabIndex = 2
        Me.btnUpdate.Text = "更新"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(381, 339)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(84, 24)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "閉じる"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'picPreview
        '
        Me.picPreview.Location = New System.Drawing.Point(269, 96)
        Me.picPreview.Name = "picPreview"
        Me.picPreview.Size = New System.Drawing.Size(196, 196)
        Me.picPreview.TabIndex = 5
        Me.picPreview.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(269, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 12)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "プレビュー"
        '
        'frmEditHanko
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(479, 375)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.picPreview)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.tabPage)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbEditHanko)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmEditHanko"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "デザイン編集 - はんこ de Pon !!"
        Me.tabPage.ResumeLayout(False)
        Me.tabpColorLine.ResumeLayout(False)
        Me.tabpColorLine.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nudDayLineThick, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDayLineHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCircleThick, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpChar.ResumeLayout(False)
        Me.tabpChar.PerformLayout()
        CType(Me.nudYScale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudXScale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkYScale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkXScale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpDay.ResumeLayout(False)
        Me.tabpDay.PerformLayout()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbEditHanko As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tabPage As System.Windows.Forms.TabControl
    Friend WithEvents tabpColorLine As System.Windows.Forms.TabPage
    Friend WithEvents tabpChar As System.Windows.Forms.TabPage
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents picPreview As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudCircleThick As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbImageColor As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkDayLineVisible As System.Windows.Forms.CheckBox
    Friend WithEvents nudDayLineThick As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents nudDayLineHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbEditChar As System.Windows.Forms.ComboBox
    Friend WithEvents chkCharVisible As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblCharText1 As System.Windows.Forms.Label
    Friend WithEvents txtCharText As System.Windows.Forms.TextBox
    Friend WithEvents lblCharText2 As System.Windows.Forms.Label
    Friend WithEvents trkX As System.Windows.Forms.TrackBar
    Friend WithEvents nudY As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents trkY As System.Windows.Forms.TrackBar
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents nudYScale As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudXScale As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents trkYScale As System.Windows.Forms.TrackBar
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents trkXScale As System.Windows.Forms.TrackBar
    Friend WithEvents btnFont As System.Windows.Forms.Button
    Friend WithEvents tabpDay As System.Windows.Forms.TabPage
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkDayGetNow As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbDayFormat As System.Windows.Forms.ComboBox

End Class
