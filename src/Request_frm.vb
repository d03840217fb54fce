''' <summary>
''' Init shows a message and pre-fills ebox with a default value and gives it focus; pressing Enter
''' in ebox closes the form, leaving the typed text in ebox.
''' </summary>
Public Class Request_frm

   
    Sub Init(ByVal aMessage As String, ByVal aDefaultStr As String)

        '初期画面表示
        sMessage.Text = aMessage
        ebox.Text = aDefaultStr
        ebox.Focus()

    End Sub

    Private Sub ebox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ebox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.Close()
        End If
    End Sub
End Class
