''' <summary>
''' Totals the 段取, 実働 and その他 hours from the 日報 table, grouped by 作業者 or by 機械 depending on the
''' radio buttons, within an optional date range, and shows one grid row per group. Init resets the
''' dates to the last month and builds the four-column grid; Btn表示 runs DoAction, which fills it.
''' Enter and Up move focus forward and back between controls, and closing the form clears
''' sp.g作業集計表.
''' </summary>
Public Class Repo作業集計表_frm


#Region "初期表示"
    Public Sub Init()
        clearDisplay()   '画面項目を消去します。
        MakeHeader()
    End Sub

    Private Sub clearDisplay()
        Utility.ClearBox(Me)
        ' The start date defaults to one month before today; DateAdd clamps to month end, so on 31
        ' March it gives the last day of February.
        Hizuke.dispDate(DateAdd(DateInterval.Month, -1, Today), e日付S)
        Hizuke.dispDate(Today, e日付E)
        List.Rows.Clear()
    End Sub

    Private Sub e日付S_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles e日付S.LostFocus
        ' Leaving a date box rewrites its text as CalcDate reads it, so DoAction later sees the
        ' same formatted value.
        Dim d As Date = Hizuke.CalcDate(e日付S)
        Hizuke.dispDate(d, e日付S)
    End Sub

    Private Sub e日付E_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles e日付E.LostFocus
        Dim d As Date = Hizuke.CalcDate(e日付E)
        Hizuke.dispDate(d, e日付E)
    End Sub

    Private Sub MakeHeader()
        With List
            .ColumnCount = 4
            ' Column and row settings go through this With block; DoAction clears the rows before
            ' each fill.
            .RowCount = 1
            .Font = New Font(.Font.Name, 12)
            .RowTemplate.Height = 25
            .Columns.Item(0).HeaderText = "作業者"
            .Columns.Item(0).Width = 180
            .Columns.Item(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns.Item(1).HeaderText = "段取り"
            .Columns.Item(1).Width = 150
            .Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item(2).HeaderText = "実働"
            .Columns.Item(2).Width = 150
            .Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item(3).HeaderText = "その他"
            .Columns.Item(3).Width = 150
            .Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .AlternatingRowsDefaultCellStyle.BackColor = Color.AntiqueWhite
            ' Header sorting is off so clicks cannot reorder rows away from the query's ORDER BY.
            For Each c As DataGridViewColumn In List.Columns
                c.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

        End With

    End Sub

#End Region
#Region "データベース処理"
    Private Sub DoAction()
        Dim sSQL As String = ""
        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        Dim ds As OleDb.OleDbDataReader
        Dim i As Integer

        DbCn(cn, cm)

        i = -1
        With List
            .Rows.Clear()
        End With
        If RBtn作業者.Checked = True Then
            ' ID>0 gives a fixed WHERE so each date bound can simply be appended with AND.
            sSQL = "SELECT 作業者,SUM(段取) AS t段取り,SUM(実働) AS t実働,SUM(その他) AS tその他 FROM 日報  WHERE ID>0 "

            If (IsValidDate(e日付S.Text) = True) Then
                ' OleDb binds ? placeholders by position, not name, so each parameter must be
                ' added in the same order as its condition. A blank or invalid date drops that
                ' bound, and both bounds are inclusive.
                sSQL = sSQL + " AND 日付>=?"
                cm.Parameters.AddWithValue("@日付S", CalcDate(e日付S))
            End If
            If (IsValidDate(e日付E.Text) = True) Then
                sSQL = sSQL + " AND 日付<=?"
                cm.Parameters.AddWithValue("@日付E", CalcDate(e日付E))
            End If

            sSQL += " GROUP BY 作業者" & "   ORDER BY 作業者"
        End If
        If RBtn機械.Checked = True Then

            sSQL = "SELECT 機械,SUM(段取) AS t段取り,SUM(実働) AS t実働,SUM(その他) AS tその他 FROM 日報  WHERE ID>0 "

            If (IsValidDate(e日付S.Text) = True) Then
                sSQL = sSQL + " AND 日付>=?"
                cm.Parameters.AddWithValue("@日付S", CalcDate(e日付S))
            End If
            If (IsValidDate(e日付E.Text) = True) Then
                sSQL = sSQL + " AND 日付<=?"
                cm.Parameters.AddWithValue("@日付E", CalcDate(e日付E))
            End If

            sSQL += " GROUP BY 機械" & "   ORDER BY 機械"
        End If

        cm.CommandText = sSQL

        ' Each record becomes one row; i starts at -1 so the first record lands in row 0, after
        ' RowCount has grown to include it.
        ds = cm.ExecuteReader
        While ds.Read
            i = i + 1
            With List
                .RowCount = .RowCount + 1
                If RBtn作業者.Checked = True Then
                    ' The grouping key is read as an integer and shown as the name GetNamae
                    ' returns for it.
                    List(0, i).Value = GetNamae("作業者", GVI(ds("作業者")))
                Else
                    List(0, i).Value = GetNamae("機械", GVI(ds("機械")))
                End If

                ' Sums are shown with two decimals and separators, so 1234.5 appears as
                ' "1,234.50".
                List(1, i).Value = Fmt0(GVD(ds("t段取り")), "#,##0.00")
                List(2, i).Value = Fmt0(GVD(ds("t実働")), "#,##0.00")
                List(3, i).Value = Fmt0(GVD(ds("tその他")), "#,##0.00")

            End With
        End While
        ' The reader is closed before the connection it uses.
        ds.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()

    End Sub
#End Region

#Region "キーイベント"
    Private Sub KD(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim con As String
        con = Me.ActiveControl.Name

        Select Case e.KeyCode
            Case Keys.Up
                e.Handled = True
                ' Up becomes Shift+Tab, moving focus to the previous control.
                SendKeys.Send("+{TAB}")
            Case Keys.F1 To Keys.F12
        End Select

    End Sub
    Private Sub ENT(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim con As String
        con = Me.ActiveControl.Name

        ' The flag skips just one key press, because it is reset before returning.
        If gIgnoreKD = True Then
            gIgnoreKD = False
            Exit Sub
        End If

        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            ' Enter is turned into Tab so it advances focus.
            SendKeys.Send("{TAB}")
            Exit Sub
        End If

    End Sub

#End Region


    Private Sub Btn表示_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn表示.Click
        DoAction()
    End Sub


    Private Sub RBtn作業者_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn作業者.Click
        ' Only the header changes; rows from the earlier grouping stay until Btn表示 is clicked.
        List.Columns(0).HeaderText = "作業者"

    End Sub

    Private Sub RBtn機械_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn機械.Click
        List.Columns(0).HeaderText = "機械"

    End Sub

    Private Sub Btnエクセル_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnエクセル.Click
        MakeClipBoard(List)
    End Sub

    Private Sub Repo作業集計表_frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Clears the reference held in sp.g作業集計表 so it no longer points at this closed form.
        sp.g作業集計表 = Nothing
    End Sub

End Class
