''' <summary>
''' On a click, the entered key is checked. A match records the change through database.Put機能, hides
''' the menu's key button, clears gDemo and opens the company form. A mismatch alerts the user and
''' empties the box.
''' </summary>
Public Class 認証キー_frm
    Public Sub Init()
        eキー.Text = ""
    End Sub
    Private Sub Btn登録_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn登録.Click
        If eキー.Text = "vita" Then
            Utility.Alert("ご購入ありがとうございます。" & Chr(13) & "会社マスターを登録して下さい。")
            'ユーザー情報を更新（デモ認証終了）
            database.Put機能(1001, "7")
            Close()
            menu_frm.Btn認証キー.Visible = False
            gDemo = False
            会社_frm.Init()
            会社_frm.Show()
        Else
            Utility.Alert("認証キーが異なります。")
            eキー.Text = ""
        End If
    End Sub

    Private Sub 認証キー_frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs on every close, including the Close call after a correct key.
        g認証キー = Nothing
    End Sub
End Class
