''' <summary>
''' Declares a form class with no members of its own in this code.
''' </summary>
Public Class 印刷設定_frm

End Class
