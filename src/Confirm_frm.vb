Public Class Confirm_frm
    ''' <summary>True when the left button closed the dialog, False for the right one.</summary>
    Public pOpt As Boolean

    Sub Init(ByVal aMessage As String, ByVal option1 As String, ByVal option2 As String)
        sMessage.Text = aMessage
        Btn1.Text = option1
        Btn2.Text = option2
        pOpt = True
    End Sub

    Private Sub Btn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1.Click
        pOpt = True
        Me.Close()
    End Sub

    Private Sub Btn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2.Click
        pOpt = False
        Me.Close()
    End Sub
End Class
