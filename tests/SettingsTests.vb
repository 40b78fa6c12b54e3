Imports ppt2

''' <summary>
''' Each test begins with RemoveIni because all of them share ppt2.ini beside the test program;
''' CollectionPerAssembly in Helpers keeps them from running at the same time.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub ClassiniWritesAndReadsValuesInBothForms()
        RemoveIni()
        Dim ini As New Classini
        ini.WriteIniValue("doc", "Language", "english", IniPath)
        ini.WriteIniValue("image", "PicWidth", "1024", IniPath)
        ' Writing an existing key replaces its value in place, so the file below holds one
        ' Language line, reading chinese.
        ini.WriteIniValue("doc", "Language", "chinese", IniPath)
        ini.WriteIniValueW("font", "fontTitleSize", "12", IniPath)

        ' Section and key lookups ignore case, and a value written through the W form reads back
        ' through both read forms.
        Assert.Equal("chinese", ini.ReadIniValue("DOC", "language", IniPath))
        Assert.Equal("1024", ini.ReadIniValue("image", "PicWidth", IniPath))
        Assert.Equal("12", ini.ReadIniValue("font", "fontTitleSize", IniPath))
        Assert.Equal("12", ini.ReadIniValueW("font", "fontTitleSize", IniPath))
        ' A missing key or a missing section reads as an empty string.
        Assert.Equal("", ini.ReadIniValue("image", "Missing", IniPath))
        Assert.Equal("", ini.ReadIniValueW("nosection", "PicWidth", IniPath))
        ' Sections appear in the order they were first written, with no blank lines between them.
        Assert.Equal({"[doc]", "Language=chinese", "[image]", "PicWidth=1024", "[font]", "fontTitleSize=12"},
                     File.ReadAllLines(IniPath))
    End Sub

    <Fact>
    Public Sub EveryOptionSurvivesSaveAndRead()
        RemoveIni()
        ' The sizes 16, 12 and 8 and the image numbers 1600, 1200, 5 and 30 lie inside the
        ' accepted ranges, unlike those in the next test.
        Dim saved As New ClassPptSet With {
            .OpenFile = False, .Language = "english", .WordType = SlideExporter.SaveType.Type_Doc_Custom, .wordPic = False,
            .fontTitle = New ClassFont("微软雅黑", 16, False), .fontsubTitle = New ClassFont("宋体", 12, True), .fontBody = New ClassFont("宋体", 8, False),
            .fontcolor = False, .PicType = SlideExporter.SaveType.Type_Jpg_Combin, .Combintype = SlideExporter.PicCombinSet.FourByThree,
            .PicWidth = 1600, .PicHeight = 1200, .picPagecount = False, .picBorder = False, .picSpaceSize = 5, .picMargin = 30,
            .WebType = SlideExporter.SaveType.Type_Html2}
        ' SaveSettings writes to the same IniPath that a new instance's ReadSettings then reads.
        saved.SaveSettings()

        Dim read As New ClassPptSet
        read.ReadSettings()
        Assert.False(read.OpenFile)
        Assert.Equal("english", read.Language)
        Assert.Equal(SlideExporter.SaveType.Type_Doc_Custom, read.WordType)
        Assert.False(read.wordPic)
        ' Sizes and bold flags are compared as strings so all eight values fit one array.
        Assert.Equal({"微软雅黑", "16", "False", "宋体", "12", "True", "宋体", "8"},
                     {read.fontTitle.FontName, read.fontTitle.FontSize.ToString, read.fontTitle.FontBold.ToString,
                      read.fontsubTitle.FontName, read.fontsubTitle.FontSize.ToString, read.fontsubTitle.FontBold.ToString,
                      read.fontBody.FontName, read.fontBody.FontSize.ToString})
        Assert.False(read.fontcolor)
        Assert.Equal(SlideExporter.SaveType.Type_Jpg_Combin, read.PicType)
        Assert.Equal(SlideExporter.PicCombinSet.FourByThree, read.Combintype)
        Assert.Equal({1600, 1200, 5, 30}, {read.PicWidth, read.PicHeight, read.picSpaceSize, read.picMargin})
        Assert.False(read.picPagecount)
        Assert.False(read.picBorder)
        Assert.Equal(SlideExporter.SaveType.Type_Html2, read.WebType)
    End Sub

    <Fact>
    Public Sub ReadSettingsReplacesMissingAndOutOfRangeValues()
        RemoveIni()
        Dim ini As New Classini
        For Each pair As String() In {({"doc", "Language", "klingon"}), ({"doc", "Worktype", "0"}), ({"font", "fontTitleSize", "22"}),
                                      ({"font", "fontsubTitleSize", "3"}), ({"font", "fontBodySize", "abc"}), ({"font", "fontBodyBold", "1"}),
                                      ({"image", "PicType", "6"}), ({"image", "Combintype", "9"}), ({"image", "PicWidth", "640"}),
                                      ({"image", "PicHeight", "5000"}), ({"image", "PicSpaceSize", "25"}), ({"image", "PicMargin", "60"}),
                                      ({"image", "WebType", "0"})}
            ini.WriteIniValue(pair(0), pair(1), pair(2), IniPath)
        Next

        ' These flags start False, so reading them True later shows that ReadSettings set them
        ' from absent keys.
        Dim read As New ClassPptSet With {.OpenFile = False, .wordPic = False, .picBorder = False}
        read.ReadSettings()
        ' An unknown language falls back to chinese.
        Assert.Equal("chinese", read.Language)
        Assert.Equal(SlideExporter.SaveType.Type_Txt, read.TxtType)
        Assert.Equal(SlideExporter.SaveType.Type_Doc_Wordonly, read.WordType)
        ' Font sizes 22 and 3 and the non-number abc all become 10, while 16, 12 and 8 were kept
        ' in the test above.
        Assert.Equal({10, 10, 10}, {read.fontTitle.FontSize, read.fontsubTitle.FontSize, read.fontBody.FontSize})
        Assert.Equal("宋体", read.fontTitle.FontName)
        ' A bold value of 1 does not read as bold.
        Assert.False(read.fontBody.FontBold)
        ' A flag that is missing from the file reads as set.
        Assert.True(read.OpenFile And read.wordPic And read.picBorder And read.fontTitle.FontBold)
        ' PicType 6, Combintype 9 and WebType 0 fall back to Jpg_All, ThreeByTwo and Html; width
        ' 640 and height 5000 become 1024 and 768, and spacing 25 and margin 60 both become 20.
        Assert.Equal(SlideExporter.SaveType.Type_Jpg_All, read.PicType)
        Assert.Equal(SlideExporter.PicCombinSet.ThreeByTwo, read.Combintype)
        Assert.Equal({1024, 768, 20, 20}, {read.PicWidth, read.PicHeight, read.picSpaceSize, read.picMargin})
        Assert.Equal(SlideExporter.SaveType.Type_Html, read.WebType)
    End Sub

    <Fact>
    Public Sub FirstReadCreatesTheFileWithDefaultsAndTheLocalesLanguage()
        RemoveIni()
        Dim lang As String = Environment.GetEnvironmentVariable("LANG")
        ' LANG is process-wide, so it is restored in Finally; with zh_CN set, the first read picks
        ' chinese.
        Environment.SetEnvironmentVariable("LANG", "zh_CN.UTF-8")
        Try
            Dim first As New ClassPptSet
            first.ReadSettings()
            Assert.Equal("chinese", first.Language)
        Finally
            Environment.SetEnvironmentVariable("LANG", lang)
        End Try

        Dim ini As New Classini
        ' The first read wrote a value for each of these keys, not only for Language.
        Assert.Equal({"chinese", "1", "4", "2", "1024", "768", "20", "20", "6"},
                     {ini.ReadIniValue("doc", "Language", IniPath), ini.ReadIniValue("doc", "Worktype", IniPath),
                      ini.ReadIniValue("image", "PicType", IniPath), ini.ReadIniValue("image", "Combintype", IniPath),
                      ini.ReadIniValue("image", "PicWidth", IniPath), ini.ReadIniValue("image", "PicHeight", IniPath),
                      ini.ReadIniValue("image", "PicSpaceSize", IniPath), ini.ReadIniValue("image", "PicMargin", IniPath),
                      ini.ReadIniValue("image", "WebType", IniPath)})
    End Sub

End Class
