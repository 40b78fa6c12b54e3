' Shows an options dialog that loads the shared SystemTools.PptSettings values into controls
' across five tabs, lets the user edit them, and writes them back. On Load, SetLanguage sets every
' caption through localized lookups, and SetView fills the controls from the settings, including
' the list of installed fonts. OK and Apply both run ErrorCheck first; SaveSettings then copies
' the controls into PptSettings, and PptSettings.SaveSettings is called. When the picture size
' fails validation, nothing is written and the fourth tab is brought forward so the mark beside
' the size box can be seen.
Imports System.Drawing.Text
Imports App.Utilities

Public Class FormOption

    ''' <summary>
    ''' Captions are set first, and then the controls are filled from the current PptSettings
    ''' values, so each opening shows what the shared settings object holds at that moment.
    ''' </summary>
    Private Sub FormOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetLanguage()
        SetView()
    End Sub
#Region "语言设置"
    ''' <summary>
    ''' Each caption comes from GetLocalizedString with the current SystemTools.Language, a string
    ''' key and a built-in Chinese fallback text; the keys run in sequence, except that 172 is
    ''' skipped here and the last radio button uses 232.
    ''' </summary>
    Private Sub SetLanguage()
        Me.Text = SystemTools.GetLocalizedString(SystemTools.Language, "160", "选项")
        btnOk.Text = SystemTools.GetLocalizedString(SystemTools.Language, "161", "确定")
        btnCancel.Text = SystemTools.GetLocalizedString(SystemTools.Language, "162", "取消")
        btnApply.Text = SystemTools.GetLocalizedString(SystemTools.Language, "163", "应用")
        TabPage1.Text = SystemTools.GetLocalizedString(SystemTools.Language, "164", "常规")
        TabPage2.Text = SystemTools.GetLocalizedString(SystemTools.Language, "165", "文字设置")
        TabPage3.Text = SystemTools.GetLocalizedString(SystemTools.Language, "166", "文字修饰")
        TabPage4.Text = SystemTools.GetLocalizedString(SystemTools.Language, "167", "图片描述")
        TabPage5.Text = SystemTools.GetLocalizedString(SystemTools.Language, "168", "生成网页")
        chkOpen.Text = SystemTools.GetLocalizedString(SystemTools.Language, "169", "转换结束后打开生成的文件")
        lblLanguage.Text = SystemTools.GetLocalizedString(SystemTools.Language, "170", "语言设置")
        lblTxtInfo.Text = SystemTools.GetLocalizedString(SystemTools.Language, "171", "暂时不支持 生成Txt文件")

        ChkWordPic.Text = SystemTools.GetLocalizedString(SystemTools.Language, "173", "生成带图Word")
        rdWordDefault.Text = SystemTools.GetLocalizedString(SystemTools.Language, "174", "默认word风格")
        rdWordPpt.Text = SystemTools.GetLocalizedString(SystemTools.Language, "175", "采用和Ppt同样的风格")
        rdWordCustom.Text = SystemTools.GetLocalizedString(SystemTools.Language, "176", "自行定义风格")

        lblTitle.Text = SystemTools.GetLocalizedString(SystemTools.Language, "177", "标题 ")
        lblsTitle.Text = SystemTools.GetLocalizedString(SystemTools.Language, "178", "副标题 ")
        lblBody.Text = SystemTools.GetLocalizedString(SystemTools.Language, "179", "正文")
        lblTitleFont.Text = SystemTools.GetLocalizedString(SystemTools.Language, "180", "  字体名称")
        lblsTitlefont.Text = SystemTools.GetLocalizedString(SystemTools.Language, "181", "  字体名称")
        lblBodyfont.Text = SystemTools.GetLocalizedString(SystemTools.Language, "182", "  字体名称")
        lblTitlesize.Text = SystemTools.GetLocalizedString(SystemTools.Language, "183", "字号")
        lblsTitlesize.Text = SystemTools.GetLocalizedString(SystemTools.Language, "184", "字号")
        lblBodysize.Text = SystemTools.GetLocalizedString(SystemTools.Language, "185", "字号")
        chkTitleBold.Text = SystemTools.GetLocalizedString(SystemTools.Language, "186", "粗体")
        chkSubTitleBold.Text = SystemTools.GetLocalizedString(SystemTools.Language, "187", "粗体")

        chkUsePptColor.Text = SystemTools.GetLocalizedString(SystemTools.Language, "188", "使用PPT中的默认设置")
        rdJpgAll.Text = SystemTools.GetLocalizedString(SystemTools.Language, "189", "导出成jpg并将所有图片作为附加文件")
        rdJpgCombin.Text = SystemTools.GetLocalizedString(SystemTools.Language, "190", "导出成jpg并将首页合并到文字内")
        btnCommend.Text = SystemTools.GetLocalizedString(SystemTools.Language, "191", "推荐方案")
        lblPicSize.Text = SystemTools.GetLocalizedString(SystemTools.Language, "192", "图片大小 像素")
        lblPicW.Text = SystemTools.GetLocalizedString(SystemTools.Language, "193", "Width")
        lblPicH.Text = SystemTools.GetLocalizedString(SystemTools.Language, "194", "Height")
        chkPicPage.Text = SystemTools.GetLocalizedString(SystemTools.Language, "195", "图片标注页码")
        lblMargin.Text = SystemTools.GetLocalizedString(SystemTools.Language, "196", "图片边距")
        chkPicBorder.Text = SystemTools.GetLocalizedString(SystemTools.Language, "197", "加边框")
        lblSpace.Text = SystemTools.GetLocalizedString(SystemTools.Language, "198", "背景")
        rdWebhtml1.Text = SystemTools.GetLocalizedString(SystemTools.Language, "199", "生成html")
        rdWebMht.Text = SystemTools.GetLocalizedString(SystemTools.Language, "200", "生成mht")
        rdWebHtml2.Text = SystemTools.GetLocalizedString(SystemTools.Language, "232", "生成类似透明数字校园的风格")
    End Sub
#End Region
    ''' <summary>
    ''' Copies each PptSettings value into its control; the enumerated choices fall back to a
    ''' default radio button when the stored value matches none of the listed cases.
    ''' </summary>
    Private Sub SetView()
        '第一页
        ErrorProvider.Clear()
        chkOpen.Checked = SystemTools.PptSettings.OpenFile
        ' The comparison ignores case: a stored "English" or "english" shows English, and any
        ' other value, including "chinese", shows "<auto>", which SaveSettings turns back into
        ' "chinese".
        If SystemTools.PptSettings.Language.ToLower = "english" Then
            cbLanguage.Text = "English"
        Else
            cbLanguage.Text = "<auto>"
        End If

        '第二页
        '第三页
        ChkWordPic.Checked = SystemTools.PptSettings.wordPic

        ' An unrecognised WordType selects the custom style, the same as Type_Doc_Custom.
        Select Case SystemTools.PptSettings.WordType
            Case SlideExporter.SaveType.Type_Doc_Wordonly
                rdWordDefault.Checked = True
            Case SlideExporter.SaveType.Type_Doc_PptType
                rdWordPpt.Checked = True
            Case SlideExporter.SaveType.Type_Doc_Custom
                rdWordCustom.Checked = True
            Case Else
                rdWordCustom.Checked = True
        End Select

        ' Each installed font family name is added to all three font lists, so the stored font
        ' names below can be checked against the fonts that are actually installed.
        Dim fmi As InstalledFontCollection
        Dim fm As System.Drawing.FontFamily()
        fmi = New InstalledFontCollection()
        fm = fmi.Families
        Dim i As Integer
        For i = 0 To fm.Length - 1
            comTitleName.Items.Add(fm(i).Name)
            comSubTitleName.Items.Add(fm(i).Name)
            comBodyName.Items.Add(fm(i).Name)
        Next

        ' A stored font name that is not among the installed families is replaced in the box by a
        ' fixed fallback name; that fallback reaches the settings only if the user then presses OK
        ' or Apply.
        If comTitleName.Items.IndexOf(SystemTools.PptSettings.fontTitle.FontName) <> -1 Then
            comTitleName.Text = SystemTools.PptSettings.fontTitle.FontName
        Else
            comTitleName.Text = "方正姚体"
        End If

        If comSubTitleName.Items.IndexOf(SystemTools.PptSettings.fontsubTitle.FontName) <> -1 Then
            comSubTitleName.Text = SystemTools.PptSettings.fontsubTitle.FontName
        Else
            comSubTitleName.Text = "方正姚体"
        End If

        If comBodyName.Items.IndexOf(SystemTools.PptSettings.fontBody.FontName) <> -1 Then
            comBodyName.Text = SystemTools.PptSettings.fontBody.FontName
        Else
            comBodyName.Text = "方正姚体"
        End If

        ' Assigning a NumericUpDown Value outside its Minimum..Maximum raises an exception, so the
        ' stored sizes must lie within the ranges set on these controls.
        NumTitleSize.Value = SystemTools.PptSettings.fontTitle.FontSize
        NumSubTitleSize.Value = SystemTools.PptSettings.fontsubTitle.FontSize
        NumBodySize.Value = SystemTools.PptSettings.fontBody.FontSize

        chkTitleBold.Checked = SystemTools.PptSettings.fontTitle.FontBold
        chkSubTitleBold.Checked = SystemTools.PptSettings.fontsubTitle.FontBold

        chkUsePptColor.Checked = SystemTools.PptSettings.fontcolor
        '第四页
        Select Case SystemTools.PptSettings.PicType
            Case SlideExporter.SaveType.Type_Jpg_All
                rdJpgAll.Checked = True
            Case SlideExporter.SaveType.Type_Jpg_Combin
                rdJpgCombin.Checked = True
            Case Else
                rdJpgAll.Checked = True
        End Select
        ' Combintype is used as a position in the combo's item list, so it must be a valid index;
        ' SaveSettings stores the selected index back in the same way.
        comPicCombinSet.Text = comPicCombinSet.Items(SystemTools.PptSettings.Combintype)
        ' The numbers are assigned to Text through implicit conversion, and ErrorCheck parses them
        ' back later.
        txtPicWidth.Text = SystemTools.PptSettings.PicWidth
        txtPicHeight.Text = SystemTools.PptSettings.PicHeight
        chkPicPage.Checked = SystemTools.PptSettings.picPagecount
        chkPicBorder.Checked = SystemTools.PptSettings.picBorder
        NumPicMargin.Value = SystemTools.PptSettings.picMargin
        NumPicSpaceSize.Value = SystemTools.PptSettings.picSpaceSize
        '第五页
        Select Case SystemTools.PptSettings.WebType
            Case SlideExporter.SaveType.Type_Html
                rdWebhtml1.Checked = True
            Case SlideExporter.SaveType.Type_Mht
                rdWebMht.Checked = True
            Case SlideExporter.SaveType.Type_Html2
                rdWebHtml2.Checked = True
            Case Else
                rdWebhtml1.Checked = True
        End Select

        ' The dialog opens on the first tab, whichever tab was last shown.
        TabControl1.SelectTab(0)
    End Sub
#Region "按钮"
    ''' <summary>
    ''' Validation must pass before SaveSettings, because SaveSettings parses the size boxes again
    ''' and stops partway if parsing fails. Tab index 3 is the fourth tab, where SetView's comments
    ''' place the picture-size controls that ErrorCheck marks.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If ErrorCheck() Then
            SaveSettings()
            SystemTools.PptSettings.SaveSettings()
            Me.Close()
        Else
            TabControl1.SelectTab(3)
        End If
    End Sub

    ''' <summary>
    ''' Works the same as OK, but the dialog stays open so the user can keep editing after the
    ''' values are written.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApply.Click
        If ErrorCheck() Then
            SaveSettings()
            SystemTools.PptSettings.SaveSettings()
        Else
            TabControl1.SelectTab(3)
        End If
    End Sub

    ''' <summary>
    ''' Writes every control back into the shared PptSettings object; it does not call
    ''' PptSettings.SaveSettings itself, so both buttons call it afterwards.
    ''' </summary>
    Private Sub SaveSettings()
        SystemTools.PptSettings.OpenFile = chkOpen.Checked
        If cbLanguage.Text = "English" Then
            SystemTools.PptSettings.Language = "english"
        Else
            SystemTools.PptSettings.Language = "chinese"
        End If
        SystemTools.PptSettings.wordPic = ChkWordPic.Checked
        ' Each radio group is written with separate Ifs; if no button in a group is checked, the
        ' stored type keeps its earlier value.
        If rdWordDefault.Checked Then
            SystemTools.PptSettings.WordType = SlideExporter.SaveType.Type_Doc_Wordonly
        End If
        If rdWordPpt.Checked Then
            SystemTools.PptSettings.WordType = SlideExporter.SaveType.Type_Doc_PptType
        End If
        If rdWordCustom.Checked Then
            SystemTools.PptSettings.WordType = SlideExporter.SaveType.Type_Doc_Custom
        End If

        SystemTools.PptSettings.fontTitle.FontName = comTitleName.Text
        SystemTools.PptSettings.fontsubTitle.FontName = comSubTitleName.Text
        SystemTools.PptSettings.fontBody.FontName = comBodyName.Text
        SystemTools.PptSettings.fontTitle.FontSize = CInt(NumTitleSize.Value)
        SystemTools.PptSettings.fontsubTitle.FontSize = CInt(NumSubTitleSize.Value)
        SystemTools.PptSettings.fontBody.FontSize = CInt(NumBodySize.Value)
        SystemTools.PptSettings.fontTitle.FontBold = chkTitleBold.Checked
        SystemTools.PptSettings.fontsubTitle.FontBold = chkSubTitleBold.Checked
        ' Body text has no bold checkbox, so its bold flag is cleared on every save.
        SystemTools.PptSettings.fontBody.FontBold = False

        SystemTools.PptSettings.fontcolor = chkUsePptColor.Checked
        If rdJpgAll.Checked Then
            SystemTools.PptSettings.PicType = SlideExporter.SaveType.Type_Jpg_All
        End If
        If rdJpgCombin.Checked Then
            SystemTools.PptSettings.PicType = SlideExporter.SaveType.Type_Jpg_Combin
        End If
        ' SelectedIndex is cast directly to PicCombinSet, so the combo's item order must match
        ' that enum's values; with nothing selected, the index is -1.
        SystemTools.PptSettings.Combintype = CType(comPicCombinSet.SelectedIndex, SlideExporter.PicCombinSet)
        Dim w, h As Integer
        ' Both sizes are parsed together. If either parse fails, a message box appears and the
        ' method returns, leaving the fields above already written and the ones below unchanged.
        ' Through OK and Apply this cannot happen, because ErrorCheck has already parsed the same
        ' text.
        Try
            w = Integer.Parse(txtPicWidth.Text)
            h = Integer.Parse(txtPicHeight.Text)
        Catch ex As Exception
            MsgBox("请输入有效的图片大小")
            Exit Sub
        End Try

        SystemTools.PptSettings.PicWidth = w
        SystemTools.PptSettings.PicHeight = h

        SystemTools.PptSettings.picPagecount = chkPicPage.Checked
        SystemTools.PptSettings.picBorder = chkPicBorder.Checked
        SystemTools.PptSettings.picMargin = CInt(NumPicMargin.Value)
        SystemTools.PptSettings.picSpaceSize = CInt(NumPicSpaceSize.Value)
        If rdWebhtml1.Checked Then
            SystemTools.PptSettings.WebType = SlideExporter.SaveType.Type_Html
        End If
        If rdWebMht.Checked Then
            SystemTools.PptSettings.WebType = SlideExporter.SaveType.Type_Mht
        End If
        If rdWebHtml2.Checked Then
            SystemTools.PptSettings.WebType = SlideExporter.SaveType.Type_Html2
        End If
    End Sub

    ''' <summary>
    ''' Closes without copying the controls back; values already written by an earlier Apply remain
    ''' in PptSettings.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
#End Region
    ''' <summary>
    ''' Returns False at the first problem and marks only that box: the width must parse and lie in
    ''' 800..3200, and then the height must parse and lie in 600..3200. For example, width 1024 with
    ''' height 500 passes the width checks and fails on height, while width 700 stops before the
    ''' height is examined.
    ''' </summary>
    Private Function ErrorCheck() As Boolean
        ErrorProvider.Clear()
        Dim x, y As Integer
        Try
            x = Integer.Parse(txtPicWidth.Text)
        Catch ex As Exception
            ErrorProvider.SetError(txtPicWidth, "宽度必须是数字")
            Return False
        End Try
        ' Both bounds are inclusive: 800 and 3200 pass, while 799 and 3201 fail.
        If x < 800 Or x > 3200 Then
            ErrorProvider.SetError(txtPicWidth, "宽度必须在800到3200之间")
            Return False
        End If
        Try
            y = Integer.Parse(txtPicHeight.Text)
        Catch ex As Exception
            ErrorProvider.SetError(txtPicHeight, "高度必须是数字")
            Return False
        End Try
        ' Height allows a lower minimum than width, 600 instead of 800.
        If y < 600 Or y > 3200 Then
            ErrorProvider.SetError(txtPicHeight, "高度必须在600到3200之间")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Fills the size boxes with a preset pair for the selected combine option, and falls back to
    ''' the first pair when nothing is selected or the index is above 4. Every preset lies inside
    ''' ErrorCheck's ranges; for example, 910 by 1176 for index 1 passes both 800..3200 and
    ''' 600..3200. Nothing is saved until OK or Apply is pressed.
    ''' </summary>
    Private Sub btnCommend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCommend.Click
        Select Case comPicCombinSet.SelectedIndex
            Case 0
                txtPicWidth.Text = 1050
                txtPicHeight.Text = 798
            Case 1
                txtPicWidth.Text = 910
                txtPicHeight.Text = 1176
            Case 2
                txtPicWidth.Text = 1330
                txtPicHeight.Text = 938
            Case 3
                txtPicWidth.Text = 1554
                txtPicHeight.Text = 1176
            Case 4
                txtPicWidth.Text = 1750
                txtPicHeight.Text = 1330
            Case Else
                txtPicWidth.Text = 1050
                txtPicHeight.Text = 798
        End Select
    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub
End Class
