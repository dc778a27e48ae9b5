Module StringLenth
    ''' <summary>
    ''' The length of strMoji on paper in millimetres. A full-width character counts strWide, a
    ''' half-width one (ASCII and half-width kana) half of it, and dblKankaku stands between
    ''' neighbouring characters.
    ''' </summary>
    Public Function Moji_Wide(ByVal strMoji As String, ByVal strWide As String, ByVal dblKankaku As Double) As Double
        Dim dblWide As Double = Val(strWide)
        Dim dblLenth As Double
        For i As Integer = 0 To strMoji.Length - 1
            Dim intCode As Integer = AscW(strMoji.Chars(i))
            If intCode < &H80 Or (intCode >= &HFF61 And intCode <= &HFF9F) Then '半角
                dblLenth += dblWide / 2
            Else
                dblLenth += dblWide
            End If
            If i > 0 Then dblLenth += dblKankaku '文字間隔
        Next
        Return dblLenth
    End Function
End Module
