' Stand-in for Microsoft.Office.Interop.PowerPoint: there is no PowerPoint and no COM here. Open
' reads a .pptx itself (a zip of Open XML): slides in order, their shapes with type, text by
' paragraphs and characters with font, tables and pictures, and the slide size. Nothing is drawn:
' Slide.Export writes a blank slide-sized picture, Shape.Export a picture shape's own image (other
' shapes a blank one), and SaveCopyAs an HTML page of the slides' text or that page as an MHT archive.
Imports System.IO.Compression
Imports System.Drawing.Imaging
Imports Microsoft.Office.Core
Imports <xmlns:p="http://schemas.openxmlformats.org/presentationml/2006/main">
Imports <xmlns:a="http://schemas.openxmlformats.org/drawingml/2006/main">
Imports <xmlns:r="http://schemas.openxmlformats.org/officeDocument/2006/relationships">
Imports <xmlns:rel="http://schemas.openxmlformats.org/package/2006/relationships">

Namespace Global.Microsoft.Office.Interop.PowerPoint

    Public Enum PpShapeFormat
        ppShapeFormatJPG = 1
    End Enum

    Public Enum PpPlaceholderType
        ppPlaceholderTitle = 1
        ppPlaceholderBody = 2
        ppPlaceholderCenterTitle = 3
        ppPlaceholderSubtitle = 4
        ppPlaceholderObject = 7
    End Enum

    Public Enum PpSaveAsFileType
        ppSaveAsHTML = 12
        ppSaveAsWebArchive = 20
    End Enum

    Public Class Application
        Public ReadOnly Property Presentations As New Presentations

        ''' <summary>
        ''' Quit does nothing in this stub, unlike PowerPoint, where it closes the application.
        ''' </summary>
        Public Sub Quit()
        End Sub
    End Class

    Public Class Presentations
        ''' <summary>
        ''' ReadOnly, Untitled and WithWindow are ignored here and no window is ever opened, whereas
        ''' PowerPoint honours them and shows the presentation in a window when WithWindow is
        ''' msoTrue.
        ''' </summary>
        Public Function Open(ByVal FileName As String, Optional ByVal [ReadOnly] As MsoTriState = MsoTriState.msoFalse, Optional ByVal Untitled As MsoTriState = MsoTriState.msoFalse, Optional ByVal WithWindow As MsoTriState = MsoTriState.msoTrue) As Presentation
            Return New Presentation(FileName)
        End Function
    End Class

    Public Class Presentation
        Public ReadOnly Property Slides As New Slides
        Public ReadOnly Property PageSetup As New PageSetup
        Public Property Saved As MsoTriState
        Private ReadOnly name As String

        Friend Sub New(ByVal fileName As String)
            name = Path.GetFileNameWithoutExtension(fileName)
            Dim parts As New Dictionary(Of String, Byte())(StringComparer.OrdinalIgnoreCase)
            Using zip As New ZipArchive(File.OpenRead(fileName), ZipArchiveMode.Read)
                For Each entry As ZipArchiveEntry In zip.Entries
                    Using data As New MemoryStream, s As Stream = entry.Open()
                        s.CopyTo(data)
                        parts(entry.FullName) = data.ToArray()
                    End Using
                Next
            End Using
            Dim package As New OpenXmlPackage(parts)
            Dim pres As XDocument = package.Xml("ppt/presentation.xml")
            PageSetup.SlideWidth = CSng(pres...<p:sldSz>.@cx) / 12700
            PageSetup.SlideHeight = CSng(pres...<p:sldSz>.@cy) / 12700
            Dim rels As Dictionary(Of String, String) = package.Relations("ppt/presentation.xml")
            For Each id As XElement In pres...<p:sldId>
                Slides.List.Add(New Slide(package, rels(id.@r:id), Me))
            Next
        End Sub

        ''' <summary>
        ''' EmbedTrueTypeFonts is ignored in this stub, unlike PowerPoint, which embeds the fonts
        ''' when it is msoTrue.
        ''' </summary>
        Public Sub SaveCopyAs(ByVal FileName As String, ByVal FileFormat As PpSaveAsFileType, Optional ByVal EmbedTrueTypeFonts As MsoTriState = MsoTriState.msoFalse)
            Dim page As New Text.StringBuilder
            page.Append("<!DOCTYPE html><html><head><meta charset=""utf-8""><title>").Append(Net.WebUtility.HtmlEncode(name)).AppendLine("</title></head><body>")
            For Each sld As Slide In Slides.List
                page.AppendLine("<div class=""slide"">")
                For Each shp As Shape In sld.Shapes.List
                    If shp.HasTable Then
                        page.AppendLine("<table border=""1"">")
                        For Each row As List(Of Shape) In shp.Table.Cells
                            page.Append("<tr>")
                            For Each cellShape As Shape In row
                                page.Append("<td>").Append(Html(cellShape.TextFrame.TextRange.Text)).Append("</td>")
                            Next
                            page.AppendLine("</tr>")
                        Next
                        page.AppendLine("</table>")
                    ElseIf shp.HasTextFrame AndAlso shp.TextFrame.HasText Then
                        For Each para As String In shp.TextFrame.TextRange.Text.Split(ChrW(13))
                            page.Append("<p>").Append(Html(para)).AppendLine("</p>")
                        Next
                    End If
                Next
                page.AppendLine("</div><hr>")
            Next
            page.AppendLine("</body></html>")
            If FileFormat = PpSaveAsFileType.ppSaveAsWebArchive Then
                Dim body As String = Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(page.ToString()), Base64FormattingOptions.InsertLineBreaks)
                File.WriteAllText(FileName, "MIME-Version: 1.0" & vbCrLf &
                    "Content-Type: multipart/related; boundary=""----=_NextPart_ppt""; type=""text/html""" & vbCrLf & vbCrLf &
                    "------=_NextPart_ppt" & vbCrLf & "Content-Type: text/html; charset=""utf-8""" & vbCrLf &
                    "Content-Transfer-Encoding: base64" & vbCrLf & "Content-Location: file:///" & name & ".htm" & vbCrLf & vbCrLf &
                    body & vbCrLf & vbCrLf & "------=_NextPart_ppt--" & vbCrLf)
            Else
                File.WriteAllText(FileName, page.ToString())
            End If
        End Sub

        Private Shared Function Html(ByVal text As String) As String
            Return Net.WebUtility.HtmlEncode(text).Replace(ChrW(11), "<br>")
        End Function

        ''' <summary>
        ''' Close does nothing here, unlike PowerPoint, where it closes the presentation.
        ''' </summary>
        Public Sub Close()
        End Sub
    End Class

    Public Class PageSetup
        Public Property SlideWidth As Single
        Public Property SlideHeight As Single
    End Class

    Public Class Slides
        Friend ReadOnly List As New List(Of Slide)

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        ''' <summary>
        ''' Index must be a number here, since CInt throws on other text, while PowerPoint also
        ''' accepts a slide's name.
        ''' </summary>
        Public Function Item(ByVal Index As Object) As Slide
            Return List(CInt(Index) - 1)
        End Function
    End Class

    Public Class Slide
        Public ReadOnly Property Shapes As New Shapes
        Private ReadOnly owner As Presentation

        Friend Sub New(ByVal package As OpenXmlPackage, ByVal part As String, ByVal owner As Presentation)
            Me.owner = owner
            Dim theme As XDocument = package.Theme(part)
            Dim rels As Dictionary(Of String, String) = package.Relations(part)
            For Each el As XElement In package.Xml(part).<p:sld>.<p:cSld>.<p:spTree>.Elements()
                If {"sp", "cxnSp", "pic", "graphicFrame", "grpSp"}.Contains(el.Name.LocalName) Then
                    Shapes.List.Add(New Shape(el, package, rels, theme))
                End If
            Next
        End Sub

        ''' <summary>Writes a blank white picture of the slide's size (96 dpi) in the format named.</summary>
        Public Sub Export(ByVal FileName As String, ByVal FilterName As String)
            Dim format As ImageFormat
            Select Case FilterName.ToUpperInvariant()
                Case "JPG", "JPEG" : format = ImageFormat.Jpeg
                Case "PNG" : format = ImageFormat.Png
                Case "GIF" : format = ImageFormat.Gif
                Case "BMP" : format = ImageFormat.Bmp
                Case Else : Throw New ArgumentException("Unknown export filter: " & FilterName)
            End Select
            Shape.SaveBlank(FileName, CInt(owner.PageSetup.SlideWidth * 96 / 72), CInt(owner.PageSetup.SlideHeight * 96 / 72), format)
        End Sub
    End Class

    Public Class Shapes
        Friend ReadOnly List As New List(Of Shape)

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Public Function Item(ByVal Index As Object) As Shape
            Return List(CInt(Index) - 1)
        End Function

        Public ReadOnly Property HasTitle As MsoTriState
            Get
                Return Tri(List.Exists(Function(s) s.Type = MsoShapeType.msoPlaceholder AndAlso
                    (s.PlaceholderFormat.Type = PpPlaceholderType.ppPlaceholderTitle OrElse s.PlaceholderFormat.Type = PpPlaceholderType.ppPlaceholderCenterTitle)))
            End Get
        End Property
    End Class

    Public Class Shape
        Public ReadOnly Property Type As MsoShapeType
        ''' <summary>
        ''' Every autoshape other than a rectangle reports msoShapeNotPrimitive in this stub, unlike
        ''' PowerPoint, which gives its own preset type, such as msoShapeOval for an ellipse.
        ''' </summary>
        Public ReadOnly Property AutoShapeType As MsoAutoShapeType = MsoAutoShapeType.msoShapeNotPrimitive
        Public ReadOnly Property TextFrame As TextFrame
        Public ReadOnly Property Table As Table
        Private ReadOnly placeholder As PlaceholderFormat
        Private ReadOnly imageBytes As Byte()
        Private ReadOnly widthPx As Integer = 1, heightPx As Integer = 1

        Friend Sub New(ByVal frame As TextFrame)
            TextFrame = frame
        End Sub

        Friend Sub New(ByVal el As XElement, ByVal package As OpenXmlPackage, ByVal rels As Dictionary(Of String, String), ByVal theme As XDocument)
            Dim ext As XElement = el.Descendants().Where(Function(x) x.Name.LocalName = "xfrm").Elements(GetXmlNamespace(a) + "ext").FirstOrDefault()
            If ext IsNot Nothing Then
                widthPx = Math.Max(1, CInt(CLng(ext.@cx) \ 9525))
                heightPx = Math.Max(1, CInt(CLng(ext.@cy) \ 9525))
            End If
            ' Only an sp element can become msoPlaceholder here; PowerPoint also reports a
            ' picture, table or chart set into a placeholder as msoPlaceholder, with its kind in
            ' PlaceholderFormat.ContainedType.
            Dim ph As XElement = el.Elements().<p:nvPr>.<p:ph>.FirstOrDefault()
            Select Case el.Name.LocalName
                Case "sp"
                    If ph IsNot Nothing Then
                        Type = MsoShapeType.msoPlaceholder
                        placeholder = New PlaceholderFormat(ph.@type)
                    ElseIf el.<p:nvSpPr>.<p:cNvSpPr>.@txBox = "1" Then
                        Type = MsoShapeType.msoTextBox
                    Else
                        Type = MsoShapeType.msoAutoShape
                        If el...<a:prstGeom>.@prst = "rect" Then AutoShapeType = MsoAutoShapeType.msoShapeRectangle
                    End If
                    Dim isTitle As Boolean = placeholder IsNot Nothing AndAlso placeholder.Type <> PpPlaceholderType.ppPlaceholderObject AndAlso placeholder.Type <> PpPlaceholderType.ppPlaceholderBody AndAlso placeholder.Type <> PpPlaceholderType.ppPlaceholderSubtitle
                    TextFrame = New TextFrame(el.<p:txBody>.FirstOrDefault(), theme, isTitle)
                Case "cxnSp"
                    Type = MsoShapeType.msoAutoShape
                Case "pic"
                    Type = MsoShapeType.msoPicture
                    Dim id As String = el...<a:blip>.@r:embed
                    If id IsNot Nothing AndAlso rels.ContainsKey(id) Then imageBytes = package.Part(rels(id))
                Case "grpSp"
                    ' A group keeps none of its member shapes in this stub, while PowerPoint lists
                    ' them in GroupItems.
                    Type = MsoShapeType.msoGroup
                Case Else
                    Dim uri As String = el...<a:graphicData>.@uri
                    If el...<a:tbl>.Any() Then
                        Type = MsoShapeType.msoTable
                        Table = New Table(el...<a:tbl>.First(), theme)
                    ElseIf uri.Contains("chart") Then
                        Type = MsoShapeType.msoChart
                    ElseIf uri.Contains("diagram") Then
                        Type = MsoShapeType.msoSmartArt
                    Else
                        Type = MsoShapeType.msoEmbeddedOLEObject
                    End If
            End Select
        End Sub

        Public ReadOnly Property HasTextFrame As MsoTriState
            Get
                Return Tri(TextFrame IsNot Nothing)
            End Get
        End Property

        Public ReadOnly Property HasTable As MsoTriState
            Get
                Return Tri(Table IsNot Nothing)
            End Get
        End Property

        Public ReadOnly Property PlaceholderFormat As PlaceholderFormat
            Get
                If placeholder Is Nothing Then Throw New InvalidOperationException("This shape is not a placeholder.")
                Return placeholder
            End Get
        End Property

        ''' <summary>A picture shape writes its own image; any other shape a blank picture of its size.</summary>
        Public Sub Export(ByVal PathName As String, ByVal Filter As PpShapeFormat)
            ' Filter is ignored and JPEG is always written, and a picture is saved at its image's
            ' own pixel size, whereas PowerPoint writes the format Filter names and renders the
            ' shape as it appears on the slide.
            If imageBytes Is Nothing Then
                SaveBlank(PathName, widthPx, heightPx, ImageFormat.Jpeg)
            Else
                Using bmp As Image = Drawing.Image.FromStream(New MemoryStream(imageBytes))
                    bmp.Save(PathName, ImageFormat.Jpeg)
                End Using
            End If
        End Sub

        Friend Shared Sub SaveBlank(ByVal fileName As String, ByVal width As Integer, ByVal height As Integer, ByVal format As ImageFormat)
            Using bmp As New Bitmap(width, height), g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                bmp.Save(fileName, format)
            End Using
        End Sub
    End Class

    Public Class PlaceholderFormat
        Public ReadOnly Property Type As PpPlaceholderType

        ''' <summary>
        ''' Date, footer, slide-number, picture, chart and other kinds all come out as
        ''' ppPlaceholderObject in this stub, while PowerPoint names each one, such as
        ''' ppPlaceholderDate or ppPlaceholderFooter.
        ''' </summary>
        Friend Sub New(ByVal kind As String)
            Select Case kind
                Case "title" : Type = PpPlaceholderType.ppPlaceholderTitle
                Case "ctrTitle" : Type = PpPlaceholderType.ppPlaceholderCenterTitle
                Case "subTitle" : Type = PpPlaceholderType.ppPlaceholderSubtitle
                Case "body" : Type = PpPlaceholderType.ppPlaceholderBody
                Case Else : Type = PpPlaceholderType.ppPlaceholderObject
            End Select
        End Sub
    End Class

    Public Class Table
        Friend ReadOnly Cells As New List(Of List(Of Shape))
        Public ReadOnly Property Rows As New Counted
        Public ReadOnly Property Columns As New Counted

        Friend Sub New(ByVal tbl As XElement, ByVal theme As XDocument)
            Columns.Count = tbl.<a:tblGrid>.<a:gridCol>.Count()
            For Each tr As XElement In tbl.<a:tr>
                Cells.Add(tr.<a:tc>.Select(Function(tc) New Shape(New TextFrame(tc.<a:txBody>.FirstOrDefault(), theme, False))).ToList())
            Next
            Rows.Count = Cells.Count
        End Sub

        Public Function Cell(ByVal Row As Integer, ByVal Column As Integer) As Cell
            Return New Cell(Cells(Row - 1)(Column - 1))
        End Function
    End Class

    ''' <summary>The Rows and Columns of a table, of which ppt2 reads only the count.</summary>
    Public Class Counted
        Public Property Count As Integer
    End Class

    Public Class Cell
        Public ReadOnly Property Shape As Shape

        Friend Sub New(ByVal shape As Shape)
            Me.Shape = shape
        End Sub
    End Class

    Public Class TextFrame
        Public ReadOnly Property TextRange As TextRange

        ''' <summary>Paragraphs end in a carriage return and line breaks are vertical tabs, as in PowerPoint.</summary>
        Friend Sub New(ByVal body As XElement, ByVal theme As XDocument, ByVal isTitle As Boolean)
            Dim chars As New List(Of TextChar)
            If body IsNot Nothing Then
                For Each para As XElement In body.<a:p>
                    If para IsNot body.<a:p>.First() Then chars.Add(New TextChar(ChrW(13), If(chars.Count = 0, New Font, chars.Last().Font)))
                    For Each run As XElement In para.Elements()
                        Dim font As Font = Font.FromRunProperties(run.<a:rPr>.FirstOrDefault(), theme, isTitle)
                        If run.Name.LocalName = "br" Then
                            chars.Add(New TextChar(ChrW(11), font))
                        ElseIf run.<a:t>.Any() Then
                            chars.AddRange(run.<a:t>.Value.Select(Function(c) New TextChar(c, font)))
                        End If
                    Next
                Next
            End If
            TextRange = New TextRange(chars, False)
        End Sub

        Public ReadOnly Property HasText As MsoTriState
            Get
                Return Tri(TextRange.Text <> "")
            End Get
        End Property
    End Class

    Friend Class TextChar
        Friend ReadOnly Ch As Char
        Friend ReadOnly Font As Font

        Friend Sub New(ByVal ch As Char, ByVal font As Font)
            Me.Ch = ch
            Me.Font = font
        End Sub
    End Class

    ''' <summary>
    ''' A run of characters; Count counts characters in a range made by Characters and paragraphs in
    ''' any other.
    ''' </summary>
    Public Class TextRange
        Private ReadOnly chars As List(Of TextChar)
        Private ReadOnly byCharacter As Boolean

        Friend Sub New(ByVal chars As List(Of TextChar), ByVal byCharacter As Boolean)
            Me.chars = chars
            Me.byCharacter = byCharacter
        End Sub

        Public ReadOnly Property Text As String
            Get
                Return New String(chars.Select(Function(c) c.Ch).ToArray())
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return If(byCharacter, chars.Count, Split().Count)
            End Get
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return If(chars.Count = 0, New Font, chars(0).Font)
            End Get
        End Property

        Public Function Paragraphs(Optional ByVal Start As Integer = -1, Optional ByVal Length As Integer = -1) As TextRange
            Return Part(Split(), Start, Length, False)
        End Function

        Public Function Characters(Optional ByVal Start As Integer = -1, Optional ByVal Length As Integer = -1) As TextRange
            Return Part(chars.Select(Function(c) New List(Of TextChar) From {c}).ToList(), Start, Length, True)
        End Function

        ''' <summary>Units Start to Start + Length - 1 (one unit when Length is left out); all of them when Start is.</summary>
        Private Shared Function Part(ByVal units As List(Of List(Of TextChar)), ByVal start As Integer, ByVal length As Integer, ByVal byCharacter As Boolean) As TextRange
            If start = -1 Then Return New TextRange(units.SelectMany(Function(u) u).ToList(), byCharacter)
            Return New TextRange(units.Skip(start - 1).Take(Math.Max(length, 1)).SelectMany(Function(u) u).ToList(), byCharacter)
        End Function

        ''' <summary>The paragraphs, each with the carriage return that ends it.</summary>
        Private Function Split() As List(Of List(Of TextChar))
            Dim result As New List(Of List(Of TextChar)) From {New List(Of TextChar)}
            For Each c As TextChar In chars
                If result(result.Count - 1).Count > 0 AndAlso result(result.Count - 1).Last().Ch = ChrW(13) Then result.Add(New List(Of TextChar))
                result(result.Count - 1).Add(c)
            Next
            Return result
        End Function
    End Class

    Public Class Font
        Public Property Size As Single = 18
        Public Property Name As String = "Calibri"
        Public Property Bold As MsoTriState
        Public ReadOnly Property Color As New ColorFormat

        ''' <summary>
        ''' Size, bold, typeface and a plain RGB colour from a run's properties; what a run leaves out
        ''' comes from the theme's fonts (major for titles), 44 points for titles and 18 for the rest.
        ''' </summary>
        Friend Shared Function FromRunProperties(ByVal rPr As XElement, ByVal theme As XDocument, ByVal isTitle As Boolean) As Font
            Dim font As New Font With {.Size = If(isTitle, 44, 18)}
            Dim typeface As String = Nothing
            If rPr IsNot Nothing Then
                If rPr.@sz IsNot Nothing Then font.Size = CSng(rPr.@sz) / 100
                If rPr.@b = "1" OrElse rPr.@b = "true" Then font.Bold = MsoTriState.msoTrue
                typeface = rPr.<a:latin>.@typeface
                ' Only an explicit srgbClr is read, so a run coloured with a theme colour
                ' (schemeClr) keeps RGB at 0 here, where PowerPoint reports the resolved colour.
                Dim rgb As String = rPr.<a:solidFill>.<a:srgbClr>.@val
                If rgb IsNot Nothing Then
                    Dim value As Integer = Convert.ToInt32(rgb, 16)
                    font.Color.RGB = (value >> 16) Or (value And &HFF00) Or ((value And &HFF) << 16)
                End If
            End If
            If (typeface Is Nothing OrElse typeface.StartsWith("+")) AndAlso theme IsNot Nothing Then
                Dim major As Boolean = If(typeface Is Nothing, isTitle, typeface.StartsWith("+mj"))
                typeface = If(major, theme...<a:majorFont>, theme...<a:minorFont>).<a:latin>.@typeface
            End If
            If typeface IsNot Nothing Then font.Name = typeface
            Return font
        End Function
    End Class

    ''' <summary>RGB holds red in the low byte and blue in the high one, as Office does.</summary>
    Public Class ColorFormat
        Public Property RGB As Integer
    End Class

    ''' <summary>The parts of the zip by name, and the relationships of each.</summary>
    Friend Class OpenXmlPackage
        Private ReadOnly parts As Dictionary(Of String, Byte())

        Friend Sub New(ByVal parts As Dictionary(Of String, Byte()))
            Me.parts = parts
        End Sub

        Friend Function Part(ByVal name As String) As Byte()
            Return parts(name)
        End Function

        Friend Function Xml(ByVal name As String) As XDocument
            Using s As New MemoryStream(parts(name))
                Return XDocument.Load(s)
            End Using
        End Function

        ''' <summary>Relationship id to the full name of the part it targets.</summary>
        Friend Function Relations(ByVal name As String) As Dictionary(Of String, String)
            Dim result As New Dictionary(Of String, String)
            Dim relsName As String = Path.GetDirectoryName(name).Replace("\", "/") & "/_rels/" & Path.GetFileName(name) & ".rels"
            If Not parts.ContainsKey(relsName) Then Return result
            For Each rel As XElement In Xml(relsName)...<rel:Relationship>
                result(rel.@Id) = New Uri(New Uri("http://package/" & name), rel.@Target).AbsolutePath.TrimStart("/"c)
            Next
            Return result
        End Function

        ''' <summary>The theme behind a slide: slide to layout to master to theme.</summary>
        Friend Function Theme(ByVal slidePart As String) As XDocument
            Dim current As String = slidePart
            For Each kind As String In {"slideLayout", "slideMaster", "theme"}
                current = Relations(current).Values.FirstOrDefault(Function(t) t.Contains("/" & kind))
                If current Is Nothing OrElse Not parts.ContainsKey(current) Then Return Nothing
            Next
            Return Xml(current)
        End Function
    End Class

    Friend Module Values
        Friend Function Tri(ByVal value As Boolean) As MsoTriState
            Return If(value, MsoTriState.msoTrue, MsoTriState.msoFalse)
        End Function
    End Module

End Namespace
