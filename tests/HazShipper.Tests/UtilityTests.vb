Public Class UtilityTests

    <Fact>
    Public Sub ApConvDoublesEveryQuote()
        Assert.Equal("O''Brien''s", Utility.ApConv("O'Brien's"))
        Assert.Equal("", Utility.ApConv(""))
    End Sub

End Class
