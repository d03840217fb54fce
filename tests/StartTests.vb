''' <summary>J0: the menu that the start class makes, in demo mode with the seeded settings.</summary>
Public Class StartTests
    Inherits TestData

    <Fact>
    Public Sub MenuOpensInDemoModeWithSeededSettings()
        Dim m As menu_frm = OpenMenu()
        Assert.True(gDemo)
        Dim page As TabPage = m.Btn認証キー.Parent
        CType(page.Parent, TabControl).SelectedTab = page
        Assert.True(m.Btn認証キー.Visible)
        Assert.Equal(#9/30/2019#, gZeiDate)
        Assert.Equal(8D, gZeiOld)
        Assert.Equal(10D, gZeiNew)
        Assert.Equal(1, gPort)
    End Sub
End Class
