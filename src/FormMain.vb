' Drives a PowerPoint conversion from a single window. The user picks a source file and an output
' type, a destination path is proposed from the source name, and the start button creates a
' SlideExporter, subscribes to its ChageInfo event and calls RunChange. Progress and status arrive
' through ChageInfoTrans, which moves onto the window thread, updates the status strip and, on a
' final status, restores the controls and unsubscribes. The same button also stops a run: its Tag
' string "False" or "True" tells which role it has, and BtnOutPutTrans switches the whole form
' between the idle and running states.
Imports App.Utilities

Public Class FormMain

    '转换线程
    Private pptPc As SlideExporter

    '是否退出窗体
    Private bnExitApp As Boolean = False


#Region "窗体事件"
    ''' <summary>
    ''' 退出前询问
    ''' </summary>
    Private Sub FormMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' If the exit is not yet confirmed, OK marks it as confirmed before calling
        ' Application.Exit, whose closing pass then skips this prompt. Cancel sets e.Cancel so the
        ' window stays open.
        If Not bnExitApp Then
            Dim tmp As DialogResult = MessageBox.Show(SystemTools.GetLocalizedString(SystemTools.Language, "ExitConfirmText", "确认退出程序？"), SystemTools.GetLocalizedString(SystemTools.Language, "TipTitle", "温馨提示"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            If tmp = Windows.Forms.DialogResult.OK Then
                bnExitApp = True
                System.Windows.Forms.Application.Exit()
            Else
                bnExitApp = False
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' 加载窗体事件
    ''' </summary>
    Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '解除跨线程访问
        Control.CheckForIllegalCrossThreadCalls = False

        ' SetWord must run before comType.SelectedIndex is set, because it fills the list whose
        ' indexes 0 to 3 every Select Case on SelectedIndex relies on. SetToolTip also puts the
        ' start button into its idle "False" role.
        SetWord()
        SetToolTip()

        '默认
        comType.SelectedIndex = 0
    End Sub
#End Region

#Region "按钮事件"
    ''' <summary>
    ''' 按钮事件
    ''' </summary>
    Private Sub btnOutPut_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles btnOutPut.Click
        ' Tag "False" means idle, so the click starts a conversion. Any other Tag, such as the
        ' "True" set by BtnOutPutTrans(1), means a run is active and the click stops it.
        If btnOutPut.Tag = "False" Then
            ' Blank or whitespace-only paths are refused before any process check runs or any
            ' exporter is created.
            If txtSource.Text.Trim = "" Then
                MessageBox.Show(SystemTools.GetLocalizedString(SystemTools.Language, "SelectSourceText", "请选择 PowerPoint 文件"), SystemTools.GetLocalizedString(SystemTools.Language, "ErrorTitle", "错误"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If txtDest.Text.Trim = "" Then
                MessageBox.Show(SystemTools.GetLocalizedString(SystemTools.Language, "SelectDestText", "请选择保存位置"), SystemTools.GetLocalizedString(SystemTools.Language, "ErrorTitle", "错误"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            '文件是否存在
            ' As in FormStart, the program file name is cut before its first dot, so "APP.EXE" is
            ' checked as "APP".
            If SystemTools.IsProcessRunning(SystemTools.AppPptFilename.Substring(0, SystemTools.AppPptFilename.IndexOf("."c))) Then
                ' If the PowerPoint program is running, the user must agree to end it. No aborts,
                ' and Yes calls KillProcesses, whose False result also aborts, so no export starts
                ' while that process is still up.
                If MessageBox.Show(SystemTools.GetLocalizedString(SystemTools.Language, "OverwriteText", "文件已存在确定覆盖原始文件吗？"), SystemTools.GetLocalizedString(SystemTools.Language, "WarningTitle", "警告"), MessageBoxButtons.YesNo, MessageBoxIcon.Error) <> Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                Else
                    If Not SystemTools.KillProcesses(SystemTools.AppPptFilename.Substring(0, SystemTools.AppPptFilename.IndexOf("."c))) Then
                        MessageBox.Show(SystemTools.GetLocalizedString(SystemTools.Language, "DeleteFailedText", "删除原始文件失败 - -！。请关闭其它使用过该文件的应用程序（如：安卓手机连接电脑、1TDownV1程序、...）"), SystemTools.GetLocalizedString(SystemTools.Language, "FileExistsTitle", "文件已存在"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If
            End If
            ' The concrete output type comes from the saved settings for each category, so index 1
            ' takes whatever WordType PptSettings holds. Any index outside 0 to 3, such as -1 with
            ' nothing selected, leaves without starting.
            Dim pptPt As SlideExporter.SaveType
            Select Case comType.SelectedIndex
                Case 0  '文本
                    pptPt = SystemTools.PptSettings.TxtType
                Case 1  'word文档
                    ' When IsWordInstalled is False, the Word conversion is refused before its own
                    ' file check runs.
                    If Not SystemTools.IsWordInstalled Then
                        MessageBox.Show(SystemTools.GetLocalizedString(SystemTools.Language, "WordMissingText", "ppt101 没有检测到 Microsoft Word ，该转换类型可能用不了！！！"), SystemTools.GetLocalizedString(SystemTools.Language, "TipTitle", "温馨提示"), MessageBoxButtons.OK)
                        Exit Sub
                    End If
                    ' The Word program file name is cut the same way.
                    If SystemTools.IsProcessRunning(SystemTools.AppWordFilename.Substring(0, SystemTools.AppWordFilename.IndexOf("."c))) Then
                        ' Same prompt and kill sequence as for PowerPoint, applied to the Word
                        ' program and only for the Word output type.
                        If MessageBox.Show(SystemTools.GetLocalizedString(SystemTools.Language, "OverwriteText", "文件已存在确定覆盖原始文件吗？"), SystemTools.GetLocalizedString(SystemTools.Language, "WarningTitle", "警告"), MessageBoxButtons.YesNo, MessageBoxIcon.Error) <> Windows.Forms.DialogResult.Yes Then
                            Exit Sub
                        Else
                            If Not SystemTools.KillProcesses(SystemTools.AppWordFilename.Substring(0, SystemTools.AppWordFilename.IndexOf("."c))) Then
                                MessageBox.Show(SystemTools.GetLocalizedString(SystemTools.Language, "DeleteFailedText", "删除原始文件失败 - -！。请关闭其它使用过该文件的应用程序（如：安卓手机连接电脑、1TDownV1程序、...）"), SystemTools.GetLocalizedString(SystemTools.Language, "FileExistsTitle", "文件已存在"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                        End If
                    End If
                    pptPt = SystemTools.PptSettings.WordType
                Case 2  '图片
                    pptPt = SystemTools.PptSettings.PicType
                Case 3  '网页
                    pptPt = SystemTools.PptSettings.WebType
                Case Else
                    Exit Sub
            End Select

            ' A new exporter is built for every run from the current paths and settings object.
            ' The handler is attached before RunChange so no status raised at the start of the run
            ' is missed.
            pptPc = New SlideExporter(txtSource.Text, pptPt, txtDest.Text, SystemTools.PptSettings)


            AddHandler pptPc.ChageInfo, AddressOf ChageInfoTrans

            ' Once RunChange returns, the form switches to its running state. That disables even
            ' the start button until the Status_Doing report re-enables it as a stop button.
            pptPc.RunChange()

            '处理
            BtnOutPutTrans(1)
        Else
            ' Stop role: asks the running exporter to stop. The form is reset only when the
            ' exporter reports a final status through ChageInfoTrans, since that is the only place
            ' BtnOutPutTrans(2) is called.
            pptPc.StopChange()
        End If
    End Sub
#End Region

#Region "事件"
    ''' <summary>
    ''' 转换事件
    ''' </summary>
    ''' <param name="id"></param>
    ''' <param name="iTableCount"></param>
    Private Sub ChageInfoTrans(ByVal id As Integer, ByVal iTableCount As Integer)
        ' SlideExporter raises its status on the conversion thread: the controls are updated on
        ' the window's own thread.
        If Me.InvokeRequired Then
            ' Invoke waits for the window thread to finish this update before the exporter thread
            ' goes on, so status reports are handled in the order they were raised.
            Me.Invoke(New SlideExporter.ChageInfoEventHandler(AddressOf ChageInfoTrans), id, iTableCount)
            Exit Sub
        End If
        ' iTableCount is shown as it is, so it must lie within the progress bar's Minimum and
        ' Maximum or the assignment throws.
        TssProgressBar.Value = iTableCount
        Dim str As String = ""
        Select Case id
            Case SlideExporter.ChangeStatus.Status_No
                str = SystemTools.GetLocalizedString(SystemTools.Language, "StatusInit", "初始化组件")
            Case SlideExporter.ChangeStatus.Status_Pre
                str = SystemTools.GetLocalizedString(SystemTools.Language, "StatusOpening", "打开 PowerPoint 文件和保存路径")
            Case SlideExporter.ChangeStatus.Status_Doing
                str = SystemTools.GetLocalizedString(SystemTools.Language, "StatusOpened", "打开 PowerPoint 文件和保存路径 成功!")
                ' Re-enables only the start button, now in its stop role, once the exporter
                ' reports that the files are open. Before this point a run cannot be stopped from
                ' the form.
                Me.btnOutPut.Enabled = True
            ' Status_Finish, Status_Stop and Status_Err are the final reports. Each restores the
            ' idle form and detaches this handler, so an exporter from a finished run cannot
            ' update the form after a new run has started.
            Case SlideExporter.ChangeStatus.Status_Finish
                str = SystemTools.GetLocalizedString(SystemTools.Language, "StatusDone", "文件处理完成 !")
                BtnOutPutTrans(2)
                ' With OpenFile set, the destination path is handed to the shell, which opens it
                ' with its associated program. If that start fails, a not-found message is shown
                ' and the handler still goes on to unsubscribe.
                If SystemTools.PptSettings.OpenFile Then
                    Try
                        Dim openInfo As New System.Diagnostics.ProcessStartInfo()
                        openInfo.FileName = txtDest.Text  '要作为进程运行的程序的名称
                        System.Diagnostics.Process.Start(openInfo)
                    Catch ex As Exception
                        MessageBox.Show(SystemTools.GetLocalizedString(SystemTools.Language, "FileNotFoundText", "文件未找到 = !=！"), SystemTools.GetLocalizedString(SystemTools.Language, "FileNotFoundTitle", "找不到文件"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
                '触发复位方法
                RemoveHandler pptPc.ChageInfo, AddressOf ChageInfoTrans
            Case SlideExporter.ChangeStatus.Status_Stop
                str = SystemTools.GetLocalizedString(SystemTools.Language, "StatusError", "文件处理之中遇到错误!")
                BtnOutPutTrans(2)
                '触发复位方法
                RemoveHandler pptPc.ChageInfo, AddressOf ChageInfoTrans
            Case SlideExporter.ChangeStatus.Status_Err
                str = SystemTools.GetLocalizedString(SystemTools.Language, "StatusNoSlides", "因为没有幻灯片，操作结束。！")
                BtnOutPutTrans(2)
                '触发复位方法
                RemoveHandler pptPc.ChageInfo, AddressOf ChageInfoTrans
            ' Unknown status codes clear the status text, but the progress bar has already been
            ' updated above.
            Case Else
                str = ""
        End Select

        TssLblChangeInfo.Text = str
    End Sub
    ''' <summary>
    ''' 选择ppt文件
    ''' </summary>
    Private Sub btnSource_Click(ByVal sender As Object, _
                                ByVal e As System.EventArgs) Handles btnSource.Click
        ' A chosen file also resets the destination to the default derived from it, replacing any
        ' path entered before.
        If OpenPptFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtSource.Text = OpenPptFile.FileName
            '默认保存路径
            setSaveToPath()
        End If
    End Sub
    ''' <summary>
    ''' 退出程序
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, _
                              ByVal e As System.EventArgs) Handles btnExit.Click
        ' Same confirmation as on closing. The flag is set before Application.Exit so the
        ' resulting FormClosing does not ask again.
        Dim tmp As DialogResult = MessageBox.Show(SystemTools.GetLocalizedString(SystemTools.Language, "ExitConfirmText", "确认退出程序？"), SystemTools.GetLocalizedString(SystemTools.Language, "TipTitle", "温馨提示"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If tmp = Windows.Forms.DialogResult.OK Then
            bnExitApp = True
            System.Windows.Forms.Application.Exit()
        Else
            bnExitApp = False
        End If
    End Sub
    ''' <summary>
    ''' 选择保存目录
    ''' </summary>
    Private Sub btnDest_Click(ByVal sender As Object, _
                              ByVal e As System.EventArgs) Handles btnDest.Click
        ' Starting from the current destination means a cancelled dialog leaves txtDest unchanged.
        Dim stmp As String = txtDest.Text
        Dim filename As String = ""
        ' The suggested name is taken only from a source path longer than three characters.
        ' Shorter text leaves the dialog with an empty name.
        If txtSource.Text.Length > 3 Then
            Dim sinfo As New System.IO.FileInfo(txtSource.Text)
            ' Only the extension is dropped, so "deck.v2.pptx" becomes "deck.v2".
            filename = System.IO.Path.GetFileNameWithoutExtension(sinfo.Name)
        End If
        SaveToDialog.FileName = filename
        ' One SaveToDialog is shared by all output types, so each case sets its own filter and
        ' title before showing it.
        Select Case comType.SelectedIndex
            Case 0
                SaveToDialog.Filter = SystemTools.GetLocalizedString(SystemTools.Language, "TxtFilter", "文本文件|*.txt")
                SaveToDialog.Title = SystemTools.GetLocalizedString(SystemTools.Language, "SaveToTitle", "保存到...")
                If SaveToDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    stmp = SaveToDialog.FileName
                End If
            Case 1
                SaveToDialog.Filter = SystemTools.GetLocalizedString(SystemTools.Language, "DocFilter", "word文档|*.doc")
                SaveToDialog.Title = SystemTools.GetLocalizedString(SystemTools.Language, "SaveToTitle", "保存到...")
                If SaveToDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    stmp = SaveToDialog.FileName
                End If
            ' Pictures are saved into a folder, so a folder browser is used instead of the save
            ' dialog.
            Case 2
                SaveToFolder.Description = SystemTools.GetLocalizedString(SystemTools.Language, "SaveToFolderText", "保存到 ...")
                If SaveToFolder.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    stmp = SaveToFolder.SelectedPath
                End If
            Case 3
                ' The web filter follows the saved web type. For any other WebType value, the
                ' filter left from the dialog's previous use stays.
                Select Case SystemTools.PptSettings.WebType
                    Case SlideExporter.SaveType.Type_Html, SlideExporter.SaveType.Type_Html2
                        SaveToDialog.Filter = SystemTools.GetLocalizedString(SystemTools.Language, "HtmlFilter", "网页文档|*.html|网页文档|*.htm")
                    Case SlideExporter.SaveType.Type_Mht
                        SaveToDialog.Filter = SystemTools.GetLocalizedString(SystemTools.Language, "MhtFilter", "单个网页文档|*.mht")
                End Select
                SaveToDialog.Title = SystemTools.GetLocalizedString(SystemTools.Language, "SaveToTitle", "保存到...")
                If SaveToDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    stmp = SaveToDialog.FileName
                End If
        End Select
        txtDest.Text = stmp
    End Sub
    '默认目录
    Private Sub setSaveToPath()
        Dim fname As String
        Dim strSdir As String
        Dim strFile As String

        ' Builds the default destination next to the source file. For example, C:\Decks\deck.pptx
        ' with index 0 gives C:\Decks\deck.ppt.txt, and with index 1 gives C:\Decks\deck.ppt.doc.
        Dim sinfo As New System.IO.FileInfo(txtSource.Text)
        strSdir = sinfo.Directory.FullName

        ' A trailing backslash is added only when it is missing, so a root folder such as C:\ does
        ' not get a second one.
        If strSdir.Substring(strSdir.Length - 1, 1) <> "\" Then
            strSdir = strSdir & "\"
        End If

        ' The same rule applies here: "deck.v2.pptx" gives "deck.v2".
        strFile = System.IO.Path.GetFileNameWithoutExtension(sinfo.Name)

        fname = ""
        Select Case comType.SelectedIndex
            Case 0
                fname = strSdir + strFile & ".ppt.txt"
            Case 1
                fname = strSdir + strFile & ".ppt.doc"
            Case 2
                ' Picture output gets the bare name with no extension, for example C:\Decks\deck.
                fname = strSdir + strFile & ""
            Case 3
                ' Only Type_Mht gets .ppt.mht. Every other web type falls back to .ppt.html.
                If SystemTools.PptSettings.WebType = SlideExporter.SaveType.Type_Mht Then
                    fname = strSdir + strFile & ".ppt.mht"
                Else
                    fname = strSdir + strFile & ".ppt.html"
                End If
            Case Else
                fname = ""
        End Select

        txtDest.Text = fname
    End Sub
    '改变格式
    Private Sub comType_SelectedIndexChanged(ByVal sender As Object, _
                                             ByVal e As System.EventArgs) Handles comType.SelectedIndexChanged
        ' A cleared selection gives -1 and is ignored. Without a source file there is nothing to
        ' derive a path from.
        If comType.SelectedIndex < 0 Then Exit Sub

        If txtSource.Text.Trim = "" Then Exit Sub
        setSaveToPath()
    End Sub
    'option
    Private Sub btnOption_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles btnOption.Click
        FormOption.ShowDialog()
    End Sub
#End Region

#Region "设置tooltip"
    Private Sub SetToolTip()
        'toolTips
        ToolTip.SetToolTip(btnOutPut, SystemTools.GetLocalizedString(SystemTools.Language, "TipStart", "开始转换"))
        ToolTip.SetToolTip(btnOption, SystemTools.GetLocalizedString(SystemTools.Language, "TipOption", "选项"))
        ToolTip.SetToolTip(btnAbout, SystemTools.GetLocalizedString(SystemTools.Language, "TipAbout", "关于 ppt101"))
        ToolTip.SetToolTip(btnHelp, SystemTools.GetLocalizedString(SystemTools.Language, "TipHelp", "帮助"))
        ToolTip.SetToolTip(btnExit, SystemTools.GetLocalizedString(SystemTools.Language, "TipExit", "退出 ppt101"))
        ToolTip.SetToolTip(btnSource, SystemTools.GetLocalizedString(SystemTools.Language, "TipSource", "选择ppt文件"))
        ToolTip.SetToolTip(btnDest, SystemTools.GetLocalizedString(SystemTools.Language, "TipDest", "选择保存位置"))
        ToolTip.SetToolTip(comType, SystemTools.GetLocalizedString(SystemTools.Language, "TipType", "选择转换类型"))
        ToolTip.SetToolTip(txtSource, SystemTools.GetLocalizedString(SystemTools.Language, "TipSource", "选择ppt文件"))
        ToolTip.SetToolTip(txtDest, SystemTools.GetLocalizedString(SystemTools.Language, "TipDest", "选择保存位置"))

        ' The start button's idle role is set here, so SetToolTip must run before the first click
        ' reaches btnOutPut_Click.
        btnOutPut.Tag = "False"
    End Sub
#End Region

#Region "改变状态"
    ''' <summary>
    ''' id 1 puts the form into its running state and id 2 puts it back to idle; any other value
    ''' changes nothing. ImageIndex 1 and 4 pick the running and idle images from the button's image
    ''' list.
    ''' </summary>
    Private Sub BtnOutPutTrans(ByVal id As Integer)
        Select Case id
            Case 1  '点击按钮事件
                btnOutPut.Tag = "True"
                btnOutPut.Enabled = False
                btnOutPut.ImageIndex = 1
                btnOption.Enabled = False
                btnAbout.Enabled = False
                btnHelp.Enabled = False
                btnExit.Enabled = False
                btnSource.Enabled = False
                btnDest.Enabled = False
                comType.Enabled = False
                txtSource.Enabled = False
                txtDest.Enabled = False
                TssProgressBar.Visible = True
                ToolTip.SetToolTip(btnOutPut, SystemTools.GetLocalizedString(SystemTools.Language, "TipStop", "停止转换"))
            Case 2
                '完成，再次回复
                btnOutPut.Tag = "False"
                btnOutPut.Enabled = True
                btnOutPut.ImageIndex = 4
                btnOption.Enabled = True
                btnAbout.Enabled = True
                btnHelp.Enabled = True
                btnExit.Enabled = True
                btnSource.Enabled = True
                btnDest.Enabled = True
                comType.Enabled = True
                txtSource.Enabled = True
                txtDest.Enabled = True
                TssProgressBar.Visible = False
                ToolTip.SetToolTip(btnOutPut, SystemTools.GetLocalizedString(SystemTools.Language, "TipStart", "开始转换"))
        End Select

    End Sub
#End Region

#Region "关于"
    Private Sub btnAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        AboutBox.ShowDialog()
    End Sub
#End Region

#Region ""
    Private Sub TssLblChangeInfo_Click(ByVal sender As Object, _
                                       ByVal e As System.EventArgs) Handles TssLblChangeInfo.Click
        ' Acts only when the label shows the localized open-output-folder text. It starts
        ' frmopfile.exe from the program's folder only if that file exists.
        If (TssLblChangeInfo.Text = SystemTools.GetLocalizedString(SystemTools.Language, "OpenOutputFolder", "打开输出文件夹")) Then
            If IO.File.Exists(Application.StartupPath + "\frmopfile.exe") Then
                Dim openInfo As New System.Diagnostics.ProcessStartInfo()
                openInfo.FileName = Application.StartupPath + "\frmopfile.exe"  '要作为进程运行的程序的名称
                System.Diagnostics.Process.Start(openInfo)
            End If
        End If

    End Sub

#End Region

    Private Sub txtSource_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSource.TextChanged
        ' Any change to the source text makes the destination button usable again.
        btnDest.Enabled = True
    End Sub

#Region "初始化"
    ''' <summary>
    ''' 设置word
    ''' </summary>
    Private Sub SetWord()
        Me.Text = SystemTools.GetLocalizedString(SystemTools.Language, "FormTitle", "Ppt Converter 2.0")

        Me.lblSource.Text = SystemTools.GetLocalizedString(SystemTools.Language, "LabelSource", "源文件：")
        Me.lblType.Text = SystemTools.GetLocalizedString(SystemTools.Language, "LabelType", "转换类型：")
        Me.lblDest.Text = SystemTools.GetLocalizedString(SystemTools.Language, "LabelDest", "保存路径：")
        Me.TssLblWelcome.Text = SystemTools.GetLocalizedString(SystemTools.Language, "Welcome", "Bluefield Utilities""")
        '==================
        comType.Items.Add(SystemTools.GetLocalizedString(SystemTools.Language, "TypeTxt", "txt 文本文件(*.txt)"))
        ' With the item added just above, the order of these four items fixes the index meanings
        ' used throughout the form: 0 text, 1 Word document, 2 pictures, 3 web page.
        comType.Items.Add(SystemTools.GetLocalizedString(SystemTools.Language, "TypeDoc", "doc Word文档(*.doc)"))
        comType.Items.Add(SystemTools.GetLocalizedString(SystemTools.Language, "TypeJpg", "jpg 图片(*.jpg等格式)"))
        comType.Items.Add(SystemTools.GetLocalizedString(SystemTools.Language, "TypeHtm", "htm 网站文件(*.html|*.mht)"))

    End Sub
#End Region

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens the default mail client through a mailto link.
        System.Diagnostics.Process.Start("mailto:support@converter.example")
    End Sub
End Class
