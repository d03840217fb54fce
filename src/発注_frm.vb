''' <summary>
''' Edits one order slip: a header of slip number, order date and 外注 code, plus a grid of detail
''' lines stored in the 発注 table as one record per 枝. Init defines the eight grid columns and calls
''' clearDisplay, which proposes the next slip number and empties the grid. Display reloads a slip
''' by number, and Register writes each grid row that has a 品名 back as 枝 1, 2, 3 in grid order, then
''' deletes any higher-numbered leftovers. Function keys and the matching buttons all go through
''' DoFKey, so F9 and F10 only print or clear after Register returns True. p日付 carries the last
''' saved order date over to the next blank slip.
''' </summary>
Public Class 発注_frm
    ''' <summary>
    ''' Starts at today and is replaced by the order date on each successful Register, so the next
    ''' blank slip from clearDisplay shows that date.
    ''' </summary>
    Private p日付 As Date = Today

    '//共通項目-------------------------------------------------------------------------------------
    '//初期処理
    Public Sub Init()
        ' Zeroing the counts drops any existing columns and rows, so the columns added below are
        ' not stacked on earlier ones.
        List.ColumnCount = 0
        List.RowCount = 0

        List.Font = New System.Drawing.Font(List.Font.Name, 12)
        List.RowTemplate.Height = 22
        Grid.Init(lBox, False)

        ' rec is reused for every column and only overwritten field by field, so each block must
        ' set all seven fields or it inherits the previous column's value. Columns are added in
        ' order, which fixes the indexes 0 製番 to 7 納期 that Display, Register and PrintOut rely on,
        ' e.g. List(1, j) is 品名.
        Dim rec As Grid.DetailRecLST
        With rec
            .rLbl = "製番"
            .rFmt = "#####"
            .rWid = 70
            .rAln = "R"
            .rStp = True
            .rCT = "T"
            .rIME = ImeMode.Off
            Grid.AddLst(rec)

            .rLbl = "品名"
            .rFmt = "S"
            .rWid = 220
            .rAln = "L"
            .rStp = True
            .rCT = "T"
            .rIME = ImeMode.Hiragana
            Grid.AddLst(rec)

            .rLbl = "図番"
            .rFmt = "S"
            .rWid = 220
            .rAln = "L"
            .rStp = True
            .rCT = "T"
            .rIME = ImeMode.Off
            Grid.AddLst(rec)

            .rLbl = "数量"
            .rFmt = "####"
            .rWid = 70
            .rAln = "R"
            .rStp = True
            .rCT = "T"
            .rIME = ImeMode.Off
            Grid.AddLst(rec)

            ' 単位 is the only column with rCT "C" and an "@単位" format; its cell holds text from
            ' GetCombo, and Register maps that text back with GetItemCode, so the two lookups must
            ' agree.
            .rLbl = "単位"
            .rFmt = "@単位"
            .rWid = 60
            .rAln = "L"
            .rStp = True
            .rCT = "C"
            .rIME = ImeMode.Off
            Grid.AddLst(rec)

            .rLbl = "単価"
            .rFmt = "#,###"
            .rWid = 90
            .rAln = "R"
            .rStp = True
            .rCT = "T"
            .rIME = ImeMode.Off
            Grid.AddLst(rec)

            ' 金額 is the only column with rStp False. No code in this form computes it from 数量 and
            ' 単価; Register saves whatever column 6 holds.
            .rLbl = "金額"
            .rFmt = "#,###"
            .rWid = 90
            .rAln = "R"
            .rStp = False
            .rCT = "T"
            .rIME = ImeMode.Off
            Grid.AddLst(rec)

            .rLbl = "納期"
            .rFmt = "D"
            .rWid = 100
            .rAln = "C"
            .rStp = True
            .rCT = "T"
            .rIME = ImeMode.Off
            Grid.AddLst(rec)
        End With
        Grid.LSTMakeHeader(Me, List)

        '// 奇数行の色を変える
        Me.List.AlternatingRowsDefaultCellStyle.BackColor = Color.AntiqueWhite
        ' Register numbers lines by grid order, so letting the user sort columns would change
        ' which 枝 each row is saved under.
        For Each c As DataGridViewColumn In List.Columns
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        clearDisplay()
    End Sub
    Public Sub FirstFocus()
        e発注日.Focus()
        ' Clearing gIgnoreKD lets ENT turn the next Enter keypress into Tab.
        gIgnoreKD = False
    End Sub
    '//クリア
    Private Sub clearDisplay()
        ClearBox(Me)
        e伝票番号.Text = GetNewCode()
        dispDate(p日付, e発注日)
        s外注.Text = ""
        ' The grid is left with one empty row and no current cell, so editing starts from a blank
        ' list.
        List.Rows.Clear()
        List.RowCount = 1
        List.CurrentCell = Nothing
        eBoxFocus(e発注日)
    End Sub
    '//伝票番号からEnter---------------------------------------------------------------------
    Private Sub e伝票番号_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles e伝票番号.KeyDown
        Select Case e.KeyCode
            Case Keys.F6
                DoHelp("伝票番号")
            Case Keys.Enter
                ' Enter loads whatever slip number was typed; Display clears the grid first even
                ' if no records match.
                Display()
        End Select
    End Sub
    '//発注日-発注日のEnterは詳細入力後のEnter処理となる-------------------------------------
    Private Sub e発注日_LostFocus(sender As Object, e As System.EventArgs) Handles e発注日.LostFocus
        ' Leaving the box reparses the typed text with CalcDate and writes it back through
        ' dispDate, so the box always shows the parsed date.
        Dim d As Date = CalcDate(e発注日)
        dispDate(d, e発注日)
    End Sub
    '//外注-は詳細の後のEnter処理となる---------------------------------
    Private Sub e外注_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles e外注.KeyDown
        Select Case e.KeyCode
            Case Keys.F6
                DoHelp("外注")
            Case Keys.Enter
                ' The code stays in e外注; only the text from GetRyaku is shown in s外注.
                s外注.Text = GetRyaku("外注", S2NI(e外注.Text))
        End Select
    End Sub
    '以下より発注情報の処理-------------------------------------------------------------
    '//望む処理の場所にフォーカスを移す（ダブルクリック）
    Private Sub List_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles List.CellClick
        IsLBox(List)
    End Sub
    Private Sub lBox_Click(sender As System.Object, e As System.EventArgs) Handles lBox.Click
        ' A non-blank choice moves on to the next cell; a blank one reopens the list on the same
        ' cell through IsLBox.
        If DecideLBox() Then
            LstMoveRight(List)
        Else
            IsLBox(List)
        End If
    End Sub
    Private Sub lBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles lBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Right
                If DecideLBox() Then
                    LstMoveRight(List)
                Else
                    IsLBox(List)
                End If
            ' Left commits the box text without the blank check, so an empty choice can be left
            ' behind when moving left.
            Case Keys.Left
                DecideLBox()
                LstMoveLeft(List)
        End Select
    End Sub
    '//リストボックスクリック、エンター時
    Private Function DecideLBox() As Boolean
        ' Writes lBox.Text into the current cell whatever it holds, ends the edit and hides the
        ' box; the return value is False only for blank or all-space text, so callers keep the
        ' user on that cell.
        Dim x As Integer = List.CurrentCellAddress.X
        Dim y As Integer = List.CurrentCellAddress.Y
        List.Item(x, y).Value = lBox.Text
        List.EndEdit()
        lBox.Visible = False
        If lBox.Text.Trim = "" Then
            Return False
        End If
        Return True
    End Function
    Private Sub lBox_LostFocus(sender As Object, e As System.EventArgs) Handles lBox.LostFocus
        ' Hiding here writes nothing back, so only Enter, Right, Left or a click commits a choice.
        lBox.Visible = False
    End Sub
    '//表示
    Private Sub Display()
        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim SQL As String
        ' i starts at -1 so the first record lands in row 0, and only that first record fills the
        ' header fields.
        Dim i As Integer = -1

        DbCn(cn, cm)

        List.Rows.Clear()

        ' ORDER BY 枝 puts rows back in the order Register numbered them, so saving again keeps
        ' each line's 枝.
        SQL = "SELECT * FROM 発注 WHERE 伝票番号=" + KFNum(e伝票番号.Text) + " ORDER BY 枝"
        cm.CommandText = SQL
        dr = cm.ExecuteReader
        While dr.Read
            i += 1

            ' Each record adds one row before its cells are written; for three records i runs 0,
            ' 1, 2.
            List.RowCount += 1
            If i = 0 Then
                dispDate(dr("発注日"), e発注日)
                e外注.Text = GVI(dr("外注"))
                s外注.Text = GetRyaku("外注", S2NI(e外注.Text))
            End If
            List(0, i).Value = GVI(dr("製番"))
            List(1, i).Value = GF(dr("品名"))
            List(2, i).Value = GF(dr("図番"))
            List(3, i).Value = GVD(dr("数量"))
            List(4, i).Value = GetCombo("単位", GVI(dr("単位")))

            ' The custom format "#,###" prints nothing for zero, so a zero price or amount shows
            ' as an empty cell.
            List(5, i).Value = GVD(dr("単価")).ToString("#,###")
            List(6, i).Value = GVD(dr("金額")).ToString("#,###")
            ' An invalid or missing 納期 is shown as an empty cell.
            If IsValidDate(dr("納期")) Then
                List(7, i).Value = Format(dr("納期"), "yyyy/MM/dd")
            Else
                List(7, i).Value = ""
            End If
        End While
        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()
        ' One extra empty row after the loaded lines is where new lines are typed.
        List.RowCount += 1
        List.CurrentCell = Nothing
    End Sub
    '//入力端末チェック
    Private Function CheckValue(aStr As String) As Boolean
        ' Returns True when the named field is invalid: a zero S2NI result for slip number or 外注,
        ' or an order date IsValidDate rejects. Any other name returns False.
        Select Case aStr
            Case "伝票番号" : If S2NI(e伝票番号.Text) = 0 Then Return True
            Case "発注日" : If Not IsValidDate(e発注日.Text) Then Return True
            Case "外注" : If S2NI(e外注.Text) = 0 Then Return True
        End Select
        Return False
    End Function
    '//登録
    Private Function Register() As Boolean
        Dim 年, 月度 As Integer
        Dim f As FldRec
        Dim SQL, ss() As String
        f.rFld = ""
        f.rVal = ""

        '// チェック
        '//--入力項目チェック
        Dim i As Integer = 1
        ' Checks run in screen order and stop at the first failure, putting focus on that box.
        If CheckValue("伝票番号") Then
            Alert("伝票番号が正しくありません。")
            eBoxFocus(e伝票番号)
            Return False
        End If
        If CheckValue("発注日") Then
            Alert("発注日が正しくありません。")
            eBoxFocus(e発注日)
            Return False
        End If
        If CheckValue("外注") Then
            Alert("外注が正しくありません。")
            eBoxFocus(e外注)
            Return False
        End If
        Get年月度(S2NI(e外注.Text), CalcDate(e発注日), 年, 月度)

        '//
        For j = 0 To List.RowCount - 1
            ' Rows with an empty 品名, including the trailing blank row, are skipped entirely.
            If List(1, j).Value <> "" Then
                SQL = "SELECT * FROM 発注 " _
                   + " WHERE 伝票番号=" + KFNum(e伝票番号.Text) _
                   + " AND   枝      =" + i.ToString
                ' A record holding only the key is inserted when the 枝 is new, so the single
                ' UPDATE below serves both new and existing lines.
                If IsExistRec(SQL) = False Then
                    ss = {"INSERT INTO 発注(伝票番号,枝) VALUES(", KFNum(e伝票番号.Text), ",", i.ToString, ")"}
                    SQL = String.Concat(ss)
                    DoExe(SQL)
                End If

                '// データ書き込み
                '// レコード項目の更新--------------------------------------------------------------
                UpdateSQLInit("発注")

                f.rFld = "発注日"
                ' The date goes into the SQL as text wrapped in CDATE('...').
                f.rVal = "CDATE('" + CalcDate(e発注日) + "')"
                AddSQL(f)

                f.rFld = "外注"
                f.rVal = KFNum(e外注.Text)
                AddSQL(f)

                f.rFld = "製番"
                f.rVal = S2NI(List(0, j).Value)
                AddSQL(f)

                f.rFld = "品名"
                f.rVal = StrF(List(1, j).Value)
                AddSQL(f)

                f.rFld = "図番"
                f.rVal = StrF(List(2, j).Value)
                AddSQL(f)

                f.rFld = "数量"
                f.rVal = S2ND(List(3, j).Value)
                AddSQL(f)

                f.rFld = "単位"
                f.rVal = GetItemCode("単位", List(4, j).Value)
                AddSQL(f)

                f.rFld = "単価"
                f.rVal = S2ND(List(5, j).Value)
                AddSQL(f)

                f.rFld = "金額"
                f.rVal = S2ND(List(6, j).Value)
                AddSQL(f)

                f.rFld = "納期"
                f.rVal = "CDATE('" + CalcDateStr(List(7, j).Value) + "')"
                AddSQL(f)

                f.rFld = "受入済"
                ' 受入済 is set to 0 on every save, for existing lines as well as new ones.
                f.rVal = "0"
                AddSQL(f)

                ss = {UpdateSQL(), " WHERE 伝票番号=", KFNum(e伝票番号.Text), " AND   枝      =", i.ToString}
                SQL = String.Concat(ss)
                DoExe(SQL)
                ' i advances only after a row is written, so after the loop it is one past the
                ' last 枝 saved.
                i += 1
            End If
        Next

        ' The slip's lines past the last one written (left by 行削除) are removed.
        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        DbCn(cn, cm)
        ' With two rows saved, i is 3 and every 枝 from 3 up is deleted.
        cm.CommandText = "DELETE FROM 発注 WHERE 伝票番号=? AND 枝>=?"
        cm.Parameters.AddWithValue("@伝票番号", S2NI(e伝票番号.Text))
        cm.Parameters.AddWithValue("@枝", i)
        cm.ExecuteNonQuery()
        cn.Close()

        ' Remembered only after a successful save, for the next clearDisplay.
        p日付 = CalcDate(e発注日)
        Return True
    End Function
    '//受入済ｍ処理（受注や売上とのリンクは必須要件ではないからとくにやってないけど）
    Private Sub Update納入済(ByVal a製番 As Integer)
        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim 数量 As Decimal
        Dim 完了 As Integer
        Dim SQL As String
        DbCn(cn, cm)

        SQL = "SELECT SUM(数量) AS t数量 ,SUM(完了) AS t完了 FROM 売上 "
        cm.CommandText = SQL
        dr = cm.ExecuteReader
        If dr.Read Then
            数量 = GVD(dr("t数量"))
            完了 = GVI(dr("t完了"))
        End If
        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()
        If 完了 = 0 Then
            SQL = "UPDATE 受注 SET 納入済=" + 数量.ToString
        Else
            SQL = "UPDATE 受注 SET 納入済=数量 WHERE 受注年度="
        End If
        DoExe(SQL)

    End Sub
    '//新しい伝票番号を作成する。
    Private Function GetNewCode() As Integer
        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim SQL As String
        DbCn(cn, cm)
        ' The next number is the highest saved slip plus one, e.g. 41 gives 42. Nothing is written
        ' here; the number exists in the table only once Register inserts its first line.
        SQL = "SELECT MAX(伝票番号) AS t伝票番号 FROM 発注"
        cm.CommandText = SQL
        dr = cm.ExecuteReader
        dr.Read()
        GetNewCode = GVI(dr("t伝票番号")) + 1
        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()
    End Function
    '//１行削除
    Private Sub Delete1Line()
        Dim y As Integer = List.CurrentCellAddress.Y
        ' y is negative when no cell is current, so there is no row to remove.
        If y < 0 Then Exit Sub
        ' A True result from Confirm leaves the row in place.
        If Confirm("行削除しますか？" + vbCr + "行削除後に保存して下さい。", "いいえ", "削除", Me) Then Exit Sub
        ' Only the grid row goes; the stored line disappears when the slip is saved, through the
        ' DELETE of surplus 枝 in Register.
        List.Rows.RemoveAt(y)
    End Sub
    '//削除
    Private Sub DoDelete()
        Dim s As String
        If Confirm("削除しますか？", "いいえ", "削除", Me) Then Exit Sub
        Dim a As Integer = S2NI(e伝票番号.Text)
        ' Removes every line of the slip; clearDisplay then takes a new number from what remains.
        s = "DELETE FROM 発注 WHERE 伝票番号=" + a.ToString
        DoExe(s)
        System.Threading.Thread.Sleep(500)
        clearDisplay()
    End Sub
    '//印刷
    Private Sub PrintOut()

        ' When gPort is 1 the printer dialog comes first and cancelling it prints nothing; the
        ' default printer is reset at the end.
        If gPort = 1 Then If Not ShowPrinterDialog() Then Exit Sub
        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim aRow As Integer = 8
        PrtInit("発注書")
        ' Cells are addressed by column letter and row, e.g. "Z2"; detail rows use the letter plus
        ' aRow.
        PrtSetCell("Z2", "No." & KFNum(e伝票番号.Text))
        DbCn(cn, cm)
        cm.CommandText = "SELECT 名称 FROM 会社"
        dr = cm.ExecuteReader
        If dr.Read Then PrtSetCell("S3", GF(dr("名称")))
        dr.Close()
        ' The saved lines of this slip, one sheet row each from row 8; the header comes from the first.
        cm.CommandText = "SELECT * FROM 発注 WHERE 伝票番号=? ORDER BY 枝"
        cm.Parameters.AddWithValue("@伝票番号", S2NI(e伝票番号.Text))
        dr = cm.ExecuteReader
        While dr.Read
            If aRow = 8 Then
                PrtSetCell("B3", GetNamae("外注", GVI(dr("外注"))))
                PrtSetCell("M5", DateFormat(dr("発注日"), 0))
            End If
            PrtSetCell("B" & aRow, GF(dr("図番")))
            PrtSetCell("L" & aRow, GF(dr("品名")))
            PrtSetCell("S" & aRow, GVD(dr("数量")))
            PrtSetCell("U" & aRow, GetCombo("単位", GVI(dr("単位"))))
            PrtSetCell("V" & aRow, GVD(dr("単価")))
            PrtSetCell("Z" & aRow, GVD(dr("金額")))
            PrtSetCell("AC" & aRow, DateFormat(dr("納期"), 0))
            aRow += 1
        End While
        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()
        PrtPublish()
        PrtDone()
        If gPort = 1 Then ResetDefaultPrinter()

    End Sub
    '//キー判定
    Private Sub KD(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Keys in the grid or the list box are left to those controls. Up becomes Shift+Tab, and
        ' F1 to F12 go to DoFKey, which acts only on F1, F2, F9 and F10.
        Dim a As String = Me.ActiveControl.Name
        If a = "List" Then Exit Sub
        If a = "lBox" Then Exit Sub
        Select Case e.KeyCode
            Case Keys.Up
                e.Handled = True
                SendKeys.Send("+{TAB}")
            Case Keys.F1 To Keys.F12
                DoFKey(CInt(e.KeyCode))
        End Select
    End Sub
    '// Enter キーが押されたとき[TABキー]へ
    Private Sub ENT(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim a As String = Me.ActiveControl.Name
        If a = "List" Then Exit Sub
        If a = "lBox" Then Exit Sub
        ' When gIgnoreKD is set, one keypress passes through unchanged and the flag is cleared, so
        ' only later Enters become Tab.
        If gIgnoreKD Then
            gIgnoreKD = False
        Else
            If e.KeyChar = ChrW(Keys.Enter) Then
                e.Handled = True
                SendKeys.Send("{TAB}")
            End If
        End If
    End Sub
    '//ＨＥＬＰ）
    Private Sub DoHelp(ByVal aCase As String)

        Select Case aCase
            Case "外注"
                ' receiveFlg tells whether a value was chosen; only then are e外注 and its display
                ' text replaced.
                Help_frm.Init("外注", "")
                Help_frm.ShowDialog()
                If Help_frm.receiveFlg Then
                    e外注.Text = Help_frm.receiveValue
                    s外注.Text = GetRyaku("外注", S2NI(e外注.Text))
                End If
        End Select
    End Sub
    '//動作定義
    Private Sub DoFKey(ByVal e As Integer)
        Select Case e
            Case Keys.F1
                clearDisplay()
            Case Keys.F2
                DoDelete()
            ' Printing and clearing happen only when Register succeeds; on failure the screen
            ' keeps its input with focus on the failing box.
            Case Keys.F9
                If Register() Then
                    PrintOut()
                    clearDisplay()
                End If
            Case Keys.F10
                If Register() Then
                    clearDisplay()
                End If
        End Select
    End Sub

    '//ボタン処理関連
    Private Sub F1_Click(sender As System.Object, e As System.EventArgs) Handles BtnF1.Click
        ' The buttons pass the matching key code, so clicks and function keys take the same path.
        DoFKey(Keys.F1)
    End Sub
    Private Sub F2_Click(sender As System.Object, e As System.EventArgs) Handles BtnF2.Click
        DoFKey(Keys.F2)
    End Sub
    Private Sub F9_Click(sender As System.Object, e As System.EventArgs) Handles BtnF9.Click
        DoFKey(Keys.F9)
    End Sub
    Private Sub F10_Click(sender As System.Object, e As System.EventArgs) Handles BtnF10.Click
        DoFKey(Keys.F10)
    End Sub
    Private Sub F6外注_Click(sender As System.Object, e As System.EventArgs) Handles F6外注.Click
        DoHelp("外注")
    End Sub
    '//行削除ボタン
    Private Sub BtnDel_Click(sender As System.Object, e As System.EventArgs) Handles BtnDel.Click
        Delete1Line()
    End Sub
    '//前後
    Private Sub btnPrev_Click(sender As System.Object, e As System.EventArgs) Handles btnPrev.Click
        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim SQL As String
        DbCn(cn, cm)

        ' Finds the nearest lower slip number; with slips 40 and 45 saved and 42 shown, Prev loads
        ' 40. A result of 0 from GVI is treated as no earlier slip.
        SQL = "SELECT MAX(伝票番号) AS a伝票番号 FROM 発注 " _
            + " WHERE 伝票番号<" + S2NI(e伝票番号.Text).ToString
        cm.CommandText = SQL
        dr = cm.ExecuteReader
        If dr.Read Then
            If GVI(dr("a伝票番号")) <> 0 Then
                e伝票番号.Text = GVI(dr("a伝票番号"))
                Display()
            Else
                Alert("これ以上はありません。")
            End If
        End If
        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()
    End Sub
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        btnNextAction()
    End Sub
    Private Sub btnNextAction()
        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim SQL As String
        DbCn(cn, cm)

        ' The mirror of btnPrev: the smallest number above the current one, so with 42 shown and
        ' slips 40 and 45 saved, Next loads 45.
        SQL = "SELECT MIN(伝票番号) AS a伝票番号 FROM 発注 " _
            + " WHERE 伝票番号>" + S2NI(e伝票番号.Text).ToString
        cm.CommandText = SQL
        dr = cm.ExecuteReader
        If dr.Read Then
            If GVI(dr("a伝票番号")) <> 0 Then
                e伝票番号.Text = GVI(dr("a伝票番号"))
                Display()
            Else
                Alert("これ以上はありません。")
            End If
        End If
        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()
    End Sub
    '//終了処理
    Private Sub 発注_frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' g発注 is set to Nothing when this form closes, so that reference no longer points at the
        ' closed form.
        sp.g発注 = Nothing
    End Sub
End Class
