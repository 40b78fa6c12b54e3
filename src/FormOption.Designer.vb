<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOption
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOption))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.cbLanguage = New System.Windows.Forms.ComboBox
        Me.lblLanguage = New System.Windows.Forms.Label
        Me.chkOpen = New System.Windows.Forms.CheckBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lblTxtInfo = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.chkSubTitleBold = New System.Windows.Forms.CheckBox
        Me.chkTitleBold = New System.Windows.Forms.CheckBox
        Me.NumSubTitleSize = New System.Windows.Forms.NumericUpDown
        Me.lblsTitlesize = New System.Windows.Forms.Label
        Me.lblsTitlefont = New System.Windows.Forms.Label
        Me.comSubTitleName = New System.Windows.Forms.ComboBox
        Me.lblsTitle = New System.Windows.Forms.Label
        Me.NumBodySize = New System.Windows.Forms.NumericUpDown
        Me.lblBodysize = New System.Windows.Forms.Label
        Me.lblBodyfont = New System.Windows.Forms.Label
        Me.comBodyName = New System.Windows.Forms.ComboBox
        Me.lblBody = New System.Windows.Forms.Label
        Me.NumTitleSize = New System.Windows.Forms.NumericUpDown
        Me.lblTitlesize = New System.Windows.Forms.Label
        Me.lblTitleFont = New System.Windows.Forms.Label
        Me.comTitleName = New System.Windows.Forms.ComboBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.chkUsePptColor = New System.Windows.Forms.CheckBox
        Me.ChkWordPic = New System.Windows.Forms.CheckBox
        Me.rdWordCustom = New System.Windows.Forms.RadioButton
        Me.rdWordPpt = New System.Windows.Forms.RadioButton
        Me.rdWordDefault = New System.Windows.Forms.RadioButton
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblPicH = New System.Windows.Forms.Label
        Me.lblPicW = New System.Windows.Forms.Label
        Me.btnCommend = New System.Windows.Forms.Button
        Me.txtPicHeight = New System.Windows.Forms.TextBox
        Me.txtPicWidth = New System.Windows.Forms.TextBox
        Me.NumPicSpaceSize = New System.Windows.Forms.NumericUpDown
        Me.NumPicMargin = New System.Windows.Forms.NumericUpDown
        Me.lblSpace = New System.Windows.Forms.Label
        Me.lblMargin = New System.Windows.Forms.Label
        Me.lblPicSize = New System.Windows.Forms.Label
        Me.chkPicPage = New System.Windows.Forms.CheckBox
        Me.chkPicBorder = New System.Windows.Forms.CheckBox
        Me.comPicCombinSet = New System.Windows.Forms.ComboBox
        Me.rdJpgCombin = New System.Windows.Forms.RadioButton
        Me.rdJpgAll = New System.Windows.Forms.RadioButton
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.rdWebHtml2 = New System.Windows.Forms.RadioButton
        Me.rdWebMht = New System.Windows.Forms.RadioButton
        Me.rdWebhtml1 = New System.Windows.Forms.RadioButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnApply = New System.Windows.Forms.Button
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.NumSubTitleSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumBodySize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumTitleSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.NumPicSpaceSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumPicMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.Location = New System.Drawing.Point(13, 9)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(392, 260)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.cbLanguage)
        Me.TabPage1.Controls.Add(Me.lblLanguage)
        Me.TabPage1.Controls.Add(Me.chkOpen)
        Me.TabPage1.ImageIndex = 1
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(384, 233)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "常规"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'cbLanguage
        '
        Me.cbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLanguage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbLanguage.FormattingEnabled = True
        Me.cbLanguage.Items.AddRange(New Object() {"<auto>", "English"})
        Me.cbLanguage.Location = New System.Drawing.Point(126, 58)
        Me.cbLanguage.Name = "cbLanguage"
        Me.cbLanguage.Size = New System.Drawing.Size(125, 20)
        Me.cbLanguage.TabIndex = 2
        '
        'lblLanguage
        '
        Me.lblLanguage.AutoSize = True
        Me.lblLanguage.Location = New System.Drawing.Point(21, 61)
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.Size = New System.Drawing.Size(59, 12)
        Me.lblLanguage.TabIndex = 1
        Me.lblLanguage.Text = "语言设置"
        '
        'chkOpen
        '
        Me.chkOpen.AutoSize = True
        Me.chkOpen.Location = New System.Drawing.Point(23, 27)
        Me.chkOpen.Name = "chkOpen"
        Me.chkOpen.Size = New System.Drawing.Size(180, 16)
        Me.chkOpen.TabIndex = 0
        Me.chkOpen.Text = "转换结束后打开生成的文件"
        Me.chkOpen.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lblTxtInfo)
        Me.TabPage2.ImageIndex = 2
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(384, 233)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "文字设置"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lblTxtInfo
        '
        Me.lblTxtInfo.AutoSize = True
        Me.lblTxtInfo.Location = New System.Drawing.Point(110, 88)
        Me.lblTxtInfo.Name = "lblTxtInfo"
        Me.lblTxtInfo.Size = New System.Drawing.Size(143, 12)
        Me.lblTxtInfo.TabIndex = 0
        Me.lblTxtInfo.Text = "暂时不支持 生成Txt文件"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.chkSubTitleBold)
        Me.TabPage3.Controls.Add(Me.chkTitleBold)
        Me.TabPage3.Controls.Add(Me.NumSubTitleSize)
        Me.TabPage3.Controls.Add(Me.lblsTitlesize)
        Me.TabPage3.Controls.Add(Me.lblsTitlefont)
        Me.TabPage3.Controls.Add(Me.comSubTitleName)
        Me.TabPage3.Controls.Add(Me.lblsTitle)
        Me.TabPage3.Controls.Add(Me.NumBodySize)
        Me.TabPage3.Controls.Add(Me.lblBodysize)
        Me.TabPage3.Controls.Add(Me.lblBodyfont)
        Me.TabPage3.Controls.Add(Me.comBodyName)
        Me.TabPage3.Controls.Add(Me.lblBody)
        Me.TabPage3.Controls.Add(Me.NumTitleSize)
        Me.TabPage3.Controls.Add(Me.lblTitlesize)
        Me.TabPage3.Controls.Add(Me.lblTitleFont)
        Me.TabPage3.Controls.Add(Me.comTitleName)
        Me.TabPage3.Controls.Add(Me.lblTitle)
        Me.TabPage3.Controls.Add(Me.chkUsePptColor)
        Me.TabPage3.Controls.Add(Me.ChkWordPic)
        Me.TabPage3.Controls.Add(Me.rdWordCustom)
        Me.TabPage3.Controls.Add(Me.rdWordPpt)
        Me.TabPage3.Controls.Add(Me.rdWordDefault)
        Me.TabPage3.ImageIndex = 4
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(384, 233)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "文字修饰"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'chkSubTitleBold
        '
        Me.chkSubTitleBold.AutoSize = True
        Me.chkSubTitleBold.Location = New System.Drawing.Point(320, 155)
        Me.chkSubTitleBold.Name = "chkSubTitleBold"
        Me.chkSubTitleBold.Size = New System.Drawing.Size(48, 16)
        Me.chkSubTitleBold.TabIndex = 21
        Me.chkSubTitleBold.Text = "粗体"
        Me.chkSubTitleBold.UseVisualStyleBackColor = True
        '
        'chkTitleBold
        '
        Me.chkTitleBold.AutoSize = True
        Me.chkTitleBold.Location = New System.Drawing.Point(320, 127)
        Me.chkTitleBold.Name = "chkTitleBold"
        Me.chkTitleBold.Size = New System.Drawing.Size(48, 16)
        Me.chkTitleBold.TabIndex = 4
        Me.chkTitleBold.Text = "粗体"
        Me.chkTitleBold.UseVisualStyleBackColor = True
        '
        'NumSubTitleSize
        '
        Me.NumSubTitleSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumSubTitleSize.Location = New System.Drawing.Point(274, 154)
        Me.NumSubTitleSize.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumSubTitleSize.Name = "NumSubTitleSize"
        Me.NumSubTitleSize.Size = New System.Drawing.Size(38, 21)
        Me.NumSubTitleSize.TabIndex = 20
        Me.NumSubTitleSize.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lblsTitlesize
        '
        Me.lblsTitlesize.AutoSize = True
        Me.lblsTitlesize.Location = New System.Drawing.Point(242, 156)
        Me.lblsTitlesize.Name = "lblsTitlesize"
        Me.lblsTitlesize.Size = New System.Drawing.Size(29, 12)
        Me.lblsTitlesize.TabIndex = 19
        Me.lblsTitlesize.Text = "字号"
        '
        'lblsTitlefont
        '
        Me.lblsTitlefont.AutoSize = True
        Me.lblsTitlefont.Location = New System.Drawing.Point(77, 156)
        Me.lblsTitlefont.Name = "lblsTitlefont"
        Me.lblsTitlefont.Size = New System.Drawing.Size(59, 12)
        Me.lblsTitlefont.TabIndex = 18
        Me.lblsTitlefont.Text = "  字体名称"
        '
        'comSubTitleName
        '
        Me.comSubTitleName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comSubTitleName.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.comSubTitleName.FormattingEnabled = True
        Me.comSubTitleName.Location = New System.Drawing.Point(142, 153)
        Me.comSubTitleName.Name = "comSubTitleName"
        Me.comSubTitleName.Size = New System.Drawing.Size(94, 20)
        Me.comSubTitleName.TabIndex = 17
        '
        'lblsTitle
        '
        Me.lblsTitle.AutoSize = True
        Me.lblsTitle.Location = New System.Drawing.Point(22, 156)
        Me.lblsTitle.Name = "lblsTitle"
        Me.lblsTitle.Size = New System.Drawing.Size(53, 12)
        Me.lblsTitle.TabIndex = 16
        Me.lblsTitle.Text = "副标题 "
        '
        'NumBodySize
        '
        Me.NumBodySize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumBodySize.Location = New System.Drawing.Point(274, 182)
        Me.NumBodySize.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumBodySize.Name = "NumBodySize"
        Me.NumBodySize.Size = New System.Drawing.Size(38, 21)
        Me.NumBodySize.TabIndex = 15
        Me.NumBodySize.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lblBodysize
        '
        Me.lblBodysize.AutoSize = True
        Me.lblBodysize.Location = New System.Drawing.Point(242, 184)
        Me.lblBodysize.Name = "lblBodysize"
        Me.lblBodysize.Size = New System.Drawing.Size(29, 12)
        Me.lblBodysize.TabIndex = 14
        Me.lblBodysize.Text = "字号"
        '
        'lblBodyfont
        '
        Me.lblBodyfont.AutoSize = True
        Me.lblBodyfont.Location = New System.Drawing.Point(77, 184)
        Me.lblBodyfont.Name = "lblBodyfont"
        Me.lblBodyfont.Size = New System.Drawing.Size(59, 12)
        Me.lblBodyfont.TabIndex = 13
        Me.lblBodyfont.Text = "  字体名称"
        '
        'comBodyName
        '
        Me.comBodyName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comBodyName.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.comBodyName.FormattingEnabled = True
        Me.comBodyName.Location = New System.Drawing.Point(142, 181)
        Me.comBodyName.Name = "comBodyName"
        Me.comBodyName.Size = New System.Drawing.Size(94, 20)
        Me.comBodyName.TabIndex = 12
        '
        'lblBody
        '
        Me.lblBody.AutoSize = True
        Me.lblBody.Location = New System.Drawing.Point(22, 184)
        Me.lblBody.Name = "lblBody"
        Me.lblBody.Size = New System.Drawing.Size(29, 12)
        Me.lblBody.TabIndex = 11
        Me.lblBody.Text = "正文"
        '
        'NumTitleSize
        '
        Me.NumTitleSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumTitleSize.Location = New System.Drawing.Point(274, 126)
        Me.NumTitleSize.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumTitleSize.Name = "NumTitleSize"
        Me.NumTitleSize.Size = New System.Drawing.Size(38, 21)
        Me.NumTitleSize.TabIndex = 10
        Me.NumTitleSize.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lblTitlesize
        '
        Me.lblTitlesize.AutoSize = True
        Me.lblTitlesize.Location = New System.Drawing.Point(242, 130)
        Me.lblTitlesize.Name = "lblTitlesize"
        Me.lblTitlesize.Size = New System.Drawing.Size(29, 12)
        Me.lblTitlesize.TabIndex = 9
        Me.lblTitlesize.Text = "字号"
        '
        'lblTitleFont
        '
        Me.lblTitleFont.AutoSize = True
        Me.lblTitleFont.Location = New System.Drawing.Point(77, 130)
        Me.lblTitleFont.Name = "lblTitleFont"
        Me.lblTitleFont.Size = New System.Drawing.Size(59, 12)
        Me.lblTitleFont.TabIndex = 8
        Me.lblTitleFont.Text = "  字体名称"
        '
        'comTitleName
        '
        Me.comTitleName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comTitleName.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.comTitleName.FormattingEnabled = True
        Me.comTitleName.Location = New System.Drawing.Point(142, 127)
        Me.comTitleName.Name = "comTitleName"
        Me.comTitleName.Size = New System.Drawing.Size(94, 20)
        Me.comTitleName.TabIndex = 7
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(22, 130)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(35, 12)
        Me.lblTitle.TabIndex = 6
        Me.lblTitle.Text = "标题 "
        '
        'chkUsePptColor
        '
        Me.chkUsePptColor.AutoSize = True
        Me.chkUsePptColor.Location = New System.Drawing.Point(30, 207)
        Me.chkUsePptColor.Name = "chkUsePptColor"
        Me.chkUsePptColor.Size = New System.Drawing.Size(156, 16)
        Me.chkUsePptColor.TabIndex = 5
        Me.chkUsePptColor.Text = "使用PPT中的默认设置"
        Me.chkUsePptColor.UseVisualStyleBackColor = True
        Me.chkUsePptColor.Visible = False
        '
        'ChkWordPic
        '
        Me.ChkWordPic.AutoSize = True
        Me.ChkWordPic.Location = New System.Drawing.Point(16, 24)
        Me.ChkWordPic.Name = "ChkWordPic"
        Me.ChkWordPic.Size = New System.Drawing.Size(96, 16)
        Me.ChkWordPic.TabIndex = 4
        Me.ChkWordPic.Text = "生成带图Word"
        Me.ChkWordPic.UseVisualStyleBackColor = True
        '
        'rdWordCustom
        '
        Me.rdWordCustom.AutoSize = True
        Me.rdWordCustom.Location = New System.Drawing.Point(17, 98)
        Me.rdWordCustom.Name = "rdWordCustom"
        Me.rdWordCustom.Size = New System.Drawing.Size(101, 16)
        Me.rdWordCustom.TabIndex = 2
        Me.rdWordCustom.Text = "自行定义风格"
        Me.rdWordCustom.UseVisualStyleBackColor = True
        '
        'rdWordPpt
        '
        Me.rdWordPpt.AutoSize = True
        Me.rdWordPpt.Location = New System.Drawing.Point(17, 76)
        Me.rdWordPpt.Name = "rdWordPpt"
        Me.rdWordPpt.Size = New System.Drawing.Size(155, 16)
        Me.rdWordPpt.TabIndex = 1
        Me.rdWordPpt.Text = "采用和Ppt同样的风格"
        Me.rdWordPpt.UseVisualStyleBackColor = True
        '
        'rdWordDefault
        '
        Me.rdWordDefault.AutoSize = True
        Me.rdWordDefault.Checked = True
        Me.rdWordDefault.Location = New System.Drawing.Point(17, 54)
        Me.rdWordDefault.Name = "rdWordDefault"
        Me.rdWordDefault.Size = New System.Drawing.Size(95, 16)
        Me.rdWordDefault.TabIndex = 0
        Me.rdWordDefault.TabStop = True
        Me.rdWordDefault.Text = "默认word风格"
        Me.rdWordDefault.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label17)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.lblPicH)
        Me.TabPage4.Controls.Add(Me.lblPicW)
        Me.TabPage4.Controls.Add(Me.btnCommend)
        Me.TabPage4.Controls.Add(Me.txtPicHeight)
        Me.TabPage4.Controls.Add(Me.txtPicWidth)
        Me.TabPage4.Controls.Add(Me.NumPicSpaceSize)
        Me.TabPage4.Controls.Add(Me.NumPicMargin)
        Me.TabPage4.Controls.Add(Me.lblSpace)
        Me.TabPage4.Controls.Add(Me.lblMargin)
        Me.TabPage4.Controls.Add(Me.lblPicSize)
        Me.TabPage4.Controls.Add(Me.chkPicPage)
        Me.TabPage4.Controls.Add(Me.chkPicBorder)
        Me.TabPage4.Controls.Add(Me.comPicCombinSet)
        Me.TabPage4.Controls.Add(Me.rdJpgCombin)
        Me.TabPage4.Controls.Add(Me.rdJpgAll)
        Me.TabPage4.ImageIndex = 3
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(384, 233)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "图片描述"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(224, 145)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(65, 12)
        Me.Label17.TabIndex = 15
        Me.Label17.Text = "(400-3200)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(224, 113)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(65, 12)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "(600-3200)"
        '
        'lblPicH
        '
        Me.lblPicH.AutoSize = True
        Me.lblPicH.Location = New System.Drawing.Point(116, 145)
        Me.lblPicH.Name = "lblPicH"
        Me.lblPicH.Size = New System.Drawing.Size(41, 12)
        Me.lblPicH.TabIndex = 13
        Me.lblPicH.Text = "Height"
        '
        'lblPicW
        '
        Me.lblPicW.AutoSize = True
        Me.lblPicW.Location = New System.Drawing.Point(122, 113)
        Me.lblPicW.Name = "lblPicW"
        Me.lblPicW.Size = New System.Drawing.Size(35, 12)
        Me.lblPicW.TabIndex = 12
        Me.lblPicW.Text = "Width"
        '
        'btnCommend
        '
        Me.btnCommend.Location = New System.Drawing.Point(199, 76)
        Me.btnCommend.Name = "btnCommend"
        Me.btnCommend.Size = New System.Drawing.Size(75, 23)
        Me.btnCommend.TabIndex = 11
        Me.btnCommend.Text = "推荐方案"
        Me.btnCommend.UseVisualStyleBackColor = True
        '
        'txtPicHeight
        '
        Me.txtPicHeight.Location = New System.Drawing.Point(163, 142)
        Me.txtPicHeight.Name = "txtPicHeight"
        Me.txtPicHeight.Size = New System.Drawing.Size(55, 21)
        Me.txtPicHeight.TabIndex = 10
        '
        'txtPicWidth
        '
        Me.txtPicWidth.Location = New System.Drawing.Point(163, 110)
        Me.txtPicWidth.Name = "txtPicWidth"
        Me.txtPicWidth.Size = New System.Drawing.Size(55, 21)
        Me.txtPicWidth.TabIndex = 4
        '
        'NumPicSpaceSize
        '
        Me.NumPicSpaceSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumPicSpaceSize.Location = New System.Drawing.Point(234, 198)
        Me.NumPicSpaceSize.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumPicSpaceSize.Name = "NumPicSpaceSize"
        Me.NumPicSpaceSize.Size = New System.Drawing.Size(54, 21)
        Me.NumPicSpaceSize.TabIndex = 9
        Me.NumPicSpaceSize.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'NumPicMargin
        '
        Me.NumPicMargin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumPicMargin.Location = New System.Drawing.Point(234, 168)
        Me.NumPicMargin.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumPicMargin.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumPicMargin.Name = "NumPicMargin"
        Me.NumPicMargin.Size = New System.Drawing.Size(55, 21)
        Me.NumPicMargin.TabIndex = 4
        Me.NumPicMargin.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'lblSpace
        '
        Me.lblSpace.AutoSize = True
        Me.lblSpace.Location = New System.Drawing.Point(173, 200)
        Me.lblSpace.Name = "lblSpace"
        Me.lblSpace.Size = New System.Drawing.Size(35, 12)
        Me.lblSpace.TabIndex = 8
        Me.lblSpace.Text = "背景"
        '
        'lblMargin
        '
        Me.lblMargin.AutoSize = True
        Me.lblMargin.Location = New System.Drawing.Point(173, 170)
        Me.lblMargin.Name = "lblMargin"
        Me.lblMargin.Size = New System.Drawing.Size(47, 12)
        Me.lblMargin.TabIndex = 7
        Me.lblMargin.Text = "图片边距"
        '
        'lblPicSize
        '
        Me.lblPicSize.AutoSize = True
        Me.lblPicSize.Location = New System.Drawing.Point(36, 113)
        Me.lblPicSize.Name = "lblPicSize"
        Me.lblPicSize.Size = New System.Drawing.Size(77, 12)
        Me.lblPicSize.TabIndex = 6
        Me.lblPicSize.Text = "图片大小 像素"
        '
        'chkPicPage
        '
        Me.chkPicPage.AutoSize = True
        Me.chkPicPage.Location = New System.Drawing.Point(38, 169)
        Me.chkPicPage.Name = "chkPicPage"
        Me.chkPicPage.Size = New System.Drawing.Size(114, 16)
        Me.chkPicPage.TabIndex = 4
        Me.chkPicPage.Text = "图片标注页码"
        Me.chkPicPage.UseVisualStyleBackColor = True
        '
        'chkPicBorder
        '
        Me.chkPicBorder.AutoSize = True
        Me.chkPicBorder.Location = New System.Drawing.Point(38, 203)
        Me.chkPicBorder.Name = "chkPicBorder"
        Me.chkPicBorder.Size = New System.Drawing.Size(60, 16)
        Me.chkPicBorder.TabIndex = 3
        Me.chkPicBorder.Text = "加边框"
        Me.chkPicBorder.UseVisualStyleBackColor = True
        '
        'comPicCombinSet
        '
        Me.comPicCombinSet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comPicCombinSet.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.comPicCombinSet.FormattingEnabled = True
        Me.comPicCombinSet.Items.AddRange(New Object() {"1050X798", "910X1176", "1330X938", "1554X1176", "1750X1330"})
        Me.comPicCombinSet.Location = New System.Drawing.Point(38, 78)
        Me.comPicCombinSet.Name = "comPicCombinSet"
        Me.comPicCombinSet.Size = New System.Drawing.Size(134, 20)
        Me.comPicCombinSet.TabIndex = 2
        '
        'rdJpgCombin
        '
        Me.rdJpgCombin.AutoSize = True
        Me.rdJpgCombin.Location = New System.Drawing.Point(17, 44)
        Me.rdJpgCombin.Name = "rdJpgCombin"
        Me.rdJpgCombin.Size = New System.Drawing.Size(215, 16)
        Me.rdJpgCombin.TabIndex = 1
        Me.rdJpgCombin.Text = "导出成jpg并将首页合并到文字内"
        Me.rdJpgCombin.UseVisualStyleBackColor = True
        '
        'rdJpgAll
        '
        Me.rdJpgAll.AutoSize = True
        Me.rdJpgAll.Checked = True
        Me.rdJpgAll.Location = New System.Drawing.Point(17, 17)
        Me.rdJpgAll.Name = "rdJpgAll"
        Me.rdJpgAll.Size = New System.Drawing.Size(251, 16)
        Me.rdJpgAll.TabIndex = 0
        Me.rdJpgAll.TabStop = True
        Me.rdJpgAll.Text = "导出成jpg并将所有图片作为附加文件"
        Me.rdJpgAll.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.rdWebHtml2)
        Me.TabPage5.Controls.Add(Me.rdWebMht)
        Me.TabPage5.Controls.Add(Me.rdWebhtml1)
        Me.TabPage5.ImageIndex = 0
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(384, 233)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "生成网页"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'rdWebHtml2
        '
        Me.rdWebHtml2.AutoSize = True
        Me.rdWebHtml2.Location = New System.Drawing.Point(40, 90)
        Me.rdWebHtml2.Name = "rdWebHtml2"
        Me.rdWebHtml2.Size = New System.Drawing.Size(299, 16)
        Me.rdWebHtml2.TabIndex = 2
        Me.rdWebHtml2.TabStop = True
        Me.rdWebHtml2.Text = "生成类似透明数字校园的风格"
        Me.rdWebHtml2.UseVisualStyleBackColor = True
        Me.rdWebHtml2.Visible = False
        '
        'rdWebMht
        '
        Me.rdWebMht.AutoSize = True
        Me.rdWebMht.Location = New System.Drawing.Point(40, 56)
        Me.rdWebMht.Name = "rdWebMht"
        Me.rdWebMht.Size = New System.Drawing.Size(71, 16)
        Me.rdWebMht.TabIndex = 1
        Me.rdWebMht.Text = "生成mht"
        Me.rdWebMht.UseVisualStyleBackColor = True
        '
        'rdWebhtml1
        '
        Me.rdWebhtml1.AutoSize = True
        Me.rdWebhtml1.Checked = True
        Me.rdWebhtml1.Location = New System.Drawing.Point(40, 24)
        Me.rdWebhtml1.Name = "rdWebhtml1"
        Me.rdWebhtml1.Size = New System.Drawing.Size(77, 16)
        Me.rdWebhtml1.TabIndex = 0
        Me.rdWebhtml1.TabStop = True
        Me.rdWebhtml1.Text = "生成html"
        Me.rdWebhtml1.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Option.bmp")
        Me.ImageList1.Images.SetKeyName(1, "gp.bmp")
        Me.ImageList1.Images.SetKeyName(2, "Font.bmp")
        Me.ImageList1.Images.SetKeyName(3, "Pic.bmp")
        Me.ImageList1.Images.SetKeyName(4, "zytitle.bmp")
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(121, 288)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 26)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "确定"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(226, 288)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 26)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "取消"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(325, 288)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 26)
        Me.btnApply.TabIndex = 3
        Me.btnApply.Text = "应用"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'ErrorProvider
        '
        Me.ErrorProvider.ContainerControl = Me
        '
        'FormOption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(412, 326)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormOption"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "选项"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.NumSubTitleSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumBodySize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumTitleSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.NumPicSpaceSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumPicMargin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents ChkWordPic As System.Windows.Forms.CheckBox
    Friend WithEvents rdWordCustom As System.Windows.Forms.RadioButton
    Friend WithEvents rdWordDefault As System.Windows.Forms.RadioButton
    Friend WithEvents NumTitleSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTitlesize As System.Windows.Forms.Label
    Friend WithEvents lblTitleFont As System.Windows.Forms.Label
    Friend WithEvents comTitleName As System.Windows.Forms.ComboBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents NumBodySize As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblBodysize As System.Windows.Forms.Label
    Friend WithEvents lblBodyfont As System.Windows.Forms.Label
    Friend WithEvents comBodyName As System.Windows.Forms.ComboBox
    Friend WithEvents lblBody As System.Windows.Forms.Label
    Friend WithEvents chkOpen As System.Windows.Forms.CheckBox
    Friend WithEvents rdJpgAll As System.Windows.Forms.RadioButton
    Friend WithEvents rdJpgCombin As System.Windows.Forms.RadioButton
    Friend WithEvents comPicCombinSet As System.Windows.Forms.ComboBox
    Friend WithEvents chkPicBorder As System.Windows.Forms.CheckBox
    Friend WithEvents lblTxtInfo As System.Windows.Forms.Label
    Friend WithEvents chkPicPage As System.Windows.Forms.CheckBox
    Friend WithEvents chkUsePptColor As System.Windows.Forms.CheckBox
    Friend WithEvents NumSubTitleSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblsTitlesize As System.Windows.Forms.Label
    Friend WithEvents lblsTitlefont As System.Windows.Forms.Label
    Friend WithEvents comSubTitleName As System.Windows.Forms.ComboBox
    Friend WithEvents lblsTitle As System.Windows.Forms.Label
    Friend WithEvents rdWordPpt As System.Windows.Forms.RadioButton
    Friend WithEvents chkSubTitleBold As System.Windows.Forms.CheckBox
    Friend WithEvents chkTitleBold As System.Windows.Forms.CheckBox
    Friend WithEvents lblSpace As System.Windows.Forms.Label
    Friend WithEvents lblMargin As System.Windows.Forms.Label
    Friend WithEvents lblPicSize As System.Windows.Forms.Label
    Friend WithEvents txtPicHeight As System.Windows.Forms.TextBox
    Friend WithEvents txtPicWidth As System.Windows.Forms.TextBox
    Friend WithEvents NumPicSpaceSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumPicMargin As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnCommend As System.Windows.Forms.Button
    Friend WithEvents rdWebMht As System.Windows.Forms.RadioButton
    Friend WithEvents rdWebhtml1 As System.Windows.Forms.RadioButton
    Friend WithEvents lblPicH As System.Windows.Forms.Label
    Friend WithEvents lblPicW As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents rdWebHtml2 As System.Windows.Forms.RadioButton
    Friend WithEvents ErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents cbLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents lblLanguage As System.Windows.Forms.Label
End Class
