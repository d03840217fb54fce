Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            ' The menu form opens first as the application's main form.
            Me.MainForm = Global.生産販売管理.menu_frm
        End Sub
    End Class
End Namespace
