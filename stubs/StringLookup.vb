' Stand-in for the program's string table, which hides its strings from a reader. It decodes
' nothing: each id comes back as its own key, the id's digits, so distinct ids stay distinct.
Friend NotInheritable Class StringLookup
    Public Shared Function GetString(ByVal id As Integer) As String
        Return id.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function
End Class
