Option Explicit On

Public Class 受入_frm
    ''' <summary>
    ''' Register sets this to the slip's 受入日 after each successful save.
    ''' </summary>
    Private p日付 As Date = Today

    Public Sub Init()
        ' The columns are removed before the header is rebuilt, so calling Init again does not
        ' stack a second set of columns.
        List.ColumnCount = 0
        List.RowCount = 0
        List.Font = New Font(List.Font.Name, 12)
        List.RowTemplate.Height = 22

        Grid.Init(lBox, False)
        ' ヘッダー作成
        Dim lst As Grid.DetailRecLST

        ' The same lst is refilled field by field before each AddLst. The order of the AddLst
        ' calls gives the column indexes 0 to 8 that Display and Register use by number; the
        ' unlabelled index 1 holds the order line's 枝.
        lst.rLbl = "発注No" : lst.rFmt = "#####" : lst.rWid = 70 : lst.rAln = "R" : lst.rStp = True : lst.rCT = "T" : lst.rIME = ImeMode.Off
        Grid.AddLst(lst)

        lst.rLbl = "" : lst.rFmt = "#####" : lst.rWid = 20 : lst.rAln = "R" : lst.rStp = True : lst.rCT = "T" : lst.rIME = ImeMode.Off
        Grid.AddLst(lst)

        lst.rLbl = "製番" : lst.rFmt = "#####" : lst.rWid = 70 : lst.rAln = "R" : lst.rStp = True : lst.rCT = "T" : lst.rIME = ImeMode.Off
        Grid.AddLst(lst)

        lst.rLbl = "品名" : lst.rFmt = "S" : lst.rWid = 220 : lst.rAln = "L" : lst.rStp = True : lst.rCT = "T" : lst.rIME = ImeMode.Hiragana
        Grid.AddLst(lst)

        lst.rLbl = "図番" : lst.rFmt = "S" : lst.rWid = 220 : lst.rAln = "L" : lst.rStp = True : lst.rCT = "T" : lst.rIME = ImeMode.Off
        Grid.AddLst(lst)

        lst.rLbl = "数量" : lst.rFmt = "####" : lst.rWid = 70 : lst.rAln = "R" : lst.rStp = True : lst.rCT = "T" : lst.rIME = ImeMode.Off
        Grid.AddLst(lst)

        ' This is the only column with rCT "C". Display shows the name from GetCombo("単位"), and
        ' Register turns it back into a code with GetItemCode.
        lst.rLbl = "単位" : lst.rFmt = "@単位" : lst.rWid = 60 : lst.rAln = "L" : lst.rStp = True : lst.rCT = "C" : lst.rIME = ImeMode.Off
        Grid.AddLst(lst)

        lst.rLbl = "単価" : lst.rFmt = "#,###" : lst.rWid = 90 : lst.rAln = "R" : lst.rStp = True : lst.rCT = "T" : lst.rIME = ImeMode.Off
        Grid.AddLst(lst)

        ' 金額 is the only column added with rStp False.
        lst.rLbl = "金額" : lst.rFmt = "#,###" : lst.rWid = 90 : lst.rAln = "R" : lst.rStp = False : lst.rCT = "T" : lst.rIME = ImeMode.Off
        Grid.AddLst(lst)

        Grid.LSTMakeHeader(Me, List)
        List.AlternatingRowsDefaultCellStyle.BackColor = Color.AntiqueWhite

        ' ソート無効
        Dim c As DataGridViewColumn
        ' Register saves grid row r as 枝 r+1, so the row order on screen is the line order that
        ' gets stored; sorting is turned off here.
        For Each c In List.Columns
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        clearDisplay()
        Me.ActiveControl = e受入日
        gIgnoreKD = False
    End Sub

    Private Sub clearDisplay()
        ClearBox(Me)

        ' GetNewCode returns the highest saved 伝票番号 plus one; for example, 41 when 40 is the
        ' highest.
        e伝票番号.Text = GetNewCode()

        dispDate(Today, e受入日)
        s外注.Text = ""

        List.Rows.Clear()
        ' This leaves one empty row for the first line to be typed into, with no cell selected.
        List.RowCount = 1
        List.CurrentCell = Nothing

        eBoxFocus(e受入日)
    End Sub

    Private Sub e伝票番号_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles e伝票番号.KeyDown
        Select Case (e.KeyCode)
            Case Keys.F6
                DoHelp("伝票番号")

            Case Keys.Enter
                Display()

        End Select
    End Sub

    Private Sub e受入日_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles e受入日.LostFocus
        ' The typed text goes through CalcDate and is written back by dispDate, so the box shows
        ' the date as it will be saved.
        Dim strDate As Date = CalcDate(Me.e受入日)

        dispDate(strDate, Me.e受入日)
    End Sub

    Private Sub e外注_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles e外注.KeyDown
        Select Case (e.KeyCode)
            Case Keys.F6
                DoHelp("外注")

            Case Keys.Enter
                ' Only the code box changes on Enter; the short name in s外注 is looked up again
                ' from the code.
                s外注.Text = GetRyaku("外注", S2NI(e外注.Text))

        End Select
    End Sub

#Region "リストボックス処理"
    Private Sub List_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles List.CellClick
        IsLBox(List)
    End Sub

    Private Sub lBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lBox.Click
        ' The cell gets the lBox text either way. The cursor moves right only when that text is
        ' not blank; otherwise IsLBox runs again on the same cell.
        If (DecideLBox()) Then
            LstMoveRight(List)
        Else
            IsLBox(List)
        End If
    End Sub

    Private Sub lBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Right
                ' 選択行セット
                If (DecideLBox()) Then
                    LstMoveRight(List)
                Else
                    IsLBox(List)
                End If

            Case Keys.Left
                ' Left also writes the lBox text into the cell, blank or not, before moving.
                DecideLBox()
                LstMoveLeft(List)
        End Select
    End Sub

    ''' <summary>
    ''' Copies lBox.Text into the current cell, ends the edit and hides lBox. Returns True only when
    ''' the text is not blank after Trim.
    ''' </summary>
    Private Function DecideLBox() As Boolean

        Dim x As Integer = List.CurrentCellAddress.X
        Dim y As Integer = List.CurrentCellAddress.Y

        List(x, y).Value = lBox.Text
        List.EndEdit()
        lBox.Visible = False

        If (lBox.Text.Trim() = "") Then
            DecideLBox = False
        Else
            DecideLBox = True
        End If
    End Function

    Private Sub lBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lBox.LostFocus
        ' Losing focus only hides the box; nothing is written into the cell.
        lBox.Visible = False
    End Sub
#End Region

    ''' <summary>
    ''' Loads every line of the slip in 枝 order, so saved 枝 1 and 3 become rows 0 and 1. The header
    ''' fields are taken from the first record only. If the slip has no lines, the header boxes keep
    ''' their current values.
    ''' </summary>
    Private Sub Display()
        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        DbCn(cn, cm)

        ' クリア
        List.Rows.Clear()

        Dim dr As OleDb.OleDbDataReader
        Dim sel As String
        Dim ix As Integer = -1

        sel = "SELECT * FROM 受入 WHERE 伝票番号=" & KFNum(Me.e伝票番号.Text) & _
                " ORDER BY 枝"
        cm.CommandText = sel
        dr = cm.ExecuteReader
        Do While (dr.Read)
            ix = ix + 1
            ' RowCount grows one row per record, so row ix always exists before its cells are set.
            List.RowCount = List.RowCount + 1

            If (ix = 0) Then
                dispDate(dr.Item("受入日"), Me.e受入日)
                Me.e外注.Text = GVI(dr.Item("外注"))
                Me.s外注.Text = GetRyaku("外注", S2NI(Me.e外注.Text))
            End If

            List(0, ix).Value = GVI(dr.Item("発注伝票番号"))
            List(1, ix).Value = GVI(dr.Item("発注伝票枝"))
            List(2, ix).Value = GVI(dr.Item("製番"))
            List(3, ix).Value = GF(dr.Item("品名"))
            List(4, ix).Value = GF(dr.Item("図番"))
            List(5, ix).Value = GVD(dr.Item("数量"))
            List(6, ix).Value = GetCombo("単位", (GVI(dr.Item("単位"))))
            ' Amounts are shown as formatted text, which Register reads back through S2ND. For
            ' example, 12500 shows as "12,500", and 0 gives an empty string under "#,###".
            List(7, ix).Value = GVD(dr.Item("単価")).ToString("#,###")
            List(8, ix).Value = GVD(dr.Item("金額")).ToString("#,###")
        Loop
        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()

        ' クリア用追加行
        List.RowCount = List.RowCount + 1
        List.CurrentCell = Nothing
    End Sub

    ''' <summary>
    ''' Returns True when the named field is invalid, so the callers test for an error. The key
    ''' "発注日" checks the 受入日 box, and any other key returns False.
    ''' </summary>
    Private Function CheckValue(ByVal aStr As String) As Boolean
        Select Case aStr
            Case "伝票番号" : If S2NI(e伝票番号.Text) = 0 Then Return True
            Case "発注日" : If Not IsValidDate(e受入日.Text) Then Return True
            Case "外注" : If S2NI(e外注.Text) = 0 Then Return True
        End Select
        Return False
    End Function

    Private Function Register() As Boolean
        Dim db As FldRec
        db.rFld = "" : db.rVal = ""

        ' 1行目からスタートする
        Dim rStr As String

        Dim i As Integer
        Dim j As Integer

        i = 0 : j = 0

        ' 伝票が空の場合先へ進む
        If (CheckValue("伝票番号")) Then
            Alert("伝票番号が正しくありません。")
            eBoxFocus(e伝票番号)
            Return False
        End If

        ' 受入日が正しいかどうか
        If (CheckValue("発注日")) Then
            Alert("発注日が正しくありません。")
            eBoxFocus(e受入日)
            Return False
        End If

        ' 外注が正しいかどうか
        If (CheckValue("外注")) Then
            Alert("外注が正しくありません。")
            eBoxFocus(e外注)
            Return False
        End If

        ' The slip's saved lines are removed first (the loop writes each line shown again), so
        ' a line left by 行削除 or moved up one 枝 is not summed by Update受入済 below. The order
        ' lines they were counted in are recounted after the loop.
        Dim saved As List(Of Integer()) = Get発注行()
        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        DbCn(cn, cm)
        cm.CommandText = "DELETE FROM 受入 WHERE 伝票番号=?"
        cm.Parameters.AddWithValue("@伝票番号", S2NI(e伝票番号.Text))
        cm.ExecuteNonQuery()
        cn.Close()

        ' 行ＬＯＯＰ
        Dim r As Integer
        For r = 0 To List.RowCount - 1

            If (List(3, r).Value <> "") Then
                rStr = "SELECT * FROM 受入  WHERE 伝票番号=" & KFNum(Me.e伝票番号.Text) & _
                         " AND   枝      =" & (r + 1).ToString()
                If (IsExistRec(rStr) = False) Then
                    ' Only the key columns are inserted here; the UPDATE built below fills in the
                    ' other columns of the same 伝票番号 and 枝.
                    rStr = "INSERT INTO 受入(伝票番号,枝) VALUES(" & KFNum(Me.e伝票番号.Text) & _
                            "," & (r + 1).ToString() & ")"
                    DoExe(rStr)
                End If

                UpdateSQLInit("受入")
                db.rFld = "受入日" : db.rVal = "CDATE('" & CalcDate(e受入日) & "')" : AddSQL(db)
                db.rFld = "外注" : db.rVal = KFNum(e外注.Text) : AddSQL(db)

                db.rFld = "発注伝票番号" : db.rVal = S2NI(List(0, r).Value) : AddSQL(db)
                db.rFld = "発注伝票枝" : db.rVal = S2NI(List(1, r).Value) : AddSQL(db)
                db.rFld = "製番" : db.rVal = S2NI(List(2, r).Value) : AddSQL(db)
                db.rFld = "品名" : db.rVal = StrF(List(3, r).Value) : AddSQL(db)
                db.rFld = "図番" : db.rVal = StrF(List(4, r).Value) : AddSQL(db)
                db.rFld = "数量" : db.rVal = S2ND(List(5, r).Value) : AddSQL(db)
                db.rFld = "単位" : db.rVal = GetItemCode("単位", List(6, r).Value) : AddSQL(db)
                db.rFld = "単価" : db.rVal = S2ND(List(7, r).Value) : AddSQL(db)
                db.rFld = "金額" : db.rVal = S2ND(List(8, r).Value) : AddSQL(db)

                rStr = UpdateSQL() & " WHERE 伝票番号=" & KFNum(Me.e伝票番号.Text) & _
                        " AND   枝      =" & (r + 1).ToString()
                DoExe(rStr)

                ' 発注テーブル更新
                i = S2NI(List(0, r).Value)
                j = S2NI(List(1, r).Value)
                ' The sum already includes the rows written earlier in this loop, so an order line
                ' used by several rows ends with the full total.
                Update受入済(i, j)

            End If

        Next r
        ' This recounts the order lines that the removed rows pointed to, so a line that was
        ' deleted or moved to another order line no longer adds to the old total.
        For Each o As Integer() In saved
            Update受入済(o(0), o(1))
        Next

        p日付 = CalcDate(Me.e受入日)

        Return True
    End Function
    Private Sub Update受入済(ByVal a発注伝票番号 As Integer, ByVal a発注伝票枝 As Integer)
        '
        '**  受入済個数セット
        '
        '   INPUT   : なし
        '   OUTPUT  : なし
        '   RETRUN  : なし
        '   DATE    : 2008.00
        '************************************************************
        Dim t数量 As Decimal
        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        DbCn(cn, cm)

        Dim sel As String = ""

        Dim dr As OleDb.OleDbDataReader

        sel = "SELECT SUM(数量) AS t数量" & _
                "  FROM  受入" & _
                "  WHERE 発注伝票番号=" & a発注伝票番号.ToString & _
                " AND   発注伝票枝  =" & a発注伝票枝.ToString

        cm.CommandText = sel
        dr = cm.ExecuteReader()

        If (dr.Read) Then
            t数量 = GVD(dr.Item("t数量"))   ' 数量
        End If
        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()

        sel = "UPDATE 発注 SET 受入済=" & t数量.ToString & _
                " WHERE 伝票番号=" & a発注伝票番号.ToString & _
                " AND   枝      =" & a発注伝票枝.ToString
        DoExe(sel)
    End Sub

    ' The order lines (発注伝票番号, 発注伝票枝) of the slip's saved rows.
    Private Function Get発注行() As List(Of Integer())
        Dim lines As New List(Of Integer())
        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        DbCn(cn, cm)
        cm.CommandText = "SELECT 発注伝票番号, 発注伝票枝 FROM 受入 WHERE 伝票番号=?"
        cm.Parameters.AddWithValue("@伝票番号", S2NI(e伝票番号.Text))
        Dim dr As OleDb.OleDbDataReader = cm.ExecuteReader()
        While dr.Read
            ' The same pair can appear more than once when several rows point to one order line;
            ' recounting it again gives the same total.
            lines.Add({GVI(dr.Item("発注伝票番号")), GVI(dr.Item("発注伝票枝"))})
        End While
        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()
        Return lines
    End Function

    Private Function GetNewCode() As Integer
        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        DbCn(cn, cm)

        Dim dr As OleDb.OleDbDataReader

        ' 最大コード取得
        Dim sel As String
        sel = "SELECT MAX(伝票番号) AS t伝票番号 FROM 受入"
        cm.CommandText = sel
        dr = cm.ExecuteReader()
        dr.Read()
        GetNewCode = GVI(dr.Item("t伝票番号")) + 1
        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()
    End Function

    Private Sub Delete1Line()
        ' Y is -1 when no cell is current, and then nothing happens.
        Dim rIx As Integer = List.CurrentCellAddress.Y
        If (rIx < 0) Then
        Else
            ' A True result from Confirm cancels the removal. The row is removed only from the
            ' grid; 受入 changes when the slip is saved.
            If Confirm("行削除しますか？" & vbCr & "行削除後に保存して下さい。", "いいえ", "削除", Me) Then
                Exit Sub
            End If
            List.Rows.RemoveAt(rIx)
        End If
    End Sub

    Private Sub DoDelete()
        ' When Confirm returns True nothing is deleted. Otherwise every line of the slip is
        ' removed from 受入, and the order lines they were counted in are recounted.
        If Confirm("削除しますか？", "いいえ", "削除", Me) Then
            Exit Sub
        End If

        Dim rNO As Integer = S2NI(e伝票番号.Text)
        Dim rStr As String
        Dim saved As List(Of Integer()) = Get発注行()
        rStr = "DELETE FROM 受入 WHERE 伝票番号=" & rNO.ToString
        ' The 発注 totals are recounted only after the DELETE, so the removed quantities drop out of
        ' the sums.
        DoExe(rStr)
        For Each o As Integer() In saved
            Update受入済(o(0), o(1))
        Next

        ' 画面初期化
        System.Threading.Thread.Sleep(500)
        clearDisplay()
    End Sub

#Region "KeyDown処理(非表示)"
    Private Sub KD(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' While the grid or lBox has focus these handlers return at once, so Up, Enter and the
        ' F-keys pressed there are not handled at form level.
        Select Case Me.ActiveControl.Name
            Case "List"
                Exit Sub
            Case "lBox"
                Exit Sub
        End Select

        Select Case (e.KeyCode)
            Case Keys.Up
                e.Handled = True
                ' Up moves focus to the previous control; Handled stops the box itself from acting
                ' on the key.
                SendKeys.Send("+{TAB}")
            Case Keys.F1 To Keys.F12
                DoFKey(e.KeyCode)
        End Select
    End Sub

    Private Sub ENT(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case Me.ActiveControl.Name
            Case "List"
                Exit Sub
            Case "lBox"
                Exit Sub
        End Select

        ' A set gIgnoreKD swallows exactly one key press and is then cleared.
        If (gIgnoreKD = True) Then
            gIgnoreKD = False
            Exit Sub
        End If

        ' Enter moves focus forward like Tab, and its character is dropped.
        If (e.KeyChar = Chr(13)) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub
#End Region

    Private Sub DoHelp(ByVal aCase As String)
        Select Case aCase
            Case "外注"
                Help_frm.Init("外注", "")
                Help_frm.ShowDialog()
                ' The code and short name change only when the help form reports a selection
                ' through receiveFlg.
                If (Help_frm.receiveFlg = True) Then
                    Me.e外注.Text = Help_frm.receiveValue
                    Me.s外注.Text = GetRyaku("外注", S2NI(Me.e外注.Text))
                End If
        End Select

    End Sub

    Private Sub DoFKey(ByVal e As Integer)
        Select Case (e)
            Case Keys.F1
                Call clearDisplay()
            Case Keys.F2
                Call DoDelete()
            Case Keys.F10
                ' The screen is cleared only after a successful save, so input that fails a check
                ' stays on screen to be corrected.
                If (Register()) Then
                    Call clearDisplay()
                End If
        End Select
    End Sub

    Private Sub F1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnF1.Click
        Call DoFKey(Keys.F1)
    End Sub

    Private Sub F2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnF2.Click
        Call DoFKey(Keys.F2)
    End Sub

    Private Sub F10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnF10.Click
        Call DoFKey(Keys.F10)
    End Sub

    Private Sub F6外注_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles F6外注.Click
        Call DoHelp("外注")
    End Sub

    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        Call Delete1Line()
    End Sub

    Private Sub 受入_frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        sp.g受入 = Nothing
    End Sub
End Class
