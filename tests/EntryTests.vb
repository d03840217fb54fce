''' <summary>J1, J2, J5, J7, J8: the entry screens, each opened by its menu button.</summary>
Public Class EntryTests
    Inherits TestData

    Private Sub Customer(ByVal aCode As Integer, ByVal aName As String, ByVal a締日 As Integer)
        ' Values are joined straight into the SQL text, so a name must not hold a quote. The same
        ' name fills both 名称 and 略称.
        Sql("INSERT INTO 得意先 (コード, 名称, 略称, 締日) VALUES (" & aCode & ", '" & aName & "', '" & aName & "', " & a締日 & ")")
    End Sub

    Private Sub Order(ByVal a製番 As Integer, ByVal a数量 As Integer)
        ' Each seeded order has 単価 1500, 単位 2 (shown as 本) and 金額 = 数量 × 1500. For example, 数量 10
        ' gives 15000, shown as 15,000 on the slips. 品名 ends in the 製番, so 製番 1 is シャフト1.
        Sql("INSERT INTO 指図 (製番, 受注日, 得意先, 品名, 図番, 数量, 単位, 単価, 金額) VALUES (" & a製番 & ", '2024-09-02 00:00:00', 1, 'シャフト" & a製番 & "', 'D-" & a製番 & "', " & a数量 & ", 2, 1500, " & a数量 * 1500 & ")")
    End Sub

    <Fact>
    Public Sub ProductionOrderIsSavedShownSteppedAndDeleted()
        Customer(1, "山田工業", 20)
        Choose(OpenMenu().Btn指図書)
        Dim f As 指図書_frm = g指図書
        ' A new screen proposes the next free 製番, which is 1 on an empty table.
        Assert.Equal("1", f.e製番.Text)
        f.e受注日.Text = "2024/9/2"
        ' Run calls OnLostFocus directly, as leaving the box would. It pads 2024/9/2 to
        ' 2024/09/02.
        Run(f.e受注日, "OnLostFocus", EventArgs.Empty)
        Assert.Equal("2024/09/02", f.e受注日.Text)
        f.e得意先.Text = "1"
        Press(f.e得意先, Keys.Enter)
        Assert.Equal("山田工業", f.s得意先.Text)
        f.e品名.Text = "シャフト" : f.e図番.Text = "D-100" : f.e納期.Text = "2024/9/30"
        f.e数量.Text = "12" : f.e単価.Text = "1500" : f.c単位.Text = "本"
        Run(f.e単価, "OnLostFocus", EventArgs.Empty)
        ' 金額 = 数量 × 単価: 12 × 1500 = 18000, shown with a thousands separator.
        Assert.Equal("18,000", f.s金額.Text)
        Press(f, Keys.F10)
        ' After the F10 save, the screen moves on to 製番 2 but keeps 受注日 for the next entry. The
        ' stored row has 単位 2 for 本, and its dates are text at midnight.
        Assert.Equal("2", f.e製番.Text)
        Assert.Equal("2024/09/02", f.e受注日.Text)
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM 指図 WHERE 製番=1 AND 得意先=1 AND 品名='シャフト' AND 数量=12 AND 単位=2 AND 金額=18000 AND 納期='2024-09-30 00:00:00' AND 受注日='2024-09-02 00:00:00'"))

        ' The F6 lookup is answered with its first row, the only customer, 1.
        PickInLookup(0)
        Press(f.e得意先, Keys.F6)
        Assert.Equal("1", f.e得意先.Text)
        f.e品名.Text = "ピン"
        ' This saves 製番 2 with 品名 ピン, giving a second order to step to.
        f.BtnF10.PerformClick()

        f.e製番.Text = "1"
        Press(f.e製番, Keys.Enter)
        Assert.Equal("シャフト", f.e品名.Text)
        Assert.Equal("本", f.c単位.Text)
        ' btnNext goes from 製番 1 to 2. Stepping past the last or before the first order gives
        ' これ以上はありません。 and the screen stays where it was.
        f.btnNext.PerformClick()
        Assert.Equal("ピン", f.e品名.Text)
        Reply("Alert_frm", "BtnOK")
        f.btnNext.PerformClick()
        f.btnPrev.PerformClick()
        Assert.Equal("1", f.e製番.Text)
        Reply("Alert_frm", "BtnOK")
        f.btnPrev.PerformClick()
        Assert.Equal({"これ以上はありません。", "これ以上はありません。"}, Said)

        ' Confirming with Btn2 deletes 製番 1, so 2 becomes the lowest.
        Reply("Confirm_frm", "Btn2")
        f.BtnF2.PerformClick()
        Assert.Equal(2L, Sql("SELECT MIN(製番) FROM 指図"))
    End Sub

    <Fact>
    Public Sub ProductionOrderRefusesNumberAndCustomerZero()
        Choose(OpenMenu().Btn指図書)
        Dim f As 指図書_frm = g指図書
        ' 製番 0 is refused first. Once 5 is given, the empty 得意先 is refused, and neither press
        ' saves a row.
        f.e製番.Text = "0"
        Reply("Alert_frm", "BtnOK")
        Press(f, Keys.F10)
        f.e製番.Text = "5"
        Reply("Alert_frm", "BtnOK")
        Press(f, Keys.F10)
        Assert.Equal({"製番が正しくありません。", "得意先が正しくありません。"}, Said)
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM 指図"))
    End Sub

    <Fact>
    Public Sub DeliverySlipFillsLinesFromOrdersAndSetsDelivered()
        Customer(1, "山田工業", 20)
        Order(1, 10) : Order(2, 4)
        Choose(OpenMenu().Btn売上)
        Dim f As 売上_frm = g売上
        ' The slip number starts at 1 on an empty table.
        Assert.Equal("1", f.e伝票番号.Text)
        f.e納入日.Text = "2024/12/25"
        f.e得意先.Text = "1"
        ' Typing 製番 1 in column 0 fills the line from order 1: 品名 goes in column 1, the unit 本 in
        ' column 4, and 金額 15,000 in column 6.
        TypeInGrid(f.List, 0, 0, "1")
        Assert.Equal("シャフト1", f.List(1, 0).Value)
        Assert.Equal("本", f.List(4, 0).Value)
        Assert.Equal("15,000", f.List(6, 0).Value)
        ' Typing the same 製番 again must leave the OpenOnDataFile count unchanged.
        Dim open As Integer = OpenOnDataFile()
        TypeInGrid(f.List, 0, 0, "1")
        Assert.Equal(open, OpenOnDataFile())
        ' A second row is added by hand and given 製番 2, with a 数量 of 3 typed in column 3.
        f.List.RowCount += 1
        TypeInGrid(f.List, 0, 1, "2")
        f.List(3, 1).Value = "3"
        f.BtnF10.PerformClick()
        Assert.Equal("2", f.e伝票番号.Text)
        ' Lines get 枝 1 and 2. A 2024/12/25 delivery to a customer with 締日 20 is filed under 年度
        ' 2025, 月度 1, since the 25th falls after the closing day.
        Assert.Equal("1:1:2025:1,2:2:2025:1", Sql("SELECT group_concat(枝 || ':' || 製番 || ':' || 年度 || ':' || 月度) FROM 売上 WHERE 伝票番号=1"))
        ' 納入済 takes each line's quantity. Order 1 gets the full 10 copied into its line, and order
        ' 2 gets the 3 typed.
        Assert.Equal("10.0,3.0", Sql("SELECT group_concat(納入済) FROM 指図"))

        f.e伝票番号.Text = "1"
        Press(f.e伝票番号, Keys.Enter)
        Assert.Equal("2024/12/25", f.e納入日.Text)
        Assert.Equal("シャフト2", f.List(1, 1).Value)
        f.List.CurrentCell = f.List(0, 1)
        Reply("Confirm_frm", "Btn2")
        f.BtnDel.PerformClick()
        Assert.Equal(2, f.List.RowCount)
        Assert.Equal(2L, Sql("SELECT COUNT(*) FROM 売上"))
        Reply("Alert_frm", "BtnOK")
        ' Slip 1 is the last slip, so btnNext only alerts. Deleting the slip then removes its rows
        ' and sets both orders' 納入済 back to 0.
        f.btnNext.PerformClick()
        Reply("Confirm_frm", "Btn2")
        f.BtnF2.PerformClick()
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM 売上"))
        Assert.Equal("0.0,0.0", Sql("SELECT group_concat(納入済) FROM 指図"))
        Assert.Equal({"行削除しますか？" & vbCr & "行削除後に保存して下さい。", "これ以上はありません。", "削除しますか？"}, Said)
        ' A slip whose rows hold no 納入日 is shown with the date box empty.
        Sql("INSERT INTO 売上 (伝票番号, 枝, 得意先, 品名) VALUES (5, 1, 1, 'X')")
        f.e伝票番号.Text = "5"
        Press(f.e伝票番号, Keys.Enter)
        Assert.Equal({"", "X"}, {f.e納入日.Text, f.List(1, 0).Value})
    End Sub

    <Fact>
    Public Sub UnitPickListOpensOnTheUnitColumnAndWritesTheChoice()
        Choose(OpenMenu().Btn売上)
        Dim f As 売上_frm = g売上
        ' After 品名, 図番 and 数量 are typed from column 1, the current cell reaches column 4, the unit
        ' column. There the pick list opens with the 区分 units in their stored order.
        TypeInGrid(f.List, 1, 0, "ブッシュ", "B-1", "5")
        Assert.True(f.lBox.Visible)
        Assert.Equal({"個", "本", "式", "kg"}, f.lBox.Items.Cast(Of String)().ToArray())
        f.lBox.SelectedItem = "式"
        ' Enter writes the chosen unit into column 4 and moves the current cell on to column 5.
        Press(f.lBox, Keys.Enter)
        Assert.Equal("式", f.List(4, 0).Value)
        Assert.Equal(5, f.List.CurrentCellAddress.X)
    End Sub

    <Fact>
    Public Sub PurchaseOrderIsSavedWithDueDatesAndReceiptsReset()
        Sql("INSERT INTO 外注 (コード, 名称, 略称) VALUES (3, '鈴木鍍金', '鈴木')")
        Order(1, 10)
        Choose(OpenMenu().Btn発注書)
        Dim f As 発注_frm = g発注
        f.e発注日.Text = "2024/10/1"
        f.e外注.Text = "3"
        ' Enter on the 外注 code shows the 略称, not the 名称.
        Press(f.e外注, Keys.Enter)
        Assert.Equal("鈴木", f.s外注.Text)
        TypeInGrid(f.List, 0, 0, "1")
        Assert.Equal("シャフト1", f.List(1, 0).Value)
        Dim open As Integer = OpenOnDataFile()
        TypeInGrid(f.List, 0, 0, "1")
        Assert.Equal(open, OpenOnDataFile())
        ' Column 7 holds the line's 納期.
        f.List(7, 0).Value = "2024/10/20"
        ' A stale row 1-1 with 受入済 4 is planted first. The save must leave exactly one row 1-1,
        ' holding the screen's values and 受入済 0.
        Sql("INSERT INTO 発注 (伝票番号, 枝, 受入済) VALUES (1, 1, 4)")
        f.BtnF10.PerformClick()
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM 発注 WHERE 伝票番号=1 AND 枝=1 AND 外注=3 AND 製番=1 AND 数量=10 AND 受入済=0 AND 納期='2024-10-20 00:00:00' AND 発注日='2024-10-01 00:00:00'"))
        f.e伝票番号.Text = "1"
        Press(f.e伝票番号, Keys.Enter)
        Assert.Equal("2024/10/20", f.List(7, 0).Value)
        Reply("Confirm_frm", "Btn2")
        f.BtnF2.PerformClick()
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM 発注"))
    End Sub

    <Fact>
    Public Sub ReceiptFillsFromThePurchaseLineAndSetsReceived()
        Sql("INSERT INTO 発注 (伝票番号, 枝, 外注, 製番, 品名, 図番, 数量, 単位, 単価, 金額) VALUES (7, 1, 3, 1, 'ネジ', 'D-1', 10, 1, 200, 2000), (7, 2, 3, 1, 'メッキ', 'D-1', 10, 1, 200, 2000)")
        Dim received As String = "SELECT group_concat(受入済) FROM 発注"
        Choose(OpenMenu().Btn受入)
        Dim f As 受入_frm = g受入
        f.e受入日.Text = "2024/10/25"
        f.e外注.Text = "3"
        TypeInGrid(f.List, 0, 0, "7", "x")
        Assert.Null(f.List(3, 0).Value)
        TypeInGrid(f.List, 1, 0, "2")
        Assert.Equal("メッキ", f.List(3, 0).Value)
        Assert.Equal("個", f.List(6, 0).Value)
        f.List(5, 0).Value = "6"
        ' Receiving 6 sets 受入済 of 7-2 to 6, while 7-1 stays at 0.
        f.BtnF10.PerformClick()
        Assert.Equal("0.0,6.0", Sql(received))
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM 受入 WHERE 伝票番号=1 AND 発注伝票番号=7 AND 発注伝票枝=2 AND 品名='メッキ' AND 受入日='2024-10-25 00:00:00'"))
        ' The saved line is pointed at order line 7-1: it keeps its values, and both lines are recounted.
        f.e伝票番号.Text = "1"
        Press(f.e伝票番号, Keys.Enter)
        Dim open As Integer = OpenOnDataFile()
        ' Changing the 枝 on a saved line reads nothing new and keeps メッキ. The save then moves the
        ' 6 to 7-1 and recounts 7-2 to 0.
        TypeInGrid(f.List, 1, 0, "1")
        Assert.Equal(open, OpenOnDataFile())
        Assert.Equal("メッキ", f.List(3, 0).Value)
        f.BtnF10.PerformClick()
        Assert.Equal("6.0,0.0", Sql(received))
        f.e伝票番号.Text = "1"
        Press(f.e伝票番号, Keys.Enter)
        Reply("Confirm_frm", "Btn2")
        ' Deleting slip 1 removes its row and recounts both order lines to 0.
        f.BtnF2.PerformClick()
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM 受入"))
        Assert.Equal("0.0,0.0", Sql(received))
    End Sub

    <Fact>
    Public Sub SlipsWithoutCustomerOrDateAreRefusedAndNothingIsSaved()
        Dim m As menu_frm = OpenMenu()
        Choose(m.Btn売上)
        ' Each screen gets a line but no header. The first F10 is refused for the missing partner.
        ' The second, with a partner set and the date emptied, is refused for the date.
        g売上.List(1, 0).Value = "シャフト"
        Reply("Alert_frm", "BtnOK")
        g売上.BtnF10.PerformClick()
        g売上.e得意先.Text = "1" : g売上.e納入日.Text = ""
        Reply("Alert_frm", "BtnOK")
        g売上.BtnF10.PerformClick()
        Choose(m.Btn発注書)
        g発注.List(1, 0).Value = "メッキ"
        Reply("Alert_frm", "BtnOK")
        g発注.BtnF10.PerformClick()
        g発注.e外注.Text = "3" : g発注.e発注日.Text = ""
        Reply("Alert_frm", "BtnOK")
        g発注.BtnF10.PerformClick()
        Choose(m.Btn受入)
        g受入.List(3, 0).Value = "メッキ"
        Reply("Alert_frm", "BtnOK")
        g受入.BtnF10.PerformClick()
        g受入.e外注.Text = "3" : g受入.e受入日.Text = ""
        Reply("Alert_frm", "BtnOK")
        g受入.BtnF10.PerformClick()
        Assert.Equal({"得意先が正しくありません。", "納入日が正しくありません。", "外注が正しくありません。", "発注日が正しくありません。", "外注が正しくありません。", "発注日が正しくありません。"}, Said)
        Assert.Equal(0L, Sql("SELECT (SELECT COUNT(*) FROM 売上) + (SELECT COUNT(*) FROM 発注) + (SELECT COUNT(*) FROM 受入)"))
    End Sub

    ''' <summary>Slip 1 shown, its second line deleted, saved, then shown again: lines A and C and the entry row.</summary>
    Private Sub DeleteLine2AndSave(ByVal aNo As TextBox, ByVal aList As DataGridView, ByVal aDel As Button, ByVal aSave As Button, ByVal a品名 As Integer)
        aNo.Text = "1"
        Press(aNo, Keys.Enter)
        ' Row 1 is the second line, B, and Btn2 confirms removing it.
        aList.CurrentCell = aList(0, 1)
        Reply("Confirm_frm", "Btn2")
        aDel.PerformClick()
        aSave.PerformClick()
        aNo.Text = "1"
        Press(aNo, Keys.Enter)
        Assert.Equal({"A", "C"}, {aList(a品名, 0).Value, aList(a品名, 1).Value})
        ' Three rows remain: A, C and the grid's entry row.
        Assert.Equal(3, aList.RowCount)
    End Sub

    <Fact>
    Public Sub SlipsSavedAfterALineDeleteHoldOnlyTheLinesShown()
        Customer(1, "山田工業", 20)
        ' Each of the three tables gets slip 1 with lines A, B and C, partner 1 and date
        ' 2024/12/25.
        For Each t As String In {"売上 (伝票番号, 枝, 得意先, 納入日", "発注 (伝票番号, 枝, 外注, 発注日", "受入 (伝票番号, 枝, 外注, 受入日"}
            Sql("INSERT INTO " & t & ", 品名) VALUES (1, 1, 1, '2024-12-25 00:00:00', 'A'), (1, 2, 1, '2024-12-25 00:00:00', 'B'), (1, 3, 1, '2024-12-25 00:00:00', 'C')")
        Next
        ' Slip 1's lines are 製番 1, 2, 3 and 発注 7-1, 7-1, 7-2 of 2, 4 and 6; slip 2 shares 製番 3 and 発注 7-2.
        Order(1, 10) : Order(2, 10) : Order(3, 10)
        Sql("UPDATE 売上 SET 製番=枝, 数量=枝*2; UPDATE 指図 SET 納入済=4 WHERE 製番=2; UPDATE 受入 SET 発注伝票番号=7, 発注伝票枝=(枝+1)/2, 数量=枝*2; INSERT INTO 発注 (伝票番号, 枝) VALUES (7, 1), (7, 2); " &
            "INSERT INTO 売上 (伝票番号, 枝, 製番, 品名, 数量) VALUES (2, 1, 3, 'D', 1); INSERT INTO 受入 (伝票番号, 枝, 発注伝票番号, 発注伝票枝, 品名, 数量) VALUES (2, 1, 7, 2, 'D', 1)")
        Dim m As menu_frm = OpenMenu()
        Choose(m.Btn売上)
        ' The 品名 column is 1 on 売上 and 発注, but 3 on 受入.
        DeleteLine2AndSave(g売上.e伝票番号, g売上.List, g売上.BtnDel, g売上.BtnF10, 1)
        Choose(m.Btn発注書)
        DeleteLine2AndSave(g発注.e伝票番号, g発注.List, g発注.BtnDel, g発注.BtnF10, 1)
        Choose(m.Btn受入)
        DeleteLine2AndSave(g受入.e伝票番号, g受入.List, g受入.BtnDel, g受入.BtnF10, 3)
        ' Saved lines are renumbered, so C becomes 枝 2 on all three slips.
        Assert.Equal("1A,2C|1A,2C|1A,2C", Sql("SELECT (SELECT group_concat(枝 || 品名) FROM 売上 WHERE 伝票番号=1) || '|' || (SELECT group_concat(枝 || 品名) FROM 発注 WHERE 伝票番号=1) || '|' || (SELECT group_concat(枝 || 品名) FROM 受入 WHERE 伝票番号=1)"))
        ' Each line written counts its saved rows once (2, and 6 + 1), also when the slip is saved
        ' again; the line deleted (製番 2) no longer counts.
        Dim counts As String = "SELECT (SELECT group_concat(CAST(納入済 AS INTEGER)) FROM 指図) || '|' || (SELECT group_concat(CAST(受入済 AS INTEGER)) FROM 発注 WHERE 伝票番号=7)"
        ' In 指図, 製番 1 gets 2, 製番 2 drops from 4 to 0, and 製番 3 gets 6 + 1 = 7. In 発注, 7-1 keeps
        ' only 2 once the 4 is deleted, and 7-2 gets 6 + 1 = 7.
        Assert.Equal("2,0,7|2,7", Sql(counts))
        g売上.BtnF10.PerformClick() : g受入.BtnF10.PerformClick()
        Assert.Equal("2,0,7|2,7", Sql(counts))
    End Sub

    <Fact>
    Public Sub DailyReportShowsNamesAndSavesHours()
        Order(5, 1)
        Sql("INSERT INTO 作業者 (コード, 名称) VALUES (2, '佐藤')")
        Sql("INSERT INTO 機械 (コード, 名称) VALUES (4, '旋盤')")
        Choose(OpenMenu().Btn日報)
        Dim f As 作業日報_frm = g作業日報
        f.e日付.Text = "2024/10/3"
        ' Each code is confirmed through OnLostFocus, which fills the name label beside it.
        f.e製番.Text = "5" : Run(f.e製番, "OnLostFocus", EventArgs.Empty)
        f.e作業者.Text = "2" : Run(f.e作業者, "OnLostFocus", EventArgs.Empty)
        f.e機械.Text = "4" : Run(f.e機械, "OnLostFocus", EventArgs.Empty)
        Assert.Equal("シャフト5", f.s品名.Text)
        Assert.Equal("佐藤", f.s作業者.Text)
        Assert.Equal("旋盤", f.s機械.Text)
        f.e段取.Text = "1.5" : Run(f.e段取, "OnLostFocus", EventArgs.Empty)
        f.e実働.Text = "6"
        ' 段取 is redisplayed with two decimals.
        Assert.Equal("1.50", f.e段取.Text)
        f.Btn登録.PerformClick()
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM 日報 WHERE ID=1 AND 製番=5 AND 作業者=2 AND 機械=4 AND 段取=1.5 AND 実働=6 AND 日付='2024-10-03 00:00:00'"))
        ' 登録 stores the row with ID 1, and the 日付 box keeps its date, padded, for the next entry.
        Assert.Equal("2024/10/03", f.e日付.Text)
    End Sub
End Class
