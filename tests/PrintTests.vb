''' <summary>J1, J2, J9 printing through the screens' own F-key buttons, in both print modes.</summary>
Public Class PrintTests
    Inherits TestData

    ''' <summary>
    ''' Print mode goes into 機能 code 2: with "0" a printer dialog comes first and sheets end
    ''' "printed", with "1" they end "previewed". Customer 1's 敬称 2 prints as 御中.
    ''' </summary>
    Private Sub Setup(ByVal aMode As String)
        Sql("UPDATE 機能 SET 内容='" & aMode & "' WHERE コード=2")
        Sql("UPDATE 会社 SET 名称='山本製作所', 住所１='大阪市', 電話='06-1111'")
        Sql("INSERT INTO 得意先 (コード, 名称, 略称, 敬称, 締日, 税区分, 税処理) VALUES (1, '山田工業株式会社', '山田工業', 2, 20, 1, 2), (2, '鈴木商会', '鈴木', 1, 20, 1, 1)")
    End Sub

    ''' <summary>The printer dialog that print mode shows first: OK or Cancel.</summary>
    Private Sub PrinterDialog(ByVal aOK As Boolean)
        ' Queued under an empty form name, so it answers the next modal form whose Name is empty;
        ' controls are walked breadth first and only the first OK or Cancel button found is
        ' clicked.
        Reply("", Sub(d)
                      Dim q As New Queue(Of Control)({d})
                      While q.Count > 0
                          Dim c As Control = q.Dequeue()
                          If TypeOf c Is Button AndAlso c.Text = If(aOK, "OK", "Cancel") Then CType(c, Button).PerformClick() : Return
                          For Each k As Control In c.Controls : q.Enqueue(k) : Next
                      End While
                  End Sub)
    End Sub

    ''' <summary>The sheets the Excel stand-in wrote: each its first line, then its cells.</summary>
    Private Function Sheets() As List(Of Dictionary(Of String, String))
        ' Reparses all output since the test began: an "Excel: " line opens a new sheet keyed "",
        ' and a later line "B8", tab, "D-1" sets that sheet's B8 to D-1.
        Dim r As New List(Of Dictionary(Of String, String))
        For Each l As String In Printed.ToString().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
            If l.StartsWith("Excel: ") Then
                r.Add(New Dictionary(Of String, String) From {{"", l}})
            ElseIf r.Count > 0 AndAlso l.Contains(vbTab) Then
                ' Text after a second tab is dropped, a cell written twice keeps its last value,
                ' and tab lines before any header are ignored.
                r(r.Count - 1)(l.Split(vbTab)(0)) = l.Split(vbTab)(1)
            End If
        Next
        Return r
    End Function

    <Fact>
    Public Sub ProductionOrderIsSavedAndPrintedAfterThePrinterDialog()
        Setup("0")
        Choose(OpenMenu().Btn指図書)
        Dim f As 指図書_frm = g指図書
        f.e受注日.Text = "2024/9/2" : f.e納期.Text = "2024/9/30" : f.e得意先.Text = "1" : f.e受注番号.Text = "PO-5"
        f.e品名.Text = "シャフト" : f.e図番.Text = "D-100" : f.e材質.Text = "S45C" : f.e数量.Text = "12" : f.c単位.Text = "本" : f.e備考.Text = "急ぎ"
        ' Queued before the click because the dialog is modal and PerformClick returns only after
        ' the timer answers it; Cancel still saves 製番 1 but writes no sheet.
        PrinterDialog(False)
        f.BtnF9.PerformClick()
        Assert.Empty(Sheets())
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM 指図 WHERE 製番=1"))
        f.e製番.Text = "1"
        Press(f.e製番, Keys.Enter)
        PrinterDialog(True)
        f.BtnF9.PerformClick()
        Dim s As Dictionary(Of String, String) = Sheets().Single()
        Assert.Equal("Excel: 製造指図書.xls printed", s(""))
        ' Quantity prints joined to its unit ("12 本") and the customer by 略称; dates go through
        ' CDate so their text format does not matter.
        Assert.Equal({"山本製作所", "1", "PO-5", "山田工業", "S45C", "12 本", "D-100", "シャフト", "急ぎ"}, {s("U2"), s("D2"), s("L4"), s("U4"), s("B6"), s("G6"), s("L6"), s("U6"), s("B8")})
        Assert.Equal(#9/2/2024#, CDate(s("B4")))
        Assert.Equal(#9/30/2024#, CDate(s("G4")))
    End Sub

    ''' <summary>
    ''' Line i of slip 1 is 品i, D-i, 2 of unit 1 (printed 個) at 100, amount 200.
    ''' </summary>
    Private Sub Slip(ByVal aLines As Integer)
        For i As Integer = 1 To aLines
            Sql("INSERT INTO 売上 (伝票番号, 枝, 納入日, 得意先, 品名, 図番, 数量, 単位, 単価, 金額) VALUES (1, " & i & ", '2024-12-25 00:00:00', 1, '品" & i & "', 'D-" & i & "', 2, 1, 100, 200)")
        Next
    End Sub

    <Fact>
    Public Sub DeliverySlipPreviewsThreeCopiesOnOneSheet()
        Setup("1")
        Slip(2)
        Choose(OpenMenu().Btn売上)
        Dim f As 売上_frm = g売上
        f.e伝票番号.Text = "1"
        Press(f.e伝票番号, Keys.Enter)
        f.BtnF9.PerformClick()
        Dim s As Dictionary(Of String, String) = Sheets().Single()
        Assert.Equal("Excel: 納品書.xls previewed", s(""))
        Assert.Equal({"No.1", "No.1", "No.1", "山田工業株式会社 御中", "山本製作所", "大阪市", "電話 06-1111"}, {s("Z2"), s("Z21"), s("Z40"), s("B3"), s("S3"), s("S4"), s("S5")})
        Assert.Equal(#12/25/2024#, CDate(s("M5")))
        Assert.Equal({"D-1", "品1", "2", "個", "100", "200"}, {s("B8"), s("L8"), s("S8"), s("U8"), s("V8"), s("Z8")})
        Assert.Equal({"D-2", "品2", "200"}, {s("B28"), s("L28"), s("Z28")})
        Assert.Equal({"D-2", "品2", "2"}, {s("B47"), s("L47"), s("S47")})
        Assert.False(s.ContainsKey("V47") Or s.ContainsKey("Z47"))
    End Sub

    ''' <summary>
    ''' Page 1 holds 品1 to 品9 in rows 8 to 16 and page 2 starts with 品10; at nine a page a third
    ''' would follow, but the preview dialog after page 2 is cancelled.
    ''' </summary>
    <Fact>
    Public Sub LongDeliverySlipPrintsNumberedPagesAndPreviewAsksBetweenThem()
        Setup("1")
        Slip(20)
        Choose(OpenMenu().Btn売上)
        Dim f As 売上_frm = g売上
        f.e伝票番号.Text = "1"
        Press(f.e伝票番号, Keys.Enter)
        Reply("PrevDLG_frm", "BtnNext")
        Reply("PrevDLG_frm", "BtnCancel")
        f.BtnF9.PerformClick()
        Dim s As List(Of Dictionary(Of String, String)) = Sheets()
        Assert.Equal({"No.1-1", "No.1-2"}, s.Select(Function(x) x("Z2")).ToArray())
        Assert.Equal({"品1", "品9", "品10"}, {s(0)("L8"), s(0)("L16"), s(1)("L8")})
        Assert.Equal(2, Said.Count)
    End Sub

    ''' <summary>
    ''' Customer 1's A (9/25) is taxed at 8% and B (10/5) at 10%, the rates StartTests shows on
    ''' either side of 2019/9/30: 84+105=189, and 2,110+189=2,299. D has 月度 11 and is left out.
    ''' </summary>
    <Fact>
    Public Sub InvoicesSplitTaxAtTheCompanyDateForEachCustomer()
        Setup("0")
        Sql("INSERT INTO 売上 (伝票番号, 枝, 納入日, 得意先, 品名, 金額, 年度, 月度) VALUES " &
            "(1, 1, '2019-09-25 00:00:00', 1, 'A', 1055, 2019, 10), (2, 1, '2019-10-05 00:00:00', 1, 'B', 1055, 2019, 10), (3, 1, '2019-10-06 00:00:00', 2, 'C', 500, 2019, 10), (4, 1, '2019-11-06 00:00:00', 2, 'D', 700, 2019, 11)")
        ' Customer 2 gets 30 lines: page 1 holds C and E1 to E27, page 2 starts at E28, and only
        ' page 1 shows the total, page 2's E8 being "-". Each customer's 控 copies follow its
        ' originals.
        For i As Integer = 1 To 29
            Sql("INSERT INTO 売上 (伝票番号, 枝, 納入日, 得意先, 品名, 金額, 年度, 月度) VALUES (9, " & i & ", '2019-10-07 00:00:00', 2, 'E" & i & "', 0, 2019, 10)")
        Next
        Choose(OpenMenu().Btn請求書)
        Dim f As Repo請求書_frm = g請求書
        f.e締日.Text = "20" : f.e年度.Text = "2019" : f.e月度.Text = "10"
        PrinterDialog(True)
        f.BtnF10.PerformClick()
        Dim s As List(Of Dictionary(Of String, String)) = Sheets()
        Assert.Equal({"請 求 書", "請 求 書 (控)", "請 求 書", "請 求 書", "請 求 書 (控)", "請 求 書 (控)"}, s.Select(Function(x) x("M1")).ToArray())
        Assert.Equal("2019年10月度", s(0)("M2"))
        Assert.Equal("山田工業株式会社 御中", s(0)("C6"))
        Assert.Equal("山本製作所", s(0)("X5"))
        Assert.Equal("2299", s(0)("E8"))
        Assert.Equal("(本体 \2,110- 税 \189)", s(0)("M8"))
        Assert.Equal({"A", "B"}, {s(0)("P12"), s(0)("P13")})
        Assert.Equal({"ページ 1", "ページ 2", "-"}, {s(2)("AE1"), s(3)("AE1"), s(3)("E8")})
        Assert.Equal({"C", "E28"}, {s(2)("P12"), s(3)("P12")})
        Assert.True(s.All(Function(x) x("").EndsWith("請求書.xls printed")))
    End Sub

    ''' <summary>
    ''' Lookup row 1 picks customer 2; both printed sheets then hold only its line C.
    ''' </summary>
    <Fact>
    Public Sub InvoiceOfTheCustomerPickedByTheF6Button()
        Setup("0")
        Sql("UPDATE 得意先 SET カナ=コード")
        Sql("INSERT INTO 売上 (伝票番号, 枝, 納入日, 得意先, 品名, 金額, 年度, 月度) VALUES (1, 1, '2019-10-05 00:00:00', 1, 'A', 1000, 2019, 10), (2, 1, '2019-10-06 00:00:00', 2, 'C', 500, 2019, 10)")
        Choose(OpenMenu().Btn請求書)
        Dim f As Repo請求書_frm = g請求書
        f.e締日.Text = "20" : f.e年度.Text = "2019" : f.e月度.Text = "10"
        PickInLookup(1)
        f.F6得意先.PerformClick()
        Assert.Equal("2", f.e得意先.Text)
        Assert.Equal("鈴木", f.s得意先.Text)
        PrinterDialog(True)
        f.BtnF10.PerformClick()
        Assert.Equal({"C", "C"}, Sheets().Select(Function(x) x("P12")).ToArray())
    End Sub

    ''' <summary>
    ''' Typing 製番 1 fills the grid row from 指図 1; grid column 7 is the due date printed in AC8, and
    ''' the order date prints zero-padded.
    ''' </summary>
    <Fact>
    Public Sub PurchaseOrderIsSavedAndPrintedByTheF9Button()
        Setup("0")
        Sql("INSERT INTO 外注 (コード, 名称, 略称) VALUES (3, '鈴木鍍金', '鈴木')")
        Sql("INSERT INTO 指図 (製番, 品名, 図番, 数量, 単位, 単価, 金額) VALUES (1, 'メッキ', 'D-1', 10, 1, 200, 2000)")
        Choose(OpenMenu().Btn発注書)
        Dim f As 発注_frm = g発注
        f.e発注日.Text = "2024/10/1" : f.e外注.Text = "3"
        TypeInGrid(f.List, 0, 0, "1")
        f.List(7, 0).Value = "2024/10/20"
        PrinterDialog(True)
        f.BtnF9.PerformClick()
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM 発注 WHERE 伝票番号=1"))
        Dim s As Dictionary(Of String, String) = Sheets().Single()
        Assert.Equal("Excel: 発注書.xls printed", s(""))
        Assert.Equal({"No.1", "鈴木鍍金", "2024/10/01", "山本製作所"}, {s("Z2"), s("B3"), s("M5"), s("S3")})
        Assert.Equal({"D-1", "メッキ", "10", "個", "200", "2000", "2024/10/20"}, {s("B8"), s("L8"), s("S8"), s("U8"), s("V8"), s("Z8"), s("AC8")})
        ' F1, the slip number and Enter bring 発注 1 back; the F9 key must print it once more,
        ' making two sheets in all.
        Press(f, Keys.F1)
        f.e伝票番号.Text = "1"
        Press(f.e伝票番号, Keys.Enter)
        PrinterDialog(True)
        Press(f, Keys.F9)
        Assert.Equal(2, Sheets().Count)
    End Sub
End Class
