''' <summary>
''' Lists records from the 指図 table in a grid, either by order-date range or as rows with quantity
''' still outstanding, optionally narrowed to one customer code. Init clears the inputs and builds
''' the eleven-column grid whose column indices DoAction fills. The display button runs DoAction,
''' which builds the query from the selected mode and the filters, reads each record and writes one
''' formatted grid row per record. The radio buttons switch modes and enable or disable the date
''' boxes, and F6 or the help button opens a lookup dialog that fills the customer code.
''' Double-clicking a row opens 指図書_frm for that row's 製番, and the Excel button copies the grid.
''' </summary>
Public Class Repo受注一覧_frm
    
    ''' <summary>
    ''' Call before showing the form, so that the grid has its columns before DoAction writes cells
    ''' by index.
    ''' </summary>
    Sub Init()
        clearDisplay()
        MakeHeader()
    End Sub

    Private Sub clearDisplay()
        Utility.ClearBox(Me)
        s得意先.Text = ""                 '得意先名称クリア

        RBtn受注.Checked = True
        ' The default range runs from one month before today to today; DateAdd clamps to the
        ' month's end, so 31 March gives 28 or 29 February.
        Hizuke.dispDate(DateAdd(DateInterval.Month, -1, Today()), e日付S)
        Hizuke.dispDate(Today(), e日付E)

        List.Rows.Clear()         '一覧クリア
    End Sub

    Private Sub e日付S_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles e日付S.LostFocus
        ' Reparses whatever was typed and writes it back through dispDate, so the box always shows
        ' the form of the date that CalcDate read.
        Dim D As Date = Hizuke.CalcDate(e日付S)
        Hizuke.dispDate(D, e日付S)
    End Sub

    Private Sub e日付E_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles e日付E.LostFocus
        Dim D As Date = Hizuke.CalcDate(e日付E)
        Hizuke.dispDate(D, e日付E)
    End Sub

    Private Sub e得意先_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles e得意先.KeyDown
        Select Case e.KeyCode
            Case Keys.F6
                DoHelp("得意先")
            Case Keys.Enter
                ' Enter shows the short name for the typed code; the form's KeyPress handler then
                ' also moves focus on.
                s得意先.Text = database.GetRyaku("得意先", Utility.S2NI(e得意先.Text))
        End Select
    End Sub

    Private Sub MakeHeader()
        '## 2008.09.19 変更
        List.ColumnCount = 11
        List.RowCount = 1

        List.Font = New Font(List.Font.Name, 12)
        List.RowTemplate.Height = 25

        List.Columns(0).HeaderText = "製番"
        List.Columns(0).Width = 70
        List.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        List.Columns(1).HeaderText = "得意先"
        List.Columns(1).Width = 150
        List.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        List.Columns(2).HeaderText = "受注"
        List.Columns(2).Width = 60
        List.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        List.Columns(3).HeaderText = "受注番号"
        List.Columns(3).Width = 150
        List.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        List.Columns(4).HeaderText = "品名"
        List.Columns(4).Width = 150
        List.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        List.Columns(5).HeaderText = "図番"
        List.Columns(5).Width = 150
        List.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        List.Columns(6).HeaderText = "材質"
        List.Columns(6).Width = 100
        List.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        List.Columns(7).HeaderText = "納期"
        List.Columns(7).Width = 60
        List.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        List.Columns(8).HeaderText = "数量"
        List.Columns(8).Width = 70
        List.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        List.Columns(9).HeaderText = "完"
        List.Columns(9).Width = 70
        List.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        List.Columns(10).HeaderText = "残数"
        List.Columns(10).Width = 70
        List.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        List.AlternatingRowsDefaultCellStyle.BackColor = Color.AntiqueWhite
        ' Sorting is disabled, so rows stay in 製番 order as read and the row index used on
        ' double-click matches the query order.
        For Each c As DataGridViewColumn In List.Columns
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    Private Sub DoAction()
        Dim W As String = ""
        Dim Cn As New OleDb.OleDbConnection
        Dim Cm As New OleDb.OleDbCommand
        Dim Dr As OleDb.OleDbDataReader
        database.DbCn(Cn, Cm)

        ' Starts at -1 so that the first record, after its increment, is written to row 0.
        Dim PPSize As Integer = -1

        List.Rows.Clear()
        If RBtn受注.Checked = True Then
            W = "SELECT * FROM 指図 " & _
                " WHERE 製番>0 "
            ' A code that S2NI turns into 0 means no customer filter; otherwise the single
            ' positional ? gets the one parameter added here.
            If Utility.S2NI(e得意先.Text) <> 0 Then
                W = W & " AND 得意先=?"
                Cm.Parameters.AddWithValue("@得意先", Utility.KFNum(e得意先.Text))
            End If
            ' Each date bound is added only when its box holds a valid date, so a blank box leaves
            ' that side of the range open.
            If Hizuke.IsValidDate(e日付S.Text) Then
                W = W & " AND 受注日>=CDATE('" & Hizuke.CalcDate(e日付S) & "')"
            End If
            If Hizuke.IsValidDate(e日付E.Text) Then
                W = W & " AND 受注日<=CDATE('" & Hizuke.CalcDate(e日付E) & "')"
            End If
            W = W & " ORDER BY 製番"
        End If

        ' Outstanding mode ignores the date boxes and keeps rows where 数量 minus 納入済 is above zero.
        If RBtn残件.Checked = True Then
            W = "SELECT * FROM 指図 " & _
                " WHERE 数量-納入済>0 "
            If Utility.S2NI(e得意先.Text) <> 0 Then
                W = W & " AND 得意先=?"
                Cm.Parameters.AddWithValue("@得意先", Utility.KFNum(e得意先.Text))
            End If
            W = W & " ORDER BY 製番"
        End If

        Cm.CommandText = W
        Dr = Cm.ExecuteReader
        While (Dr.Read)
            PPSize = PPSize + 1
            ' Grows the grid by one row before the cells at index PPSize are written.
            List.RowCount = List.RowCount + 1
            List(0, PPSize).Value = Utility.GVI(Dr("製番"))
            List(1, PPSize).Value = database.GetRyaku("得意先", Utility.GVI(Dr("得意先")))

            ' The date cell stays blank when the stored value is not a valid date.
            If Hizuke.IsValidDate(Dr("受注日")) = True Then
                List(2, PPSize).Value = Format(Dr("受注日"), "MM/dd")
            End If
            List(3, PPSize).Value = Utility.GF(Dr("受注番号"))
            List(4, PPSize).Value = Utility.GF(Dr("品名"))
            List(5, PPSize).Value = Utility.GF(Dr("図番"))
            List(6, PPSize).Value = Utility.GF(Dr("材質"))
            If Hizuke.IsValidDate(Dr("納期")) = True Then
                List(7, PPSize).Value = Format(Dr("納期"), "MM/dd")
            End If
            List(8, PPSize).Value = Utility.Fmt0(Utility.GVD(Dr("数量")), "#,##0")
            List(9, PPSize).Value = Utility.Fmt0(Utility.GVD(Dr("納入済")), "#,##0")
            ' The remaining count is computed rather than read, e.g. 数量 1500 and 納入済 400 show as
            ' "1,100".
            List(10, PPSize).Value = Utility.Fmt0(Utility.GVD(Dr("数量")) - Utility.GVD(Dr("納入済")), "#,##0")
        End While
        ' Closes the reader first, then the command, then the connection.
        Dr.Close()
        Cm.Dispose()
        Cn.Close()
        Cn.Dispose()
    End Sub

    Private Sub KD(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim cn As String = Me.ActiveControl.Name
        Select Case e.KeyCode
            Case Keys.Up
                e.Handled = True
                ' Up arrow sends Shift+Tab so focus moves back one control; keys F1 to F12 match
                ' the next case, which does nothing.
                SendKeys.Send("+{TAB}")
            Case Keys.F1 To Keys.F12
        End Select
    End Sub

    Private Sub ENT(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim cn As String = Me.ActiveControl.Name
        ' A one-shot flag: when set, this keypress is skipped and the flag cleared, so only the
        ' next keypress is ignored.
        If Utility.gIgnoreKD = True Then
            Utility.gIgnoreKD = False
            Exit Sub
        End If
        ' Enter acts like Tab; marking it handled keeps the character from reaching the control.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub DoHelp(ByVal aCase As String)
        Select Case aCase
            Case "得意先"
                Help_frm.Init("得意先", "")
                Help_frm.ShowDialog()
                ' Only when the dialog reports a selection are the code and name filled and focus
                ' moved to the display button.
                If Help_frm.receiveFlg = True Then
                    e得意先.Text = Help_frm.receiveValue
                    s得意先.Text = database.GetRyaku("得意先", Utility.S2NI(e得意先.Text))
                    Btn表示.Focus()
                End If
        End Select
    End Sub
    Private Sub List_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles List.DoubleClick
        Dim y As Integer = List.CurrentCellAddress.Y
        ' Y is -1 when the grid has no current cell.
        If y < 0 Then Exit Sub
        ' Column 0 holds 製番 as written by DoAction.
        Dim a製番 As Integer = CInt(List.Item(0, y).Value)

        指図書_frm.Init()
        指図書_frm.DispEX(a製番)
        指図書_frm.Show()
    End Sub

    Private Sub Btn表示_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn表示.Click
        DoAction()
    End Sub

    Private Sub RBtn受注_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn受注.Click
        ' The date boxes are used only in order-date mode, so they are enabled only here.
        e日付S.Enabled = True
        e日付E.Enabled = True
    End Sub

    Private Sub RBtn残件_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn残件.Click
        e日付S.Enabled = False
        e日付E.Enabled = False
    End Sub

    Private Sub F6得意先_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F6得意先.Click
        DoHelp("得意先")
    End Sub

    Private Sub Btnエクセル_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnエクセル.Click
        Excel.MakeClipBoard(List)               '' Excelに送る
    End Sub

    Private Sub Repo受注一覧_frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Sets sp.g受注一覧 to Nothing when the form closes, so it no longer refers to this closed
        ' instance.
        sp.g受注一覧 = Nothing
    End Sub
End Class
