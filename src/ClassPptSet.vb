' Holds the slide export options (document, text, Word, font, image and web output settings) in
' fields behind plain properties, and persists them to ppt2.ini in the application's startup
' folder through Classini. The constructor gives all fields except the language a default.
' ReadSettings then does one of two things: it loads and checks each stored key, or, when the file
' does not exist yet, it picks a language from the system locale and calls SaveSettings to create
' the file from the current field values. SaveSettings writes booleans as "0" or "1", sizes as
' decimal text and enums in numeric form. ReadSettings reverses this and replaces unparseable or
' out-of-range values with the same defaults the constructor uses.
Option Strict Off
Option Explicit On
Imports Microsoft.office.Interop.PowerPoint
Imports App.Utilities

Public Class ClassPptSet
    '文档保存設置
    '是否打開保存的文档
    Private bOpenFile As Boolean

    '文字語言
    Private lanStr As String

    Public Property OpenFile() As Boolean
        Get
            OpenFile = bOpenFile
        End Get
        Set(ByVal Value As Boolean)
            bOpenFile = Value
        End Set
    End Property

    ''' <summary>
    ''' The constructor leaves this unset. ReadSettings always sets it to "english" or "chinese",
    ''' and SaveSettings writes whatever it holds under the doc section's Language key.
    ''' </summary>
    Public Property Language() As String
        Get
            Language = lanStr
        End Get
        Set(ByVal Value As String)
            lanStr = Value
        End Set
    End Property
    Private liTxtType As SlideExporter.SaveType
    Public Property TxtType() As SlideExporter.SaveType
        Get
            TxtType = liTxtType
        End Get
        Set(ByVal Value As SlideExporter.SaveType)
            liTxtType = Value
        End Set
    End Property
    Private liWordType As SlideExporter.SaveType
    Public Property WordType() As SlideExporter.SaveType
        Get
            WordType = liWordType
        End Get
        Set(ByVal Value As SlideExporter.SaveType)
            liWordType = Value
        End Set
    End Property
    Private bWordPic As Boolean
    Public Property wordPic() As Boolean
        Get
            wordPic = bWordPic
        End Get
        Set(ByVal Value As Boolean)
            bWordPic = Value
        End Set
    End Property
    Private liFontTitle As ClassFont
    Public Property fontTitle() As ClassFont
        Get
            fontTitle = liFontTitle
        End Get
        Set(ByVal Value As ClassFont)
            liFontTitle = Value
        End Set
    End Property
    Private liFontsubTitle As ClassFont
    Public Property fontsubTitle() As ClassFont
        Get
            fontsubTitle = liFontsubTitle
        End Get
        Set(ByVal Value As ClassFont)
            liFontsubTitle = Value
        End Set
    End Property
    Private liFontBody As ClassFont
    Public Property fontBody() As ClassFont
        Get
            fontBody = liFontBody
        End Get
        Set(ByVal Value As ClassFont)
            liFontBody = Value
        End Set
    End Property
    Private bfontcolor As Boolean
    Public Property fontcolor() As Boolean
        Get
            fontcolor = bfontcolor
        End Get
        Set(ByVal Value As Boolean)
            bfontcolor = Value
        End Set
    End Property
    Private liPicType As SlideExporter.SaveType
    Public Property PicType() As SlideExporter.SaveType
        Get
            PicType = liPicType
        End Get
        Set(ByVal Value As SlideExporter.SaveType)
            liPicType = Value
        End Set
    End Property
    Private liCombintype As SlideExporter.PicCombinSet
    Public Property Combintype() As SlideExporter.PicCombinSet
        Get
            Combintype = liCombintype
        End Get
        Set(ByVal Value As SlideExporter.PicCombinSet)
            liCombintype = Value
        End Set
    End Property
    Private liPicWidth As Integer
    Public Property PicWidth() As Integer
        Get
            PicWidth = liPicWidth
        End Get
        Set(ByVal Value As Integer)
            liPicWidth = Value
        End Set
    End Property
    Private liPicHeight As Integer
    Public Property PicHeight() As Integer
        Get
            PicHeight = liPicHeight
        End Get
        Set(ByVal Value As Integer)
            liPicHeight = Value
        End Set
    End Property
    Private bPicPagecount As Boolean
    Public Property picPagecount() As Boolean
        Get
            picPagecount = bPicPagecount
        End Get
        Set(ByVal Value As Boolean)
            bPicPagecount = Value
        End Set
    End Property
    Private bPicBorder As Boolean
    Public Property picBorder() As Boolean
        Get
            picBorder = bPicBorder
        End Get
        Set(ByVal Value As Boolean)
            bPicBorder = Value
        End Set
    End Property
    Private iPicSpace As Integer
    Public Property picSpaceSize() As Integer
        Get
            picSpaceSize = iPicSpace
        End Get
        Set(ByVal Value As Integer)
            iPicSpace = Value
        End Set
    End Property
    Private iPicMargin As Integer
    Public Property picMargin() As Integer
        Get
            picMargin = iPicMargin
        End Get
        Set(ByVal Value As Integer)
            iPicMargin = Value
        End Set
    End Property


    Private liWebType As SlideExporter.SaveType
    Public Property WebType() As SlideExporter.SaveType
        Get
            WebType = liWebType
        End Get
        Set(ByVal Value As SlideExporter.SaveType)
            liWebType = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts with the values that ReadSettings falls back to, so that the first SaveSettings writes
    ''' them.
    ''' </summary>
    Public Sub New()
        bOpenFile = True
        liTxtType = SlideExporter.SaveType.Type_Txt
        liWordType = SlideExporter.SaveType.Type_Doc_Wordonly
        bWordPic = True
        ' Title and subtitle default to bold and the body to regular, all at size 10 in the same
        ' face. These match the fallbacks in ReadSettings, which uses 10 for any size outside 4 to
        ' 20.
        liFontTitle = New ClassFont("宋体", 10, True)
        liFontsubTitle = New ClassFont("宋体", 10, True)
        liFontBody = New ClassFont("宋体", 10, False)
        bfontcolor = True
        liPicType = SlideExporter.SaveType.Type_Jpg_All
        liCombintype = SlideExporter.PicCombinSet.ThreeByTwo
        liPicWidth = 1024
        liPicHeight = 768
        bPicPagecount = True
        bPicBorder = True
        iPicSpace = 20
        iPicMargin = 20
        liWebType = SlideExporter.SaveType.Type_Html
    End Sub

    ''' <summary>
    ''' Writes every field except TxtType to the doc, font and image sections through one Classini
    ''' instance, one key per call. The key names are the ones ReadSettings looks up, so renaming a
    ''' key here needs the same change there.
    ''' </summary>
    Public Sub SaveSettings()
        Dim strPath As String
        ' ReadSettings builds the same path from Application.StartupPath, so both methods always
        ' use the file beside the executable.
        strPath = System.Windows.Forms.Application.StartupPath & "\ppt2.ini"

        Dim writeini As New Classini
        Dim bl As String = ""
        ' Booleans are stored as "0" or "1". ReadSettings treats only "0" as False, so any other
        ' text reads back as True.
        If Me.bOpenFile = False Then
            bl = "0"
        Else
            bl = "1"
        End If
        writeini.WriteIniValue("doc", "bOpenFile", bl, strPath)

        writeini.WriteIniValue("doc", "Language", lanStr, strPath)

        ' A constant "1" is written here rather than liTxtType, and ReadSettings never reads this
        ' key.
        writeini.WriteIniValue("doc", "textype", "1", strPath)
        ' liWordType is passed as an enum. Under Option Strict Off it becomes its numeric string,
        ' which is what the Worktype check in ReadSettings compares against.
        writeini.WriteIniValue("doc", "Worktype", liWordType, strPath)
        If Me.bWordPic = False Then
            bl = "0"
        Else
            bl = "1"
        End If
        writeini.WriteIniValue("doc", "bWordPic", bl, strPath)

        '字體設置
        writeini.WriteIniValue("font", "fontTitleName", SystemTools.ToHexString(liFontTitle.FontName), strPath)
        ' The font name, on the line above, goes through SystemTools.ToHexString, and ReadSettings
        ' decodes it with FromHexStringOrDefault. The size is plain decimal text.
        writeini.WriteIniValue("font", "fontTitleSize", liFontTitle.FontSize.ToString, strPath)
        If Me.liFontTitle.FontBold = False Then
            bl = "0"
        Else
            bl = "1"
        End If
        writeini.WriteIniValue("font", "fontTitleBold", bl, strPath)

        writeini.WriteIniValue("font", "fontsubTitleName", SystemTools.ToHexString(liFontsubTitle.FontName), strPath)
        writeini.WriteIniValue("font", "fontsubTitleSize", liFontsubTitle.FontSize.ToString, strPath)
        If Me.liFontsubTitle.FontBold = False Then
            bl = "0"
        Else
            bl = "1"
        End If
        writeini.WriteIniValue("font", "fontsubTitleBold", bl, strPath)

        writeini.WriteIniValue("font", "fontBodyName", SystemTools.ToHexString(liFontBody.FontName), strPath)
        writeini.WriteIniValue("font", "fontBodySize", liFontBody.FontSize.ToString, strPath)
        If Me.liFontBody.FontBold = False Then
            bl = "0"
        Else
            bl = "1"
        End If
        writeini.WriteIniValue("font", "fontBodyBold", bl, strPath)

        If Me.bfontcolor = False Then
            bl = "0"
        Else
            bl = "1"
        End If
        writeini.WriteIniValue("font", "fontcolor", bl, strPath)

        '图形设置
        writeini.WriteIniValue("image", "PicType", liPicType, strPath)

        writeini.WriteIniValue("image", "Combintype", liCombintype, strPath)

        ' PicWidth is passed as an Integer and converted implicitly, giving the same decimal text
        ' as the ToString used for PicHeight.
        writeini.WriteIniValue("image", "PicWidth", liPicWidth, strPath)

        writeini.WriteIniValue("image", "PicHeight", liPicHeight.ToString, strPath)

        If Me.bPicPagecount = False Then
            bl = "0"
        Else
            bl = "1"
        End If
        writeini.WriteIniValue("image", "PicPagecount", bl, strPath)


        If Me.bPicBorder = False Then
            bl = "0"
        Else
            bl = "1"
        End If
        writeini.WriteIniValue("image", "PicBorder", bl, strPath)

        writeini.WriteIniValue("image", "PicSpaceSize", iPicSpace.ToString, strPath)

        writeini.WriteIniValue("image", "PicMargin", iPicMargin.ToString, strPath)

        writeini.WriteIniValue("image", "WebType", liWebType, strPath)
    End Sub

    ''' <summary>
    ''' Loads the stored keys into the fields. Each value is checked on its own, so one bad entry
    ''' resets only that setting. When the file is missing, it writes a new file instead and changes
    ''' only the language.
    ''' </summary>
    Public Sub ReadSettings()
        Dim strvalue As String

        Dim strpath As String
        strpath = System.Windows.Forms.Application.StartupPath & "\ppt2.ini"
        ' On first run only the language is decided here. SaveSettings then writes it together
        ' with the current values of every other field, and the method returns without reading
        ' anything.
        If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\ppt2.ini") = False Then
            Try
                ' A locale ID of 2052 maps to "chinese" and any other ID to "english". If the
                ' lookup throws, English is used as well.
                Select Case SystemTools.GetSystemDefaultLCID()
                    Case 2052
                        lanStr = "chinese"
                    Case Else
                        lanStr = "english"
                End Select
            Catch ex As Exception
                lanStr = "english"
            End Try

            SaveSettings()
            Exit Sub
        End If

        Dim readini As New Classini
        Dim bl As String = ""
        ' Only a stored "0" gives False; any other content gives True, which is also the
        ' constructor's default.
        If readini.ReadIniValue("doc", "bOpenFile", strpath) = "0" Then
            bOpenFile = False
        Else
            bOpenFile = True
        End If


        ' Options stores "english" or "chinese": only an exact "english" stays English, and any
        ' other stored language becomes "chinese".
        If readini.ReadIniValue("doc", "Language", strpath) = "english" Then
            lanStr = "english"
        Else
            lanStr = "chinese"
        End If

        ' TxtType always comes back as Type_Txt, whatever it held before the last save.
        liTxtType = SlideExporter.SaveType.Type_Txt

        ' WordType is read from the Worktype key that SaveSettings writes. Only the strings 1, 2 and 3
        ' (the three Type_Doc values) are accepted, and any other value, including an empty one,
        ' falls back to Type_Doc_Wordonly.
        bl = readini.ReadIniValue("doc", "Worktype", strpath)
        Select Case bl
            Case "1", "2", "3"
                ' Under Option Strict Off, CType turns text such as "2" into the number and then
                ' into the enum member with that value.
                liWordType = CType(bl, SlideExporter.SaveType)
            Case Else
                liWordType = SlideExporter.SaveType.Type_Doc_Wordonly
        End Select

        If readini.ReadIniValue("doc", "bWordPic", strpath) = "0" Then
            bWordPic = False
        Else
            bWordPic = True
        End If

        ' An empty name falls back to the default face directly. A non-empty one is hex-decoded,
        ' with the default face passed as the fallback argument of FromHexStringOrDefault.
        strvalue = readini.ReadIniValue("font", "fontTitleName", strpath)
        If strvalue = "" Then
            liFontTitle.FontName = "宋体"
        Else
            liFontTitle.FontName = SystemTools.FromHexStringOrDefault(strvalue, "宋体")
        End If

        strvalue = readini.ReadIniValue("font", "fontTitleSize", strpath)
        ' Integer.Parse throws on empty or non-numeric text, and the Catch resets the size to 10.
        ' A parsed value outside 4 to 20 also becomes 10. For example, "12" stays 12, while "24"
        ' and "abc" both become 10.
        Try
            liFontTitle.FontSize = Integer.Parse(strvalue)
            If liFontTitle.FontSize < 4 Or liFontTitle.FontSize > 20 Then
                liFontTitle.FontSize = 10
            End If
        Catch ex As Exception
            liFontTitle.FontSize = 10
        End Try
        If readini.ReadIniValue("font", "fontTitleBold", strpath) = "0" Then
            liFontTitle.FontBold = False
        Else
            liFontTitle.FontBold = True
        End If

        ' The subtitle and body fonts repeat the title's handling of name and size, with the same
        ' default face and the same 4 to 20 range.
        strvalue = readini.ReadIniValue("font", "fontsubTitleName", strpath)
        If strvalue = "" Then
            liFontsubTitle.FontName = "宋体"
        Else
            liFontsubTitle.FontName = SystemTools.FromHexStringOrDefault(strvalue, "宋体")
        End If

        strvalue = readini.ReadIniValue("font", "fontsubTitleSize", strpath)
        Try
            liFontsubTitle.FontSize = Integer.Parse(strvalue)
            If liFontsubTitle.FontSize < 4 Or liFontsubTitle.FontSize > 20 Then
                liFontsubTitle.FontSize = 10
            End If
        Catch ex As Exception
            liFontsubTitle.FontSize = 10
        End Try
        ' The subtitle keeps its stored bold flag, just as the title does.
        If readini.ReadIniValue("font", "fontsubTitleBold", strpath) = "0" Then
            liFontsubTitle.FontBold = False
        Else
            liFontsubTitle.FontBold = True
        End If

        strvalue = readini.ReadIniValue("font", "fontBodyName", strpath)
        If strvalue = "" Then
            liFontBody.FontName = "宋体"
        Else
            liFontBody.FontName = SystemTools.FromHexStringOrDefault(strvalue, "宋体")
        End If

        strvalue = readini.ReadIniValue("font", "fontBodySize", strpath)
        Try
            liFontBody.FontSize = Integer.Parse(strvalue)
            If liFontBody.FontSize < 4 Or liFontBody.FontSize > 20 Then
                liFontBody.FontSize = 10
            End If
        Catch ex As Exception
            liFontBody.FontSize = 10
        End Try

        ' The stored fontBodyBold key is not read, so the body font always loads as regular.
        liFontBody.FontBold = False

        ' fontcolor follows the same rule as the other flags: only "0" turns it off.
        If readini.ReadIniValue("font", "fontcolor", strpath) = "0" Then
            bfontcolor = False
        Else
            bfontcolor = True
        End If

        bl = readini.ReadIniValue("image", "PicType", strpath)
        Select Case bl
            ' Option Strict Off lets SaveSettings write enums in their numeric form, so they are
            ' matched here against CType(enum, String), which is also numeric. Only Type_Jpg_All
            ' and Type_Jpg_Combin are accepted; anything else becomes Type_Jpg_All.
            Case CType(SlideExporter.SaveType.Type_Jpg_All, String), CType(SlideExporter.SaveType.Type_Jpg_Combin, String)
                liPicType = CType(bl, SlideExporter.SaveType)
            Case Else
                liPicType = SlideExporter.SaveType.Type_Jpg_All
        End Select
        ' Five layouts are accepted by matching their numeric strings. Any other stored value,
        ' such as a number outside the enum, becomes ThreeByTwo.
        bl = readini.ReadIniValue("image", "Combintype", strpath)
        Select Case bl
            Case CType(SlideExporter.PicCombinSet.TwoByTwo, String), _
                CType(SlideExporter.PicCombinSet.TwoByThree, String), _
                CType(SlideExporter.PicCombinSet.ThreeByThree, String), _
                CType(SlideExporter.PicCombinSet.FourByThree, String), _
                CType(SlideExporter.PicCombinSet.ThreeByTwo, String)
                ' The matched string is converted to the enum through its numeric value, so the
                ' stored text must be exactly one of the five numbers above.
                liCombintype = CType(bl, SlideExporter.PicCombinSet)
            Case Else
                liCombintype = SlideExporter.PicCombinSet.ThreeByTwo
        End Select

        ' A parse failure or a width outside 800 to 3200 gives 1024. For example, "640" becomes
        ' 1024 while "1920" is kept.
        strvalue = readini.ReadIniValue("image", "PicWidth", strpath)
        Try
            liPicWidth = Integer.Parse(strvalue)
            If liPicWidth < 800 Or liPicWidth > 3200 Then
                liPicWidth = 1024
            End If
        Catch ex As Exception
            liPicWidth = 1024
        End Try

        ' Height uses the range 600 to 3200 with 768 as the fallback, so "600" is kept but "480"
        ' becomes 768.
        strvalue = readini.ReadIniValue("image", "PicHeight", strpath)
        Try
            liPicHeight = Integer.Parse(strvalue)
            If liPicHeight < 600 Or liPicHeight > 3200 Then
                liPicHeight = 768
            End If
        Catch ex As Exception
            liPicHeight = 768
        End Try

        ' The page-count and border flags follow the same rule as the others: only a stored "0"
        ' turns them off.
        If readini.ReadIniValue("image", "PicPagecount", strpath) = "0" Then
            bPicPagecount = False
        Else
            bPicPagecount = True
        End If

        If readini.ReadIniValue("image", "PicBorder", strpath) = "0" Then
            bPicBorder = False
        Else
            bPicBorder = True
        End If


        ' Spacing is limited to 0 to 20 and the margin below to 0 to 50, and both fall back to 20.
        ' So a stored spacing of 25 loads as 20, while a margin of 25 is kept.
        strvalue = readini.ReadIniValue("image", "PicSpaceSize", strpath)
        Try
            iPicSpace = Integer.Parse(strvalue)
            If iPicSpace < 0 Or iPicSpace > 20 Then
                iPicSpace = 20
            End If
        Catch ex As Exception
            iPicSpace = 20
        End Try

        strvalue = readini.ReadIniValue("image", "PicMargin", strpath)
        Try
            iPicMargin = Integer.Parse(strvalue)
            If iPicMargin < 0 Or iPicMargin > 50 Then
                iPicMargin = 20
            End If
        Catch ex As Exception
            iPicMargin = 20
        End Try

        ' Only the strings 6, 7 and 8 (Type_Html, Type_Mht, Type_Html2) are accepted, and anything
        ' else becomes Type_Html.
        bl = readini.ReadIniValue("image", "WebType", strpath)
        Select Case bl
            Case "6", "7", "8"
                ' The accepted string becomes the enum member through its numeric value, as for
                ' WordType. Type_Html is also the constructor's default, so the first save and a
                ' bad value give the same result.
                liWebType = CType(bl, SlideExporter.SaveType)
            Case Else
                liWebType = SlideExporter.SaveType.Type_Html
        End Select
    End Sub

End Class
