Public Class RuleTests
    <Fact>
    Public Sub Split2_LeavesOutEmptyFields()
        Assert.Equal({"hp1", "1000", "-250.5"}, Split2.Split(" hp1  1000  -250.5", " "))
    End Sub

    <Fact>
    Public Sub Moji_Wide_CountsHalfAndFullWidthAndSpacing()
        ' ASCII and half-width kana count half the width; one gap of spacing between the two.
        Assert.Equal(4.5, StringLenth.Moji_Wide("Aｱ", "4", 0.5))
        Assert.Equal(8.5, StringLenth.Moji_Wide("漢字", "4", 0.5))
    End Sub
End Class
