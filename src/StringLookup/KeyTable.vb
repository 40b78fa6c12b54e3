' Stand-in for the table that holds the program's hidden strings: by the owner's rule it gives
' back the number it is asked for, as text, and decodes nothing.
Namespace Global.StringLookup
    Public Module KeyTable
        Public Function GetString(ByVal id As Integer) As String
            Return id.ToString
        End Function
    End Module
End Namespace
