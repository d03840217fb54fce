Public Class PrevDLG_frm
    ''' <summary>True goes on to the next page, False stops printing.</summary>
    Public pFlg As Boolean

    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        pFlg = True
        Me.Close()
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        pFlg = False
        Me.Close()
    End Sub
End Class
