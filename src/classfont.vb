''' <summary>
''' Holds a font description as a name, a whole-number size and a bold flag. The constructor sets
''' all three. Each property reads or replaces one field without checks, so any string, including
''' Nothing, and any size are stored as given.
''' </summary>
Public Class ClassFont
    Private _fontname As String
    Private _fontsize As Integer
    Private _fontbold As Boolean

    Public Sub New(ByVal fontname As String, ByVal fontsize As Integer, ByVal fontbold As Boolean)
        _fontname = fontname
        _fontsize = fontsize
        _fontbold = fontbold
    End Sub

    Public Property FontName() As String
        Get
            Return _fontname
        End Get
        Set(ByVal value As String)
            _fontname = value
        End Set
    End Property

    Public Property FontSize() As Integer
        Get
            Return _fontsize
        End Get
        Set(ByVal value As Integer)
            _fontsize = value
        End Set
    End Property

    Public Property FontBold() As Boolean
        Get
            Return _fontbold
        End Get
        Set(ByVal value As Boolean)
            _fontbold = value
        End Set
    End Property

End Class
