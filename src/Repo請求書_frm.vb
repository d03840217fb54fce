' Prints invoices per customer for a closing day, year and month taken from the form. F10 or its
' button runs PrintOut, which totals sales per customer, stores the total in g売上 and the tax from
' Calc消費税 in g消費税, then calls PrintOut1 for that customer. PrintOut1 sets g得意先 and publishes twice
' through PrintOutSub, with gFlg at 1 and then 2. The public fields therefore hold the current
' customer's values and must be set before each PrintOutSub call.
Imports System.Data.OleDb

Public Class Repo請求書_frm

    Public gFlg As Integer
    Public g得意先 As Integer
    Public g売上 As Decimal
    Public g消費税 As Decimal

    Public Sub Init()
        clearDisplay()
    End Sub

    Private Sub clearDisplay()
        Call ClearBox(Me)
        s得意先.Text = ""
        ' Year and month default to today's date after the form is cleared.
        e年度.Text = CStr(Year(Today))
        e月度.Text = CStr(Month(Today))
    End Sub

    Private Sub e得意先_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles e得意先.KeyDown
        Select Case e.KeyCode
            Case Keys.F6
                DoHelp("得意先")

            Case Keys.Enter
                ' Enter shows the short name for the typed customer code in s得意先.
                s得意先.Text = GetRyaku("得意先", S2NI(e得意先.Text))

        End Select
    End Sub 'e得意先_KeyDown

    Private Sub PrintOut()
        Dim DrSerch As OleDbDataReader
        Dim StrSql As String
        Dim CnS As New OleDbConnection
        Dim CmS As New OleDbCommand

        ' With gPort equal to 1 a printer dialog is shown first; cancelling it exits before any
        ' query runs, and the default printer is reset at the end only in this mode.
        If gPort = 1 Then
            If PrintSetting.ShowPrinterDialog() = False Then
                Exit Sub
            End If
        End If

        'Connection,Command設定
        Call DbCn(CnS, CmS)

        StrSql = "SELECT 得意先, SUM(金額) AS t金額 " & _
                 " FROM  売上 INNER JOIN 得意先 ON 売上.得意先=得意先.コード" & _
                 " WHERE 得意先.締日=" & KFNum(e締日.Text) & _
                 " AND   年度=" & KFNum(e年度.Text) & _
                 " AND   月度=" & KFNum(e月度.Text)
        ' A blank or zero customer code leaves out this filter, so every customer with the chosen
        ' closing day is printed.
        If S2NI(e得意先.Text) <> 0 Then
            StrSql = StrSql & " AND 売上.得意先=" & KFNum(e得意先.Text)
        End If
        StrSql = StrSql & " GROUP BY 売上.得意先 " & _
                 " ORDER BY 売上.得意先"
        CmS.CommandText = StrSql
        DrSerch = CmS.ExecuteReader
        ' Each row overwrites g売上 and g消費税 before PrintOut1 runs, so they always describe the
        ' customer being printed.
        Do While DrSerch.Read
            g売上 = GVD(DrSerch("t金額"))
            g消費税 = Calc消費税(GVI(DrSerch("得意先")))
            PrintOut1(GVI(DrSerch("得意先")))
        Loop
        DrSerch.Close()
        CmS.Dispose()
        CnS.Close()
        CnS.Dispose()

        If gPort = 1 Then
            PrintSetting.ResetDefaultPrinter()
        End If
    End Sub

    Private Function Calc消費税(ByVal aコード As Integer) As Decimal
        Dim DrSerch As OleDbDataReader
        Dim StrSql As String
        Dim CnS As New OleDbConnection
        Dim CmS As New OleDbCommand
        Dim Gaku As Decimal
        Dim Zei As Decimal
        Dim Gaku2 As Decimal
        Dim Zei2 As Decimal

        'Connection,Command設定
        Call DbCn(CnS, CmS)

        Gaku = 0
        Zei = 0
        Gaku2 = 0
        Zei2 = 0

        '旧消費税 売上計算
        StrSql = "SELECT SUM(金額) AS tGaku FROM 売上 " & _
                 " WHERE 得意先=" & aコード.ToString & _
                 " AND   年度  =" & KFNum(e年度.Text) & _
                 " AND   月度  =" & KFNum(e月度.Text) & _
                 " AND   納入日<=CDATE('" & gZeiDate & "')"
        ' Sales are split at gZeiDate: rows delivered on or before it are taxed at gZeiOld, later
        ' rows at gZeiNew. For example, 1000 old and 2000 new give CalcZei(1000, code, gZeiOld, 1)
        ' + CalcZei(2000, code, gZeiNew, 1).
        CmS.CommandText = StrSql
        DrSerch = CmS.ExecuteReader
        ' If no row is read, the amount and tax stay 0.
        If DrSerch.Read Then
            Gaku = GVD(DrSerch("tGaku"))
            Zei = Tax.CalcZei(Gaku, aコード, gZeiOld, 1)
        End If
        ' The reader is closed before the command is reused, because OleDb allows only one open
        ' reader per connection.
        DrSerch.Close()

        '新消費税 売上計算
        StrSql = "SELECT SUM(金額) AS tGaku FROM 売上 " & _
                 " WHERE 得意先=" & aコード.ToString & _
                 " AND   年度  =" & KFNum(e年度.Text) & _
                 " AND   月度  =" & KFNum(e月度.Text) & _
                 " AND   納入日>CDATE('" & gZeiDate & "')"
        CmS.CommandText = StrSql
        DrSerch = CmS.ExecuteReader
        If DrSerch.Read Then
            Gaku2 = GVD(DrSerch("tGaku"))
            Zei2 = Tax.CalcZei(Gaku2, aコード, gZeiNew, 1)
        End If
        DrSerch.Close()

        CmS.Dispose()
        CnS.Close()
        CnS.Dispose()

        Return Zei + Zei2
    End Function

    Private Sub PrintOut1(ByVal a得意先 As Integer)

        ' The customer code is kept in g得意先 because PrintOutSub takes no argument and builds its
        ' query from this field.
        g得意先 = a得意先

        '旧消費税 納品書プリント
        gFlg = 1
        ' The same customer is published twice, first with gFlg 1 for the old rate and then with 2
        ' for the new rate.
        PrintOutSub()

        '新消費税 納品書プリント
        gFlg = 2
        PrintOutSub()

    End Sub

    Private Sub PrintOutSub()

        Dim oPublishBjReportFrm As Publish請求書

        'データーベースオープン
        gCn = New OleDbConnection
        ' The shared gCn gets a new connection on each publish and is closed and disposed at the
        ' end of this call.
        gCn.ConnectionString = CnStr()
        gCn.Open()

        oPublishBjReportFrm = New Publish請求書()

        Dim strSQL As String
        strSQL = "SELECT * FROM 売上 " & _
                 " WHERE 得意先=" & g得意先 & _
                 " AND    年度  =" & KFNum(e年度.Text) & _
                 " AND    月度  =" & KFNum(e月度.Text) & _
                 " ORDER BY 伝票番号,枝"
        ' Both passes use the same query over all of the customer's sales lines for the month, so
        ' gFlg is the only value that differs between them.
        oPublishBjReportFrm.PrLstInit(strSQL, "請求書", 12, 39)
        oPublishBjReportFrm.PrLstPublish()
        gCn.Close()
        gCn.Dispose()

    End Sub

    Private Sub KD(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim aName As String = Me.ActiveControl.Name

        Select Case e.KeyCode
            Case Keys.Up
                '訂正(上移動)
                e.Handled = True
                ' Up is turned into Shift+Tab, which moves focus back to the previous control.
                SendKeys.Send("+{TAB}")

            Case Keys.F1 To Keys.F12
                DoFKey(CInt(e.KeyCode))
        End Select
    End Sub

    Private Sub ENT(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim aName As String = Me.ActiveControl.Name

        ' When gIgnoreKD is set, exactly one keypress is skipped and the flag is cleared.
        If gIgnoreKD Then
            gIgnoreKD = False
            Exit Sub
        End If

        If e.KeyChar = Chr(13) Then
            e.Handled = True
            ' Enter is turned into Tab, which moves focus to the next control.
            SendKeys.Send("{TAB}")
            Exit Sub
        End If
    End Sub

    Private Sub DoHelp(ByVal aCase As String)
        Select Case aCase
            Case "得意先"
                My.Forms.Help_frm.Init("得意先", "")
                My.Forms.Help_frm.ShowDialog()
                ' The code and name are filled in only when the help form reports a selection.
                If My.Forms.Help_frm.receiveFlg Then
                    e得意先.Text = My.Forms.Help_frm.receiveValue
                    s得意先.Text = GetRyaku("得意先", S2NI(e得意先.Text))
                End If

        End Select
    End Sub

    Private Sub DoFKey(ByVal e As Integer)
        Select Case e
            Case Keys.F10
                PrintOut()

        End Select
    End Sub

    Private Sub BtnF10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnF10.Click
        DoFKey(Keys.F10)
    End Sub

    Private Sub F6得意先_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F6得意先.Click
        DoHelp("得意先")
    End Sub

    Private Sub Repo請求書_frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Clears the reference in g請求書 when the form closes.
        g請求書 = Nothing
    End Sub
End Class
