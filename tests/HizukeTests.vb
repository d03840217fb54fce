''' <summary>The date rules of Hizuke.vb that the entry screens rest on.</summary>
Public Class HizukeTests

    <Fact>
    Public Sub CalcDateReadsTypedDates()
        Assert.Equal(#9/2/2024#, Hizuke.CalcDate(New TextBox With {.Text = "2024/9/2"}))
        ' A date without a year takes the current year.
        Assert.Equal(New Date(Now.Year, 9, 2), Hizuke.CalcDate(New TextBox With {.Text = "9/2"}))
        ' An impossible date such as 2023/2/30, or digits without separators, gives the default
        ' Date value instead of an error.
        Assert.Equal(#12:00:00 AM#, Hizuke.CalcDate(New TextBox With {.Text = "2023/2/30"}))
        Assert.Equal(#12:00:00 AM#, Hizuke.CalcDate(New TextBox With {.Text = "20240902"}))
    End Sub

    <Fact>
    Public Sub IsValidDateRejectsTheZeroDateAndEarlier()
        ' 1900/1/1 counts as the zero date and is refused, as is text that is not a date.
        Assert.False(Hizuke.IsValidDate(#1/1/1900#))
        Assert.True(Hizuke.IsValidDate(#1/2/1900#))
        Assert.False(Hizuke.IsValidDate("abc"))
    End Sub

    <Fact>
    Public Sub DateToStrFormatsByFlag()
        Dim d As Date = #3/5/2024#
        ' Flag 0 gives yyyy/MM/dd, 1 adds the weekday, 4 gives MMdd and 7 gives yy/MM/dd. An
        ' unknown flag such as 9 gives an empty string.
        Assert.Equal("2024/03/05", Hizuke.DateToStr(d, 0))
        Assert.Equal("2024年03月05日 (火曜)", Hizuke.DateToStr(d, 1))
        Assert.Equal("0305", Hizuke.DateToStr(d, 4))
        Assert.Equal("24/03/05", Hizuke.DateToStr(d, 7))
        Assert.Equal("", Hizuke.DateToStr(d, 9))
    End Sub
End Class
