' A daily work-report entry form that looks up order, worker and machine details as the user
' leaves each box, and saves one report row per click. The e-prefixed boxes take input and the
' s-prefixed labels show the looked-up names. Saving computes a new ID, inserts a row holding only
' that ID, then fills its fields with one UPDATE assembled through the database helper. After a
' save the form is cleared but keeps the entered date. Key handlers make Enter and Up step focus
' forward and back, and the shared gIgnoreKD flag can swallow a single keypress.
Option Explicit On

Public Class 作業日報_frm
    Public Sub Init()

        clearDisplay()
        Me.ActiveControl = e製番

        gIgnoreKD = False
    End Sub
    ''' <summary>
    ''' Used both by Init and after each save. It blanks every box through ClearBox, sets the date
    ''' to today and empties the looked-up labels.
    ''' </summary>
    Private Sub clearDisplay()
        ClearBox(Me)

        dispDate(Today(), e日付)
        s得意先.Text = ""
        s品名.Text = ""
        s図番.Text = ""
        s作業者.Text = ""
        s機械.Text = ""
    End Sub

    ''' <summary>
    ''' Reads the 指図 row for the entered order number and fills the labels from it. The reader,
    ''' command and connection are closed in that order once the lookup is done.
    ''' </summary>
    Private Sub e製番_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles e製番.LostFocus
        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        Dim rd As OleDb.OleDbDataReader

        database.DbCn(cn, cm)
        cm.CommandText = "SELECT * FROM 指図 WHERE 製番=" + KFNum(e製番.Text)

        rd = cm.ExecuteReader

        ' When no order matches, the customer, product and drawing labels are cleared.
        If rd.Read() Then
            s得意先.Text = GetRyaku("得意先", GVI(rd("得意先")))
            s品名.Text = GF(rd("品名"))
            s図番.Text = GF(rd("図番"))
        Else
            s得意先.Text = ""
            s品名.Text = ""
            s図番.Text = ""
        End If

        rd.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()
    End Sub
    ''' <summary>
    ''' The name label is refreshed every time focus leaves the box, so it always matches the
    ''' current entry.
    ''' </summary>
    Private Sub e作業者_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles e作業者.LostFocus
        s作業者.Text = GetNamae("作業者", S2NI(e作業者.Text))
    End Sub

    Private Sub e機械_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles e機械.LostFocus
        s機械.Text = GetNamae("機械", S2NI(e機械.Text))
    End Sub

    ''' <summary>
    ''' The entry is rewritten with two decimals, so 1.5 displays as "1.50".
    ''' </summary>
    Private Sub e段取_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles e段取.LostFocus
        e段取.Text = S2ND(e段取.Text).ToString("0.00")
    End Sub

    Private Sub e実働_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles e実働.LostFocus
        e実働.Text = S2ND(e実働.Text).ToString("0.00")
    End Sub

    Private Sub eその他_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles eその他.LostFocus
        eその他.Text = S2ND(eその他.Text).ToString("0.00")
    End Sub

    Private Sub Btn登録_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn登録.Click
        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        Dim rd As OleDb.OleDbDataReader
        Dim wid As Integer
        Dim d As String
        Dim wDate As Date
        Dim recTemp As FldRec

        '------------- table
        database.DbCn(cn, cm)
        ' The new ID is one above the largest ID already in 日報.
        cm.CommandText = "SELECT MAX(ID) AS tID FROM 日報"

        rd = cm.ExecuteReader
        If rd.Read Then
            wid = GVI(rd("tID")) + 1
        End If
        rd.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()

        ' The row must exist before the UPDATE below, because that statement targets it by this
        ' ID.
        d = "INSERT INTO 日報(ID) VALUES(" + wid.ToString + ")"
        database.DoExe(d)

        ' UpdateSQLInit has to run before the AddSQL calls, which collect field and value pairs
        ' that UpdateSQL later turns into one statement.
        database.UpdateSQLInit("日報")

        '------------- data
        recTemp.rFld = "日付"
        ' The date is wrapped in CDATE('...') so the database receives it as a date expression.
        recTemp.rVal = "CDATE('" + CStr(CalcDate(e日付)) + "')"
        database.AddSQL(recTemp)
        recTemp.rFld = "製番"
        recTemp.rVal = KFNum(e製番.Text)
        database.AddSQL(recTemp)
        recTemp.rFld = "作業者"
        recTemp.rVal = KFNum(e作業者.Text)
        database.AddSQL(recTemp)
        recTemp.rFld = "機械"
        recTemp.rVal = KFNum(e機械.Text)
        database.AddSQL(recTemp)
        recTemp.rFld = "段取"
        recTemp.rVal = KFNum(e段取.Text)
        database.AddSQL(recTemp)
        recTemp.rFld = "実働"
        recTemp.rVal = KFNum(e実働.Text)
        database.AddSQL(recTemp)
        recTemp.rFld = "その他"
        recTemp.rVal = KFNum(eその他.Text)
        database.AddSQL(recTemp)

        d = UpdateSQL() + " WHERE ID=" + wid.ToString

        database.DoExe(d)

        ''--------------- 再表示
        wDate = CalcDate(e日付)

        clearDisplay()

        dispDate(wDate, e日付)
        eBoxFocus(e製番)
    End Sub

    ''' <summary>
    ''' Up arrow sends Shift+Tab, which moves focus to the previous control.
    ''' </summary>
    Private Sub KD(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyClass.KeyDown
        Select Case e.KeyCode
            Case Keys.Up
                e.Handled = True
                SendKeys.Send("+{TAB}")
        End Select
    End Sub

    Private Sub ENT(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyClass.KeyPress
        Dim wName As String

        wName = Me.ActiveControl.Name

        ' When set, the flag swallows exactly one keypress and then resets itself.
        If gIgnoreKD Then
            gIgnoreKD = False
            Exit Sub
        End If

        Select Case e.KeyChar
            ' Enter is turned into Tab, so pressing Enter moves to the next field.
            Case Chr(Keys.Enter)
                e.Handled = True
                SendKeys.Send("{TAB}")
        End Select
    End Sub

    Private Sub 作業日報_frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyClass.FormClosed
        g作業日報 = Nothing
    End Sub
End Class
