''' <summary>The rules on the data file that the screens rest on: tax, closing days, settings, 区分.</summary>
Public Class RulesTests
    Inherits TestData

    ''' <summary>
    ''' 1,055 at 8% is 84.4: 税処理 1 and 2 give 84 and 3 gives 85, while customers with 税区分 2 or 3 get
    ''' no tax.
    ''' </summary>
    <Fact>
    Public Sub CalcZeiFollowsTheCustomersCategoryAndRounding()
        Sql("INSERT INTO 得意先 (コード, 税区分, 税処理) VALUES (1, 1, 1), (2, 1, 2), (3, 1, 3), (4, 2, 1), (5, 3, 1)")
        Assert.Equal(84D, Tax.CalcZei(1055, 1, 8, 1))
        Assert.Equal(84D, Tax.CalcZei(1055, 2, 8, 1))
        Assert.Equal(85D, Tax.CalcZei(1055, 3, 8, 1))
        Assert.Equal(0D, Tax.CalcZei(1055, 4, 8, 1))
        Assert.Equal(0D, Tax.CalcZei(1055, 5, 8, 1))
    End Sub

    ''' <summary>
    ''' Closing day 20 puts 12/20 in December and 12/25 in January of the next year; day 31 keeps
    ''' 1/31 in January. For February 2025 day 31 becomes the 28th, and an unknown customer gives
    ''' the default Date value.
    ''' </summary>
    <Fact>
    Public Sub ClosingDayMovesLaterDaysIntoTheNextMonth()
        Sql("INSERT INTO 得意先 (コード, 締日) VALUES (1, 20), (2, 31)")
        Dim y, m As Integer
        Utility.Get年月度(1, #12/20/2024#, y, m)
        Assert.Equal({2024, 12}, {y, m})
        Utility.Get年月度(1, #12/25/2024#, y, m)
        Assert.Equal({2025, 1}, {y, m})
        Utility.Get年月度(2, #1/31/2025#, y, m)
        Assert.Equal({2025, 1}, {y, m})
        Assert.Equal(#2/20/2025#, Hizuke.SetDate締日(1, 2025, 2))
        Assert.Equal(#2/28/2025#, Hizuke.SetDate締日(2, 2025, 2))
        Assert.Equal(#12:00:00 AM#, Hizuke.SetDate締日(9, 2025, 2))
    End Sub

    ''' <summary>
    ''' An unset code reads as ""; a second Put replaces the value rather than adding a row.
    ''' </summary>
    <Fact>
    Public Sub SettingsAreStoredAndReadByCode()
        Assert.Equal("", database.Get機能(104))
        database.Put機能(104, "/tmp")
        database.Put機能(104, "/var")
        Assert.Equal("/var", database.Get機能(104))
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM 機能 WHERE コード=104"))
    End Sub

    ''' <summary>
    ''' Items keep the order 様, 御中, 殿 and 御中 has item data 2; text not in the 単位 list gives 0, and
    ''' an unknown 税処理 code gives "".
    ''' </summary>
    <Fact>
    Public Sub KubunLookupsBindTheItemName()
        Dim c As New ComboBox
        Utility.SetKubun(c, "敬称")
        Assert.Equal({"様", "御中", "殿"}, c.Items.Cast(Of String)().ToArray())
        c.Text = "御中"
        Assert.Equal(2, Utility.GetItemData(c, "敬称"))
        Assert.Equal(0, Utility.GetItemData(c, "単位"))
        Assert.Equal("切上げ", Utility.GetCombo("税処理", 3))
        Assert.Equal("", Utility.GetCombo("税処理", 9))
    End Sub
End Class
