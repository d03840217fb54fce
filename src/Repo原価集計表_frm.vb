' Builds a cost summary grid for each 製番 that has a 売上 row whose 納入日 falls between the two date
' boxes and whose 指図 quantity is fully delivered. DoAction fills the shared scratch table Temp原価
' with one row per job, then UpdateTemp adds summed 日報 values and 受入 amounts to each row, and SQL
' updates derive the charge rates. The grid then shows either one row per job or, through
' Temp原価得意先, one row per customer, depending on the radio buttons. Init must run first, because
' MakeHeader creates the 15 columns that every later grid write and visibility toggle addresses by
' index.
Option Strict Off
Option Explicit On

Imports 生産販売管理.database
Imports 生産販売管理.Utility
Imports 生産販売管理.sp

Public Class Repo原価集計表_frm

    ''' <summary>
    ''' Call before the first display: it resets the inputs and default range, then builds the fixed
    ''' column layout that DoAction relies on.
    ''' </summary>
    Public Sub Init()
        clearDisplay()
        MakeHeader()
    End Sub
    '------------------------------------------------------------------------------------------------
    '   初期化:　すべての子コントロールをクリア
    '------------------------------------------------------------------------------------------------

    Private Sub clearDisplay()
        ClearBox(Me)
        ' The default range runs from one month before today to today; when the previous month is
        ' shorter, DateAdd clamps to its last day, so a start on the 31st becomes the 30th.
        dispDate(DateAdd(DateInterval.Month, -1, Today), e日付S)
        dispDate(Today, e日付E)
        List.Rows.Clear()
    End Sub

    '-----------------------------------------------------------------------------------------------------
    '   各入力コントロールの動き
    '-----------------------------------------------------------------------------------------------------
    Private Sub e日付S_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles e日付S.LostFocus
        ' Re-parses whatever was typed through CalcDate and writes the result back, so DoAction
        ' later pastes the redisplayed text into CDATE.
        Dim d As Date = CalcDate(e日付S)
        dispDate(d, e日付S)
    End Sub

    Private Sub e日付E_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles e日付E.LostFocus
        Dim d As Date = CalcDate(e日付E)
        dispDate(d, e日付E)
    End Sub

    '-----------------------------------------------------------------------------------------------------
    '   一覧
    '-----------------------------------------------------------------------------------------------------

    Private Sub MakeHeader()
        ' The column count and the order below must stay in step with the index-based writes in
        ' DoAction and with the visibility toggles of the radio buttons.
        List.ColumnCount = 15
        List.RowCount = 1
        List.Font = New System.Drawing.Font(List.Font.Name, 12)

        List.RowTemplate.Height = 25

        List.Columns(0).HeaderText = "製番"
        List.Columns(0).Width = 70
        List.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        List.Columns(1).HeaderText = "得意先"
        List.Columns(1).Width = 150
        List.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        List.Columns(2).HeaderText = "品名"
        List.Columns(2).Width = 150
        List.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        List.Columns(3).HeaderText = "図番"
        List.Columns(3).Width = 150
        List.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        List.Columns(4).HeaderText = "数量"
        List.Columns(4).Width = 70
        List.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        List.Columns(5).HeaderText = "単位"
        List.Columns(5).Width = 70
        List.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


        List.Columns(6).HeaderText = "金額"
        List.Columns(6).Width = 70
        List.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        List.Columns(7).HeaderText = "段取"
        List.Columns(7).Width = 70
        List.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        List.Columns(8).HeaderText = "実働"
        List.Columns(8).Width = 70
        List.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        List.Columns(9).HeaderText = "他"
        List.Columns(9).Width = 70
        List.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        List.Columns(10).HeaderText = "外注"
        List.Columns(10).Width = 70
        List.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        List.Columns(11).HeaderText = "ﾁｬｰｼﾞ"
        List.Columns(11).Width = 70
        List.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        List.Columns(12).HeaderText = "ﾁｬｰｼﾞ他"
        List.Columns(12).Width = 70
        List.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


        List.Columns(13).HeaderText = "外注粗"
        List.Columns(13).Width = 70
        List.Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        List.Columns(14).HeaderText = "外%"
        List.Columns(14).Width = 70
        List.Columns(14).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        List.AlternatingRowsDefaultCellStyle.BackColor = Color.AntiqueWhite
        ' Sorting is switched off so the rows keep the order the queries give: 製番 for detail rows,
        ' descending チャージ for customer rows.
        For Each c As DataGridViewColumn In List.Columns
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

    End Sub

    ''' <summary>
    ''' Runs the whole pipeline on each click: clear the scratch table, insert the qualifying jobs,
    ''' enrich each job, compute rates, then fill the grid for the selected view. lRow starts at -1
    ''' so the first row written is index 0.
    ''' </summary>
    Private Sub DoAction()
        Dim dbConn As New OleDb.OleDbConnection
        Dim dbCmd As New OleDb.OleDbCommand
        Dim dbReader As OleDb.OleDbDataReader
        Dim sSQL As String
        Dim sTmp As String
        Dim r As TNInfo
        Dim lRow As Integer = -1
        Dim m金額 As Decimal
        Dim m外注粗 As Decimal

        DbCn(dbConn, dbCmd)

        List.Rows.Clear()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        'まず一時テーブルをクリア
        sSQL = "DELETE FROM Temp原価"
        ' Temp原価 is reused on every run, so it is emptied first; otherwise rows from earlier
        ' clicks would pile up.
        DoExe(sSQL)

        ' 合計
        sSQL = "INSERT INTO Temp原価 ( 製番, 得意先, 金額, 外注粗, 外注粗p )  " _
            & "SELECT 売上.製番, FIRST(指図.得意先), FIRST(指図.金額), 0,0  " _
            & "FROM 売上 INNER JOIN 指図 ON 売上.製番 = 指図.製番  " _
            & "WHERE 売上.納入日>=CDATE('" & e日付S.Text.Replace("'", "''") & "')  " _
            & "AND   売上.納入日<=CDATE('" & e日付E.Text.Replace("'", "''") & "')  " _
            & "AND  (指図.数量 - 納入済) = 0  " _
            & "GROUP BY 売上.製番"
        ' Yields one row per 製番, even when it has several 売上 rows in range; FIRST picks the
        ' customer and amount from the joined 指図 rows. 外注粗 and 外注粗p start at 0 and are only
        ' overwritten later for jobs without report values. Quotes in the date text are doubled
        ' before it is pasted into the SQL.
        DoExe(sSQL)

        sSQL = "SELECT * FROM Temp原価"
        dbCmd.CommandText = sSQL
        dbReader = dbCmd.ExecuteReader
        ' The reader stays open on Temp原価 while UpdateTemp writes to the same rows through its own
        ' connection.
        While dbReader.Read
            UpdateTemp(GVI(dbReader("製番")))
        End While

        dbReader.Close()

        ' Example: 金額 100000, 外注 40000 and 実働 12 give チャージ 5000. Rows with 実働 0 are skipped to
        ' avoid dividing by zero, so they keep the value the INSERT left.
        sSQL = "UPDATE Temp原価 SET " _
            & "チャージ=(金額-外注)/実働 " _
            & "WHERE 実働<>0 "
        DoExe(sSQL)

        sSQL = "UPDATE Temp原価 SET " _
            & "チャージ他込=(金額-外注)/(実働+段取+その他) " _
            & "WHERE (実働+段取+その他)<>0"
        ' Same margin, spread over all three summed values: with 段取 2, 実働 12 and その他 1 the example
        ' above gives 60000 / 15 = 4000.
        DoExe(sSQL)

        ' Detail view: one grid row per job, ordered by 製番. RowCount grows by one before each row
        ' is written.
        If RBtn明細.Checked Then
            sSQL = "SELECT * FROM Temp原価 ORDER BY 製番"
            dbCmd.CommandText = sSQL
            dbReader = dbCmd.ExecuteReader

            While dbReader.Read
                lRow += 1
                List.RowCount = List.RowCount + 1

                ' Customer abbreviation, 品名, 図番, 数量 and 単位 come from a separate per-job lookup,
                ' not from Temp原価.
                r = sp.GetTN(GVI(dbReader("製番")))

                List(0, lRow).Value = GVI(dbReader("製番"))
                List(1, lRow).Value = r.r得意先略
                List(2, lRow).Value = r.r品名
                List(3, lRow).Value = r.r図番
                List(4, lRow).Value = r.r数量.ToString("#,##0")
                List(5, lRow).Value = GetCombo("単位", r.r単位)
                List(6, lRow).Value = Fmt0(GVD(dbReader("金額")), "#,###")
                List(7, lRow).Value = Fmt0(GVD(dbReader("段取")), "#,##0.00")
                List(8, lRow).Value = Fmt0(GVD(dbReader("実働")), "#,##0.00")
                List(9, lRow).Value = Fmt0(GVD(dbReader("その他")), "#,##0.00")
                List(10, lRow).Value = Fmt0(GVD(dbReader("外注")), "#,###")
                List(11, lRow).Value = Fmt0(GVD(dbReader("チャージ")), "#,###")
                List(12, lRow).Value = Fmt0(GVD(dbReader("チャージ他込")), "#,###")
                List(13, lRow).Value = Fmt0(GVD(dbReader("外注粗")), "#,###")
                List(14, lRow).Value = Fmt0(GVD(dbReader("外注粗p")), "#,###")
            End While
            dbReader.Close()
        End If


        If RBtn得意先.Checked Then
            ' 得意先毎に集計
            sSQL = "DELETE FROM Temp原価得意先"
            DoExe(sSQL)
            ' Customer totals are built from summed job values, and the rates are recomputed from
            ' those sums rather than averaged. Example: two jobs with 金額 100000 and 50000, 外注
            ' 40000 and 10000, and 実働 12 and 8 give (150000 - 50000) / 20 = 5000.
            sSQL = "INSERT INTO Temp原価得意先 ( 得意先, 金額, 段取, 実働, その他,  外注 )  " _
            & "SELECT Temp原価.得意先, SUM(金額), SUM(段取), SUM(実働), SUM(その他), SUM(外注)  " _
            & "FROM Temp原価  " _
            & "GROUP BY 得意先"
            DoExe(sSQL)

            sSQL = "UPDATE Temp原価得意先 SET " _
            & "チャージ=(金額-外注)/実働 " _
            & "WHERE 実働<>0"
            DoExe(sSQL)

            sSQL = "UPDATE Temp原価得意先 SET " _
            & "チャージ他込=(金額-外注)/(実働+段取+その他) " _
            & "WHERE (実働+段取+その他)<>0"
            DoExe(sSQL)


            ' The customer margin counts only jobs whose 実働 is 0. A customer with no such job gets
            ' no row here and keeps the margin columns as inserted.
            sSQL = "SELECT 得意先, SUM(金額) AS t金額, SUM(外注) AS t外注 " _
             & " FROM  Temp原価  " _
             & "WHERE 実働=0  " _
             & "GROUP BY 得意先"

            dbCmd.CommandText = sSQL
            dbReader = dbCmd.ExecuteReader

            While dbReader.Read
                ' Example: t金額 80000 and t外注 30000 give 外注粗 50000 and 外注粗p 62.5. The percentage
                ' update is skipped when the summed amount is 0. The numbers are concatenated into
                ' the SQL text.
                sTmp = "UPDATE Temp原価得意先  " _
                & "SET   外注粗=" & (GVD(dbReader("t金額")) - GVD(dbReader("t外注"))) & " " _
                & "WHERE 得意先=" & GVI(dbReader("得意先"))
                DoExe(sTmp)
                m金額 = GVD(dbReader("t金額"))
                m外注粗 = GVD(dbReader("t金額")) - GVD(dbReader("t外注"))
                If m金額 <> 0 Then
                    sTmp = "UPDATE Temp原価得意先  " _
                 & "SET 外注粗p=" & (m外注粗 / m金額 * 100) & " " _
                 & "WHERE 得意先=" & GVI(dbReader("得意先"))
                    DoExe(sTmp)
                End If

            End While
            dbReader.Close()

            ' Customer rows list the highest charge rate first. Their job-level columns are set
            ' empty; RBtn得意先 hides those columns.
            sSQL = "SELECT * FROM Temp原価得意先 ORDER BY チャージ DESC"
            dbCmd.CommandText = sSQL
            dbReader = dbCmd.ExecuteReader


            While dbReader.Read
                lRow += 1
                List.RowCount = List.RowCount + 1

                List(0, lRow).Value = ""
                List(1, lRow).Value = GetRyaku("得意先", GVI(dbReader("得意先")))
                List(2, lRow).Value = ""
                List(3, lRow).Value = ""
                List(4, lRow).Value = ""
                List(5, lRow).Value = ""
                List(6, lRow).Value = Fmt0(GVD(dbReader("金額")), "#,###")
                List(7, lRow).Value = Fmt0(GVD(dbReader("段取")), "#,##0.00")
                List(8, lRow).Value = Fmt0(GVD(dbReader("実働")), "#,##0.00")
                List(9, lRow).Value = Fmt0(GVD(dbReader("その他")), "#,##0.00")
                List(10, lRow).Value = Fmt0(GVD(dbReader("外注")), "#,###")
                List(11, lRow).Value = Fmt0(GVD(dbReader("チャージ")), "#,###")
                List(12, lRow).Value = Fmt0(GVD(dbReader("チャージ他込")), "#,###")
                List(13, lRow).Value = Fmt0(GVD(dbReader("外注粗")), "#,###")
                List(14, lRow).Value = Fmt0(GVD(dbReader("外注粗p")), "#,###")
            End While
            dbReader.Close()
        End If

        dbCmd.Dispose()
        dbConn.Close()
        dbConn.Dispose()

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    '----------------------------------------------------------------------------------------------------
    '   以降各処理　下請け処理
    '----------------------------------------------------------------------------------------------------

    Private Sub UpdateTemp(ByVal a製番 As Integer)
        ' Updates one job's Temp原価 row: it copies the summed 段取, 実働 and その他 from 日報 and the summed
        ' 受入 amount into 外注, then fills the margin only when all report sums total zero. bHas日報
        ' starts False.
        Dim dbConn As New OleDb.OleDbConnection
        Dim dbCmd As New OleDb.OleDbCommand
        Dim dbReader As OleDb.OleDbDataReader
        Dim sSQL As String
        Dim bHas日報 As Boolean

        DbCn(dbConn, dbCmd)

        sSQL = "SELECT SUM(段取) AS a段取, SUM(実働) AS a実働, SUM(その他) AS aその他  " _
        & "FROM  日報  " _
        & "WHERE 製番=" & a製番.ToString
        dbCmd.CommandText = sSQL

        ' An aggregate without GROUP BY returns one row even when 日報 has no rows for the job, so
        ' Read succeeds and the update runs with whatever GVD makes of null sums.
        dbReader = dbCmd.ExecuteReader

        If dbReader.Read Then
            sSQL = "UPDATE Temp原価  " _
            & "SET 段取  =" & GVD(dbReader("a段取")) & " ,   " _
            & "実働  =" & GVD(dbReader("a実働")) & " ,   " _
            & "その他  =" & GVD(dbReader("aその他")) & " " _
            & "WHERE 製番=" & a製番.ToString
            DoExe(sSQL)
            ' Example: 段取 0, 実働 0 and その他 0.5 total 0.5, so the job counts as having reports, and
            ' its margin stays at the 0 from the INSERT.
            If GVD(dbReader("a段取")) + GVD(dbReader("a実働")) + GVD(dbReader("aその他")) <> 0 Then
                bHas日報 = True
            Else
                bHas日報 = False
            End If
        End If
        dbReader.Close()

        sSQL = "SELECT SUM(金額) AS tGaku " _
        & "FROM 受入 " _
        & "WHERE 製番=" & a製番.ToString

        dbCmd.CommandText = sSQL

        dbReader = dbCmd.ExecuteReader

        If dbReader.Read Then
            ' 外注 is written through GVI, so the stored value is whatever that integer conversion
            ' returns for the summed amount.
            sSQL = "UPDATE Temp原価  " _
            & "SET   外注=" & GVI(dbReader("tGaku")) & " " _
            & "WHERE 製番=" & a製番.ToString
            DoExe(sSQL)
        End If
        dbReader.Close()
        dbCmd.Dispose()
        dbConn.Close()
        dbConn.Dispose()
        ' Subcontract margin is filled in only for jobs without daily-report hours. Jobs with
        ' hours keep the 0 inserted in DoAction, so columns 13 and 14 show blank or zero for them.
        ' A job whose amount is zero keeps no percentage, as in the customer total.
        If Not bHas日報 Then
            sSQL = "UPDATE Temp原価  " _
            & "SET 外注粗=金額-外注  " _
            & "WHERE 製番=" & a製番.ToString
            DoExe(sSQL)

            ' Example: 金額 100000 and 外注 40000 give 外注粗 60000 and 外注粗p 60.
            sSQL = "UPDATE Temp原価  " _
            & "SET 外注粗p=外注粗 / 金額 * 100 " _
            & "WHERE 製番=" & a製番.ToString & " AND 金額<>0"
            DoExe(sSQL)
        End If

    End Sub

    '----------------------------------------------------------------------------------------------------
    '   キーイベント
    '----------------------------------------------------------------------------------------------------
    Private Sub KD(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' The Up arrow moves focus back one control by sending Shift+Tab; setting Handled stops
        ' the key's default action. The function-key case does nothing.
        Dim currentControl As String = Me.ActiveControl.Name()
        Select Case e.KeyCode
            Case Keys.Up
                e.Handled = True
                SendKeys.Send("+{TAB}")
            Case Keys.F1 To Keys.F12
        End Select

    End Sub

    Private Sub ENT(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        Dim currentControl As String = Me.ActiveControl.Name()
        ' gIgnoreKD is a one-shot flag: when it is set, this key press passes through unchanged
        ' and the flag is cleared. Otherwise Enter is swallowed and sent on as Tab to move to the
        ' next control.
        If gIgnoreKD Then
            gIgnoreKD = False
        Else
            If e.KeyChar = ControlChars.Cr Then
                e.Handled = True
                SendKeys.Send("{TAB}")
            End If
        End If

    End Sub

    Private Sub Btn表示_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn表示.Click
        ' Each click rebuilds the scratch tables and the grid from scratch.
        DoAction()
    End Sub

    Private Sub Btnエクセル_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnエクセル.Click
        ' Copies the grid as currently filled.
        MakeClipBoard(List)
    End Sub

    Private Sub RBtn明細_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn明細.Click
        ' Only changes which columns are visible. Which rows DoAction builds depends on the
        ' Checked state when 表示 is clicked.
        List.Columns(0).Visible = True
        List.Columns(2).Visible = True
        List.Columns(3).Visible = True
        List.Columns(4).Visible = True
        List.Columns(5).Visible = True
    End Sub

    Private Sub RBtn得意先_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn得意先.Click
        ' Hides the job-level columns (製番, 品名, 図番, 数量, 単位), which customer rows leave empty.
        List.Columns(0).Visible = False
        List.Columns(2).Visible = False
        List.Columns(3).Visible = False
        List.Columns(4).Visible = False
        List.Columns(5).Visible = False
    End Sub

    Private Sub Repo原価集計表_frm_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Drops the shared g原価集計表 reference so it no longer points at this closed form.
        g原価集計表 = Nothing
    End Sub
End Class
