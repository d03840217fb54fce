''' <summary>The message dialogs through Utility, as every screen calls them.</summary>
Public Class DialogTests
    Inherits TestData

    ''' <summary>
    ''' Reply is set before each call that opens a dialog, and Said collects the messages shown.
    ''' Elsewhere, screens delete after Btn2, the button that makes Confirm return False.
    ''' </summary>
    <Fact>
    Public Sub ConfirmGivesTrueForTheLeftButtonAndFalseForTheRight()
        Dim f As New Form
        Reply("Confirm_frm", "Btn1")
        Assert.True(Utility.Confirm("削除しますか？", "いいえ", "削除", f))
        Reply("Confirm_frm", "Btn2")
        Assert.False(Utility.Confirm("削除しますか？", "いいえ", "削除", f))
        Assert.Equal({"削除しますか？", "削除しますか？"}, Said)
    End Sub

    <Fact>
    Public Sub AlertShowsItsMessageUntilClosed()
        Reply("Alert_frm", "BtnOK")
        Utility.Alert("名称を入力して下さい。")
        Assert.Equal({"名称を入力して下さい。"}, Said)
    End Sub
End Class
