' Lists sales detail lines for one customer within a delivery-date range in an 8-column grid, and
' can copy that grid out with MakeClipBoard. Init must run before use: it resets the inputs, sets
' the range to one month back through today, and builds the grid columns that DoAction fills by
' index. The display button runs DoAction, which queries 売上 using the customer box and the two
' date boxes. Enter and Up move focus forward and back, and F6 picks a customer through Help_frm.
' Closing the form sets g売上明細 to Nothing.
Imports System.Data.OleDb


Public Class Repo売上明細_frm

    ''' <summary>
    ''' Clears the display before building the header, so the grid rows are emptied before the
    ''' columns are reset.
    ''' </summary>
    Public Sub Init()
        clearDisplay()
        MakeHeader()
    End Sub

    Private Sub clearDisplay()
        ClearBox(Me)
        ' The default range runs from the same day one month back through today; DateAdd handles
        ' month-length differences.
        dispDate(DateAdd(DateInterval.Month, -1, Today), e日付S)
        dispDate(Today, e日付E)
        List.Rows.Clear()
    End Sub

    '#############################################################################
    '機能：ファンクションキー、ファンクションジャンプ処理
    '引数：none
    '戻値：none
    '備考：
    '#############################################################################
    Private Sub e得意先_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles e得意先.KeyDown

        Select Case e.KeyCode
            Case Keys.F6
                DoHelp("得意先")
            Case Keys.Enter
                ' Enter shows the short name for the typed code; the key then also reaches the
                ' form-level KeyPress handler, which moves focus on.
                s得意先.Text = GetRyaku("得意先", S2NI(e得意先.Text))
        End Select
    End Sub

    Private Sub e日付S_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles e日付S.LostFocus
        Dim d As Date

        ' The typed text is re-read through CalcDate and written back, so the box shows the parsed
        ' date after focus leaves.
        d = CalcDate(e日付S)
        dispDate(d, e日付S)
    End Sub


    Private Sub e日付E_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles e日付E.LostFocus
        Dim d As Date

        d = CalcDate(e日付E)
        dispDate(d, e日付E)
    End Sub
    '#############################################################################
    '機能：
    '引数：
    '戻値：
    '備考：
    '#############################################################################
    Private Sub MakeHeader()
        Dim col As DataGridViewColumn

        'クリアー
        With List
            ' The column indexes 0 to 7 set up here must match the indexes DoAction writes to each
            ' row.
            .ColumnCount = 8
            .RowCount = 0

            'フォント
            .Font = New System.Drawing.Font(List.Font.Name, 12)
            .RowTemplate.Height = 25

            '伝票No.
            .Columns(0).HeaderText = "伝票No."
            .Columns(0).Width = 70
            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            '枝番
            .Columns(1).HeaderText = ""
            .Columns(1).Width = 50
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            '品名
            .Columns(2).HeaderText = "品名"
            .Columns(2).Width = 250
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            '図番
            .Columns(3).HeaderText = "図番"
            .Columns(3).Width = 250
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            '数量
            .Columns(4).HeaderText = "数量"
            .Columns(4).Width = 70
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            '単位
            .Columns(5).HeaderText = "単位"
            .Columns(5).Width = 70
            .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            '単価
            .Columns(6).HeaderText = "単価"
            .Columns(6).Width = 90
            .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            '金額
            .Columns(7).HeaderText = "金額"
            .Columns(7).Width = 90
            .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .AlternatingRowsDefaultCellStyle.BackColor = Color.AntiqueWhite

            'ソートさせない
            For Each col In .Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End With
    End Sub

    Private Sub DoAction()
        Dim Dbcon As OleDbConnection
        Dim Dbcmd As OleDbCommand
        Dim cmd As String
        Dim Dbdr As OleDbDataReader
        Dim rec As Integer = -1


        Dbcon = New OleDbConnection
        Dbcmd = New OleDbCommand
        Call DbCn(Dbcon, Dbcmd)

        ' Old rows are removed first, so a query with no matches leaves an empty grid.
        List.Rows.Clear()
        ' The customer is bound as a parameter, while both date bounds are inlined through CDATE
        ' from the date boxes; both bounds are inclusive.
        cmd = "SELECT * FROM 売上 " & _
                " WHERE 得意先=?" & _
                " AND   納入日>=CDATE('" & CalcDate(e日付S) & "') " & _
                " AND   納入日<=CDATE('" & CalcDate(e日付E) & "') " & _
                " ORDER BY 納入日,伝票番号,枝"


        Dbcmd.CommandText = cmd
        Dbcmd.Parameters.AddWithValue("@得意先", KFNum(e得意先.Text))
        Dbdr = Dbcmd.ExecuteReader
        ' rec starts at -1, so the first record raises it to 0 while RowCount becomes 1; row index
        ' and record count stay one apart.
        Do While (Dbdr.Read)
            rec += 1
            List.RowCount += 1
            List(0, rec).Value = GVI(Dbdr("伝票番号"))
            List(1, rec).Value = GVI(Dbdr("枝"))
            List(2, rec).Value = GF(Dbdr("品名"))
            List(3, rec).Value = GF(Dbdr("図番"))
            ' Quantity, unit price and amount are shown as text with thousands separators, so
            ' 12345 appears as 12,345.
            List(4, rec).Value = Fmt0(GVD(Dbdr("数量")), "#,##0")
            ' The stored unit number is replaced by its display text from the 単位 combo list.
            List(5, rec).Value = GetCombo("単位", GVI(Dbdr("単位")))
            List(6, rec).Value = Fmt0(GVD(Dbdr("単価")), "#,##0")
            List(7, rec).Value = Fmt0(GVD(Dbdr("金額")), "#,##0")
        Loop

        ' The reader is closed before the connection it uses.
        Dbdr.Close()
        Dbcmd.Dispose()
        Dbcon.Close()
        Dbcon.Dispose()
    End Sub

    '#############################################################################
    '機能：表示ボタンクリック
    '引数：
    '戻値：
    '備考：
    '#############################################################################
    Private Sub Btn表示_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn表示.Click
        DoAction()
    End Sub

    '#############################################################################
    '機能：キーハンドラ
    '引数：
    '戻値：
    '備考：
    '#############################################################################
    Private Sub KD(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Every control falls into Case Else, so the same key handling applies whichever control
        ' has focus.
        Select Case Me.ActiveControl.Name
            Case Else
                Select Case e.KeyCode
                    Case Keys.Up
                        e.Handled = True
                        ' Up is consumed and turned into Shift+Tab, moving focus to the previous
                        ' control.
                        SendKeys.Send("+{TAB}")
                    ' Function keys are left alone here, so controls such as e得意先 handle them.
                    Case Keys.F1 To Keys.F12
                    Case Else
                End Select
        End Select

    End Sub

    '#############################################################################
    '機能：キーハンドラ
    '引数：
    '戻値：
    '備考：
    '#############################################################################
    Private Sub ENT(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case Me.ActiveControl.Name
            Case Else
                ' When gIgnoreKD is set, one Enter is swallowed without moving focus, and the flag
                ' is cleared for the next key.
                If gIgnoreKD Then
                    gIgnoreKD = False
                Else
                    If e.KeyChar = ControlChars.Cr Then
                        e.Handled = True
                        SendKeys.Send("{TAB}")
                    End If
                End If
        End Select

    End Sub

    '#############################################################################
    '機能：各マスタメンテナンスヘルプ
    '引数：
    '戻値：
    '備考：
    '#############################################################################
    Private Sub DoHelp(ByVal aCase As String)
        Select Case aCase
            Case "得意先"
                Help_frm.Init("得意先", "")
                Help_frm.ShowDialog()
                ' The customer box and name change only when the help form reports a choice;
                ' cancelling leaves them as they were.
                If Help_frm.receiveFlg Then
                    e得意先.Text = Help_frm.receiveValue
                    s得意先.Text = GetRyaku("得意先", S2NI(e得意先.Text))
                End If
        End Select
    End Sub

    '#############################################################################
    '機能：エクセルへ送る
    '引数：
    '戻値：
    '備考：
    '#############################################################################
    Private Sub Btnエクセル_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnエクセル.Click
        MakeClipBoard(List)
    End Sub

    Private Sub F6得意先_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F6得意先.Click
        DoHelp("得意先")
    End Sub

    Private Sub Repo売上明細_frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        g売上明細 = Nothing
    End Sub
End Class
