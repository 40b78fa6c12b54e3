' Converts one PowerPoint presentation, opened through Office automation, into plain text, a Word
' document, per-slide or combined JPEG pictures, or a web page, on a background thread. The
' constructor copies the target kind and all options out of a ClassPptSet, and RunChange then
' picks one GoChange_ worker by SaveLeiXing and starts it on a new thread, so construction must
' come first. Workers report through the ChageInfo event: Status_Pre first, Status_Doing with a 0
' to 100 percentage as slides are handled, and, once the main conversion Try is entered,
' Status_Finish 100 from its Finally block, even after Status_Stop or Status_Err. StopChange only
' sets the shared isStopChange flag, which the text, Word and picture workers poll. Failures are
' appended to a log by WriteLog, and each worker ends by quitting PowerPoint and calling
' IsProcessRunning and KillProcesses with a name cut from AppPptFilename.
Option Strict Off

Imports System.Threading
Imports System.IO
Imports System.Drawing
Imports Office = Microsoft.Office.Core

Imports App.Utilities.SystemTools
Imports StringLookup.KeyTable

''' <summary>
''' After RunChange starts a worker, the only field still written from outside is isStopChange;
''' every other field is set once in New and only read by the worker thread.
''' </summary>
Public Class SlideExporter
    '定义状态改变事件
    Public Enum ChangeStatus
        ''' <summary>
        ''' Listeners receive these values as plain integers (1 to 5). Renumbering these members
        ''' changes what they receive, with no compile error.
        ''' </summary>
        Status_No = 0 '无状态
        ''' <summary>
        ''' Every worker raises Status_Pre once with progress 0 as its first step, before any output
        ''' file, folder or Office application is created.
        ''' </summary>
        Status_Pre = 1 '预备状态
        ''' <summary>
        ''' Carries the running percentage, computed as index * 100 \ count with integer division,
        ''' so the third of seven slides reports 300 \ 7 = 42 and the last slide always reports 100.
        ''' </summary>
        Status_Doing = 2 '执行状态
        ''' <summary>
        ''' Raised with 100 from each worker's Finally block, so it also arrives after a Status_Stop
        ''' or Status_Err raised inside that worker's main Try.
        ''' </summary>
        Status_Finish = 3 '完成状态
        ''' <summary>
        ''' Raised with the last progress value already reported, not with 100.
        ''' </summary>
        Status_Stop = 4 '停止状态
        ''' <summary>
        ''' Per-shape and setup failures raise it with progress 0; failures caught by a worker's
        ''' outer handler raise it with the progress reached so far.
        ''' </summary>
        Status_Err = 5     '错误状态
    End Enum

    '定义图片组合方式
    Public Enum PicCombinSet
        ''' <summary>
        ''' GoChange_Jpg_Combin reads each name as columns by rows: TwoByThree is 2 across and 3
        ''' down, ThreeByTwo 3 across and 2 down, FourByThree 4 across and 3 down; any value outside
        ''' this enum makes it log and return.
        ''' </summary>
        TwoByTwo = 0
        TwoByThree = 1
        ThreeByTwo = 2
        ThreeByThree = 3
        FourByThree = 4
    End Enum

    '定义保存类型
    Public Enum SaveType
        ''' <summary>
        ''' ClassPptSet reads the Word style back only as 1, 2 or 3, so the three Type_Doc members
        ''' must keep these numbers. Type 1 copies text only. Type 2 copies each paragraph
        ''' with the font of its first character. Type 3 applies the configured ClassFont settings.
        ''' </summary>
        Type_Txt = 0
        Type_Doc_Wordonly = 1
        Type_Doc_PptType = 2
        Type_Doc_Custom = 3
        ''' <summary>
        ''' Both picture kinds name their files from the source file name cut at the first
        ''' occurrence of a lookup string, followed by a four-character sequence number.
        ''' </summary>
        Type_Jpg_All = 4
        Type_Jpg_Combin = 5
        ''' <summary>
        ''' Type_Html and Type_Mht share GoChange_Html, where PowerPoint writes the page itself
        ''' through SaveCopyAs; Type_Html2 instead fills a page template from the application
        ''' resources and exports slide pictures into a folder beside the page.
        ''' </summary>
        Type_Html = 6
        Type_Mht = 7
        Type_Html2 = 8
    End Enum

    ''' <summary>
    ''' ChangeState is a ChangeStatus value passed as Integer and ChangeProgress a percentage from 0
    ''' to 100. Handlers run synchronously on the worker thread that raises the event, not on the
    ''' thread that called RunChange.
    ''' </summary>
    Public Delegate Sub ChageInfoEventHandler(ByVal ChangeState As Integer, ByVal ChangeProgress As Integer)

    '文件名称
    Private FileName As String
    '存档类型
    Private SaveLeiXing As Integer
    '新文件名称
    Private newFileName As String
    '当前线程是否中止
    Private isStopChange As Boolean
    '是否保持源文件
    Private isInShot As Boolean

    ''' <summary>
    ''' Read only by the Type_Doc_Custom branches: title placeholders take oFontInfo_Title, subtitle
    ''' placeholders oFontInfo_SubTitle, and body, other placeholders, rectangles and plain text
    ''' shapes oFontInfo_Others.
    ''' </summary>
    Private oFontInfo_Title As ClassFont
    Private oFontInfo_SubTitle As ClassFont
    Private oFontInfo_Others As ClassFont

    ''' <summary>
    ''' When set, the Type_Doc_Custom branches also copy the text colour read from the PowerPoint
    ''' shape onto the Word paragraph.
    ''' </summary>
    Private isGetColor As Boolean '是否提取字体颜色
    ''' <summary>
    ''' Chooses the grid of the combined picture sheets; its mapping to column and row counts is
    ''' made in GoChange_Jpg_Combin.
    ''' </summary>
    Private oPicCom As PicCombinSet '图片组合方式
    ''' <summary>
    ''' Pixel size of each combined sheet bitmap; the cell size of every slide picture is derived
    ''' from these two values and the spacing fields below.
    ''' </summary>
    Private PageSizeX As Integer '图片整页宽
    Private PageSizeY As Integer '图片整页高
    ''' <summary>
    ''' isShowPageNumber prints the sheet number near the bottom-right corner of each sheet;
    ''' isShowBlack outlines every placed slide picture with a black pen two pixels wide.
    ''' </summary>
    Private isShowPageNumber As Boolean '图片是否显示页码
    Private isShowBlack As Boolean '图片是否画黑框
    ''' <summary>
    ''' PicSpaceX comes from picSpaceSize and is the gap between neighbouring pictures both across
    ''' and down; PicSpaceY comes from picMargin and is the outer margin on every side, also setting
    ''' the page-number font size and position.
    ''' </summary>
    Private PicSpaceX As Integer '图片横向间隙
    Private PicSpaceY As Integer '图片纵向间隙

    ''' <summary>
    ''' Raised from the worker thread that RunChange starts, so handlers run there.
    ''' </summary>
    Public Event ChageInfo As ChageInfoEventHandler '事件定义

    ''' <summary>
    ''' One conversion of sourceFile into destFile (a folder for the picture types) as saveKind,
    ''' with the options that the conversions read taken from settings.
    ''' </summary>
    Public Sub New(ByVal sourceFile As String, ByVal saveKind As SaveType, ByVal destFile As String, ByVal settings As ClassPptSet)
        ' Only stores the arguments and the settings values; nothing is opened or checked here, so
        ' a wrong source path or destination first shows up as Status_Err from the worker.
        FileName = sourceFile
        ' The SaveType is kept as an Integer, and RunChange and the workers compare it back
        ' against the SaveType members.
        SaveLeiXing = saveKind
        newFileName = destFile
        isInShot = settings.wordPic
        oFontInfo_Title = settings.fontTitle
        oFontInfo_SubTitle = settings.fontsubTitle
        oFontInfo_Others = settings.fontBody
        isGetColor = settings.fontcolor
        oPicCom = settings.Combintype
        PageSizeX = settings.PicWidth
        PageSizeY = settings.PicHeight
        isShowPageNumber = settings.picPagecount
        isShowBlack = settings.picBorder
        PicSpaceX = settings.picSpaceSize
        PicSpaceY = settings.picMargin
    End Sub

    '开始转换
    Public Sub RunChange()

        ' Each SaveType maps to one worker method. An unknown value returns before any thread is
        ' created, and no ChageInfo event is raised for it.
        Dim newThread As Thread
        Select Case SaveLeiXing
            Case SaveType.Type_Txt '输出为文本
                newThread = New Thread(AddressOf GoChange_Txt)
            ' All three Word kinds share GoChange_Doc, which reads SaveLeiXing again for every
            ' text shape to choose how text and fonts are copied.
            Case SaveType.Type_Doc_Wordonly, SaveType.Type_Doc_PptType, SaveType.Type_Doc_Custom '输出为Word
                newThread = New Thread(AddressOf GoChange_Doc)
            Case SaveType.Type_Jpg_All '输出所有幻灯片为图片
                newThread = New Thread(AddressOf GoChange_Jpg_All)
            Case SaveType.Type_Jpg_Combin '输出组合图片
                newThread = New Thread(AddressOf GoChange_Jpg_Combin)

            ' Type_Html and Type_Mht share one worker, which branches on SaveLeiXing to choose the
            ' PowerPoint save format.
            Case SaveType.Type_Html, SaveType.Type_Mht '输出为网页
                newThread = New Thread(AddressOf GoChange_Html)
            Case SaveType.Type_Html2 '输出为交互网页
                newThread = New Thread(AddressOf GoChange_Html2)
                Exit Select
            Case Else
                Exit Sub
        End Select

        ' Cleared just before Start, so a StopChange left over from an earlier run does not end
        ' this one at its first check; a StopChange made before RunChange therefore has no effect.
        isStopChange = False
        ' Start returns at once and the conversion continues in the background; completion is
        ' known only through ChageInfo. Calling RunChange again starts a second worker on the same
        ' fields and output path.
        newThread.Start()
    End Sub

    '停止转换
    Public Sub StopChange()
        ' Takes effect at the worker's next check: at the start of each slide for the text, Word
        ' and per-slide picture exports, and before each grid cell when combining. A slide already
        ' being exported finishes first, and the two HTML workers never check the flag.
        isStopChange = True '设置状态位
    End Sub

    '输出所有幻灯片为文本
    Private Sub GoChange_Txt()

        ' Writes each slide's text to newFileName, one WriteLine per shape whose text is not
        ' blank, with table cells joined into one string. The output file is created before
        ' PowerPoint is started, so an unwritable destination fails without launching PowerPoint.
        Dim fsFile As FileStream
        Dim srfile As StreamWriter

        RaiseEvent ChageInfo(ChangeStatus.Status_Pre, 0) '设置状态为:预备状态
        Try '错误处理
            ' FileMode.Create truncates an existing file, so an earlier export at the same path is
            ' replaced rather than appended to.
            fsFile = New FileStream(newFileName, FileMode.Create, FileAccess.Write)
            srfile = New StreamWriter(fsFile)
        Catch ex As Exception '打开或新建Txt文件失败，停止继续
            ' If the FileStream constructor threw, both variables are still Nothing and neither is
            ' closed; if only the StreamWriter failed, the open stream is closed here.
            If srfile IsNot Nothing Then srfile.Close()
            If fsFile IsNot Nothing Then fsFile.Close()
            RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
            WriteLog(ex.Message, GetString(1560))
            Exit Sub
        End Try

        ' A new PowerPoint automation instance is started for each conversion; each exit from this
        ' point on quits it, either in the open-failure handler or in the Finally block.
        Dim oApp As New PowerPoint.Application()

        Dim oPre As PowerPoint.Presentation
        Try
            ' The three msoFalse arguments are ReadOnly, Untitled and WithWindow, so the file
            ' opens editable, under its own name and without a visible window.
            oPre = oApp.Presentations.Open(FileName, Office.MsoTriState.msoFalse, Office.MsoTriState.msoFalse, Office.MsoTriState.msoFalse)
        Catch ex As Exception '打开原文件失败，停止继续
            srfile.Close()
            fsFile.Close()
            oApp.Quit()
            RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
            WriteLog(ex.Message, GetString(1604))
            Exit Sub
        End Try

        ' Slides, shapes, table rows and columns are all 1-based in PowerPoint automation, hence
        ' loops from 1 to Count. An empty presentation skips the loop, leaves Progress at 0 and
        ' still reaches Status_Finish.
        Dim oSlides As PowerPoint.Slides = oPre.Slides
        Dim PageCount As Integer = oSlides.Count
        Dim PageIndex As Integer

        Dim thistext As String = ""
        Dim Progress As Integer = 0

        Try '错误处理
            ' The division by PageCount inside the loop can only run when PageCount is at least 1,
            ' since the loop body is skipped for zero slides.
            For PageIndex = 1 To PageCount

                ' Checked once per slide before any shape is read. Exit Sub here still runs the
                ' Finally block, which closes the writer and stream again, closes PowerPoint and
                ' raises Status_Finish after this Status_Stop.
                If isStopChange Then '停止转换处理
                    RaiseEvent ChageInfo(ChangeStatus.Status_Stop, Progress) '重新设置状态为:停止状态

                    srfile.Close()
                    fsFile.Close()
                    Exit Sub
                End If

                '通过每一页进行查询，包括cell.Shape()和shape.Table()
                Dim oShapes As PowerPoint.Shapes = oSlides.Item(PageIndex).Shapes
                Dim ShapeIndex As Integer

                For ShapeIndex = 1 To oShapes.Count
                    ' Reset for every shape so text from the previous shape is never written
                    ' twice; a shape with neither a text frame nor a table leaves it empty and is
                    ' then skipped by the Trim test.
                    thistext = ""

                    ' The text frame test comes first, so a shape reporting both a text frame and
                    ' a table is read as plain text and its table is ignored.
                    If oShapes.Item(ShapeIndex).HasTextFrame Then '普通文本框
                        thistext = oShapes.Item(ShapeIndex).TextFrame.TextRange.Text

                    ElseIf oShapes.Item(ShapeIndex).HasTable Then 'PPT表格
                        '处理表格
                        Dim otb As PowerPoint.Table = oShapes.Item(ShapeIndex).Table
                        ' Cells are read row by row: each cell's text is followed by
                        ' GetString(1644), a cell without a text frame adds GetString(1650), and
                        ' each row ends with GetString(1656), so a 2 by 3 table yields six cell
                        ' pieces and two row endings in one string.
                        Dim Row, Col As Integer

                        For Row = 1 To otb.Rows.Count
                            For Col = 1 To otb.Columns.Count

                                ' The cell's shape is read once per cell and released to Nothing
                                ' right after, before the next cell is read.
                                Dim oshp As PowerPoint.Shape = otb.Cell(Row, Col).Shape
                                If oshp.HasTextFrame Then
                                    thistext &= oshp.TextFrame.TextRange.Text & GetString(1644)
                                Else
                                    thistext &= GetString(1650)
                                End If
                                oshp = Nothing

                            Next
                            thistext &= GetString(1656)
                        Next Row

                    End If

                    ' Text made only of whitespace is dropped, but text that passes the test is
                    ' written untrimmed.
                    If thistext.Trim <> "" Then
                        ' ToTxtLine replaces every GetString(3894) with GetString(3900) before the
                        ' line is written.
                        srfile.WriteLine(ToTxtLine(thistext))
                    End If

                Next

                ' Integer division: slide 3 of 7 gives 300 \ 7 = 42, and slide 7 of 7 gives
                ' exactly 100.
                Progress = (PageIndex * 100) \ PageCount
                RaiseEvent ChageInfo(ChangeStatus.Status_Doing, Progress) '重新设置进度

            Next


        Catch ex As Exception '转换时出现错误，停止继续
            ' Exit Sub still runs the Finally block below, so this Status_Err is followed by
            ' Status_Finish with 100.
            RaiseEvent ChageInfo(ChangeStatus.Status_Err, Progress) '重新设置状态为:错误状态
            WriteLog(ex.Message, GetString(1664))
            Exit Sub
        Finally

            srfile.Close()
            fsFile.Close()

            ' Order matters here: the presentation is closed and PowerPoint quit first, then a
            ' garbage collection and a 100 ms pause run, and only then is the process list
            ' checked, so the kill below only reaches a process still listed after the normal
            ' shutdown.
            oPre.Close()
            oApp.Quit()
            GC.Collect()
            Threading.Thread.Sleep(100)


            ' The process name is the part of AppPptFilename before GetString(1708). If that text
            ' is not found, IndexOf returns -1 and Substring throws from inside this Finally block.
            If IsProcessRunning(AppPptFilename.Substring(0, AppPptFilename.IndexOf(GetString(1708)))) Then
                ' KillProcesses receives the part of AppPptFilename before GetString(1714), cut
                ' separately from the name tested on the line above.
                KillProcesses(AppPptFilename.Substring(0, AppPptFilename.IndexOf(GetString(1714))))
            End If

            RaiseEvent ChageInfo(ChangeStatus.Status_Finish, 100) '重新设置状态为:完成状态
        End Try

    End Sub

    '输出为Word文档
    Private Sub GoChange_Doc()

        '启动PPT程序
        Dim tPPT As PowerPoint.Application
        ' Builds a Word document at newFileName from every slide's shapes in shape order, choosing
        ' the handling by each shape's Office type: graphic shapes become inline JPEG pictures
        ' when isInShot is set, rectangles, placeholders and other text shapes become paragraphs,
        ' and tables become Word tables. The document is created and saved before PowerPoint
        ' opens, and every exit after that save saves and closes it again, so a stop or error
        ' leaves a partial document at newFileName.
        Dim tPresentation As PowerPoint.Presentation
        Dim oSlides As PowerPoint.Slides
        Dim tShapes As PowerPoint.Shapes
        Dim tShape As PowerPoint.Shape
        Dim tTable As PowerPoint.Table

        '启动Word程序,设置状态为:预备状态
        Dim oWord As Word.Application
        Dim oDocument As Word.Document

        RaiseEvent ChageInfo(ChangeStatus.Status_Pre, 0)


        ' MaxRow and MaxCol are reused: MaxRow as the paragraph counter in the text branches and
        ' as the row count in the table branch, each use assigning it before reading it.
        Dim CurrentP, MaxRow, MaxCol, ShapeIndex, PageIndex, MaxPage, Progress As Integer

        '创建WORD文档，保存文件
        '将输出ppt内容添加到Word中
        Dim oParagraph3 As Word.Paragraph

        Dim tPaste As Word.InlineShape
        ' One temporary JPEG path under the application's start folder serves every shape
        ' snapshot; it is deleted before each export and again when the conversion ends.
        Dim sFileName As String = System.Windows.Forms.Application.StartupPath & GetString(1720)
        oWord = New Word.Application()

        CurrentP = 0
        Try
            oDocument = oWord.Documents.Add
            ' Marks the new document as already checked for spelling and grammar and hides
            ' proofing marks, so Word does not flag the copied text.
            oDocument.SpellingChecked = False
            oDocument.ShowSpellingErrors = False
            oDocument.GrammarChecked = False
            oDocument.ShowGrammaticalErrors = False
            ' Saving at once gives the document its path, so the later plain Save calls on every
            ' exit path write to newFileName.
            oDocument.SaveAs(newFileName, 0)
        Catch ex As Exception '以上创建.doc文件出错
            oWord.Quit()
            RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
            WriteLog(ex.Message, GetString(1748))
            Exit Sub
        End Try

        '读取ppt文件
        tPPT = New PowerPoint.Application()

        Try
            ' Word is already running when this opens the source; if it fails, the handler below
            ' saves the still empty document and shuts down both applications.
            tPresentation = tPPT.Presentations.Open(FileName, Office.MsoTriState.msoFalse, Office.MsoTriState.msoFalse, Office.MsoTriState.msoFalse)
        Catch ex As Exception '打开原文件失败，停止继续
            ' No presentation exists yet, so only Quit is called on PowerPoint before both
            ' application references are cleared.
            RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
            WriteLog(ex.Message, GetString(1792))

            oDocument.Save()
            oDocument.Close()
            oWord.Quit()
            oWord = Nothing

            tPPT.Quit()
            tPPT = Nothing
            Exit Sub
        End Try
        ' An empty presentation skips the slide loop and goes straight to the Finally block,
        ' leaving an empty document and raising Status_Finish.
        oSlides = tPresentation.Slides
        MaxPage = oSlides.Count
        MaxCol = 0
        MaxRow = 0

        Progress = 0
        Try

            For PageIndex = 1 To MaxPage

                ' Setting oWord and tPPT to Nothing after shutting them down is what keeps the
                ' Finally block from saving, closing and quitting a second time; every error
                ' branch below uses the same pattern.
                If isStopChange Then '停止转换处理
                    RaiseEvent ChageInfo(ChangeStatus.Status_Stop, Progress) '重新设置状态为:停止状态

                    '删除临时文件
                    If (System.IO.File.Exists(sFileName)) Then
                        System.IO.File.Delete(sFileName)
                    End If

                    oDocument.Save()
                    oDocument.Close()
                    oWord.Quit()
                    oWord = Nothing

                    tPresentation.Close()

                    tPPT.Quit()
                    tPPT = Nothing
                    Exit Sub
                End If

                ' Shapes are taken in the order of the slide's Shapes collection, and each one
                ' adds its content after everything written for earlier shapes.
                tShapes = oSlides.Item(PageIndex).Shapes

                Dim bSelect As Boolean = False
                If tShapes.HasTitle Then
                    bSelect = True
                End If

                For ShapeIndex = 1 To tShapes.Count

                    ' tShape stays assigned to the current shape for the whole Select Case below,
                    ' including the export and text branches.
                    tShape = tShapes.Item(ShapeIndex)


                    '如果存在一个文本，则设置字体格式
                    Select Case tShape.Type

                        ' Mixed, chart, group, embedded OLE object, picture, WordArt, diagram and
                        ' SmartArt shapes have no text read here; they appear in the document only
                        ' as snapshots and are left out when isInShot is off.
                        Case Office.MsoShapeType.msoShapeTypeMixed, Office.MsoShapeType.msoChart, Office.MsoShapeType.msoGroup, _
                            Office.MsoShapeType.msoEmbeddedOLEObject, Office.MsoShapeType.msoPicture, _
                            Office.MsoShapeType.msoTextEffect, Office.MsoShapeType.msoDiagram, Office.MsoShapeType.msoSmartArt '添加图片

                            ' isInShot comes from the wordPic setting; with it off this branch
                            ' adds nothing to the document for these shape types.
                            If Me.isInShot = True Then
                                Try

                                    ' Paragraphs.Add appends an empty paragraph, and CurrentP =
                                    ' Paragraphs.Count addresses that last paragraph, which is
                                    ' where the picture is inserted.
                                    oParagraph3 = oDocument.Paragraphs.Add
                                    CurrentP = oDocument.Paragraphs.Count

                                    '删除临时文件
                                    If (System.IO.File.Exists(sFileName)) Then
                                        System.IO.File.Delete(sFileName)
                                    End If

                                    ' Export renders only this shape as a JPEG into the shared
                                    ' temporary path, which was deleted just above so the export
                                    ' writes a fresh file.
                                    tShape.Export(sFileName, PowerPoint.PpShapeFormat.ppShapeFormatJPG)

                                    CurrentP = oDocument.Paragraphs.Count
                                    ' LinkToFile False with SaveWithDocument True stores the
                                    ' picture in the document itself, so the temporary file can be
                                    ' deleted or overwritten for the next shape.
                                    tPaste = oDocument.Paragraphs.Item(CurrentP).Range.InlineShapes.AddPicture(sFileName, False, True)
                                Catch ex As Exception '添加图片出错
                                    RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
                                    WriteLog(ex.Message, GetString(1832) & PageIndex & GetString(1842) & ShapeIndex & GetString(1854))

                                    oDocument.Save()
                                    oDocument.Close()
                                    oWord.Quit()
                                    oWord = Nothing

                                    tPresentation.Close()

                                    tPPT.Quit()
                                    tPPT = Nothing
                                    Exit Sub
                                End Try
                            End If

                        Case Office.MsoShapeType.msoAutoShape
                            ' Only rectangles are read as text; every other autoshape type, with
                            ' or without text, goes to the snapshot branch when isInShot is set
                            ' and is skipped otherwise.
                            If tShape.AutoShapeType = Office.MsoAutoShapeType.msoShapeRectangle Then
                                If tShape.HasTextFrame = Office.MsoTriState.msoTrue Then
                                    If (tShape.TextFrame.HasText = Office.MsoTriState.msoTrue) Then
                                        Try
                                            ' The output style is chosen per shape from
                                            ' SaveLeiXing; Type_Doc_Wordonly puts the whole text
                                            ' frame into a single Word paragraph with no
                                            ' formatting copied.
                                            Select Case Me.SaveLeiXing
                                                Case SaveType.Type_Doc_Wordonly '读取文本
                                                    oParagraph3 = oDocument.Paragraphs.Add
                                                    CurrentP = oDocument.Paragraphs.Count
                                                    oDocument.Paragraphs.Item(CurrentP).Range.Text = tShape.TextFrame.TextRange.Text

                                                Case SaveType.Type_Doc_PptType
                                                    '读取文本
                                                    If tShape.TextFrame.TextRange.Paragraphs().Count > 0 Then
                                                        ' Each PowerPoint paragraph gets its own Word
                                                        ' paragraph, added before its text is written, so a
                                                        ' shape with three paragraphs adds three Word
                                                        ' paragraphs in order.
                                                        For MaxRow = 1 To tShape.TextFrame.TextRange.Paragraphs().Count

                                                            oParagraph3 = oDocument.Paragraphs.Add
                                                            CurrentP = oDocument.Paragraphs.Count
                                                            oDocument.Paragraphs.Item(CurrentP).Range.Text = tShape.TextFrame.TextRange.Paragraphs(MaxRow).Text

                                                            ' Paragraphs(MaxRow, 1) selects that single
                                                            ' paragraph and Characters(1, 1) its first
                                                            ' character; the size, name, bold and RGB colour
                                                            ' read there are applied to the whole Word
                                                            ' paragraph, so mixed formatting within one
                                                            ' paragraph becomes uniform.
                                                            oDocument.Paragraphs.Item(CurrentP).Range.Font.Size = tShape.TextFrame.TextRange.Paragraphs(MaxRow, 1).Characters(1, 1).Font.Size
                                                            oDocument.Paragraphs.Item(CurrentP).Range.Font.Name = tShape.TextFrame.TextRange.Paragraphs(MaxRow, 1).Characters(1, 1).Font.Name
                                                            oDocument.Paragraphs.Item(CurrentP).Range.Font.Bold = tShape.TextFrame.TextRange.Paragraphs(MaxRow, 1).Characters(1, 1).Font.Bold
                                                            oDocument.Paragraphs.Item(CurrentP).Range.Font.Color = tShape.TextFrame.TextRange.Paragraphs(MaxRow, 1).Characters(1, 1).Font.Color.RGB
                                                        Next
                                                    End If

                                                Case SaveType.Type_Doc_Custom '设置文本格式
                                                    oParagraph3 = oDocument.Paragraphs.Add
                                                    CurrentP = oDocument.Paragraphs.Count
                                                    oDocument.Paragraphs.Item(CurrentP).Range.Text = tShape.TextFrame.TextRange.Text


                                                    ' Rectangles always take the oFontInfo_Others
                                                    ' settings, since only placeholders are told apart
                                                    ' by their role.
                                                    oDocument.Paragraphs.Item(CurrentP).Range.Font.Size = Me.oFontInfo_Others.FontSize
                                                    oDocument.Paragraphs.Item(CurrentP).Range.Font.Name = Me.oFontInfo_Others.FontName
                                                    oDocument.Paragraphs.Item(CurrentP).Range.Font.Bold = Me.oFontInfo_Others.FontBold

                                                    ' The colour is read from the font of the shape's
                                                    ' whole text range and applied to the entire Word
                                                    ' paragraph as one colour.
                                                    If Me.isGetColor Then
                                                        If tShape.TextFrame.TextRange.Text <> "" Then
                                                            Dim oFont As Microsoft.Office.Interop.PowerPoint.Font
                                                            Dim oColorFormat As Microsoft.Office.Interop.PowerPoint.ColorFormat
                                                            oFont = tShape.TextFrame.TextRange.Font
                                                            oColorFormat = oFont.Color
                                                            ' FromOle and the RGB function use the same byte
                                                            ' order, so the value round-trips: an OLE red of 255
                                                            ' gives R = 255, G = 0, B = 0, and RGB(255, 0, 0)
                                                            ' returns 255.
                                                            Dim CsColor As System.Drawing.Color = System.Drawing.ColorTranslator.FromOle(oColorFormat.RGB)
                                                            oDocument.Paragraphs.Item(CurrentP).Range.Font.Color = RGB(CsColor.R, CsColor.G, CsColor.B)
                                                        End If
                                                    End If
                                            End Select

                                        Catch ex As Exception '添加文字出错
                                            RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
                                            WriteLog(ex.Message, GetString(1910) & PageIndex & GetString(1920) & ShapeIndex & GetString(1932))

                                            oDocument.Save()
                                            oDocument.Close()
                                            oWord.Quit()
                                            oWord = Nothing

                                            tPresentation.Close()

                                            tPPT.Quit()
                                            tPPT = Nothing
                                            Exit Sub
                                        End Try
                                    End If
                                End If
                            ElseIf (Me.isInShot = True) Then
                                '除上述1.矩形   2.文本框   以外的其他sharp的shot过程
                                '如：剪贴画，几何线条等
                                Try

                                    oParagraph3 = oDocument.Paragraphs.Add
                                    CurrentP = oDocument.Paragraphs.Count

                                    '删除临时文件
                                    If (System.IO.File.Exists(sFileName)) Then
                                        System.IO.File.Delete(sFileName)
                                    End If

                                    tShape.Export(sFileName, PowerPoint.PpShapeFormat.ppShapeFormatJPG)

                                    CurrentP = oDocument.Paragraphs.Count
                                    tPaste = oDocument.Paragraphs.Item(CurrentP).Range.InlineShapes.AddPicture(sFileName, False, True)
                                Catch ex As Exception '添加图片出错
                                    RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
                                    WriteLog(ex.Message, GetString(1980) & PageIndex & GetString(1990) & ShapeIndex & GetString(2002))

                                    oDocument.Save()
                                    oDocument.Close()
                                    oWord.Quit()
                                    oWord = Nothing

                                    tPresentation.Close()

                                    tPPT.Quit()
                                    tPPT = Nothing
                                    Exit Sub
                                End Try
                            End If

                        Case Office.MsoShapeType.msoTable
                            ' The Word table takes its row and column counts from the PowerPoint
                            ' table before any cell is read, and cells are copied index for index.
                            tTable = tShape.Table : MaxRow = tTable.Rows.Count
                            MaxCol = tTable.Columns.Count


                            Try
                                '添加空白段落
                                oParagraph3 = oDocument.Paragraphs.Add
                                CurrentP = oDocument.Paragraphs.Count
                                ' The table is placed in the paragraph just appended;
                                ' wdAutoFitContent sizes the columns to the copied text, and cells
                                ' with no text frame or no text stay empty.
                                Dim docTable As Word.Table = oDocument.Tables.Add(oDocument.Paragraphs.Item(CurrentP).Range, MaxRow, MaxCol, Word.WdDefaultTableBehavior.wdWord9TableBehavior, Word.WdAutoFitBehavior.wdAutoFitContent)

                                Dim nRow, nCol As Integer
                                For nRow = 1 To tTable.Rows.Count
                                    For nCol = 1 To tTable.Columns.Count
                                        Dim aShape As PowerPoint.Shape = tTable.Cell(nRow, nCol).Shape
                                        If aShape.HasTextFrame Then
                                            If aShape.TextFrame.HasText Then
                                                ' Cell text is read again through tTable.Cell rather
                                                ' than through aShape, from the same cell.
                                                docTable.Cell(nRow, nCol).Range.Text = tTable.Cell(nRow, nCol).Shape.TextFrame.TextRange.Text
                                            End If
                                        End If
                                        aShape = Nothing
                                    Next
                                Next
                            Catch ex As Exception '添加表格异常
                                RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
                                WriteLog(ex.Message, GetString(2058) & PageIndex & GetString(2068) & ShapeIndex & GetString(2080))

                                oDocument.Save()
                                oDocument.Close()
                                oWord.Quit()
                                oWord = Nothing

                                tPresentation.Close()

                                tPPT.Quit()
                                tPPT = Nothing
                                Exit Sub
                            End Try

                        Case Office.MsoShapeType.msoPlaceholder

                            ' Placeholders without text, such as empty content or picture
                            ' placeholders, add nothing to the document.
                            If tShape.HasTextFrame = Office.MsoTriState.msoTrue Then
                                If tShape.TextFrame.HasText = Office.MsoTriState.msoTrue Then
                                    Try
                                        Select Case Me.SaveLeiXing
                                            Case SaveType.Type_Doc_Wordonly '读取文本
                                                oParagraph3 = oDocument.Paragraphs.Add
                                                CurrentP = oDocument.Paragraphs.Count
                                                oDocument.Paragraphs.Item(CurrentP).Range.Text = tShape.TextFrame.TextRange.Text

                                            Case SaveType.Type_Doc_PptType
                                                '读取文本
                                                If tShape.TextFrame.TextRange.Paragraphs().Count > 0 Then
                                                    For MaxRow = 1 To tShape.TextFrame.TextRange.Paragraphs().Count


                                                        oParagraph3 = oDocument.Paragraphs.Add
                                                        CurrentP = oDocument.Paragraphs.Count
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Text = tShape.TextFrame.TextRange.Paragraphs(MaxRow).Text

                                                        oDocument.Paragraphs.Item(CurrentP).Range.Font.Size = tShape.TextFrame.TextRange.Paragraphs(MaxRow, 1).Characters(1, 1).Font.Size
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Font.Name = tShape.TextFrame.TextRange.Paragraphs(MaxRow, 1).Characters(1, 1).Font.Name
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Font.Bold = tShape.TextFrame.TextRange.Paragraphs(MaxRow, 1).Characters(1, 1).Font.Bold
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Font.Color = tShape.TextFrame.TextRange.Paragraphs(MaxRow, 1).Characters(1, 1).Font.Color.RGB
                                                    Next
                                                End If

                                            Case SaveType.Type_Doc_Custom '设置文本格式
                                                oParagraph3 = oDocument.Paragraphs.Add
                                                CurrentP = oDocument.Paragraphs.Count
                                                oDocument.Paragraphs.Item(CurrentP).Range.Text = tShape.TextFrame.TextRange.Text
                                                ' Title and centre-title placeholders take the title
                                                ' font, subtitle placeholders the subtitle font, and
                                                ' body and every other placeholder type the body
                                                ' font, so the Case Else repeats the body settings.
                                                Select Case tShape.PlaceholderFormat.Type
                                                    Case PowerPoint.PpPlaceholderType.ppPlaceholderTitle, PowerPoint.PpPlaceholderType.ppPlaceholderCenterTitle
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Font.Size = Me.oFontInfo_Title.FontSize
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Font.Name = Me.oFontInfo_Title.FontName
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Font.Bold = Me.oFontInfo_Title.FontBold

                                                    Case PowerPoint.PpPlaceholderType.ppPlaceholderSubtitle
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Font.Size = Me.oFontInfo_SubTitle.FontSize
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Font.Name = Me.oFontInfo_SubTitle.FontName
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Font.Bold = Me.oFontInfo_SubTitle.FontBold

                                                    Case PowerPoint.PpPlaceholderType.ppPlaceholderBody
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Font.Size = Me.oFontInfo_Others.FontSize
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Font.Name = Me.oFontInfo_Others.FontName
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Font.Bold = Me.oFontInfo_Others.FontBold

                                                    Case Else
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Font.Size = Me.oFontInfo_Others.FontSize
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Font.Name = Me.oFontInfo_Others.FontName
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Font.Bold = Me.oFontInfo_Others.FontBold
                                                End Select

                                                ' As for rectangles, the colour of the placeholder's
                                                ' whole text range is converted through FromOle and
                                                ' RGB and applied to the entire paragraph.
                                                If Me.isGetColor Then
                                                    If tShape.TextFrame.TextRange.Text <> "" Then
                                                        Dim oFont As Microsoft.Office.Interop.PowerPoint.Font
                                                        Dim oColorFormat As Microsoft.Office.Interop.PowerPoint.ColorFormat
                                                        oFont = tShape.TextFrame.TextRange.Font
                                                        oColorFormat = oFont.Color
                                                        Dim CsColor As System.Drawing.Color = System.Drawing.ColorTranslator.FromOle(oColorFormat.RGB)
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Font.Color = RGB(CsColor.R, CsColor.G, CsColor.B)
                                                    End If
                                                End If

                                        End Select

                                    Catch ex As Exception '添加文字出错
                                        RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
                                        WriteLog(ex.Message, GetString(2118) & PageIndex & GetString(2128) & ShapeIndex & GetString(2140))

                                        oDocument.Save()
                                        oDocument.Close()
                                        oWord.Quit()
                                        oWord = Nothing

                                        tPresentation.Close()

                                        tPPT.Quit()
                                        tPPT = Nothing
                                        Exit Sub
                                    End Try
                                End If
                            End If

                        ' Remaining shape types, such as text boxes and lines, are read only when
                        ' they have a text frame that holds text; they are never exported as
                        ' pictures.
                        Case Else
                            If tShape.HasTextFrame = Office.MsoTriState.msoTrue Then
                                If (tShape.TextFrame.HasText = Office.MsoTriState.msoTrue) Then
                                    Try
                                        Select Case Me.SaveLeiXing
                                            Case SaveType.Type_Doc_Wordonly '读取文本
                                                oParagraph3 = oDocument.Paragraphs.Add
                                                CurrentP = oDocument.Paragraphs.Count
                                                oDocument.Paragraphs.Item(CurrentP).Range.Text = tShape.TextFrame.TextRange.Text


                                            Case SaveType.Type_Doc_PptType
                                                '读取文本
                                                If tShape.TextFrame.TextRange.Paragraphs().Count > 0 Then
                                                    For MaxRow = 1 To tShape.TextFrame.TextRange.Paragraphs().Count

                                                        oParagraph3 = oDocument.Paragraphs.Add
                                                        CurrentP = oDocument.Paragraphs.Count
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Text = tShape.TextFrame.TextRange.Paragraphs(MaxRow).Text

                                                        oDocument.Paragraphs.Item(CurrentP).Range.Font.Size = tShape.TextFrame.TextRange.Paragraphs(MaxRow, 1).Characters(1, 1).Font.Size
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Font.Name = tShape.TextFrame.TextRange.Paragraphs(MaxRow, 1).Characters(1, 1).Font.Name
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Font.Bold = tShape.TextFrame.TextRange.Paragraphs(MaxRow, 1).Characters(1, 1).Font.Bold
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Font.Color = tShape.TextFrame.TextRange.Paragraphs(MaxRow, 1).Characters(1, 1).Font.Color.RGB
                                                    Next
                                                End If


                                            Case SaveType.Type_Doc_Custom
                                                oParagraph3 = oDocument.Paragraphs.Add
                                                CurrentP = oDocument.Paragraphs.Count
                                                oDocument.Paragraphs.Item(CurrentP).Range.Text = tShape.TextFrame.TextRange.Text
                                                oDocument.Paragraphs.Item(CurrentP).Range.Font.Size = Me.oFontInfo_Others.FontSize
                                                oDocument.Paragraphs.Item(CurrentP).Range.Font.Name = Me.oFontInfo_Others.FontName
                                                oDocument.Paragraphs.Item(CurrentP).Range.Font.Bold = Me.oFontInfo_Others.FontBold

                                                If Me.isGetColor Then
                                                    If tShape.TextFrame.TextRange.Text <> "" Then
                                                        Dim oFont As Microsoft.Office.Interop.PowerPoint.Font
                                                        Dim oColorFormat As Microsoft.Office.Interop.PowerPoint.ColorFormat
                                                        oFont = tShape.TextFrame.TextRange.Font
                                                        oColorFormat = oFont.Color
                                                        Dim CsColor As System.Drawing.Color = System.Drawing.ColorTranslator.FromOle(oColorFormat.RGB)
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Font.Color = RGB(CsColor.R, CsColor.G, CsColor.B)
                                                    End If
                                                End If

                                        End Select


                                    Catch ex As Exception '添加文字出错
                                        RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
                                        WriteLog(ex.Message, GetString(2188) & PageIndex & GetString(2198) & ShapeIndex & GetString(2210))

                                        oDocument.Save()
                                        oDocument.Close()
                                        oWord.Quit()
                                        oWord = Nothing

                                        tPresentation.Close()

                                        tPPT.Quit()
                                        tPPT = Nothing
                                        Exit Sub
                                    End Try
                                End If
                            End If


                    End Select

                Next

                ' Reported once after all shapes of the slide are handled; a shape that fails has
                ' already ended the method through its own branch.
                Progress = (PageIndex * 100) \ MaxPage
                RaiseEvent ChageInfo(ChangeStatus.Status_Doing, Progress) '重新设置进度

            Next PageIndex

        Catch ex As Exception '转换错误，停止继续
            ' Reached for errors outside the per-shape handlers, such as reading a slide's Shapes
            ' collection; the Finally block then saves the partial document and raises
            ' Status_Finish.
            RaiseEvent ChageInfo(ChangeStatus.Status_Err, Progress) '重新设置状态为:错误状态
            WriteLog(ex.Message, GetString(2256))
            Exit Sub

        Finally '作善后处理
            ' The shared temporary picture is removed on every path that reaches this block,
            ' including after a stop or an error branch.
            If System.IO.File.Exists(sFileName) Then '删除临时文件
                System.IO.File.Delete(sFileName)
            End If

            ' The 200 ms pause comes before saving and closing; the Nothing checks skip any
            ' application an earlier branch already shut down.
            Thread.Sleep(200)

            If Not (oWord Is Nothing) Then
                oDocument.Save()
                oDocument.Close()
                oWord.Quit()
            End If

            If Not (tPPT Is Nothing) Then
                ' Marking the presentation as saved lets Close discard it without a save prompt,
                ' so the source file is left as it was.
                tPresentation.Saved = Office.MsoTriState.msoTrue
                tPresentation.Close()
                tPPT.Quit()
            End If
            GC.Collect()
            Threading.Thread.Sleep(100)


            If IsProcessRunning(AppPptFilename.Substring(0, AppPptFilename.IndexOf(GetString(2300)))) Then
                KillProcesses(AppPptFilename.Substring(0, AppPptFilename.IndexOf(GetString(2306))))
            End If

            RaiseEvent ChageInfo(ChangeStatus.Status_Finish, 100) '重新设置状态为:完成状态
        End Try
    End Sub


    '输出所有幻灯片为Doc文档
    Private Sub GoChangeDoc()

        '启动PPT程序
        Dim tPPT As PowerPoint.Application
        ' Another Word export with its own shape rules: with isInShot set only msoPicture shapes
        ' are exported as pictures, the title placeholder is written with a Custom title or
        ' subtitle font, and every other shape is checked for text and then, separately, for a
        ' table. It uses the same order as GoChange_Doc: create and save the document, open the
        ' presentation, poll isStopChange per slide, and clear oWord and tPPT in each shutdown
        ' branch.
        Dim tPresentation As PowerPoint.Presentation
        Dim oSlides As PowerPoint.Slides
        Dim tShapes As PowerPoint.Shapes
        Dim tShape As PowerPoint.Shape
        Dim tTable As PowerPoint.Table

        '启动Word程序,设置状态为:预备状态
        Dim oWord As Word.Application
        Dim oDocument As Word.Document

        RaiseEvent ChageInfo(ChangeStatus.Status_Pre, 0)


        Dim CurrentP, MaxRow, MaxCol, ShapeIndex, PageIndex, MaxPage, Progress As Integer

        '创建WORD文档，保存文件
        '将输出ppt内容添加到Word中
        Dim oParagraph3 As Word.Paragraph

        Dim tPaste As Word.InlineShape
        Dim sFileName As String = System.Windows.Forms.Application.StartupPath & GetString(2312)
        oWord = New Word.Application()

        CurrentP = 0
        Try
            oDocument = oWord.Documents.Add
            oDocument.SpellingChecked = False
            oDocument.ShowSpellingErrors = False
            oDocument.GrammarChecked = False
            oDocument.ShowGrammaticalErrors = False
            oDocument.SaveAs(newFileName, 0)
        Catch ex As Exception '以上创建.doc文件出错
            oWord.Quit()
            RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
            WriteLog(ex.Message, GetString(2340))
            Exit Sub
        End Try

        '读取ppt文件
        tPPT = New PowerPoint.Application()

        Try
            tPresentation = tPPT.Presentations.Open(FileName, Office.MsoTriState.msoFalse, Office.MsoTriState.msoFalse, Office.MsoTriState.msoFalse)
        Catch ex As Exception '打开原文件失败，停止继续
            RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
            WriteLog(ex.Message, GetString(2384))

            oDocument.Save()
            oDocument.Close()
            oWord.Quit()
            oWord = Nothing

            tPPT.Quit()
            tPPT = Nothing
            Exit Sub
        End Try
        oSlides = tPresentation.Slides
        MaxPage = oSlides.Count
        MaxCol = 0
        MaxRow = 0

        Progress = 0
        Try

            For PageIndex = 1 To MaxPage

                If isStopChange Then '停止转换处理
                    RaiseEvent ChageInfo(ChangeStatus.Status_Stop, Progress) '重新设置状态为:停止状态

                    '删除临时文件
                    If (System.IO.File.Exists(sFileName)) Then
                        System.IO.File.Delete(sFileName)
                    End If

                    oDocument.Save()
                    oDocument.Close()
                    oWord.Quit()
                    oWord = Nothing

                    tPresentation.Close()

                    tPPT.Quit()
                    tPPT = Nothing
                    Exit Sub
                End If

                tShapes = oSlides.Item(PageIndex).Shapes

                Dim bSelect As Boolean = False
                If tShapes.HasTitle Then
                    bSelect = True
                End If

                For ShapeIndex = 1 To tShapes.Count

                    tShape = tShapes.Item(ShapeIndex)

                    'add pic
                    If (Me.isInShot = True AndAlso tShape.Type = Office.MsoShapeType.msoPicture) Then
                        Try

                            oParagraph3 = oDocument.Paragraphs.Add
                            CurrentP = oDocument.Paragraphs.Count

                            '删除临时文件
                            If (System.IO.File.Exists(sFileName)) Then
                                System.IO.File.Delete(sFileName)
                            End If

                            tShape.Export(sFileName, PowerPoint.PpShapeFormat.ppShapeFormatJPG)

                            CurrentP = oDocument.Paragraphs.Count
                            tPaste = oDocument.Paragraphs.Item(CurrentP).Range.InlineShapes.AddPicture(sFileName, False, True)
                        Catch ex As Exception '添加图片出错
                            RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
                            WriteLog(ex.Message, GetString(2424) & PageIndex & GetString(2434) & ShapeIndex & GetString(2446))

                            oDocument.Save()
                            oDocument.Close()
                            oWord.Quit()
                            oWord = Nothing

                            tPresentation.Close()
                            tPPT.Quit()
                            tPPT = Nothing
                            Exit Sub
                        End Try
                    End If


                    'add title
                    If bSelect AndAlso tShape.PlaceholderFormat.Type = PowerPoint.PpPlaceholderType.ppPlaceholderTitle Then 'ppt有title,按ppt的title添加
                        If tShape.HasTextFrame = Office.MsoTriState.msoTrue Then
                            If (tShape.TextFrame.HasText = Office.MsoTriState.msoTrue) Then
                                Try
                                    Select Case Me.SaveLeiXing
                                        Case SaveType.Type_Doc_Wordonly '读取文本
                                            oParagraph3 = oDocument.Paragraphs.Add
                                            CurrentP = oDocument.Paragraphs.Count
                                            oDocument.Paragraphs.Item(CurrentP).Range.Text = tShape.TextFrame.TextRange.Text

                                        Case SaveType.Type_Doc_PptType
                                            '读取文本
                                            If tShape.TextFrame.TextRange.Paragraphs().Count > 0 Then
                                                For MaxRow = 1 To tShape.TextFrame.TextRange.Paragraphs().Count
                                                    oParagraph3 = oDocument.Paragraphs.Add
                                                    CurrentP = oDocument.Paragraphs.Count
                                                    oDocument.Paragraphs.Item(CurrentP).Range.Text = tShape.TextFrame.TextRange.Paragraphs(MaxRow).Text
                                                    oDocument.Paragraphs.Item(CurrentP).Range.Font.Size = tShape.TextFrame.TextRange.Paragraphs(MaxRow, 1).Characters(1, 1).Font.Size
                                                    oDocument.Paragraphs.Item(CurrentP).Range.Font.Name = tShape.TextFrame.TextRange.Paragraphs(MaxRow, 1).Characters(1, 1).Font.Name
                                                    oDocument.Paragraphs.Item(CurrentP).Range.Font.Bold = tShape.TextFrame.TextRange.Paragraphs(MaxRow, 1).Characters(1, 1).Font.Bold
                                                    oDocument.Paragraphs.Item(CurrentP).Range.Font.Color = tShape.TextFrame.TextRange.Paragraphs(MaxRow, 1).Characters(1, 1).Font.Color.RGB
                                                Next
                                            End If

                                        Case SaveType.Type_Doc_Custom '设置文本格式
                                            oParagraph3 = oDocument.Paragraphs.Add
                                            CurrentP = oDocument.Paragraphs.Count
                                            oDocument.Paragraphs.Item(CurrentP).Range.Text = tShape.TextFrame.TextRange.Text


                                            ' Only a title at shape index 1 gets the title font; a
                                            ' title placeholder at any later index is given the
                                            ' subtitle font.
                                            If ShapeIndex = 1 Then '标题解析
                                                oDocument.Paragraphs.Item(CurrentP).Range.Font.Size = Me.oFontInfo_Title.FontSize
                                                oDocument.Paragraphs.Item(CurrentP).Range.Font.Name = Me.oFontInfo_Title.FontName
                                                oDocument.Paragraphs.Item(CurrentP).Range.Font.Bold = Me.oFontInfo_Title.FontBold
                                            Else
                                                oDocument.Paragraphs.Item(CurrentP).Range.Font.Size = Me.oFontInfo_SubTitle.FontSize
                                                oDocument.Paragraphs.Item(CurrentP).Range.Font.Name = Me.oFontInfo_SubTitle.FontName
                                                oDocument.Paragraphs.Item(CurrentP).Range.Font.Bold = Me.oFontInfo_SubTitle.FontBold
                                            End If

                                            If Me.isGetColor Then
                                                If tShape.TextFrame.TextRange.Text <> "" Then
                                                    Dim oFont As Microsoft.Office.Interop.PowerPoint.Font
                                                    Dim oColorFormat As Microsoft.Office.Interop.PowerPoint.ColorFormat
                                                    oFont = tShape.TextFrame.TextRange.Font
                                                    oColorFormat = oFont.Color
                                                    Dim CsColor As System.Drawing.Color = System.Drawing.Color.FromArgb(oColorFormat.RGB)
                                                    oDocument.Paragraphs.Item(CurrentP).Range.Font.Color = RGB(CsColor.R, CsColor.G, CsColor.B)
                                                End If

                                            End If
                                    End Select

                                Catch ex As Exception '添加文字出错
                                    RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
                                    WriteLog(ex.Message, GetString(2502) & PageIndex & GetString(2512) & ShapeIndex & GetString(2524))

                                    oDocument.Save()
                                    oDocument.Close()
                                    oWord.Quit()
                                    oWord = Nothing

                                    tPresentation.Close()
                                    tPPT.Quit()
                                    tPPT = Nothing
                                    Exit Sub
                                End Try
                            End If
                        End If

                    Else '其他方式,添加标准格式文本

                        ' Shapes other than the title go through both the text check here and the
                        ' table check further down, so one shape can add both paragraphs and a
                        ' table.
                        If tShape.HasTextFrame = Office.MsoTriState.msoTrue Then
                            If (tShape.TextFrame.HasText = Office.MsoTriState.msoTrue) Then
                                Try
                                    Select Case Me.SaveLeiXing
                                        Case SaveType.Type_Doc_Wordonly '读取文本
                                            oParagraph3 = oDocument.Paragraphs.Add
                                            CurrentP = oDocument.Paragraphs.Count
                                            oDocument.Paragraphs.Item(CurrentP).Range.Text = tShape.TextFrame.TextRange.Text

                                        Case SaveType.Type_Doc_PptType
                                            '读取文本
                                            If tShape.TextFrame.TextRange.Paragraphs().Count > 0 Then
                                                For MaxRow = 1 To tShape.TextFrame.TextRange.Paragraphs().Count
                                                    oParagraph3 = oDocument.Paragraphs.Add
                                                    CurrentP = oDocument.Paragraphs.Count
                                                    oDocument.Paragraphs.Item(CurrentP).Range.Text = tShape.TextFrame.TextRange.Paragraphs(MaxRow).Text

                                                    oDocument.Paragraphs.Item(CurrentP).Range.Font.Size = tShape.TextFrame.TextRange.Paragraphs(MaxRow, 1).Characters(1, 1).Font.Size
                                                    oDocument.Paragraphs.Item(CurrentP).Range.Font.Name = tShape.TextFrame.TextRange.Paragraphs(MaxRow, 1).Characters(1, 1).Font.Name
                                                    oDocument.Paragraphs.Item(CurrentP).Range.Font.Bold = tShape.TextFrame.TextRange.Paragraphs(MaxRow, 1).Characters(1, 1).Font.Bold
                                                    oDocument.Paragraphs.Item(CurrentP).Range.Font.Color = tShape.TextFrame.TextRange.Paragraphs(MaxRow, 1).Characters(1, 1).Font.Color.RGB
                                                Next
                                            End If

                                        Case SaveType.Type_Doc_Custom '设置文本格式
                                            ' In Custom mode each PowerPoint paragraph adds one
                                            ' Word paragraph, and which branch fills it depends on
                                            ' isGetColor.
                                            If tShape.TextFrame.TextRange.Paragraphs().Count > 0 Then
                                                Dim szCha As String = ""
                                                For MaxRow = 1 To tShape.TextFrame.TextRange.Paragraphs().Count
                                                    oParagraph3 = oDocument.Paragraphs.Add
                                                    CurrentP = oDocument.Paragraphs.Count
                                                    If Me.isGetColor = False Then '不提取单个字符颜色
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Text = tShape.TextFrame.TextRange.Text
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Font.Size = Me.oFontInfo_Others.FontSize
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Font.Name = Me.oFontInfo_Others.FontName
                                                        oDocument.Paragraphs.Item(CurrentP).Range.Font.Bold = Me.oFontInfo_Others.FontBold
                                                    Else '提取单个字符颜色
                                                        ' With isGetColor set, characters are written one at
                                                        ' a time by index into the new Word paragraph, each
                                                        ' given the body font; an error on one character is
                                                        ' swallowed by the empty Catch and the loop moves to
                                                        ' the next index.
                                                        For MaxCol = 1 To tShape.TextFrame.TextRange.Paragraphs(MaxRow).Characters.Count
                                                            Try
                                                                szCha = tShape.TextFrame.TextRange.Paragraphs().Paragraphs(MaxRow).Characters(MaxCol).Text
                                                                ' szCha is read through
                                                                ' Paragraphs().Paragraphs(MaxRow), which selects the
                                                                ' same paragraph as the loop bound above.
                                                                oDocument.Paragraphs.Item(CurrentP).Range.Characters.Item(MaxCol).Text = szCha

                                                                oDocument.Paragraphs.Item(CurrentP).Range.Characters.Item(MaxCol).Font.Name = Me.oFontInfo_Others.FontName
                                                                oDocument.Paragraphs.Item(CurrentP).Range.Characters.Item(MaxCol).Font.Size = Me.oFontInfo_Others.FontSize
                                                                oDocument.Paragraphs.Item(CurrentP).Range.Characters.Item(MaxCol).Font.Bold = Me.oFontInfo_Others.FontBold


                                                                Dim oFont As Microsoft.Office.Interop.PowerPoint.Font
                                                                Dim oColorFormat As Microsoft.Office.Interop.PowerPoint.ColorFormat
                                                                oFont = tShape.TextFrame.TextRange.Paragraphs(MaxRow).Characters(MaxCol).Font
                                                                oColorFormat = oFont.Color
                                                                Dim CsColor As System.Drawing.Color = System.Drawing.Color.FromArgb(oColorFormat.RGB)
                                                                oDocument.Paragraphs.Item(CurrentP).Range.Font.Color = RGB(CsColor.R, CsColor.G, CsColor.B)
                                                            Catch ex As Exception
                                                            End Try
                                                        Next MaxCol
                                                    End If
                                                Next
                                            End If

                                    End Select

                                Catch ex As Exception '添加文字出错
                                    RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
                                    WriteLog(ex.Message, GetString(2572) & PageIndex & GetString(2582) & ShapeIndex & GetString(2594))

                                    oDocument.Save()
                                    oDocument.Close()
                                    oWord.Quit()
                                    oWord = Nothing

                                    tPresentation.Close()
                                    tPPT.Quit()
                                    tPPT = Nothing
                                    Exit Sub
                                End Try

                            End If
                        End If

                        '添加表格
                        If tShape.HasTable Then
                            tTable = tShape.Table
                            MaxRow = tTable.Rows.Count
                            MaxCol = tTable.Columns.Count

                            Try
                                '添加空白段落
                                oParagraph3 = oDocument.Paragraphs.Add
                                CurrentP = oDocument.Paragraphs.Count
                                ' As in GoChange_Doc, the table fills the paragraph just appended
                                ' and is sized to the PowerPoint table's rows and columns.
                                Dim docTable As Word.Table = oDocument.Tables.Add(oDocument.Paragraphs.Item(CurrentP).Range, MaxRow, MaxCol, Word.WdDefaultTableBehavior.wdWord9TableBehavior, Word.WdAutoFitBehavior.wdAutoFitContent)

                                Dim nRow, nCol As Integer
                                For nRow = 1 To tTable.Rows.Count
                                    For nCol = 1 To tTable.Columns.Count
                                        Dim aShape As PowerPoint.Shape = tTable.Cell(nRow, nCol).Shape
                                        If aShape.HasTextFrame Then
                                            If aShape.TextFrame.HasText Then
                                                docTable.Cell(nRow, nCol).Range.Text = tTable.Cell(nRow, nCol).Shape.TextFrame.TextRange.Text
                                            End If
                                        End If
                                        aShape = Nothing
                                    Next
                                Next
                            Catch ex As Exception  '添加表格异常
                                RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
                                WriteLog(ex.Message, GetString(2630) & PageIndex & GetString(2640) & ShapeIndex & GetString(2652))

                                oDocument.Save()
                                oDocument.Close()
                                oWord.Quit()
                                oWord = Nothing

                                tPresentation.Close()
                                tPPT.Quit()
                                tPPT = Nothing
                                Exit Sub
                            End Try
                        End If
                    End If
                Next

                Progress = (PageIndex * 100) \ MaxPage
                RaiseEvent ChageInfo(ChangeStatus.Status_Doing, Progress) '重新设置进度

            Next PageIndex

        Catch ex As Exception '转换错误，停止继续
            RaiseEvent ChageInfo(ChangeStatus.Status_Err, Progress) '重新设置状态为:错误状态
            WriteLog(ex.Message, GetString(2690))
            Exit Sub

        Finally '作善后处理
            If System.IO.File.Exists(sFileName) Then '删除临时文件
                System.IO.File.Delete(sFileName)
            End If

            Thread.Sleep(200)

            If Not (oWord Is Nothing) Then
                oDocument.Save()
                oDocument.Close()
                oWord.Quit()
            End If

            If Not (tPPT Is Nothing) Then
                tPresentation.Saved = Office.MsoTriState.msoTrue
                tPresentation.Close()
                tPPT.Quit()
            End If
            GC.Collect()
            Threading.Thread.Sleep(100)


            If IsProcessRunning(AppPptFilename.Substring(0, AppPptFilename.IndexOf(GetString(2734)))) Then
                KillProcesses(AppPptFilename.Substring(0, AppPptFilename.IndexOf(GetString(2740))))
            End If

            RaiseEvent ChageInfo(ChangeStatus.Status_Finish, 100) '重新设置状态为:完成状态
        End Try

    End Sub


    '输出所有幻灯片为图片
    Private Sub GoChange_Jpg_All()

        ' Exports every slide as its own picture file into the folder newFileName, named from the
        ' source file's base name and a four-character slide number. PowerPoint renders each slide
        ' itself, using the filter name returned by GetString(2870).
        Dim oApp As PowerPoint.Application
        Dim oPre As PowerPoint.Presentation
        Dim oSlides As PowerPoint.Slides
        Dim PageCount As Integer
        Dim PageIndex, Progress As Integer

        Dim fo As System.IO.FileInfo

        Dim myTitle As String
        Dim PageNum As String

        RaiseEvent ChageInfo(ChangeStatus.Status_Pre, 0)
        Try '创建新目录
            ' A failure here is reported and logged but does not end the method, which goes on to
            ' start PowerPoint and open the presentation.
            If Not System.IO.Directory.Exists(newFileName) Then
                System.IO.Directory.CreateDirectory(newFileName)
            End If
        Catch ex As Exception
            RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
            WriteLog(ex.Message, GetString(2746))
        End Try

        myTitle = ""
        oApp = New PowerPoint.Application()

        Try
            ' On an open failure PowerPoint is quit here and the method returns before the main
            ' Try, so no Status_Finish follows this Status_Err.
            oPre = oApp.Presentations.Open(FileName, Office.MsoTriState.msoFalse, Office.MsoTriState.msoFalse, Office.MsoTriState.msoFalse)
        Catch ex As Exception
            oApp.Quit()
            RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
            WriteLog(ex.Message, GetString(2786))
            Exit Sub
        End Try

        oSlides = oPre.Slides
        PageCount = oSlides.Count

        fo = New System.IO.FileInfo(FileName)
        ' The base name is the source file name up to the first GetString(2826); the name must
        ' contain that text, or IndexOf returns -1 and Substring throws.
        myTitle = fo.Name.Substring(0, fo.Name.IndexOf(GetString(2826)))

        Progress = 0
        Try
            For PageIndex = 1 To PageCount

                ' A stop still runs the Finally block, which closes the presentation, quits
                ' PowerPoint and raises Status_Finish; pictures already exported stay in the
                ' folder.
                If isStopChange Then '停止转换处理
                    RaiseEvent ChageInfo(ChangeStatus.Status_Stop, Progress) '重新设置状态为:停止状态
                    Exit Sub
                End If

                ' Keeps the last four characters of GetString(2832) followed by the slide index,
                ' so the combined text must be at least four characters long for Substring to
                ' succeed.
                PageNum = (GetString(2832) & PageIndex).Substring((GetString(2842) & PageIndex).Length - 4, 4)
                ' The file path is the folder, GetString(2852), the base name, the four-character
                ' number and GetString(2858), so each slide gets a distinct name within one run.
                oSlides.Item(PageIndex).Export(newFileName & GetString(2852) & myTitle & PageNum & GetString(2858), GetString(2870))

                ' Reported after each slide's export; slide 5 of 20 gives 500 \ 20 = 25.
                Progress = (PageIndex * 100) \ PageCount
                RaiseEvent ChageInfo(ChangeStatus.Status_Doing, Progress) '重新设置进度
            Next

        Catch ex As Exception '转换错误，停止继续
            RaiseEvent ChageInfo(ChangeStatus.Status_Err, Progress) '重新设置状态为:错误状态
            WriteLog(ex.Message, GetString(2880))
            Exit Sub

        Finally '作善后处理
            ' Marked as saved so Close discards the presentation without a prompt, leaving the
            ' source file unchanged.
            oPre.Saved = Office.MsoTriState.msoTrue
            oPre.Close()
            oApp.Quit()

            GC.Collect()
            Threading.Thread.Sleep(100)


            If IsProcessRunning(AppPptFilename.Substring(0, AppPptFilename.IndexOf(GetString(2924)))) Then
                KillProcesses(AppPptFilename.Substring(0, AppPptFilename.IndexOf(GetString(2930))))
            End If

            RaiseEvent ChageInfo(ChangeStatus.Status_Finish, 100) '重新设置状态为:完成状态
        End Try
    End Sub



    '输出组合图片
    Private Sub GoChange_Jpg_Combin()
        ' Lays several slides out on each sheet bitmap of PageSizeX by PageSizeY pixels in the
        ' grid chosen by oPicCom, and saves every sheet as a JPEG in the folder newFileName. Each
        ' slide is first exported by PowerPoint to a temporary file, loaded, drawn scaled into its
        ' cell and then deleted. A sheet is saved when its last cell is drawn, when the last slide
        ' is placed, or before returning on stop or on an export or drawing failure.
        Dim oApp As PowerPoint.Application
        Dim oPre As PowerPoint.Presentation
        Dim oSlides As PowerPoint.Slides
        Dim PageCount As Integer

        Dim fo As System.IO.FileInfo

        Dim myTitle As String
        Dim PicCombinFile As String
        Dim curPicCombin As Integer

        RaiseEvent ChageInfo(ChangeStatus.Status_Pre, 0)
        Try '创建新目录
            If Not System.IO.Directory.Exists(newFileName) Then
                System.IO.Directory.CreateDirectory(newFileName)
            End If
        Catch ex As Exception
            RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
            WriteLog(ex.Message, GetString(2936))
            Exit Sub
        End Try

        myTitle = ""
        oApp = New PowerPoint.Application()

        Try
            oPre = oApp.Presentations.Open(FileName, Office.MsoTriState.msoFalse, Office.MsoTriState.msoFalse, Office.MsoTriState.msoFalse)
        Catch ex As Exception
            oApp.Quit()
            RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
            WriteLog(ex.Message, GetString(2976))
            Exit Sub
        End Try

        oSlides = oPre.Slides
        PageCount = oSlides.Count

        fo = New System.IO.FileInfo(FileName)
        ' Sheet files use the source name up to the first GetString(3016), which must be present
        ' for Substring to succeed.
        myTitle = fo.Name.Substring(0, fo.Name.IndexOf(GetString(3016)))

        Dim x_Index As Integer = 0

        Dim myBitmap As System.Drawing.Bitmap

        '1.设置要对合的图片数量：1对2 或者1对4等
        Dim picMaxX As Integer = oPre.PageSetup.SlideWidth
        Dim picMaxY As Integer = oPre.PageSetup.SlideHeight

        '定义合图片时，要用到的参数
        Dim picXCount, picYCount, i_MergePicCount, TotalSheet As Integer '横向图片数，纵向图片数，合并图片数
        Dim eachPicWidth, eachPicHeight As Integer

        ' Sets the grid as columns across by rows down; an unknown value reports Status_Err and
        ' returns before the main Try, so no Status_Finish follows.
        Select Case oPicCom
            Case PicCombinSet.TwoByTwo '2x2个图片合1个页面
                picXCount = 2 : picYCount = 2
            Case PicCombinSet.TwoByThree '2x3个
                picXCount = 2 : picYCount = 3
            Case PicCombinSet.ThreeByTwo '3x2个
                picXCount = 3 : picYCount = 2
            Case PicCombinSet.ThreeByThree
                picXCount = 3 : picYCount = 3
            Case PicCombinSet.FourByThree
                picXCount = 4 : picYCount = 3
            Case Else
                RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
                WriteLog(GetString(3022), GetString(3036))
                Exit Sub
        End Select

        '一个大图，包含如下的图片数
        i_MergePicCount = picXCount * picYCount
        ' Width available after two outer margins and the gaps between columns, split evenly: with
        ' PageSizeX 1000, PicSpaceY 20, PicSpaceX 10 and three columns, (1000 - 40 - 20) \ 3 = 313
        ' pixels per cell.
        eachPicWidth = (Me.PageSizeX - Me.PicSpaceY * 2 - Me.PicSpaceX * (picXCount - 1)) \ picXCount
        ' Height is derived the same way from PageSizeY, with picYCount rows and picYCount - 1
        ' gaps of PicSpaceX.
        eachPicHeight = (Me.PageSizeY - Me.PicSpaceY * 2 - Me.PicSpaceX * (picYCount - 1)) \ picYCount

        ' Rounds the sheet count up: 10 slides on 4-cell sheets give 10 \ 4 = 2 plus 1 for the
        ' remainder, so 3 sheets; zero slides give zero sheets and no output.
        If PageCount Mod i_MergePicCount = 0 Then
            TotalSheet = PageCount \ i_MergePicCount
        Else
            TotalSheet = (PageCount \ i_MergePicCount) + 1
        End If

        Dim IsBreak As Boolean = False

        Try
            For SheetIndex As Integer = 1 To TotalSheet ' 按张
                ' Each sheet's file name ends in the last four characters of GetString(3080)
                ' followed by the sheet index, the same scheme used for slide numbers.
                PicCombinFile = Me.newFileName & GetString(3074) & _
                   myTitle & (GetString(3080) & SheetIndex).Substring((GetString(3090) & SheetIndex).Length - 4, 4) & GetString(3100)

                ' A new bitmap is created for each sheet and painted white, so cells left after
                ' the last slide stay blank.
                myBitmap = New System.Drawing.Bitmap(Me.PageSizeX, Me.PageSizeY)

                Dim bmg As Drawing.Graphics = Drawing.Graphics.FromImage(myBitmap)
                ' The brush is created inline for this one fill.
                bmg.FillRectangle(New SolidBrush(System.Drawing.Color.White), 0, 0, myBitmap.Width, myBitmap.Height)

                Dim bPoint As System.Drawing.Point

                ' PicSpaceY is the top margin for the first row and, below, the left margin at the
                ' start of every row.
                bPoint.Y = PicSpaceY
                For RowIndex As Integer = 1 To picYCount
                    ' X restarts at the margin for every row, while Y advances once per finished
                    ' row at the end of the row loop.
                    bPoint.X = PicSpaceY
                    For ColIndex As Integer = 1 To picXCount
                        ' Checked before each cell. The sheet drawn so far is saved under its file
                        ' name before returning, and the Finally block still closes PowerPoint and
                        ' raises Status_Finish.
                        If isStopChange Then  '停止转换处理
                            RaiseEvent ChageInfo(ChangeStatus.Status_Stop, curPicCombin) '重新设置状态为:停止状态

                            bmg.Dispose()
                            myBitmap.Save(PicCombinFile, System.Drawing.Imaging.ImageFormat.Jpeg)
                            myBitmap.Dispose()
                            Exit Sub
                        End If

                        ' Maps the cell to a 1-based slide index: in a 2 by 3 grid of 6 cells,
                        ' sheet 2, row 3, column 1 gives (2 - 1) * 6 + (3 - 1) * 2 + 1 = 11. The
                        ' tail branch below ends the loops at the last slide, so the index never
                        ' passes PageCount.
                        x_Index = (SheetIndex - 1) * i_MergePicCount + (RowIndex - 1) * picXCount + ColIndex

                        Dim tmpPicFileName As String
                        ' The temporary picture for each slide lives in the output folder under a
                        ' name built from its slide index.
                        tmpPicFileName = Me.newFileName & GetString(3112) & x_Index & GetString(3126)
                        '与保存图片对合
                        Try
                            If System.IO.File.Exists(tmpPicFileName) Then
                                System.IO.File.Delete(tmpPicFileName)
                            End If
                            ' An existing file of that name is deleted first, so the file loaded
                            ' below is always the one this export wrote.
                            oSlides.Item(x_Index).Export(tmpPicFileName, GetString(3138))
                        Catch ex As Exception
                            RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
                            WriteLog(ex.Message, GetString(3148))
                            bmg.Dispose()
                            myBitmap.Save(PicCombinFile, System.Drawing.Imaging.ImageFormat.Jpeg)
                            myBitmap.Dispose()
                            Exit Sub
                        End Try

                        Try
                            ' Bitmap.FromFile keeps the file locked until the image is disposed,
                            ' which is why Dispose comes before the Delete below.
                            Dim tmpAddPic As Bitmap = Bitmap.FromFile(tmpPicFileName)
                            ' DrawImage stretches the slide picture to exactly eachPicWidth by
                            ' eachPicHeight, whatever the slide's own proportions.
                            bmg.DrawImage(tmpAddPic, bPoint.X, bPoint.Y, eachPicWidth, eachPicHeight)

                            '画黑色框
                            If Me.isShowBlack Then
                                ' The outline is drawn over the cell's edges after the picture, so
                                ' it lies on top of the image.
                                bmg.DrawRectangle(New System.Drawing.Pen(Color.Black, 2), bPoint.X, bPoint.Y, eachPicWidth, eachPicHeight)
                            End If


                            ' The temporary picture is removed once drawn, so after a full run
                            ' only the sheet files remain in the folder.
                            tmpAddPic.Dispose()
                            System.IO.File.Delete(tmpPicFileName)
                            ' Advances by one cell plus the gap PicSpaceX to the left edge of the
                            ' next column.
                            bPoint.X = bPoint.X + eachPicWidth + Me.PicSpaceX
                        Catch ex As Exception
                            RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
                            WriteLog(ex.Message, GetString(3204))
                            bmg.Dispose()
                            myBitmap.Save(PicCombinFile, System.Drawing.Imaging.ImageFormat.Jpeg)
                            myBitmap.Dispose()
                            Exit Sub
                        End Try

                        ' True only for the sheet's final cell: in a 3 by 2 grid that is row 2,
                        ' column 3, since (2 - 1) * 3 + 3 = 6.
                        If (RowIndex - 1) * picXCount + ColIndex = i_MergePicCount Then '遇到一页结尾
                            If Me.isShowPageNumber Then
                                Dim PageN As Point
                                ' Places the number inside the bottom-right margin: with a 1000 by
                                ' 800 sheet and PicSpaceY 20, X = 1000 - 20 - 5 = 975 and Y = 800
                                ' - 20 + 5 = 785.
                                PageN.X = Me.PageSizeX - Me.PicSpaceY - Me.PicSpaceY \ 4
                                PageN.Y = Me.PageSizeY - Me.PicSpaceY + Me.PicSpaceY \ 4
                                ' SheetIndex is an Integer passed where text is expected, which
                                ' Option Strict Off converts implicitly; the font size is
                                ' PicSpaceY \ 2, so a 20-pixel margin prints at size 10.
                                bmg.DrawString(SheetIndex, New System.Drawing.Font(New FontFamily(GetString(3248)), Me.PicSpaceY \ 2, FontStyle.Regular), Brushes.Black, PageN)
                            End If
                            bmg.Dispose()
                            myBitmap.Save(PicCombinFile, System.Drawing.Imaging.ImageFormat.Jpeg)
                            myBitmap.Dispose()
                        End If

                        ' A last slide that does not fill the grid ends the sheet here and sets
                        ' IsBreak to leave the row and sheet loops. When the last slide lands on
                        ' the final cell, the branch above has saved the sheet and the loops end
                        ' on their own.
                        If (x_Index = PageCount) And Not ((RowIndex - 1) * picXCount + ColIndex = i_MergePicCount) Then '遇到尾部
                            If Me.isShowPageNumber Then

                                Dim PageN As Point
                                PageN.X = Me.PageSizeX - Me.PicSpaceY - Me.PicSpaceY \ 4
                                PageN.Y = Me.PageSizeY - Me.PicSpaceY + Me.PicSpaceY \ 4
                                bmg.DrawString(SheetIndex, New System.Drawing.Font(New FontFamily(GetString(3282)), Me.PicSpaceY \ 2, FontStyle.Regular), Brushes.Black, PageN)
                            End If

                            bmg.Dispose()
                            myBitmap.Save(PicCombinFile, System.Drawing.Imaging.ImageFormat.Jpeg)
                            myBitmap.Dispose()
                            IsBreak = True
                            Exit For
                        End If


                        ' Counts slides placed, so slide 5 of 10 reports 50; the slide handled by
                        ' the tail branch exits before reporting.
                        curPicCombin = (x_Index * 100) \ PageCount
                        RaiseEvent ChageInfo(ChangeStatus.Status_Doing, curPicCombin) '重新设置进度
                    Next

                    If IsBreak Then
                        Exit For
                    End If
                    ' Moves down one cell height plus the gap PicSpaceX, the same gap used between
                    ' columns.
                    bPoint.Y = bPoint.Y + eachPicHeight + Me.PicSpaceX
                Next RowIndex

                ' Leaves the sheet loop after a tail sheet; otherwise the loop continues to the
                ' next sheet index.
                If IsBreak Then Exit For

            Next SheetIndex

        Catch ex As Exception '转换错误，停止继续
            RaiseEvent ChageInfo(ChangeStatus.Status_Err, curPicCombin) '重新设置状态为:错误状态
            WriteLog(ex.Message, GetString(3316))
            Exit Sub

        Finally '作善后处理
            ' Runs on normal completion, on stop and after the error branches inside the Try, each
            ' of which has already saved its partial sheet.
            oPre.Saved = Office.MsoTriState.msoTrue
            oPre.Close()
            oApp.Quit()

            GC.Collect()
            Threading.Thread.Sleep(100)

            If IsProcessRunning(AppPptFilename.Substring(0, AppPptFilename.IndexOf(GetString(3374)))) Then
                KillProcesses(AppPptFilename.Substring(0, AppPptFilename.IndexOf(GetString(3380))))
            End If

            RaiseEvent ChageInfo(ChangeStatus.Status_Finish, 100) '重新设置状态为:完成状态
        End Try

    End Sub


    '输出为html文档
    Private Sub GoChange_Html()

        ' Lets PowerPoint write the web output: SaveCopyAs saves a copy of the opened presentation
        ' as HTML or as a single-file web archive at newFileName, leaving the open presentation
        ' itself unchanged. There is no per-slide progress; listeners see Status_Pre, Status_Err
        ' if anything in the Try fails, and then Status_Finish.
        Dim oApp As PowerPoint.Application
        ' Starts as Nothing so the Finally block can tell whether Open succeeded before closing
        ' the presentation.
        Dim oPre As PowerPoint.Presentation = Nothing

        RaiseEvent ChageInfo(ChangeStatus.Status_Pre, 0)
        oApp = New PowerPoint.Application()


        Try
            oPre = oApp.Presentations.Open(FileName, Office.MsoTriState.msoFalse, Office.MsoTriState.msoFalse, Office.MsoTriState.msoFalse)
            Select Case SaveLeiXing
                Case SaveType.Type_Html
                    ' The third argument of SaveCopyAs is EmbedTrueTypeFonts.
                    oPre.SaveCopyAs(Me.newFileName, PowerPoint.PpSaveAsFileType.ppSaveAsHTML, Office.MsoTriState.msoCTrue)
                Case SaveType.Type_Mht
                    oPre.SaveCopyAs(Me.newFileName, PowerPoint.PpSaveAsFileType.ppSaveAsWebArchive, Office.MsoTriState.msoCTrue)
                ' Any value other than Type_Html or Type_Mht returns without saving, through the
                ' Finally block, which still raises Status_Finish.
                Case Else
                    Exit Sub
            End Select

        Catch ex As Exception
            RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
            WriteLog(ex.Message, GetString(3386))
            Exit Sub
        Finally
            ' When Open threw, oPre is still Nothing and only PowerPoint itself is quit.
            If oPre IsNot Nothing Then
                oPre.Saved = Office.MsoTriState.msoTrue
                oPre.Close()
            End If
            oApp.Quit()

            GC.Collect()
            Threading.Thread.Sleep(100)

            If IsProcessRunning(AppPptFilename.Substring(0, AppPptFilename.IndexOf(GetString(3432)))) Then
                KillProcesses(AppPptFilename.Substring(0, AppPptFilename.IndexOf(GetString(3438))))
            End If

            RaiseEvent ChageInfo(ChangeStatus.Status_Finish, 100) '重新设置状态为:完成状态
        End Try

    End Sub


    '输出为html2文档
    '效果展示：
    '       上主题目，左边列标题，右边列每页内容    
    Private Sub GoChange_Html2()

        ' Builds a framed web page from a template in the application resources. Each slide is
        ' exported as a picture into a folder named from newFileName's base name, then two markers
        ' in the template are replaced: one with text built from cfName and Title2, the other with
        ' a list built per slide from cfName, Title2 and a four-character slide number. Progress
        ' is reported only while slides are exported; the page itself is written last.
        RaiseEvent ChageInfo(ChangeStatus.Status_Pre, 0)
        Dim fo As FileInfo
        Dim tmpFilePath As String
        Dim cPath As String, cfName As String
        fo = New FileInfo(newFileName)
        ' fo.Directory is the folder that will hold the page; newFileName only needs a parent
        ' folder here, not an existing file.
        tmpFilePath = fo.Directory.FullName

        ' Appends GetString(3450) when the folder path does not already end in GetString(3444), so
        ' the names below can be joined to it directly.
        If tmpFilePath.Substring(tmpFilePath.Length - 1, 1) <> GetString(3444) Then
            tmpFilePath = tmpFilePath + GetString(3450)
        End If

        ' cfName is the page's file name up to the first GetString(3456), which must be present in
        ' newFileName's name.
        cfName = fo.Name.Substring(0, fo.Name.IndexOf(GetString(3456)))
        ' The picture folder sits beside the page, named from the page's base name and
        ' GetString(3462).
        cPath = tmpFilePath + cfName + GetString(3462)


        '创建新目录
        Try
            ' A failure to create the folder is reported and logged but does not end the method;
            ' it goes on to open the presentation.
            If Not System.IO.Directory.Exists(cPath) Then
                System.IO.Directory.CreateDirectory(cPath)
            End If
        Catch ex As Exception
            RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
            WriteLog(ex.Message, GetString(3468))
        End Try

        Dim Title2 As String = ""
        Dim CurNum As Integer = 0

        Dim oApp As New PowerPoint.Application
        Dim Ppt_File As PowerPoint.Presentation
        Try
            ' On an open failure PowerPoint is quit and the method returns before the main Try, so
            ' Ppt_File is always set when the Finally block reads it.
            Ppt_File = oApp.Presentations.Open(FileName, Office.MsoTriState.msoFalse, Office.MsoTriState.msoFalse, Office.MsoTriState.msoFalse)
        Catch ex As Exception
            oApp.Quit()
            RaiseEvent ChageInfo(ChangeStatus.Status_Err, 0) '重新设置状态为:错误状态
            WriteLog(ex.Message, GetString(3508))
            Exit Sub
        End Try

        Dim oSlides As PowerPoint.Slides
        oSlides = Ppt_File.Slides
        Dim SldCount As Integer = oSlides.Count

        Dim pptFo As New FileInfo(FileName)
        ' Title2 is the source file name up to the first GetString(3548); it prefixes every
        ' exported picture name.
        Title2 = pptFo.Name.Substring(0, pptFo.Name.IndexOf(GetString(3548)))


        Dim frameName As String, contName As String
        Dim fsFile As FileStream
        Dim srFile As StreamWriter
        Dim stdCtx, tmpCtx, newCtx, tmpStr As String
        Dim ii As Integer

        Try
            '保存单页幻灯片为jpg图片
            Dim i As Integer
            For i = 1 To SldCount
                Dim pageNum As String
                ' Keeps the last four characters of GetString(3554) followed by the slide index,
                ' so the combined text must be at least four characters long.
                pageNum = (GetString(3554) & i).Substring((GetString(3564) & i).Length - 4, 4)
                oSlides.Item(i).Export(cPath & GetString(3574) & Title2 & pageNum & GetString(3580), GetString(3592))
                ' Slide 2 of 8 gives 200 \ 8 = 25; the value reaches 100 with the last export,
                ' before the page is written.
                CurNum = i * 100 \ SldCount
                RaiseEvent ChageInfo(ChangeStatus.Status_Doing, CurNum) '重新设置进度
            Next

            '命令框体内容
            frameName = cfName & GetString(3602) & Title2 & GetString(3608)

            '命令按钮组内容
            If SldCount = 1 Then
                ' A single-slide deck gets one entry built from cfName and Title2 alone, with no
                ' slide number.
                tmpStr = GetString(3628) & cfName & GetString(3634) & Title2 & GetString(3640)
            Else
                tmpStr = ""
                ' The list covers slides 2 to SldCount only; with zero slides this loop does not
                ' run, tmpStr stays empty and the trim below is skipped. Each entry is assumed to
                ' end in a one-character separator, which the Substring removes from the last one.
                For ii = 2 To SldCount
                    contName = (GetString(3662) & ii).Substring((GetString(3672) & ii).Length - 4, 4)
                    tmpStr = tmpStr & GetString(3682) & cfName & GetString(3688) & Title2 & contName & GetString(3694)
                Next
                '去掉最后一个分隔符
                If tmpStr <> "" Then tmpStr = tmpStr.Substring(0, tmpStr.Length - 1)
            End If

            '载入网页内容
            stdCtx = My.Resources.Resource1.Html2
            ' String.Replace substitutes every occurrence of the marker, not only the first.
            tmpCtx = stdCtx.Replace(GetString(3710), frameName)
            ' The second replacement works on the result of the first, so the markers must not
            ' occur inside frameName.
            newCtx = tmpCtx.Replace(GetString(3732), tmpStr)
            '删除已有旧文件
            If System.IO.File.Exists(newFileName) Then
                System.IO.File.Delete(newFileName)
            End If
            ' The page is written in one call, and the writer is closed before its stream.
            fsFile = New FileStream(newFileName, FileMode.Create, FileAccess.Write)
            srFile = New StreamWriter(fsFile)
            srFile.Write(newCtx)
            srFile.Close()
            fsFile.Close()

        Catch ex As Exception '生成网页文件错误
            RaiseEvent ChageInfo(ChangeStatus.Status_Err, CurNum) '重新设置状态为:错误状态
            WriteLog(ex.Message, GetString(3754))
            Exit Sub
        Finally '作善后处理
            ' Ppt_File is always assigned here, because an open failure returned before this Try
            ' was entered.
            Ppt_File.Saved = Office.MsoTriState.msoTrue
            Ppt_File.Close()
            oApp.Quit()

            GC.Collect()
            Threading.Thread.Sleep(100)


            If IsProcessRunning(AppPptFilename.Substring(0, AppPptFilename.IndexOf(GetString(3792)))) Then
                KillProcesses(AppPptFilename.Substring(0, AppPptFilename.IndexOf(GetString(3798))))
            End If

            '重新设置状态为:完成状态
            RaiseEvent ChageInfo(ChangeStatus.Status_Finish, 100)
        End Try

    End Sub

    '记录错误日志，可增加部分说明
    Private Sub WriteLog(ByVal strInfo As String, ByVal mInfo As String)

        'errlog文件维护
        Dim fsFile As New FileStream(System.Windows.Forms.Application.StartupPath & GetString(3804), FileMode.Append, FileAccess.Write)
        ' Each call appends one entry to a log file under the application's start folder, created
        ' by FileMode.Append if missing. Callers pass the error text as strInfo and their own
        ' context text as mInfo.
        Dim srfile As New StreamWriter(fsFile)

        ' The entry starts with the separator line GetString(3830), then the local date and time
        ' in the current culture's default format.
        srfile.WriteLine(GetString(3830))
        srfile.WriteLine(DateTime.Now.ToString)
        ' The context text comes first, joined to the error text by GetString(3884).
        srfile.WriteLine(mInfo + GetString(3884) + strInfo)

        srfile.Close()
        fsFile.Close()

    End Sub

    ''' <summary>
    ''' Called by GoChange_Txt on each shape's or table's text before it is written; it returns a
    ''' new string and leaves str unchanged.
    ''' </summary>
    Private Function ToTxtLine(ByVal str As String) As String
        Return str.Replace(GetString(3894), GetString(3900))
    End Function

End Class
