' Edits sales slips stored in the 売上 table, with a header (伝票番号, 納入日, 得意先) and a grid of lines
' that are saved one row per 枝. Init builds the grid columns through the Grid module, and
' clearDisplay then opens a blank slip numbered one past the highest saved 伝票番号. Display loads an
' existing slip. Register validates the header, deletes the slip's saved lines and rewrites each
' grid row that has a 品名 under 枝 numbers counted from 1. It then recounts 指図.納入済 for every 製番
' involved. Keyboard F-keys and the F buttons both go through DoFKey, and p日付 carries the last
' saved date into the next blank slip.
Imports System.Data.OleDb '2011/8/14 ADD

'納品書
Public Class 売上_frm

    ''' <summary>
    ''' Starts as today and is replaced by the 納入日 after each successful Register, so the next blank
    ''' slip from clearDisplay defaults to the last saved date.
    ''' </summary>
    Dim p日付 As Date = Today

    '
    ' (機能）初期処理
    '
    Public Sub Init()

        ' データグリッドビューの初期化
        '
        List.ColumnCount = 0
        ' Removing all columns and rows first means the header built below by Grid.LSTMakeHeader
        ' starts from an empty grid.
        List.RowCount = 0
        List.Font = New Font(List.Font.Name, 12)
        List.RowTemplate.Height = 22

        '
        ' データリストの初期化
        ' 
        Call Grid.Init(lBox, False)

        ' The order of the AddLst calls fixes the cell indexes that Display and Register use: 製番
        ' 0, 品名 1, 図番 2, 数量 3, 単位 4, 単価 5, 金額 6. Every field of s is reassigned before each call.
        Dim s As Grid.DetailRecLST
        ' 製番
        s.rLbl = "製番" : s.rFmt = "#####" : s.rWid = 70 : s.rAln = "R" : s.rStp = True : s.rCT = "T" : s.rIME = ImeMode.Off
        Grid.AddLst(s)
        ' 品名                              '2014/09/05 名前変更
        s.rLbl = "品名" : s.rFmt = "S" : s.rWid = 220 : s.rAln = "L" : s.rStp = True : s.rCT = "T" : s.rIME = ImeMode.Hiragana
        Grid.AddLst(s)
        ' 図番                              '2014/09/05 名前変更
        s.rLbl = "図番" : s.rFmt = "S" : s.rWid = 220 : s.rAln = "L" : s.rStp = True : s.rCT = "T" : s.rIME = ImeMode.Off
        Grid.AddLst(s)
        ' 数量
        s.rLbl = "数量" : s.rFmt = "####" : s.rWid = 70 : s.rAln = "R" : s.rStp = True : s.rCT = "T" : s.rIME = ImeMode.Off
        Grid.AddLst(s)
        ' 単位
        s.rLbl = "単位" : s.rFmt = "@単位" : s.rWid = 60 : s.rAln = "L" : s.rStp = True : s.rCT = "C" : s.rIME = ImeMode.Off
        Grid.AddLst(s)
        ' 単価
        s.rLbl = "単価" : s.rFmt = "#,###" : s.rWid = 90 : s.rAln = "R" : s.rStp = True : s.rCT = "T" : s.rIME = ImeMode.Off
        Grid.AddLst(s)
        ' 金額
        s.rLbl = "金額" : s.rFmt = "#,###" : s.rWid = 90 : s.rAln = "R" : s.rStp = False : s.rCT = "T" : s.rIME = ImeMode.Off
        Grid.AddLst(s)

        Grid.LSTMakeHeader(Me, List)

        List.AlternatingRowsDefaultCellStyle.BackColor = Color.AntiqueWhite

        Dim c As DataGridViewColumn
        For Each c In List.Columns
            ' Sorting is turned off so the row order stays as entered, because Register numbers 枝
            ' in grid row order.
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' データの表示
        Call clearDisplay()

        ' Clearing the flag keeps ENT from swallowing the first Enter typed on this form.
        gIgnoreKD = False

        ActiveControl = e納入日

    End Sub

    '
    ' (機能）画面表示をクリアする
    '
    Private Sub clearDisplay()

        '
        ' データのクリア
        '
        Call ClearBox(Me)

        ' デフォルトデータの設定
        ' 
        e伝票番号.Text = GetNewCode()             ' 伝票番号（自動ナンバー）
        ' The blank slip's date is p日付, which is today on first use and the last saved 納入日
        ' afterwards.
        dispDate(p日付, e納入日)
        s得意先.Text = ""
        '
        ' データグリッドビューの初期化
        '
        List.Rows.Clear()
        ' One empty row is left so the user has somewhere to type the first line.
        List.RowCount = 1
        List.CurrentCell = Nothing


        eBoxFocus(e納入日)

    End Sub

    Private Sub e伝票番号_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles e伝票番号.KeyDown

        Select Case e.KeyCode
            Case Keys.F6
                Call DoHelp("伝票番号")

            Case Keys.Enter
                ' Enter loads whatever slip has the typed number. If no lines exist, Display
                ' leaves the header fields as they were and shows one empty row.
                Call Display()
        End Select

    End Sub

    Private Sub e納入日_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles e納入日.LostFocus
        Dim dt As Date

        '
        ' 入力された値が正しい値かをチェック
        '   呼び出し　Hizuke.mod
        dt = CalcDate(e納入日)
        ' CalcDate reads the typed text, and writing the result back shows the date in the form's
        ' standard layout.
        dispDate(dt, e納入日)
    End Sub

    Private Sub e得意先_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles e得意先.KeyDown
        Select Case e.KeyCode
            Case Keys.F6
                Call DoHelp("得意先")

            Case Keys.Enter
                ' Enter looks up the short name for the typed 得意先 code and shows it beside the
                ' code.
                s得意先.Text = database.GetRyaku("得意先", S2NI(e得意先.Text))
        End Select
    End Sub

    Private Sub List_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles List.CellClick
        Grid.IsLBox(List)
    End Sub

    Private Sub lBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lBox.Click

        ' DecideLBox writes the choice into the cell. A non-blank choice moves to the next column;
        ' a blank one reopens the list for the same cell.
        If DecideLBox() Then Grid.LstMoveRight(List) Else Grid.IsLBox(List)

    End Sub

    Private Sub lBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Right
                If DecideLBox() Then Grid.LstMoveRight(List) Else Grid.IsLBox(List)
            Case Keys.Left
                ' Left keeps the choice, even a blank one, before moving back a column.
                DecideLBox()
                Call Grid.LstMoveLeft(List)
        End Select

    End Sub

    ''' <summary>
    ''' Copies lBox.Text into the grid's current cell, ends the edit and hides the list. It returns
    ''' True only when the text is non-blank, and a blank text still overwrites the cell.
    ''' </summary>
    Private Function DecideLBox() As Boolean
        '
        ' リストボックスのカレントポジション（データグリッドビューの選択位置）
        Dim intX As Integer = List.CurrentCellAddress.X
        Dim intY As Integer = List.CurrentCellAddress.Y

        ' リストボックスで選択された内容をデータグリッドビューに書き込む

        List(intX, intY).Value = lBox.Text

        ' リストボックスの表示を消す（非表示にする）
        List.EndEdit()
        lBox.Visible = False

        '
        If lBox.Text.Trim = "" Then
            Return False
        Else
            Return True
        End If

    End Function

    Private Sub lBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lBox.LostFocus
        ' リストボックス以外のOBJがフォーカスを得た場合、リストボックスの表示を消す（非表示にする）
        lBox.Visible = False
    End Sub

    ''' <summary>
    ''' Loads the lines of the slip in 枝 order. The header fields are taken from the first line
    ''' only, since every line of a slip is written with the same 納入日 and 得意先.
    ''' </summary>
    Private Sub Display()
        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand

        Call DbCn(cn, cm)
        '
        ' データグリッドビューの初期化
        '
        List.Rows.Clear()

        Dim dr As OleDbDataReader
        Dim strsql As String
        ' i starts at -1 so the first read makes it 0, which both selects the header branch and
        ' addresses grid row 0.
        Dim i As Integer = -1

        strsql = "SELECT * " & _
                 "FROM 売上 " & _
                 "WHERE 伝票番号=" & KFNum(e伝票番号.Text) & _
                 " ORDER BY 枝"
        cm.CommandText = strsql

        dr = cm.ExecuteReader()

        Do Until dr.Read() = False
            i = i + 1
            ' The row is added before its cells are written, so row i exists when List(x, i) is
            ' set.
            List.RowCount += 1          ' データグリッドビューのレコード数を１つ増やす
            If i = 0 Then
                LoadDate(dr("納入日"), e納入日)
                e得意先.Text = GVI(dr("得意先"))
                s得意先.Text = database.GetRyaku("得意先", S2NI(e得意先.Text))
            End If

            List(0, i).Value = GVI(dr("製番"))
            List(1, i).Value = GF(dr("品名"))
            List(2, i).Value = GF(dr("図番"))               '2014/09/05 機番⇒図番
            List(3, i).Value = GVD(dr("数量"))
            List(4, i).Value = GetCombo("単位", GVI(dr("単位")))
            ' Saved values are shown as text with thousands separators, for example 1234 as
            ' "1,234" and 0 as an empty string. Register turns them back into numbers with S2ND.
            List(5, i).Value = GVD(dr("単価")).ToString("#,###")
            List(6, i).Value = GVD(dr("金額")).ToString("#,###")

        Loop
        dr.Close()

        cm.Dispose()
        cn.Close()
        cn.Dispose()
        '
        ' データ表示２行目はデータ登録用の空行なので行をひとつ増やす
        '
        List.RowCount += 1

        ' Clearing the current cell leaves no cell selected after loading.
        List.CurrentCell = Nothing

    End Sub

    ''' <summary>
    ''' Returns True when the named field is invalid. 伝票番号 and 得意先 fail when S2NI gives 0, and 納入日
    ''' fails when IsValidDate rejects the text. Any other name returns False.
    ''' </summary>
    Private Function CheckValue(ByVal aStr As String) As Boolean
        Dim wkStr As String = aStr

        Select Case wkStr
            Case "伝票番号" : If S2NI(e伝票番号.Text) = 0 Then Return True
            Case "納入日" : If Not IsValidDate(e納入日.Text) Then Return True
            Case "得意先" : If S2NI(e得意先.Text) = 0 Then Return True
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Returns False only when a header check fails, after alerting and focusing that field.
    ''' Nothing here catches database errors, so a failure part way through leaves the lines written
    ''' up to that point.
    ''' </summary>
    Private Function Register() As Boolean
        Dim nen As Integer
        Dim getu As Integer
        Dim KFld As New FldRec
        Dim ii As Integer
        Dim strsql As String

        KFld.rFld = ""
        KFld.rVal = ""


        ' データが整っているかチェックする
        '
        ' 入力された値が正しい値かをチェック
        ' 
        ii = 1

        If CheckValue("伝票番号") Then Alert("伝票番号が正しくありません。") : eBoxFocus(e伝票番号) : Return False
        If CheckValue("納入日") Then Alert("納入日が正しくありません。") : eBoxFocus(e納入日) : Return False
        If CheckValue("得意先") Then Alert("得意先が正しくありません。") : eBoxFocus(e得意先) : Return False

        ' 年度・月度の整理
        Call Get年月度(S2NI(e得意先.Text), CalcDate(e納入日), nen, getu)

        ' The slip's saved lines are removed first (the loop writes each line shown again), so
        ' a line left by 行削除 or moved up one 枝 is not summed by Update納入済 below. The 製番
        ' they were counted in are recounted after the loop.
        Dim saved As List(Of Integer) = Get製番()
        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand
        Call DbCn(cn, cm)
        ' Get製番 has to run before this delete, because afterwards the slip has no lines left to
        ' read 製番 from.
        cm.CommandText = "DELETE FROM 売上 WHERE 伝票番号=?"
        cm.Parameters.AddWithValue("@伝票番号", S2NI(e伝票番号.Text))
        cm.ExecuteNonQuery()
        cn.Close()

        '
        ' データの書き込み

        For i = 0 To List.RowCount - 1

            ' A row is saved only when its 品名 is non-empty, which also skips the trailing empty
            ' input row.
            If List.Item(1, i).Value <> "" Then

                strsql = "SELECT * FROM 売上  WHERE 伝票番号=" & KFNum(e伝票番号.Text) & " AND   枝      =" & ii.ToString
                ' The delete above normally leaves no such row, so the INSERT creates the (伝票番号,
                ' 枝) key. The UPDATE below then fills in every other field.
                If IsExistRec(strsql) = False Then

                    strsql = "INSERT INTO 売上(伝票番号,枝) VALUES(" & KFNum(e伝票番号.Text) & "," & ii.ToString & ")"
                    DoExe(strsql)

                End If

                UpdateSQLInit("売上")               '2014.11.18 テーブル名変更
                ' The date goes into the SQL as a CDATE literal. Numbers pass through KFNum, S2NI
                ' or S2ND, and text passes through StrF.
                KFld.rFld = "納入日" : KFld.rVal = "CDATE('" & CalcDate(e納入日) & "')" : AddSQL(KFld)
                KFld.rFld = "得意先" : KFld.rVal = KFNum(e得意先.Text) : AddSQL(KFld)
                KFld.rFld = "製番" : KFld.rVal = S2NI(List.Item(0, i).Value) : AddSQL(KFld)
                KFld.rFld = "品名" : KFld.rVal = StrF(List.Item(1, i).Value) : AddSQL(KFld)
                KFld.rFld = "図番" : KFld.rVal = StrF(List.Item(2, i).Value) : AddSQL(KFld)
                KFld.rFld = "数量" : KFld.rVal = S2ND(List.Item(3, i).Value) : AddSQL(KFld)
                KFld.rFld = "単位" : KFld.rVal = GetItemCode("単位", List.Item(4, i).Value) : AddSQL(KFld)
                KFld.rFld = "単価" : KFld.rVal = S2ND(List.Item(5, i).Value) : AddSQL(KFld)
                KFld.rFld = "金額" : KFld.rVal = S2ND(List.Item(6, i).Value) : AddSQL(KFld)
                KFld.rFld = "年度" : KFld.rVal = nen : AddSQL(KFld)
                KFld.rFld = "月度" : KFld.rVal = getu : AddSQL(KFld)
                strsql = UpdateSQL() & " WHERE 伝票番号=" & KFNum(e伝票番号.Text) & " AND   枝      =" & ii.ToString
                DoExe(strsql)

                ' Recounts this line's 製番 once the line is written. If a line was changed from 製番
                ' 10 to 12, 12 is recounted here and 10 by the saved loop below.
                Call Update納入済(S2NI(List.Item(0, i).Value))
                ii = ii + 1

            End If

        Next
        For Each s As Integer In saved
            Call Update納入済(s)
        Next

        ' Remembers this date for the next blank slip.
        p日付 = CalcDate(e納入日)

        Return True

    End Function

    '
    '　＠　指図データの納入済数を更新する
    '
    Private Sub Update納入済(ByVal a製番 As Integer)
        ' Sums 数量 across every slip for the 製番, not just this one, and the UPDATE replaces 納入済
        ' with that total rather than adding to it. Running it twice for the same 製番 gives the
        ' same result.
        Dim w納入済 As Decimal

        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand

        Call DbCn(cn, cm)

        Dim dr As OleDbDataReader
        Dim strsql As String

        strsql = "SELECT SUM(数量) AS t数量 " & _
                 "FROM 売上 " & _
                 "WHERE 製番=" & a製番.ToString
        cm.CommandText = strsql

        dr = cm.ExecuteReader()

        If dr.Read() Then
            w納入済 = GVD(dr("t数量"))
        End If
        dr.Close()

        cm.Dispose()
        cn.Close()
        cn.Dispose()

        strsql = "UPDATE 指図 " & _
                 "SET 納入済=" & w納入済.ToString & _
                 " WHERE 製番=" & a製番.ToString

        DoExe(strsql)   ' sqlコマンドを実行

    End Sub

    '
    '　＠　伝票の保存済み行の製番
    '
    Private Function Get製番() As List(Of Integer)
        ' Holds one entry per saved line, so a 製番 used on several lines appears more than once.
        Dim lines As New List(Of Integer)
        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand

        Call DbCn(cn, cm)

        cm.CommandText = "SELECT 製番 FROM 売上 WHERE 伝票番号=?"
        cm.Parameters.AddWithValue("@伝票番号", S2NI(e伝票番号.Text))
        Dim dr As OleDbDataReader = cm.ExecuteReader()
        Do While dr.Read()
            lines.Add(GVI(dr("製番")))
        Loop
        dr.Close()

        cm.Dispose()
        cn.Close()
        cn.Dispose()

        Return lines

    End Function

    '
    ' (機能）新しい納品書コードを取得する
    '
    Private Function GetNewCode() As Integer
        ' Returns the highest saved 伝票番号 plus one, so if 57 is the highest the result is 58. The
        ' number is not reserved until Register writes a line under it.
        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand

        Call DbCn(cn, cm)

        Dim dr As OleDbDataReader
        Dim strsql As String
        Dim buf As Integer

        strsql = "SELECT MAX(伝票番号) AS t伝票番号 FROM 売上"
        cm.CommandText = strsql

        dr = cm.ExecuteReader()
        dr.Read()

        buf = GVI(dr("t伝票番号")) + 1

        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()

        Return buf

    End Function

    '
    '　＠　行削除処理
    '
    Private Sub Delete1Line()
        ' CurrentCellAddress.Y is -1 when no cell is selected, and in that case nothing is
        ' removed.
        Dim i As Integer = List.CurrentCellAddress.Y    '2013.12.28

        If i < 0 Then
            Exit Sub
        End If

        ' A True result from Confirm cancels. Only the grid row is removed; the database keeps the
        ' line until Register rewrites the slip.
        If Confirm("行削除しますか？" & vbCr & "行削除後に保存して下さい。", "いいえ", "削除", Me) Then
            Exit Sub
        End If

        List.Rows.RemoveAt(i)

    End Sub

    '
    '　＠　削除処理
    '
    Private Sub DoDelete()
        Dim i As Integer
        Dim strsql As String


        ' A True result from Confirm cancels the delete.
        If Confirm("削除しますか？", "いいえ", "削除", Me) Then Exit Sub

        '
        ' 削除処理
        '

        i = S2NI(e伝票番号.Text)
        ' Deletes every line of the slip at once, then recounts the 製番 they were counted in.
        Dim saved As List(Of Integer) = Get製番()
        ' Removes every line of the slip in one statement. The 製番 read just before are then
        ' recounted so 指図.納入済 drops by the removed quantities.
        strsql = "DELETE FROM 売上 WHERE 伝票番号=" & i.ToString
        DoExe(strsql)
        For Each s As Integer In saved
            Call Update納入済(s)
        Next
        System.Threading.Thread.Sleep(500)
        Call clearDisplay()                                     ' データの表示

    End Sub

    '
    ' (機能）印刷実行処理
    '
    Private Sub PrintOut()

        ' デフォルトプリンタの切り替え
        '
        If gPort = 1 Then
            ' When gPort is 1, cancelling the printer dialog skips printing. The slip has already
            ' been saved by Register by then.
            If PrintSetting.ShowPrinterDialog = False Then
                Exit Sub
            End If
        End If

        g納品書印刷 = New 納品書印刷_frm
        ' A fresh print form is created for each call and is given only the slip number. It is
        ' closed and disposed afterwards.
        Call g納品書印刷.PrintOut((S2NI(e伝票番号.Text)))
        g納品書印刷.Close()
        g納品書印刷.Dispose()

        '
        ' デフォルトプリンタの復帰
        '
        If gPort = 1 Then
            ' Resets the default printer only on the same gPort 1 path that showed the dialog.
            Call PrintSetting.ResetDefaultPrinter()
        End If

    End Sub


    '
    ' (機能）キー入力のコントロール
    '
    Private Sub KD(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' Keys are left alone while the grid or the list box has focus, so their own handlers
        ' process them.
        Select Case ActiveControl.Name

            Case "List"
                Exit Sub
            Case "lBox"
                Exit Sub
            Case Else

        End Select

        Select Case e.KeyCode

            Case Keys.Up
                e.Handled = True
                ' Up moves focus to the previous control by sending Shift+Tab.
                SendKeys.Send("+{TAB}")

            Case Keys.F1 To Keys.F12
                Call DoFKey(e.KeyCode)      ' Fキーが押された場合の処理

        End Select

    End Sub

    ' 
    ' (機能）エンターキーの処理
    '
    Private Sub ENT(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        Select Case ActiveControl.Name

            Case "List"
                Exit Sub
            Case "lBox"
                Exit Sub
            Case Else

        End Select

        ' FKey入力時の対策
        '   他のFormでKey入力後、新しいFormが開き、新しいフォームでENT（KeyPress)が反応する
        '   対策として KeyDown()でKeyが入力されたとき,gIgnoreKD=Trueとし 1度だけKeyPress()を無視する。
        '   gIgnoreKDは　KeyPress()にてリセットする
        If gIgnoreKD Then
            gIgnoreKD = False
            Exit Sub
        End If

        ' Enter moves focus to the next control, as Tab would.
        If e.KeyChar = Chr(13) Then
            e.Handled = True    ' <CR>の場合、e.handlrdをTrueとすることにより<Bell>を無効にする

            SendKeys.Send("{TAB}")

        End If

    End Sub

    '
    ' (機能）ヘルプ処理
    '
    Private Sub DoHelp(ByVal aCase As String)
        ' Only "得意先" has a case, so any other name does nothing. The chosen code is copied back,
        ' and its short name looked up, only when Help_frm sets receiveFlg.
        Select Case aCase

            Case "得意先"
                Call Help_frm.Init("得意先", "")
                Help_frm.ShowDialog()
                If Help_frm.receiveFlg = True Then
                    e得意先.Text = Help_frm.receiveValue
                    s得意先.Text = database.GetRyaku("得意先", S2NI(e得意先.Text))
                End If


        End Select

    End Sub

    '
    ' (機能）キー入力に対するアクション
    '
    Private Sub DoFKey(ByVal e As Integer)
        Dim ret As Boolean

        Select Case e
            Case Keys.F1
                Call clearDisplay()                                     ' データの表示

            Case Keys.F2
                DoDelete()


            Case Keys.F9
                ' F9 saves, prints and clears. If Register fails, the form stays as it is so the
                ' flagged field can be corrected.
                ret = Register()                                        '2013.12.24
                If ret Then
                    Call PrintOut()
                    Call clearDisplay()                                     ' データの表示
                End If

            Case Keys.F10
                ret = Register()                                        '2013.12.24
                ' F10 saves without printing and clears only after a successful save.
                If ret Then Call clearDisplay()                         '2014.01.09 if文追加

        End Select
    End Sub

    '
    ' (機能）Fキーのアクション
    '
    Private Sub F1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnF1.Click
        ' The F buttons call DoFKey with the matching key, so clicking a button and pressing the
        ' key behave the same.
        Call DoFKey(Keys.F1)
    End Sub

    Private Sub F2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnF2.Click
        Call DoFKey(Keys.F2)
    End Sub

    Private Sub F9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnF9.Click
        Call DoFKey(Keys.F9)
    End Sub
    Private Sub F10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnF10.Click
        Call DoFKey(Keys.F10)
    End Sub

    Private Sub F6得意先_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F6得意先.Click
        Call DoHelp("得意先")
    End Sub

    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        ' The delete button removes only the current grid row. The user still has to save with F9
        ' or F10.
        Call Delete1Line()
    End Sub

    '
    ' (機能）次の伝票へ移動
    '
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click

        ' Shares its logic with no other caller; btnPrev_Click repeats the same pattern with MAX
        ' and <.
        Call btnNextAction()

    End Sub


    '
    ' (機能）次の伝票へ移動
    '
    Private Sub btnNextAction()

        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand

        Call DbCn(cn, cm)

        Dim dr As OleDbDataReader
        Dim strsql As String

        ' 昇順
        strsql = "SELECT MIN(伝票番号) AS a伝票番号" & _
                 " FROM 売上 " & _
                 " WHERE 伝票番号>" & S2NI(e伝票番号.Text).ToString

        cm.CommandText = strsql

        dr = cm.ExecuteReader()

        If dr.Read() Then
            ' The found number is tested as a Boolean, so a non-zero value loads that slip. When
            ' no larger number exists, the alert is shown instead.
            If GVI(dr("a伝票番号")) Then
                e伝票番号.Text = GVI(dr("a伝票番号"))
                Call Display()
            Else
                Alert("これ以上はありません。")
            End If
        End If

        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()

    End Sub

    '
    ' (機能）前の伝票へ移動
    '
    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click

        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand

        Call DbCn(cn, cm)

        Dim dr As OleDbDataReader
        Dim strsql As String

        ' Finds the largest slip number below the current one. With saved numbers 55 and 60 and 57
        ' on screen, the result is 55.
        strsql = "SELECT MAX(伝票番号) AS a伝票番号" & _
                 " FROM 売上 " & _
                 " WHERE 伝票番号<" & S2NI(e伝票番号.Text).ToString

        cm.CommandText = strsql

        dr = cm.ExecuteReader()

        If dr.Read() Then
            If GVI(dr("a伝票番号")) Then
                e伝票番号.Text = GVI(dr("a伝票番号"))
                Call Display()
            Else
                Alert("これ以上はありません。")
            End If
        End If

        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()

    End Sub

    '
    ' (処理) g売上がCloseされたら、g売上に空欄（nothing）を設定
    '
    Private Sub 売上_frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Clears the shared reference so g売上 no longer points at this closed form.
        g売上 = Nothing
    End Sub

End Class
