''' <summary>
''' A Windows Forms screen for keeping one customer row in the 得意先 table: it loads a row by code,
''' edits its text fields and three list choices, and saves or deletes it. Init fills the combos and
''' then clears the screen, and clearing always proposes the next code as MAX(コード)+1. Entering a
''' code, with Enter or by picking one in Help_frm via F6, runs Display. Register checks the input,
''' adds a bare row for a new code, and then builds one UPDATE through the shared sequence in
''' database. Function keys and their buttons call the same clear, delete and register methods.
''' </summary>
Public Class 得意先_frm

    Public Sub Init()

        ' The combos are filled here, before the first clear, so the lists exist before Display
        ' selects an item or Register reads one back.
        Utility.SetKubun(c敬称, "敬称")
        Utility.SetKubun(c税区分, "税区分")
        Utility.SetKubun(c税処理, "税処理")

        clearDisplay()

    End Sub

    Private Sub clearDisplay()
        ' セットできるフィールドはセットし
        ' 処理終了時にFocusセット等

        Utility.ClearBox(Me)
        ' A fresh code is put in on every clear, so after a save or a delete the screen offers an
        ' unused code; if the highest stored code is 57, it shows 58.
        eコード.Text = GetNewCode()
        eカナ.Focus()

    End Sub

    Private Sub eコード_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles eコード.KeyDown

        Select Case e.KeyCode

            Case Keys.F6

                DoHelp()

            Case Keys.Enter

                Display()

        End Select


    End Sub
    Private Sub e名称_LostFocus(sender As Object, e As System.EventArgs) Handles e名称.LostFocus
        Utility.RefrectRyaku(e名称, e略称)

    End Sub

    Private Sub e郵便_LostFocus(sender As Object, e As System.EventArgs) Handles e郵便.LostFocus
        Utility.SetAddr(e郵便, e住所１)

    End Sub

    Private Sub Display()
        Dim ic As Integer
        Dim cn As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection()
        Dim cmd As New System.Data.OleDb.OleDbCommand()
        Dim dr As System.Data.OleDb.OleDbDataReader
        Dim sql As String


        database.DbCn(cn, cmd)

        sql = "SELECT * FROM 得意先 WHERE コード=" + Utility.KFNum(eコード.Text)
        cmd.CommandText = sql

        dr = cmd.ExecuteReader()

        If dr.Read() Then
            eカナ.Text = Utility.GF(dr("カナ"))
            e名称.Text = Utility.GF(dr("名称"))
            e略称.Text = Utility.GF(dr("略称"))
            e郵便.Text = Utility.GF(dr("郵便"))
            e住所１.Text = Utility.GF(dr("住所１"))
            e住所２.Text = Utility.GF(dr("住所２"))
            e電話.Text = Utility.GF(dr("電話"))
            eファックス.Text = Utility.GF(dr("ファックス"))
            e部署.Text = Utility.GF(dr("部署"))
            Utility.SetComboByItem(c敬称, "敬称", Utility.GVI(dr("敬称")))
            Utility.SetComboByItem(c税区分, "税区分", Utility.GVI(dr("税区分")))
            Utility.SetComboByItem(c税処理, "税処理", Utility.GVI(dr("税処理")))
            e締日.Text = Utility.GVI(dr("締日"))


        Else

            ' clearDisplay overwrites the code box with a new code, so the typed code is read
            ' first and written back afterwards. Typing 120 when no such row exists leaves 120
            ' with empty fields, and Register then creates that customer.
            ic = Utility.S2NI(eコード.Text)
            clearDisplay()
            eコード.Text = ic.ToString()

            Utility.eBoxFocus(eカナ)

        End If

        ' The reader, command and connection are released after both branches, in this order.
        dr.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()

    End Sub


    ''' <summary>
    ''' A True result means the named field is wrong: a zero code, a blank name or a zero closing
    ''' day. An unknown field name falls through and returns False.
    ''' </summary>
    Private Function CheckValue(ByVal aStr As String) As Boolean

        Select Case aStr

            Case "コード"

                If Utility.S2NI(eコード.Text) = 0 Then
                    Return True
                End If
            Case "名称"
                If e名称.Text.Trim() = "" Then
                    Return True
                End If

            Case "締日"
                If Utility.S2NI(e締日.Text) = 0 Then
                    Return True
                End If

        End Select

        Return False

    End Function

    Private Sub Register()

        Dim id As Integer
        Dim sqlstr As String
        Dim recstr As database.FldRec

        ' id is read once and used for the existence check, the insert and the UPDATE's WHERE
        ' clause.
        id = Utility.S2NI(eコード.Text)

        If CheckValue("コード") Then
            Utility.Alert("コードが正しくありません。")
            Utility.eBoxFocus(eコード)
            Return
        End If

        If CheckValue("名称") Then
            Utility.Alert("名称が正しくありません。")
            Utility.eBoxFocus(e名称)
            Return
        End If


        If CheckValue("締日") Then
            Utility.Alert("締め日が正しく有りません")
            Utility.eBoxFocus(e締日)
            Return
        End If


        sqlstr = "SELECT * FROM 得意先 WHERE コード=" + id.ToString()

        ' Inserting only the key when the row is missing lets the single UPDATE below serve both
        ' new and existing customers.
        If Not database.IsExistRec(sqlstr) Then

            sqlstr = "INSERT INTO 得意先(コード)  VALUES(" + id.ToString() + ")"
            database.DoExe(sqlstr)

        End If

        ' The field list is held in database. UpdateSQLInit starts it, each AddSQL appends one
        ' field, and UpdateSQL turns it into the statement, so this order must be kept.
        database.UpdateSQLInit("得意先")

        recstr.rFld = "カナ"
        ' Text fields are passed through PF and wrapped in single quotes, while the combo values
        ' and 締日 are added without quotes.
        recstr.rVal = "'" + Utility.PF(eカナ.Text) + "'"
        database.AddSQL(recstr)


        recstr.rFld = "名称"

        recstr.rVal = "'" + Utility.PF(e名称.Text) + "'"

        database.AddSQL(recstr)


        recstr.rFld = "略称"
        recstr.rVal = "'" + Utility.PF(e略称.Text) + "'"
        database.AddSQL(recstr)


        recstr.rFld = "郵便"

        recstr.rVal = "'" + Utility.PF(e郵便.Text) + "'"
        database.AddSQL(recstr)


        recstr.rFld = "住所１"
        recstr.rVal = "'" + Utility.PF(e住所１.Text) + "'"
        database.AddSQL(recstr)

        recstr.rFld = "住所２"

        recstr.rVal = "'" + Utility.PF(e住所２.Text) + "'"

        database.AddSQL(recstr)


        recstr.rFld = "電話"
        recstr.rVal = "'" + Utility.PF(e電話.Text) + "'"
        database.AddSQL(recstr)

        recstr.rFld = "ファックス"
        recstr.rVal = "'" + Utility.PF(eファックス.Text) + "'"
        database.AddSQL(recstr)

        recstr.rFld = "部署"
        recstr.rVal = "'" + Utility.PF(e部署.Text) + "'"
        database.AddSQL(recstr)

        recstr.rFld = "敬称"
        recstr.rVal = Utility.GetItemData(c敬称, "敬称")
        database.AddSQL(recstr)


        recstr.rFld = "税区分"
        recstr.rVal = Utility.GetItemData(c税区分, "税区分")
        database.AddSQL(recstr)

        recstr.rFld = "税処理"
        recstr.rVal = Utility.GetItemData(c税処理, "税処理")
        database.AddSQL(recstr)


        recstr.rFld = "締日"
        recstr.rVal = Utility.KFNum(e締日.Text)

        database.AddSQL(recstr)

        sqlstr = database.UpdateSQL() + " WHERE コード=" + id.ToString()

        database.DoExe(sqlstr)


        ' Waits half a second before clearDisplay, whose GetNewCode query reads the table just
        ' written.
        System.Threading.Thread.Sleep(500)

        clearDisplay()

    End Sub

    Private Function GetNewCode() As Integer
        Dim cn As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection()
        Dim cmd As New System.Data.OleDb.OleDbCommand()
        Dim dr As System.Data.OleDb.OleDbDataReader
        Dim sql As String

        database.DbCn(cn, cmd)

        sql = "SELECT MAX(コード) AS tコード FROM 得意先"
        cmd.CommandText = sql

        dr = cmd.ExecuteReader()

        dr.Read()

        ' The result is the stored maximum plus one, converted to Integer; a maximum of 57 gives
        ' 58.
        GetNewCode = Convert.ToInt32(Utility.GVD(dr("tコード")) + 1D)

        dr.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()

    End Function


    Private Sub DoDelete()

        ' A True result from Confirm ends the method without deleting; only False goes on to the
        ' DELETE.
        If Utility.Confirm("削除しますか？", "いいえ", "削除", Me) Then
            Exit Sub
        End If

        Dim cid As Integer
        Dim sqlstr As String


        cid = Utility.S2NI(eコード.Text)
        sqlstr = "DELETE FROM 得意先 WHERE コード=" + cid.ToString()
        database.DoExe(sqlstr)

        System.Threading.Thread.Sleep(500)

        clearDisplay()

    End Sub

    ''' <summary>
    ''' At form level, Up becomes Shift+Tab to move to the previous control. F1 to F12 go to DoFKey,
    ''' which acts only on F1, F2 and F10.
    ''' </summary>
    Private Sub KD(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode

            Case Windows.Forms.Keys.Up
                e.Handled = True
                SendKeys.Send("+{TAB}")

            Case Windows.Forms.Keys.F1 To Windows.Forms.Keys.F12

                DoFKey(e.KeyCode)

        End Select

    End Sub
    ''' <summary>
    ''' Enter is turned into Tab so focus moves forward. When the shared flag gIgnoreKD is set, one
    ''' key press is skipped and the flag is reset.
    ''' </summary>
    Private Sub ENT(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        Dim sName As String = Me.ActiveControl.Name

        If Utility.gIgnoreKD Then
            Utility.gIgnoreKD = False
            Exit Sub
        End If


        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub DoHelp()
        ' The dialog is the default Help_frm instance. The code box is replaced and Display runs
        ' only when receiveFlg is set after the dialog closes.
        My.Forms.Help_frm.Init("得意先", "")
        My.Forms.Help_frm.ShowDialog()
        If My.Forms.Help_frm.receiveFlg Then
            eコード.Text = My.Forms.Help_frm.receiveValue
            Display()
        End If

    End Sub

    Private Sub DoFKey(ByVal e As Integer)
        Select Case e

            Case Windows.Forms.Keys.F1

                clearDisplay()

            Case Windows.Forms.Keys.F2


                DoDelete()

            Case Windows.Forms.Keys.F10
                Register()


        End Select


    End Sub

    Private Sub F1_Click(sender As System.Object, e As System.EventArgs) Handles BtnF1.Click
        clearDisplay()

    End Sub

    Private Sub F2_Click(sender As System.Object, e As System.EventArgs) Handles BtnF2.Click
        DoDelete()

    End Sub

    Private Sub F10_Click(sender As System.Object, e As System.EventArgs) Handles BtnF10.Click
        Register()

    End Sub

    Private Sub F6_Click(sender As System.Object, e As System.EventArgs) Handles F6コード.Click
        DoHelp()

    End Sub

    Private Sub 得意先_frm_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' sp.g得意先 is cleared on close, so that shared field no longer holds this closed form.
        sp.g得意先 = Nothing

    End Sub
End Class
