''' <summary>J14-J21: the master screens, each opened by its menu button.</summary>
Public Class MasterTests
    Inherits TestData

    <Fact>
    Public Sub CompanyShowsTheSeedAndSavesByF10KeyInDemoMode()
        Choose(OpenMenu().Btn会社)
        Dim f As 会社_frm = g会社
        ' A fresh database shows the seeded company. In demo mode the F10 button is disabled, yet
        ' the F10 key still saves.
        Assert.Equal("会社名", f.e名称.Text)
        Assert.Equal("2019/09/30", f.e日付.Text)
        Assert.False(f.BtnF10.Enabled)
        f.e名称.Text = "山田製作所"
        f.e日付.Text = "2019/10/1"
        Press(f, Keys.F10)
        Assert.Equal("山田製作所", Sql("SELECT 名称 FROM 会社"))
        ' 日付 comes back as a Date, not as text.
        Assert.Equal(#10/1/2019#, Sql("SELECT 日付 FROM 会社"))
        f.e名称.Text = ""
        Reply("Alert_frm", "BtnOK")
        ' An empty company name is refused with a single alert.
        Press(f, Keys.F10)
        Assert.Equal({"会社名が未記入です。"}, Said)
    End Sub

    <Fact>
    Public Sub CustomerIsSavedShownFoundAndDeleted()
        Choose(OpenMenu().Btn得意先)
        Dim f As 得意先_frm = g得意先
        Assert.Equal("1", f.eコード.Text)
        f.eカナ.Text = "ﾔﾏﾀﾞ" : f.e名称.Text = "山田工業"
        Run(f.e名称, "OnLostFocus", EventArgs.Empty)
        ' Leaving 名称 copies it into the empty 略称.
        Assert.Equal("山田工業", f.e略称.Text)
        f.c敬称.Text = "御中" : f.c税区分.Text = "外税" : f.c税処理.Text = "切捨て" : f.e締日.Text = "20"
        f.BtnF10.PerformClick()
        ' After the save the form clears and proposes code 2. The choices are stored as numbers:
        ' 御中 as 敬称 2, 外税 as 税区分 1 and 切捨て as 税処理 2.
        Assert.Equal("2", f.eコード.Text)
        Assert.Equal("", f.e名称.Text)
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM 得意先 WHERE コード=1 AND 略称='山田工業' AND 敬称=2 AND 税区分=1 AND 税処理=2 AND 締日=20"))

        f.eコード.Text = "1"
        Press(f.eコード, Keys.Enter)
        Assert.Equal("山田工業", f.e名称.Text)
        Assert.Equal("切捨て", f.c税処理.Text)
        ' An unknown code keeps the typed code and clears the fields for a new entry.
        f.eコード.Text = "7"
        Press(f.eコード, Keys.Enter)
        Assert.Equal("7", f.eコード.Text)
        Assert.Equal("", f.e名称.Text)

        ' The lookup is expected to list one customer, not counting an entry row. Clicking its
        ' first row loads code 1 and its 名称 with the OpenOnDataFile count unchanged.
        Reply("Help_frm", Sub(h)
                              Dim list As DataGridView = h.Controls("List")
                              Assert.Equal(1, list.RowCount - If(list.AllowUserToAddRows, 1, 0))
                              list.CurrentCell = list(0, 0)
                              Run(list, "OnClick", EventArgs.Empty)
                          End Sub)
        Dim open As Integer = OpenOnDataFile()
        Press(f.eコード, Keys.F6)
        Assert.Equal("1", f.eコード.Text)
        Assert.Equal("山田工業", f.e名称.Text)
        Assert.Equal(open, OpenOnDataFile())

        ' Btn1 on the delete question keeps the row, and Btn2 deletes it, whether F2 is pressed as
        ' a key or as the button.
        Reply("Confirm_frm", "Btn1")
        Press(f, Keys.F2)
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM 得意先"))
        Reply("Confirm_frm", "Btn2")
        f.BtnF2.PerformClick()
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM 得意先"))
    End Sub

    <Fact>
    Public Sub CustomerChecksCodeNameAndClosingDay()
        Choose(OpenMenu().Btn得意先)
        Dim f As 得意先_frm = g得意先
        ' Checks run in the order code, 名称, 締日. Each fix reveals the next refusal, and an empty 締日
        ' is refused too.
        f.eコード.Text = "0"
        Reply("Alert_frm", "BtnOK")
        f.BtnF10.PerformClick()
        f.eコード.Text = "3"
        Reply("Alert_frm", "BtnOK")
        f.BtnF10.PerformClick()
        f.e名称.Text = "山田工業"
        Reply("Alert_frm", "BtnOK")
        f.BtnF10.PerformClick()
        Assert.Equal({"コードが正しくありません。", "名称が正しくありません。", "締め日が正しく有りません"}, Said)
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM 得意先"))
    End Sub

    <Fact>
    Public Sub SubcontractorIsSavedShownAndChecked()
        Choose(OpenMenu().Btn外注先)
        Dim f As 外注_frm = g外注
        Assert.Equal("1", f.eコード.Text)
        f.e名称.Text = "鈴木鍍金" : f.c敬称.Text = "様"
        f.BtnF10.PerformClick()
        ' 様 is stored as 敬称 1.
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM 外注 WHERE コード=1 AND 名称='鈴木鍍金' AND 敬称=1"))
        f.eコード.Text = "1"
        Press(f.eコード, Keys.Enter)
        Assert.Equal("鈴木鍍金", f.e名称.Text)
        f.e名称.Text = ""
        Reply("Alert_frm", "BtnOK")
        f.BtnF10.PerformClick()
        Assert.Equal(1, Said.Count)
    End Sub

    <Fact>
    Public Sub MachinesAndWorkersAreEditedDeletedAndReloaded()
        Dim m As menu_frm = OpenMenu()
        Choose(m.Btn機械)
        Dim f As マスター_frm = gマスター
        ' Each row is saved as it is typed. The third row has no code, so typing its name alerts
        ' and adds nothing.
        TypeInGrid(f.List, 0, 0, "1", "ｾﾝﾊﾞﾝ", "旋盤")
        TypeInGrid(f.List, 0, 1, "2", "", "フライス")
        Reply("Alert_frm", "BtnOK")
        TypeInGrid(f.List, 2, 2, "ボール盤")
        Assert.Equal({"コードが正しくありません。"}, Said)
        Assert.Equal(2L, Sql("SELECT COUNT(*) FROM 機械"))

        f.List.CurrentCell = f.List(0, 1)
        Reply("Confirm_frm", "Btn1")
        ' F2 deletes the current row only after Btn2. Editing row 0's カナ then updates the stored
        ' row at once.
        GridKey(f.List, Keys.F2)
        Assert.Equal(2L, Sql("SELECT COUNT(*) FROM 機械"))
        Reply("Confirm_frm", "Btn2")
        GridKey(f.List, Keys.F2)
        Assert.Equal("旋盤", Sql("SELECT group_concat(名称) FROM 機械"))
        TypeInGrid(f.List, 1, 0, "ｾﾝ")
        Assert.Equal("ｾﾝ", Sql("SELECT カナ FROM 機械"))

        Sql("INSERT INTO 機械 (コード, 名称) VALUES (5, 'NC')")
        ' F9 reloads the grid from the table, showing the row inserted behind it.
        GridKey(f.List, Keys.F9)
        Assert.Equal("NC", f.List(2, 1).Value)

        Sql("INSERT INTO 作業者 (コード, 名称) VALUES (3, '鈴木')")
        Choose(m.Btn作業者)
        ' The 作業者 button reuses the same マスター_frm, retitled and loaded from 作業者. Its deletes leave
        ' 機械 untouched.
        Assert.Same(f, gマスター)
        Assert.Equal("作業者マスター", f.sTitle.Text)
        Assert.Equal("鈴木", f.List(2, 0).Value)
        ' Drawing the grid to a bitmap runs its painting with 作業者 rows loaded.
        f.List.DrawToBitmap(New Drawing.Bitmap(f.List.Width, f.List.Height), New Drawing.Rectangle(0, 0, f.List.Width, f.List.Height))
        TypeInGrid(f.List, 0, 1, "1", "ｻﾄｳ", "佐藤")
        Assert.Equal("鈴木,佐藤", Sql("SELECT group_concat(名称) FROM 作業者"))
        f.List.CurrentCell = f.List(0, 1)
        Reply("Confirm_frm", "Btn2")
        PressInGrid(f.List, Keys.F2)
        Assert.Equal("鈴木", Sql("SELECT group_concat(名称) FROM 作業者"))
        ' One worker remains, so the entry row sits at index 1.
        Assert.Equal(1, f.List.NewRowIndex)
        Assert.Equal("旋盤,NC", Sql("SELECT group_concat(名称) FROM 機械"))
    End Sub

    <Fact>
    Public Sub UnitsAreEditedDeletedAndReachThePickLists()
        Dim m As menu_frm = OpenMenu()
        Choose(m.Btn単位)
        Dim f As 区分_frm = g区分
        ' The seeded units 個, 本, 式 and kg fill rows 0 to 3, with the name in column 1. Row 4 adds
        ' number 5.
        Assert.Equal("kg", f.List(1, 3).Value)
        TypeInGrid(f.List, 0, 4, "5", "ｾｯﾄ")
        Reply("Confirm_frm", "Btn2")
        f.List.CurrentCell = f.List(1, 0)
        ' Deleting 個 and renaming 本 to ﾎﾝ leaves the table with ﾎﾝ, 式, kg and ｾｯﾄ.
        GridKey(f.List, Keys.F2)
        TypeInGrid(f.List, 1, 0, "ﾎﾝ")
        Assert.Equal("ﾎﾝ,式,kg,ｾｯﾄ", Sql("SELECT group_concat(内容) FROM 区分 WHERE 項目='単位'"))
        Sql("UPDATE 区分 SET 内容='ケース' WHERE 項目='単位' AND 番号=5")
        GridKey(f.List, Keys.F9)
        Assert.Equal("ケース", f.List(1, 3).Value)
        Choose(m.Btn指図書)
        ' 指図書's unit box reads the current units, including one changed directly in the table.
        Assert.Equal({"ﾎﾝ", "式", "kg", "ケース"}, g指図書.c単位.Items.Cast(Of String)().ToArray())
        f.List.CurrentCell = f.List(0, 3)
        Reply("Confirm_frm", "Btn2")
        PressInGrid(f.List, Keys.F2)
        Assert.Equal("ﾎﾝ,式,kg", Sql("SELECT group_concat(内容) FROM 区分 WHERE 項目='単位'"))
        ' Three units remain, so the entry row is at index 3.
        Assert.Equal(3, f.List.NewRowIndex)
    End Sub

    <Fact>
    Public Sub ManualShowsTheChosenTopicAndVersionShowsTheHistory()
        Dim m As menu_frm = OpenMenu()
        Choose(m.BtnQA)
        gQA.LBox.SelectedItem = "納品書"
        ' Clicking a topic shows its title and a non-empty text.
        Run(gQA.LBox, "OnClick", EventArgs.Empty)
        Assert.Equal("納品書", gQA.sTitle.Text)
        Assert.NotEqual("", gQA.sMsg.Text)
        Choose(m.BtnInfo)
        Assert.Contains("バージョン0.9.8", g情報.sHistory.Text)
    End Sub

    <Fact>
    Public Sub AWrongLicenceKeyIsRefusedAndDemoModeStays()
        Choose(OpenMenu().Btn認証キー)
        g認証キー.eキー.Text = "abcd"
        Reply("Alert_frm", "BtnOK")
        ' A wrong key alerts and clears the box. It leaves gDemo True and Get機能(1001) empty.
        g認証キー.Btn登録.PerformClick()
        Assert.Equal({"認証キーが異なります。"}, Said)
        Assert.Equal("", g認証キー.eキー.Text)
        Assert.True(gDemo)
        Assert.Equal("", database.Get機能(1001))
    End Sub
End Class
