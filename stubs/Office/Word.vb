' Stand-in for Microsoft.Office.Interop.Word: there is no Word and no COM here. A document is a list
' of paragraphs (text with each character's font, inline pictures, or a table); SaveAs and Save
' write it as RTF, which Word and LibreOffice open under the .doc name.
Imports System.Text

Namespace Global.Microsoft.Office.Interop.Word

    Public Enum WdDefaultTableBehavior
        wdWord9TableBehavior = 1
    End Enum

    Public Enum WdAutoFitBehavior
        wdAutoFitContent = 1
    End Enum

    Public Class Application
        Public ReadOnly Property Documents As New Documents

        ''' <summary>
        ''' Quit does nothing here, unlike Word, where it closes the application.
        ''' </summary>
        Public Sub Quit()
        End Sub
    End Class

    Public Class Documents
        Public Function Add() As Document
            ' A new document starts with no paragraphs in this stub, while Word's starts with one
            ' empty paragraph.
            Return New Document
        End Function
    End Class

    Public Class Document
        ''' <summary>
        ''' These four flags are only stored and nothing reads them, while Word uses them to mark
        ''' the document as proofed and to show or hide its proofing marks.
        ''' </summary>
        Public Property SpellingChecked As Boolean
        Public Property ShowSpellingErrors As Boolean
        Public Property GrammarChecked As Boolean
        Public Property ShowGrammaticalErrors As Boolean
        Public ReadOnly Property Paragraphs As New Paragraphs
        Public ReadOnly Property Tables As New Tables
        Private fileName As String

        ''' <summary>Writes the document to FileName as RTF, whatever FileFormat asks for.</summary>
        Public Sub SaveAs(ByVal FileName As Object, Optional ByVal FileFormat As Object = Nothing)
            Me.fileName = CStr(FileName)
            Save()
        End Sub

        Public Sub Save()
            Dim fonts As New List(Of String), colors As New List(Of Integer)
            Dim body As New StringBuilder
            For Each para As Paragraph In Paragraphs.List
                If para.Table Is Nothing Then
                    body.Append("\pard\plain ").Append(para.ToRtf(fonts, colors)).AppendLine("\par")
                Else
                    For Each row As Paragraph() In para.Table.Rows
                        body.Append("\trowd")
                        For c As Integer = 1 To row.Length
                            body.Append("\cellx").Append(c * 9000 \ row.Length)
                        Next
                        For Each cellText As Paragraph In row
                            body.Append("\pard\plain\intbl ").Append(cellText.ToRtf(fonts, colors)).Append("\cell")
                        Next
                        body.AppendLine("\row")
                    Next
                    body.AppendLine("\pard\par")
                End If
            Next
            Dim rtf As New StringBuilder("{\rtf1\ansi\deff0{\fonttbl")
            For i As Integer = 0 To fonts.Count - 1
                rtf.Append("{\f").Append(i).Append(" ").Append(Paragraph.Escape(fonts(i))).Append(";}")
            Next
            rtf.Append("}{\colortbl;")
            For Each bgr As Integer In colors
                rtf.Append("\red").Append(bgr And &HFF).Append("\green").Append((bgr >> 8) And &HFF).Append("\blue").Append((bgr >> 16) And &HFF).Append(";")
            Next
            rtf.AppendLine("}").Append(body).Append("}")
            File.WriteAllText(fileName, rtf.ToString(), Encoding.ASCII)
        End Sub

        ''' <summary>
        ''' Close does nothing here, unlike Word, where it closes the document.
        ''' </summary>
        Public Sub Close()
        End Sub
    End Class

    Public Class Paragraphs
        Friend ReadOnly List As New List(Of Paragraph)

        Public Function Add() As Paragraph
            List.Add(New Paragraph)
            Return List(List.Count - 1)
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Public Function Item(ByVal Index As Integer) As Paragraph
            Return List(Index - 1)
        End Function
    End Class

    ''' <summary>One character with its own font; a picture is a character too, as in Word.</summary>
    Friend Class DocChar
        Friend Ch As Char
        Friend Size As Single = 12
        Friend Name As String = "Times New Roman"
        Friend Bold As Integer
        Friend Color As Integer
        Friend Picture As Byte()
    End Class

    Public Class Paragraph
        Friend ReadOnly Chars As New List(Of DocChar)
        Friend Table As Table

        Public ReadOnly Property Range As Range
            Get
                ' This range holds no paragraph mark, while in Word a paragraph's Range ends with
                ' its mark.
                Return New Range(Me, 0, -1)
            End Get
        End Property

        ''' <summary>
        ''' The characters as RTF runs. A carriage return ends a paragraph (the last one is this
        ''' paragraph's own mark) and a vertical tab is a line break, as in Word.
        ''' </summary>
        Friend Function ToRtf(ByVal fonts As List(Of String), ByVal colors As List(Of Integer)) As String
            Dim rtf As New StringBuilder
            Dim lastLook As String = Nothing
            For i As Integer = 0 To Chars.Count - 1
                Dim c As DocChar = Chars(i)
                If fonts.IndexOf(c.Name) < 0 Then fonts.Add(c.Name)
                If colors.IndexOf(c.Color) < 0 Then colors.Add(c.Color)
                Dim look As String = "{\f" & fonts.IndexOf(c.Name) & "\fs" & CInt(c.Size * 2) & If(c.Bold <> 0, "\b", "\b0") & "\cf" & (colors.IndexOf(c.Color) + 1) & " "
                If look <> lastLook Then rtf.Append(If(lastLook Is Nothing, "", "}")).Append(look)
                lastLook = look
                If c.Picture IsNot Nothing Then
                    Using img As Image = Image.FromStream(New MemoryStream(c.Picture))
                        rtf.Append("{\pict").Append(If(img.RawFormat.Equals(Imaging.ImageFormat.Png), "\pngblip", "\jpegblip")).Append("\picw").Append(img.Width).Append("\pich").Append(img.Height) _
                           .Append("\picwgoal").Append(img.Width * 15).Append("\pichgoal").Append(img.Height * 15).Append(" ").Append(BitConverter.ToString(c.Picture).Replace("-", "")).Append("}")
                    End Using
                ElseIf c.Ch = ChrW(13) Then
                    If i < Chars.Count - 1 Then rtf.Append("\par ")
                ElseIf c.Ch = ChrW(11) Then
                    rtf.Append("\line ")
                Else
                    rtf.Append(Escape(c.Ch))
                End If
            Next
            Return rtf.Append(If(lastLook Is Nothing, "", "}")).ToString()
        End Function

        Friend Shared Function Escape(ByVal text As String) As String
            Dim rtf As New StringBuilder
            For Each ch As Char In text
                If ch = "\"c OrElse ch = "{"c OrElse ch = "}"c Then
                    rtf.Append("\").Append(ch)
                ElseIf AscW(ch) > 127 OrElse AscW(ch) < 32 Then
                    rtf.Append("\u").Append(CShort(AscW(ch) - If(AscW(ch) > 32767, 65536, 0))).Append("?")
                Else
                    rtf.Append(ch)
                End If
            Next
            Return rtf.ToString()
        End Function
    End Class

    ''' <summary>Characters Start to Start + Length - 1 of a paragraph; a Length of -1 runs to its end.</summary>
    Public Class Range
        Friend ReadOnly Owner As Paragraph
        Private ReadOnly start As Integer
        Private ReadOnly length As Integer

        Friend Sub New(ByVal owner As Paragraph, ByVal start As Integer, ByVal length As Integer)
            Me.owner = owner
            Me.start = start
            Me.length = length
        End Sub

        Friend ReadOnly Property Chars As List(Of DocChar)
            Get
                Return owner.Chars.Skip(start).Take(If(length < 0, Integer.MaxValue, length)).ToList()
            End Get
        End Property

        ''' <summary>Setting the text replaces the range's characters; the new ones take the font of the first replaced.</summary>
        Public Property Text As String
            Get
                Return New String(Chars.Select(Function(c) c.Ch).ToArray())
            End Get
            Set(ByVal value As String)
                ' Text with a carriage return stays inside this one Paragraph here, so
                ' Paragraphs.Count does not grow, unlike Word, where it splits the paragraph in
                ' two.
                Dim old As List(Of DocChar) = Chars
                Dim model As DocChar = If(old.Count > 0, old(0), New DocChar)
                owner.Chars.RemoveRange(Math.Min(start, owner.Chars.Count), old.Count)
                owner.Chars.InsertRange(Math.Min(start, owner.Chars.Count), value.Select(Function(ch) New DocChar With {.Ch = ch, .Size = model.Size, .Name = model.Name, .Bold = model.Bold, .Color = model.Color}))
            End Set
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Me)
            End Get
        End Property

        Public ReadOnly Property Characters As Characters
            Get
                Return New Characters(Me.owner, start)
            End Get
        End Property

        Public ReadOnly Property InlineShapes As InlineShapes
            Get
                Return New InlineShapes(owner, start)
            End Get
        End Property
    End Class

    Public Class Characters
        Private ReadOnly owner As Paragraph
        Private ReadOnly start As Integer

        Friend Sub New(ByVal owner As Paragraph, ByVal start As Integer)
            Me.owner = owner
            Me.start = start
        End Sub

        Public Function Item(ByVal Index As Integer) As Range
            Return New Range(owner, start + Index - 1, 1)
        End Function
    End Class

    ''' <summary>The font of a range: reading gives its first character's, setting changes every character.</summary>
    Public Class Font
        Private ReadOnly range As Range

        Friend Sub New(ByVal range As Range)
            Me.range = range
        End Sub

        Private ReadOnly Property First As DocChar
            Get
                Return If(range.Chars.FirstOrDefault(), New DocChar)
            End Get
        End Property

        Public Property Size As Single
            Get
                Return First.Size
            End Get
            Set(ByVal value As Single)
                range.Chars.ForEach(Sub(c) c.Size = value)
            End Set
        End Property

        Public Property Name As String
            Get
                Return First.Name
            End Get
            Set(ByVal value As String)
                range.Chars.ForEach(Sub(c) c.Name = value)
            End Set
        End Property

        Public Property Bold As Integer
            Get
                Return First.Bold
            End Get
            Set(ByVal value As Integer)
                range.Chars.ForEach(Sub(c) c.Bold = value)
            End Set
        End Property

        ''' <summary>Red in the low byte and blue in the high one, as Word's colours are.</summary>
        Public Property Color As Integer
            Get
                Return First.Color
            End Get
            Set(ByVal value As Integer)
                range.Chars.ForEach(Sub(c) c.Color = value)
            End Set
        End Property
    End Class

    Public Class InlineShapes
        Private ReadOnly owner As Paragraph
        Private ReadOnly start As Integer

        Friend Sub New(ByVal owner As Paragraph, ByVal start As Integer)
            Me.owner = owner
            Me.start = start
        End Sub

        ''' <summary>Puts the picture in the document (its bytes are kept, not a link) at the range's start.</summary>
        Public Function AddPicture(ByVal FileName As String, Optional ByVal LinkToFile As Object = Nothing, Optional ByVal SaveWithDocument As Object = Nothing) As InlineShape
            owner.Chars.Insert(Math.Min(start, owner.Chars.Count), New DocChar With {.Ch = ChrW(1), .Picture = File.ReadAllBytes(FileName)})
            ' The InlineShape returned has no members in this stub, unlike Word's, whose Width and
            ' Height give the picture's size.
            Return New InlineShape
        End Function
    End Class

    Public Class InlineShape
    End Class

    Public Class Tables
        ''' <summary>The range's paragraph becomes a table of empty cells.</summary>
        Public Function Add(ByVal Range As Range, ByVal NumRows As Integer, ByVal NumColumns As Integer, Optional ByVal DefaultTableBehavior As Object = Nothing, Optional ByVal AutoFitBehavior As Object = Nothing) As Table
            ' DefaultTableBehavior and AutoFitBehavior are ignored: Save writes equal columns over
            ' 9000 twips with no borders, whereas Word's wdWord9TableBehavior draws borders and
            ' wdAutoFitContent sizes columns to their contents.
            Dim table As New Table(NumRows, NumColumns)
            Range.Owner.Table = table
            Return table
        End Function
    End Class

    Public Class Table
        Friend ReadOnly Rows As New List(Of Paragraph())

        Friend Sub New(ByVal rowCount As Integer, ByVal columnCount As Integer)
            For r As Integer = 1 To rowCount
                Rows.Add(Enumerable.Range(1, columnCount).Select(Function(c) New Paragraph).ToArray())
            Next
        End Sub

        Public Function Cell(ByVal Row As Integer, ByVal Column As Integer) As Cell
            Return New Cell(Rows(Row - 1)(Column - 1))
        End Function
    End Class

    Public Class Cell
        Public ReadOnly Property Range As Range

        Friend Sub New(ByVal text As Paragraph)
            Range = text.Range
        End Sub
    End Class

End Namespace
