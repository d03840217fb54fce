' Maintains the 外注 table through one entry form. Enter in the code box loads a row, F6 or its
' button picks a code from a lookup dialog, F10 registers, F2 deletes and F1 clears, whether
' triggered by keys or buttons. Each database routine opens its own connection through DbCn, runs
' its statement and closes it again, so no connection is held between calls. Registering and
' deleting both end by resetting the form with a freshly proposed code, so the form is always
' ready for the next entry.
Imports System.Data.OleDb

Public Class 外注_frm

    ''' <summary>
    ''' Fills the three combo boxes from their named categories before clearing the form; Display
    ''' and Register set and read those same combos.
    ''' </summary>
    Public Sub Init()
        SetKubun(c敬称, "敬称")
        SetKubun(c税区分, "税区分")
        SetKubun(c税処理, "税処理")
        clearDisplay()
    End Sub


    ''' <summary>
    ''' Empties the controls and proposes the next unused code, leaving the cursor on the kana field
    ''' for a new entry.
    ''' </summary>
    Private Sub clearDisplay()
        ClearBox(Me)
        eコード.Text = GetNewCode()
        eカナ.Focus()
    End Sub

    Private Sub eコード_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles eコード.KeyDown
        Select Case e.KeyCode
            Case Keys.F6
                DoHelp()
            Case Keys.Enter
                Display()
        End Select
    End Sub

    Private Sub e名称_LostFocus(sender As Object, e As System.EventArgs) Handles e名称.LostFocus
        RefrectRyaku(e名称, e略称)
    End Sub

    Private Sub e郵便_LostFocus(sender As Object, e As System.EventArgs) Handles e郵便.LostFocus
        SetAddr(e郵便, e住所１)
    End Sub

    ''' <summary>
    ''' When no row matches, the typed code survives the reset: it is captured before clearDisplay
    ''' overwrites the code box with GetNewCode's value. For example, entering 57 with no such row
    ''' leaves 57 and empty fields, ready to register as a new record.
    ''' </summary>
    Private Sub Display()
        Dim dr As OleDbDataReader
        Dim cn As New OleDbConnection()
        Dim cm As New OleDbCommand()
        Dim intCode As Integer

        DbCn(cn, cm)

        cm.CommandText = "SELECT * FROM 外注 WHERE コード=" + KFNum(eコード.Text)
        dr = cm.ExecuteReader()
        If dr.Read() Then
            eカナ.Text = GF(dr("カナ"))
            e名称.Text = GF(dr("名称"))
            e略称.Text = GF(dr("略称"))
            e郵便.Text = GF(dr("郵便"))
            e住所１.Text = GF(dr("住所１"))
            e住所２.Text = GF(dr("住所２"))
            e電話.Text = GF(dr("電話"))
            eファックス.Text = GF(dr("ファックス"))
            e部署.Text = GF(dr("部署"))
            SetComboByItem(c敬称, "敬称", GVI(dr("敬称")))
            SetComboByItem(c税区分, "税区分", GVI(dr("税区分")))
            SetComboByItem(c税処理, "税処理", GVI(dr("税処理")))
        Else
            intCode = S2NI(eコード.Text)
            clearDisplay()
            eコード.Text = intCode.ToString
            eBoxFocus(eカナ)
        End If
        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()
    End Sub


    ''' <summary>
    ''' Returns True when the named field is invalid: a code that S2NI turns into 0, or a name that
    ''' is blank after trimming. Unrecognised names return False.
    ''' </summary>
    Private Function CheckValue(aStr As String) As Boolean
        Select Case aStr
            Case "コード"
                If S2NI(eコード.Text) = 0 Then Return True
            Case "名称"
                If e名称.Text.Trim = "" Then Return True
        End Select
        Return False
    End Function

    Private Sub Register()
        Dim code As Integer
        Dim SqlStr As String
        Dim FldRec As database.FldRec

        code = S2NI(eコード.Text)

        If CheckValue("コード") Then
            Alert("コードが正しくありません。")
            eコード.Focus()
            Exit Sub
        End If

        If CheckValue("名称") Then
            Alert("名称が正しくありません。")
            e名称.Focus()
            Exit Sub
        End If

        ' A missing row is first inserted with only its code, so the single UPDATE built below
        ' serves both new and existing records.
        SqlStr = "SELECT * FROM 外注 WHERE コード=" + code.ToString
        If Not IsExistRec(SqlStr) Then
            SqlStr = "INSERT INTO 外注(コード)  VALUES(" + code.ToString + ")"
            DoExe(SqlStr)
        End If

        ' UpdateSQLInit names the table and AddSQL collects field/value pairs. Text values are
        ' wrapped in single quotes here, while combo values from GetItemData are added as
        ' returned.
        UpdateSQLInit("外注")

        FldRec.rFld = "カナ" : FldRec.rVal = "'" + PF(eカナ.Text) + "'" : AddSQL(FldRec)
        FldRec.rFld = "名称" : FldRec.rVal = "'" + PF(e名称.Text) + "'" : AddSQL(FldRec)
        FldRec.rFld = "略称" : FldRec.rVal = "'" + PF(e略称.Text) + "'" : AddSQL(FldRec)
        FldRec.rFld = "郵便" : FldRec.rVal = "'" + PF(e郵便.Text) + "'" : AddSQL(FldRec)
        FldRec.rFld = "住所１" : FldRec.rVal = "'" + PF(e住所１.Text) + "'" : AddSQL(FldRec)
        FldRec.rFld = "住所２" : FldRec.rVal = "'" + PF(e住所２.Text) + "'" : AddSQL(FldRec)
        FldRec.rFld = "電話" : FldRec.rVal = "'" + PF(e電話.Text) + "'" : AddSQL(FldRec)
        FldRec.rFld = "ファックス" : FldRec.rVal = "'" + PF(eファックス.Text) + "'" : AddSQL(FldRec)
        FldRec.rFld = "部署" : FldRec.rVal = "'" + PF(e部署.Text) + "'" : AddSQL(FldRec)
        FldRec.rFld = "敬称" : FldRec.rVal = GetItemData(c敬称, "敬称") : AddSQL(FldRec)
        FldRec.rFld = "税区分" : FldRec.rVal = GetItemData(c税区分, "税区分") : AddSQL(FldRec)
        FldRec.rFld = "税処理" : FldRec.rVal = GetItemData(c税処理, "税処理") : AddSQL(FldRec)
        SqlStr = UpdateSQL() + " WHERE コード=" + code.ToString
        DoExe(SqlStr)

        System.Threading.Thread.Sleep(500)

        clearDisplay()
    End Sub

    ''' <summary>
    ''' Proposes one more than the largest existing code; with codes 1, 2 and 7 it returns 8.
    ''' </summary>
    Private Function GetNewCode() As Integer
        Dim dr As OleDbDataReader
        Dim cn As New OleDbConnection()
        Dim cm As New OleDbCommand()

        DbCn(cn, cm)
        cm.CommandText = "SELECT MAX(コード) AS tコード FROM 外注"
        dr = cm.ExecuteReader()
        dr.Read()
        GetNewCode = GVD(dr("tコード")) + 1
        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()
    End Function

    Private Sub DoDelete()
        Dim code As Integer
        Dim SqlStr As String

        ' Any True result from Confirm ends the method before anything is deleted.
        If Confirm("削除しますか？", "いいえ", "削除", Me) Then Exit Sub

        code = S2NI(eコード.Text)

        ' 外注マスター
        SqlStr = "DELETE FROM 外注 WHERE コード=" + code.ToString
        DoExe(SqlStr)

        System.Threading.Thread.Sleep(500)

        clearDisplay()

    End Sub

    ''' <summary>
    ''' Handles keys at form level: Up moves focus backward as Shift+Tab, and F1–F12 go to DoFKey,
    ''' which acts only on F1, F2 and F10. F6 in the code box is handled by that box's own KeyDown
    ''' handler.
    ''' </summary>
    Private Sub KD(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.Send("+{TAB}")
        ElseIf e.KeyCode >= Keys.F1 AndAlso e.KeyCode <= Keys.F12 Then
            DoFKey(e.KeyCode)
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus forward as Tab. While gIgnoreKD is set, exactly one key press is skipped
    ''' and the flag is cleared.
    ''' </summary>
    Private Sub ENT(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim ctlName As String = ActiveControl.Name

        If gIgnoreKD Then
            gIgnoreKD = False
            Exit Sub
        End If

        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' After the modal lookup closes, a reported selection becomes the code and is loaded through
    ''' Display; otherwise the form is left unchanged.
    ''' </summary>
    Private Sub DoHelp()
        Help_frm.Init("外注", "")
        Help_frm.ShowDialog()
        If Help_frm.receiveFlg Then
            eコード.Text = Help_frm.receiveValue
            Display()
        End If
    End Sub

    Private Sub DoFKey(e As Integer)

        Select Case e
            Case Keys.F1
                clearDisplay()
            Case Keys.F2
                DoDelete()
            Case Keys.F10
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


    ''' <summary>
    ''' Clears the reference held in sp.g外注 once the form is closed.
    ''' </summary>
    Private Sub 外注_frm_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        sp.g外注 = Nothing
    End Sub
End Class
