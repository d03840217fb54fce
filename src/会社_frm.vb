Imports System.Data.OleDb
''' <summary>
''' Company settings form that loads the 会社 table into its boxes and writes them back through F10 or
''' the F10 button.
''' </summary>
Public Class 会社_frm

    Public Sub Init() '初期処理
        If gDemo Then
            BtnF10.Enabled = False
        End If
        Display()
    End Sub

    '表示
    Private Sub Display()
        Dim cn As New OleDbConnection, cm As New OleDbCommand
        Dim DR As OleDbDataReader
        Dim strSQL As String
        Call DbCn(cn, cm)
        strSQL = "SELECT * FROM 会社"
        cm.CommandText = strSQL
        DR = cm.ExecuteReader
        ' Only the first row read is shown; with no row, the boxes keep their current text.
        If DR.Read Then
            e名称.Text = GF(DR("名称"))
            e郵便.Text = GF(DR("郵便"))
            e住所１.Text = GF(DR("住所１"))
            e住所２.Text = GF(DR("住所２"))
            e電話.Text = GF(DR("電話"))
            eファックス.Text = GF(DR("ファックス"))
            Call LoadDate(DR("日付"), e日付)
            ' Tax rates are shown with two decimals, so 8 shows as "8.00" and a null shows as
            ' "0.00".
            e税率前.Text = Format(GVD(DR("税率前")), "#0.00")
            e税率後.Text = Format(GVD(DR("税率後")), "#0.00")
        End If
        ' The reader is closed before its connection.
        DR.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()
    End Sub

    '入力チェック
    Private Function CheckValue(ByVal aStr As String) As Boolean
        ' True means the named field is missing; any name other than "名称" always returns False.
        Select Case aStr
            Case "名称"
                If e名称.Text.Trim = "" Then Return True
        End Select
        Return False
    End Function

    '登録
    Private Sub Register()
        Dim cm As New OleDbCommand

        ' A name holding only spaces counts as blank, so nothing is written and focus goes back to
        ' the name box.
        If CheckValue("名称") Then
            Alert("会社名が未記入です。")
            e名称.Focus()
            Exit Sub
        End If

        'データベースの更新
        UpdateSQLInit("会社") '初期化
        Dim rec As FldRec
        With rec

            .rFld = "名称"
            ' Text fields are passed through PF and wrapped in single quotes to form SQL string
            ' literals.
            .rVal = "'" & PF(e名称.Text) & "'"
            Call AddSQL(rec)

            .rFld = "郵便"
            .rVal = "'" & PF(e郵便.Text) & "'"
            Call AddSQL(rec)

            .rFld = "住所１"
            .rVal = "'" & PF(e住所１.Text) & "'"
            Call AddSQL(rec)

            .rFld = "住所２"
            .rVal = "'" & PF(e住所２.Text) & "'"
            Call AddSQL(rec)

            .rFld = "電話"
            .rVal = "'" & PF(e電話.Text) & "'"
            Call AddSQL(rec)

            .rFld = "ファックス"
            .rVal = "'" & PF(eファックス.Text) & "'"
            Call AddSQL(rec)

            .rFld = "日付"
            .rVal = "CDATE('" & CalcDate(e日付) & "')"
            Call AddSQL(rec)

            .rFld = "税率前"
            ' Rates go in as unquoted numbers through KFNum.
            .rVal = KFNum(e税率前.Text)
            Call AddSQL(rec)

            .rFld = "税率後"
            .rVal = KFNum(e税率後.Text)
            Call AddSQL(rec)

        End With

        ' The statement gathered by UpdateSQLInit and the AddSQL calls runs once, after all nine
        ' fields are added.
        Call DoExe(UpdateSQL)
    End Sub

    'フォームキープレビュー
    Private Sub KD(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Up
                ' Up moves focus to the previous control; KeyPreview lets the form see the key
                ' first.
                e.Handled = True
                SendKeys.Send("+{TAB}")
            Case Keys.F1 To Keys.F12
                Call DoFKey(e.KeyCode)
        End Select
    End Sub

    'エンターキー
    Private Sub ENT(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    'ファンクションキーの動作
    '「.KeyPreview = True」にしておく
    Private Sub DoFKey(ByVal e As Int32)
        Select Case e
            Case Keys.F10
                Call Register()
        End Select
    End Sub

    Private Sub F10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnF10.Click
        Call Register()
        ' The name check is repeated, so the form stays open when Register refused a blank name.
        If Not CheckValue("名称") Then Me.Close()
    End Sub

    'フォームクロースド
    Private Sub 会社_frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The global reference is cleared so it no longer points to a closed form.
        g会社 = Nothing
    End Sub

End Class
