''' <summary>
''' Init fills the read-only sHistory text box with a CRLF-joined release history and puts the caret
''' at its start with nothing selected; closing the form sets sp.g情報 to Nothing.
''' </summary>
Public Class 情報_frm
    Public Sub Init()
        Dim sBuf As String

        sBuf = "15.09.12 バージョン0.9.8を公開。"
        sBuf = sBuf & vbCrLf & "12.09.13 バージョン0.9.1を公開。"
        sBuf = sBuf & vbCrLf & "10.03.05 バージョン0.9を公開。"
        sHistory.Text = sBuf
        sHistory.ReadOnly = True
        sHistory.SelectionStart = 0
        sHistory.SelectionLength = 0
    End Sub

    Private Sub 情報_frm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        sp.g情報 = Nothing
    End Sub
End Class
