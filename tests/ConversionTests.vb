Imports ppt2

''' <summary>Conversions started as FormMain starts them: a SlideExporter from the stored settings, then RunChange.</summary>
Public Class ConversionTests
    ''' <summary>
    ''' Resolved from the test program's folder, so data\sample.pptx has to be present beside the
    ''' built tests.
    ''' </summary>
    Private ReadOnly sample As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "sample.pptx")
    ''' <summary>
    ''' Gathers every ChageInfo event as "state:progress". xUnit makes a new instance for each test,
    ''' so each test starts with an empty list, and the tests poll it through WaitFor.
    ''' </summary>
    Private ReadOnly statuses As New List(Of String)

    Private Function Convert(ByVal kind As SlideExporter.SaveType, ByVal source As String, ByVal dest As String) As SlideExporter
        SystemTools.AppPptFilename = "Office.dll"
        ' PptSettings is shared state and is only created while still Nothing, so settings left by
        ' an earlier test carry over unless the test resets them first.
        If SystemTools.PptSettings Is Nothing Then SystemTools.PptSettings = New ClassPptSet
        ' GetTempFileName has already made an empty file; deleting it means File.Exists in Wrote
        ' turns true only once the exporter writes.
        File.Delete(dest)
        Dim exporter As New SlideExporter(source, kind, dest, SystemTools.PptSettings)
        AddHandler exporter.ChageInfo, Sub(state, progress)
                                           SyncLock statuses
                                               statuses.Add(state & ":" & progress)
                                           End SyncLock
                                       End Sub
        exporter.RunChange()
        Return exporter
    End Function

    Private Function Wrote(ByVal dest As String, ByVal lastText As String) As String
        ' Waits up to 30 seconds for the final "2:100" status, then up to 30 seconds for the text
        ' expected last, so the file is not read half written.
        Assert.True(WaitFor(Function() statuses.Contains("2:100")), String.Join(" ", statuses))
        Assert.True(WaitFor(Function() File.Exists(dest) AndAlso File.ReadAllText(dest).Contains(lastText)), dest)
        Return File.ReadAllText(dest)
    End Function

    <Fact>
    Public Sub TextHasEveryShapesTextAndTheTableALineEach()
        Dim dest As String = Path.GetTempFileName()
        Convert(SlideExporter.SaveType.Type_Txt, sample, dest)
        ' Splitting on LF alone keeps a bare CR inside one entry, so two paragraphs of one shape
        ' come out as "Revenue grew" CR "Costs fell"; the trailing LF leaves the final empty
        ' entry.
        Dim lines As String() = Wrote(dest, "The End").Split(ChrW(10))

        Assert.Equal({"Quarterly Report", "Prepared by the team", "Highlights", "Revenue grew" & vbCr & "Costs fell",
                      "Note: figures are draft", "Boxed text", "Figures"}, lines.Take(7))
        Assert.Matches("^Region.*Q1.*Q2.*North.*10.*12.*South.*9", lines(7))
        Assert.Equal({"The End", ""}, lines.Skip(8))
        Assert.Equal({"1:0", "2:25", "2:50", "2:75", "2:100"}, statuses)
    End Sub

    <Fact>
    Public Sub WordInTheCustomStyleTakesTheFontsTheColoursTheTableAndThePictures()
        SystemTools.PptSettings = New ClassPptSet
        Dim dest As String = Path.GetTempFileName()
        Convert(SlideExporter.SaveType.Type_Doc_Custom, sample, dest)
        Dim rtf As String = Wrote(dest, "The End")

        ' The title placeholder takes the title font (宋体, 10 points, bold) and keeps its red.
        Assert.Contains("{\fonttbl{\f0 \u23435?\u20307?;}", rtf)
        ' The colour table opens with an empty default entry, so red is colour 1, matching \cf1
        ' below; \fs20 counts half-points, giving 10 points.
        Assert.Contains("{\colortbl;\red192\green0\blue0;", rtf)
        Assert.Contains("\pard\plain {\f0\fs20\b\cf1 Quarterly Report}\par", rtf)
        Assert.Matches("\\trowd.*\\intbl {[^ ]+ North}\\cell", rtf)
        ' The picture and the oval are put in as pictures.
        Assert.Equal(2, System.Text.RegularExpressions.Regex.Matches(rtf, "\\jpegblip").Count)
    End Sub

    <Fact>
    Public Sub ASourceThatIsNoPresentationEndsInTheErrorStatusWithALogEntry()
        Dim log As String = System.Windows.Forms.Application.StartupPath & "3804"
        ' Taking the length first lets the check pass whether or not the log already existed; only
        ' growth counts.
        Dim before As Long = If(File.Exists(log), New FileInfo(log).Length, 0)
        Dim source As String = Path.GetTempFileName()
        File.WriteAllText(source, "plain text")
        Dim dest As String = Path.GetTempFileName()
        Convert(SlideExporter.SaveType.Type_Txt, source, dest)

        Assert.True(WaitFor(Function() statuses.Contains("5:0")))
        Assert.Equal({"1:0", "5:0"}, statuses)
        Assert.True(New FileInfo(log).Length > before)
        ' Convert deleted dest, so this read needs the exporter to have created the file, empty.
        Assert.Equal("", File.ReadAllText(dest))
    End Sub

End Class
