Module Split2
    ''' <summary>
    ''' The fields of strText between strDelimiter. Empty fields, from a run of the delimiter or one
    ''' at either end, are left out, so "hp1  1000  -250.5" gives "hp1", "1000" and "-250.5".
    ''' </summary>
    Public Function Split(ByVal strText As String, ByVal strDelimiter As String) As String()
        Return strText.Split(New String() {strDelimiter}, StringSplitOptions.RemoveEmptyEntries)
    End Function
End Module
