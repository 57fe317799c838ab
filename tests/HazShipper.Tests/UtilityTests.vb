''' <summary>
''' Checks that ApConv doubles each single quote, and that the SQL Server and Oracle date literals
''' keep one fixed form whatever the thread's culture is.
''' </summary>
Public Class UtilityTests

    <Fact>
    Public Sub ApConvDoublesEveryQuote()
        Assert.Equal("O''Brien''s", Utility.ApConv("O'Brien's"))
        Assert.Equal("", Utility.ApConv(""))
    End Sub

    <Fact>
    Public Sub DateLiteralsIgnoreTheCulture()
        Dim objCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' Under de-DE, culture-bound formatting would put the day first and use German month
        ' names.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Assert.Equal("CONVERT(DateTime,'03/04/2025',101)", Utility.SQLServerDate(#3/4/2025#))
            Assert.Equal("TO_DATE('04-Mar-2025','dd-MON-yyyy')", Utility.ORADate(#3/4/2025#))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = objCulture
        End Try
    End Sub

End Class
