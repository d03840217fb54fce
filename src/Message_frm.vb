''' <summary>
''' Init shows the given text in the form's message label.
''' </summary>
Public Class Message_frm

    Sub Init(ByVal aMessage As String)
        sMessage.Text = aMessage
    End Sub
End Class
