''' <summary>J3, J4, J6, J10-J13: the report screens, each opened by its menu button.</summary>
Public Class ReportTests
    Inherits TestData

    ''' <summary>
    ''' CStr turns an empty cell into an empty item, so "700," is two rows, the second empty;
    ''' thousand separators make "1,000,1,200" two rows as well.
    ''' </summary>
    Private Shared Function Column(ByVal list As DataGridView, ByVal aCol As Integer) As String
        Dim s As New List(Of String)
        For i As Integer = 0 To list.RowCount - 1
            s.Add(CStr(list(aCol, i).Value))
        Next
        Return String.Join(",", s)
    End Function

    ''' <summary>
    ''' Both close on day 31, which keeps each date in its own calendar month.
    ''' </summary>
    Private Sub Customers()
        Sql("INSERT INTO 得意先 (コード, 名称, 略称, 締日) VALUES (1, '山田工業', '山田', 31), (2, '鈴木商会', '鈴木', 31)")
    End Sub

    ''' <summary>
    ''' 指図 1 is fully delivered, 2 has 5-2=3 left (column 10), 3 is undelivered and ordered in
    ''' October; under 残件 order 3 shows even though it lies outside the date range.
    ''' </summary>
    <Fact>
    Public Sub OrderListFiltersByDateAndCustomerOrRemaining()
        Customers()
        Sql("INSERT INTO 指図 (製番, 受注日, 納期, 得意先, 品名, 数量, 納入済) VALUES (1, '2024-09-02 00:00:00', '1899-12-30 00:00:00', 1, 'A', 10, 10), (2, '2024-09-20 00:00:00', '1899-12-30 00:00:00', 2, 'B', 5, 2), (3, '2024-10-05 00:00:00', '2024-11-30 00:00:00', 1, 'C', 4, 0)")
        Dim m As menu_frm = OpenMenu()
        Choose(m.Btn受注一覧)
        Dim f As Repo受注一覧_frm = g受注一覧
        f.e日付S.Text = "2024/9/1" : f.e日付E.Text = "2024/9/30"
        f.Btn表示.PerformClick()
        Assert.Equal("1,2", Column(f.List, 0))
        f.e得意先.Text = "2"
        f.Btn表示.PerformClick()
        Assert.Equal("2", Column(f.List, 0))
        Assert.Equal("3", f.List(10, 0).Value)
        f.e得意先.Text = ""
        f.RBtn残件.Checked = True
        f.Btn表示.PerformClick()
        Assert.Equal("2,3", Column(f.List, 0))

        ' Row 1 is 製番 3; a double-click opens it on the production-order screen.
        f.List.CurrentCell = f.List(0, 1)
        Run(f.List, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal("C", 生産販売管理.My.MyProject.Forms.指図書_frm.e品名.Text)

        ' The Excel button copies a tab-separated table with headers and raises an alert, whose
        ' message lands in Said(0).
        Reply("Alert_frm", "BtnOK")
        f.Btnエクセル.PerformClick()
        Assert.Contains("エクセルに貼りつけて下さい。", Said(0))
        Assert.Contains("製番" & vbTab & "得意先", Clipboard.GetText())
        Assert.Contains("C", Clipboard.GetText())
    End Sub

    ''' <summary>
    ''' Part "100" matches D-100 but not P-7; the two 1,200 lines share one price row and customer
    ''' 2's 900 is left out. Clicking the 1,200 row lists all three D-100 dates, newest first, and
    ''' selects tab 1.
    ''' </summary>
    <Fact>
    Public Sub PriceCheckListsPricesByPartOfDrawingAndShowsHistory()
        Customers()
        Sql("INSERT INTO 売上 (伝票番号, 枝, 納入日, 得意先, 品名, 図番, 数量, 単価, 金額) VALUES " &
            "(1, 1, '2024-01-10 00:00:00', 1, 'シャフト', 'D-100', 2, 1000, 2000), (2, 1, '2024-03-10 00:00:00', 1, 'シャフト', 'D-100', 3, 1200, 3600), " &
            "(3, 1, '2024-05-10 00:00:00', 1, 'シャフト', 'D-100', 1, 1200, 1200), (4, 1, '2024-05-10 00:00:00', 1, 'ピン', 'P-7', 1, 50, 50), (5, 1, '2024-05-10 00:00:00', 2, 'シャフト', 'D-100', 1, 900, 900)")
        Choose(OpenMenu().Btn単価チェック)
        Dim f As 単価チェック_frm = g単価チェック
        ' With no customer chosen, OK only raises the alert that Reply answers.
        Reply("Alert_frm", "BtnOK")
        f.BtnOK.PerformClick()
        Assert.Equal({"得意先が選択されていません。"}, Said)
        f.e得意先.Text = "1" : f.e図番.Text = "100"
        f.BtnOK.PerformClick()
        Assert.Equal("1,000,1,200", Column(f.ListG, 2))
        f.ListG.CurrentCell = f.ListG(0, 1)
        Run(f.ListG, "OnCellClick", New DataGridViewCellEventArgs(0, 1))
        Assert.Equal("2024/05/10,2024/03/10,2024/01/10", Column(f.ListD, 0))
        Assert.Equal(1, f.TabCtrl.SelectedIndex)
    End Sub

    <Fact>
    Public Sub PriceCheckF6ButtonPicksTheCustomerAndALookupClosedWithoutAPickKeepsTheBox()
        Customers()
        Sql("UPDATE 得意先 SET カナ=コード")
        Choose(OpenMenu().Btn単価チェック)
        Dim f As 単価チェック_frm = g単価チェック
        PickInLookup(1)
        f.F6得意先.PerformClick()
        Assert.Equal("2", f.e得意先.Text)
        Assert.Equal("鈴木", f.s得意先.Text)
        f.e得意先.Text = "1"
        ' A lookup closed without a pick must leave the typed "1" unchanged.
        Reply("Help_frm", Sub(h) h.Close())
        f.F6得意先.PerformClick()
        Assert.Equal("1", f.e得意先.Text)
    End Sub

    ''' <summary>
    ''' Row 1 of the lookup is 田中 (code 4), so October shows only 焼入; then for 外注 3 under 残件, メッキ
    ''' (10 of 10 received) drops out and 研磨 shows 5 left in column 8.
    ''' </summary>
    <Fact>
    Public Sub PurchaseListFiltersBySubcontractorAndRemaining()
        Sql("INSERT INTO 外注 (コード, 名称, 略称) VALUES (3, '鈴木鍍金', '鈴木'), (4, '田中熱処理', '田中')")
        Sql("INSERT INTO 発注 (伝票番号, 枝, 発注日, 外注, 品名, 数量, 受入済) VALUES (1, 1, '2024-10-01 00:00:00', 3, 'メッキ', 10, 10), (1, 2, '2024-10-01 00:00:00', 3, '研磨', 5, 0), (2, 1, '2024-10-02 00:00:00', 4, '焼入', 8, 3)")
        Choose(OpenMenu().Btn発注一覧)
        Dim f As Repo発注一覧_frm = g発注一覧
        ' Runs inside the lookup when the timer finds it, so the short-name check happens while
        ' the lookup is open.
        Reply("Help_frm", Sub(h)
                              Dim list As DataGridView = h.Controls("List")
                              Assert.Equal("鈴木,田中", Column(list, 1))
                              list.CurrentCell = list(0, 1)
                              Run(list, "OnClick", EventArgs.Empty)
                          End Sub)
        Press(f.e外注, Keys.F6)
        Assert.Equal("田中", f.s外注.Text)
        f.e日付S.Text = "2024/10/1" : f.e日付E.Text = "2024/10/31"
        f.Btn表示.PerformClick()
        Assert.Equal("焼入", Column(f.List, 3))
        f.e外注.Text = "3"
        f.RBtn残件.Checked = True
        f.Btn表示.PerformClick()
        Assert.Equal("研磨", Column(f.List, 3))
        Assert.Equal("5", Column(f.List, 8))
    End Sub

    ''' <summary>
    ''' 2025/1 back 3 months spans 2024/11 to 2025/1, leaving out the September 999. Column 1 is the
    ''' total, columns 2 to 4 the months newest first: 山田 700, none, 1,000+500, total 2,200; 鈴木 300
    ''' in December only, the −50 counting nowhere.
    ''' </summary>
    <Fact>
    Public Sub SalesTrendShowsEachCustomerMonthByMonth()
        Customers()
        Sql("INSERT INTO 売上 (伝票番号, 得意先, 金額, 年度, 月度) VALUES (1, 1, 1000, 2024, 11), (2, 1, 500, 2024, 11), (3, 1, 700, 2025, 1), (4, 2, 300, 2024, 12), (5, 2, -50, 2025, 1), (6, 2, 999, 2024, 9)")
        Choose(OpenMenu().Btn売上推移)
        Dim f As Repo売上推移_frm = g売上推移
        f.e年.Text = "2025" : f.e月.Text = "1" : f.e期間.Text = "3"
        f.Btn表示.PerformClick()
        Assert.Equal("山田,鈴木", Column(f.List, 0))
        Assert.Equal("2,200,300", Column(f.List, 1))
        Assert.Equal("700,", Column(f.List, 2))
        Assert.Equal(",300", Column(f.List, 3))
        Assert.Equal("1,500,", Column(f.List, 4))
    End Sub

    ''' <summary>
    ''' X (customer 2) and Z (November) drop out; the rest sort as C, A, B, slip 1 before slip 2 and
    ''' branch 1 before 2, whatever the insert order.
    ''' </summary>
    <Fact>
    Public Sub SalesDetailListsOneCustomersLinesInTheRange()
        Customers()
        Sql("INSERT INTO 売上 (伝票番号, 枝, 納入日, 得意先, 品名, 金額) VALUES (2, 2, '2024-10-05 00:00:00', 1, 'B', 10), (2, 1, '2024-10-05 00:00:00', 1, 'A', 10), (1, 1, '2024-10-01 00:00:00', 1, 'C', 10), (3, 1, '2024-10-02 00:00:00', 2, 'X', 10), (4, 1, '2024-11-01 00:00:00', 1, 'Z', 10)")
        Choose(OpenMenu().Btn売上明細)
        Dim f As Repo売上明細_frm = g売上明細
        f.e得意先.Text = "1" : f.e日付S.Text = "2024/10/1" : f.e日付E.Text = "2024/10/31"
        f.Btn表示.PerformClick()
        Assert.Equal("C,A,B", Column(f.List, 2))
    End Sub

    ''' <summary>
    ''' 製番 3 has only 2 of 5 delivered and is not listed. Row 0's 40.00 matches 製番 1's 実働 30+10 and
    ''' 100,000 its 受入; row 1's 50,000 is 200,000 less 150,000 and 25 its percent of 200,000. By
    ''' customer, 山田 gets 10,000 and 鈴木 nothing.
    ''' </summary>
    <Fact>
    Public Sub CostSummaryPerOrderAndPerCustomer()
        Customers()
        Sql("INSERT INTO 指図 (製番, 得意先, 数量, 納入済, 金額) VALUES (1, 1, 10, 10, 500000), (2, 2, 5, 5, 200000), (3, 1, 5, 2, 90000)")
        Sql("INSERT INTO 売上 (伝票番号, 枝, 納入日, 得意先, 製番, 金額) VALUES (1, 1, '2024-10-05 00:00:00', 1, 1, 250000), (1, 2, '2024-10-06 00:00:00', 1, 1, 250000), (2, 1, '2024-10-07 00:00:00', 2, 2, 200000), (3, 1, '2024-10-07 00:00:00', 1, 3, 36000)")
        Sql("INSERT INTO 日報 (ID, 製番, 段取, 実働, その他) VALUES (1, 1, 5, 30, 5), (2, 1, 0, 10, 0)")
        Sql("INSERT INTO 受入 (伝票番号, 製番, 金額) VALUES (1, 1, 100000), (2, 2, 150000)")
        Dim m As menu_frm = OpenMenu()
        Choose(m.Btn原価集計表)
        Dim f As Repo原価集計表_frm = g原価集計表
        f.e日付S.Text = "2024/10/01" : f.e日付E.Text = "2024/10/31"
        f.RBtn明細.Checked = True
        f.Btn表示.PerformClick()
        Assert.Equal("1,2", Column(f.List, 0))
        Assert.Equal("500,000|40.00|100,000|10,000|8,000|", String.Join("|", f.List(6, 0).Value, f.List(8, 0).Value, f.List(10, 0).Value, f.List(11, 0).Value, f.List(12, 0).Value, f.List(13, 0).Value))
        Assert.Equal("50,000|25", f.List(13, 1).Value & "|" & f.List(14, 1).Value)
        f.RBtn得意先.Checked = True
        f.Btn表示.PerformClick()
        Assert.Equal("山田,鈴木", Column(f.List, 1))
        Assert.Equal("10,000,", Column(f.List, 11))
    End Sub

    ''' <summary>
    ''' The November row drops out: 佐藤's 実働 6.5+7 is 13.50, 田中's 8.00, and 旋盤 sums both to 21.50.
    ''' </summary>
    <Fact>
    Public Sub WorkSummaryPerWorkerOrMachineInTheRange()
        Sql("INSERT INTO 作業者 (コード, 名称) VALUES (1, '佐藤'), (2, '田中')")
        Sql("INSERT INTO 機械 (コード, 名称) VALUES (7, '旋盤')")
        Sql("INSERT INTO 日報 (ID, 日付, 作業者, 機械, 段取, 実働, その他) VALUES (1, '2024-10-01 00:00:00', 1, 7, 1, 6.5, 0), (2, '2024-10-02 00:00:00', 1, 7, 0.5, 7, 1), (3, '2024-10-02 00:00:00', 2, 7, 0, 8, 0), (4, '2024-11-02 00:00:00', 2, 7, 0, 8, 0)")
        Choose(OpenMenu().Btn作業集計表)
        Dim f As Repo作業集計表_frm = g作業集計表
        f.e日付S.Text = "2024/10/1" : f.e日付E.Text = "2024/10/31"
        f.RBtn作業者.Checked = True
        f.Btn表示.PerformClick()
        Assert.Equal("佐藤,田中", Column(f.List, 0))
        Assert.Equal("13.50,8.00", Column(f.List, 2))
        f.RBtn機械.Checked = True
        f.Btn表示.PerformClick()
        Assert.Equal("旋盤", Column(f.List, 0))
        Assert.Equal("21.50", Column(f.List, 2))
    End Sub
End Class
