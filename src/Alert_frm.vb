''' <summary>
''' Init puts a message in the label, and OK closes the form.
''' </summary>
Public Class Alert_frm

    Sub Init(ByVal aMessage As String)
        sMessage.Text = aMessage
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.Close()
    End Sub
End Class
