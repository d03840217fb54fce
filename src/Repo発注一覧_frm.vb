' Shows order rows from the 発注 table in a nine-column grid. They are filtered by supplier code and
' by either an inclusive order-date range or only rows still awaiting receipt. Init clears the
' inputs, defaults the range to the past month and builds the columns. The 表示 button runs
' DoAction, which builds SQL from the selected radio button and the input boxes and fills one grid
' row per record read through OleDb. F6 or the F6仕入先 button opens Help_frm to pick a supplier,
' Enter and Up move focus like Tab and Shift+Tab, and closing the form clears the shared g発注一覧
' reference.
Imports System.Data.OleDb

Public Class Repo発注一覧_frm

    '■初期処理
    Public Sub Init()

        '画面初期化
        clearDisplay()

        'ヘッダー作成
        MakeHeader()

    End Sub

    '■画面初期化
    Private Sub clearDisplay()

        'ボックスのクリア
        Call ClearBox(Me)
        Me.s外注.Text = ""
        Me.RBtn発注.Checked = True

        ' The default range starts one calendar month before today and ends today; DateAdd clamps
        ' the day, so on the 31st the start falls on the previous month's last day.
        Call dispDate(DateAdd(DateInterval.Month, -1, Today), e日付S)
        Call dispDate(Today, e日付E)

        Me.List.Rows.Clear()

    End Sub

    ''' <summary>
    ''' Leaving a date box re-reads the text through CalcDate and redisplays it, so DoAction sees
    ''' the normalised form of what was typed.
    ''' </summary>
    Private Sub e日付S_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles e日付S.LostFocus

        Dim aValue As DATE = CalcDate(e日付S)

        Call dispDate(aValue, e日付S)

    End Sub

    Private Sub e日付E_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles e日付E.LostFocus

        Dim aValue As DATE = CalcDate(e日付E)

        Call dispDate(aValue, e日付E)

    End Sub


    ''' <summary>
    ''' F6 opens the supplier picker; Enter turns the typed code into its short name in s外注; other
    ''' keys are left alone.
    ''' </summary>
    Private Sub e外注_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles e外注.KeyDown

        Select Case e.KeyCode
            Case Keys.F6
                DoHelp("仕入先")
            Case Keys.Enter
                Me.s外注.Text = GetRyaku("外注", S2NI(Me.e外注.Text))
            Case Else
        End Select

    End Sub

    '■ヘッダーの作成
    Private Sub MakeHeader()

        'データグリッドの初期化
        List.ColumnCount = 9
        ' The grid starts with a single row; DoAction clears all rows before it refills them.
        List.RowCount = 1

        List.Font = New Font(List.Font.Name, 12)             '見出しの大きさ
        List.RowTemplate.Height = 25                         '一行の大きさ


        '外注	-> #150
        List.Columns(0).HeaderText = "外注"
        List.Columns(0).Width = 150
        List.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        '得意先	-> #200
        List.Columns(1).HeaderText = "得意先"
        List.Columns(1).Width = 200
        List.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        '製番	-> #70
        List.Columns(2).HeaderText = "製番"
        List.Columns(2).Width = 70
        List.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        '品名	-> #200
        List.Columns(3).HeaderText = "品名"
        List.Columns(3).Width = 200
        List.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        '図番	-> #120
        List.Columns(4).HeaderText = "図番"
        List.Columns(4).Width = 120
        List.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        '数量	-> #70
        List.Columns(5).HeaderText = "数量"
        List.Columns(5).Width = 70
        List.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        '単位	-> #40
        List.Columns(6).HeaderText = ""
        List.Columns(6).Width = 40
        List.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        '納期	-> #70
        List.Columns(7).HeaderText = "納期"
        List.Columns(7).Width = 70
        List.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        '残数 -> #70
        List.Columns(8).HeaderText = "残数"
        List.Columns(8).Width = 70
        List.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        List.AlternatingRowsDefaultCellStyle.BackColor = Color.AntiqueWhite

        For Each c As DataGridViewColumn In List.Columns
            ' Header sorting is disabled, so rows keep the ORDER BY order from the query.
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next c

    End Sub

    '■処理選択
    Private Sub DoAction()

        Dim Sql As String = ""                          'ＳＱＬ

        Dim OleCn As New OleDbConnection                'ＯＬＥＤＢの定義
        Dim OleCm As New OleDbCommand                   'ＯＬＥＤＢコマンド
        Dim OleDr As OleDbDataReader                    'ＯＬＥＤＢリーダー


        'データベースのオープン
        Call DbCn(OleCn, OleCm)

        'データグリッドの初期化
        Dim rCnt As Integer = -1                        '初期化

        ' rCnt starts at -1 so the first successful Read raises it to row index 0.
        Me.List.Rows.Clear()

        ' Order mode lists every slip with a positive number, optionally narrowed by supplier and
        ' date.
        If Me.RBtn発注.Checked Then
            Sql = "SELECT * FROM 発注  " & _
                  "WHERE 伝票番号>0 "

            '外注
            If S2NI(Me.e外注.Text) <> 0 Then
                Sql = Sql & " AND 外注=" & KFNum(Me.e外注.Text)
            End If

            '発注日始
            If IsValidDate(Me.e日付S.Text) Then
                ' Each bound is added only when its box holds a valid date, so an empty box leaves
                ' that side open; both comparisons include the boundary day.
                Sql = Sql & " AND 発注日>=CDATE('" & CalcDate(e日付S) & "')"
            End If

            '発注日終
            If IsValidDate(Me.e日付E.Text) Then
                Sql = Sql & " AND 発注日<=CDATE('" & CalcDate(e日付E) & "')"
            End If

            Sql = Sql & " ORDER BY 伝票番号,枝"

        End If

        ' Remaining mode keeps only rows where the ordered quantity exceeds the received quantity.
        ' It ignores the date boxes, which RBtn残件_Click disables, and sorts by due date first.
        If Me.RBtn残件.Checked Then
            Sql = "SELECT * FROM 発注  " & _
                  "WHERE 数量-受入済>0 "

            '外注コード
            If S2NI(Me.e外注.Text) <> 0 Then
                Sql = Sql & " AND 外注=" & KFNum(Me.e外注.Text)
            End If

            Sql = Sql & " ORDER BY 納期,伝票番号,枝 "
        End If

        OleCm.CommandText = Sql

        OleDr = OleCm.ExecuteReader

        Do Until (OleDr.Read = False)                       'データループ
            rCnt = rCnt + 1

            ' The grid grows by one row per record, so row rCnt exists before its cells are
            ' written.
            List.RowCount = List.RowCount + 1

            '外注
            List(0, rCnt).Value = GetRyaku("外注", GVI(OleDr("外注")))

            '得意先	    製番 => 仕様を検索 => 仕様を得意先略称へ
            List(1, rCnt).Value = Get得意先略称From製番(GVI(OleDr("製番")))

            '製番	    （０始まりは一般品）
            List(2, rCnt).Value = GVI(OleDr("製番"))

            '品名
            List(3, rCnt).Value = GF(OleDr("品名"))

            '図番
            List(4, rCnt).Value = GF(OleDr("図番"))

            '数量
            List(5, rCnt).Value = GVD(OleDr("数量"))

            '単位
            List(6, rCnt).Value = GetCombo("単位", GVI(OleDr("単位")))

            '納期                                          　「日付け」の場合は、例外的に記述を変更「Format(列名)」
            If IsValidDate(OleDr("納期")) Then
                ' The due date is shown as month/day only; a row whose 納期 is not a valid date
                ' leaves this cell empty.
                List(7, rCnt).Value = Format(OleDr("納期"), "MM/dd")
            End If

            '残数
            List(8, rCnt).Value = GVD(OleDr("数量")) - GVD(OleDr("受入済"))

        Loop

        ' The reader is closed before the command and connection are disposed.
        OleDr.Close()               'リーダーの解放
        OleCm.Dispose()             '破棄
        OleCn.Close()               'データベースのクローズ
        OleCn.Dispose()             '破棄

    End Sub

    '■ファンクションキーの取り込み
    Private Sub KD(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        '押されたキー
        Dim aName As String = Me.ActiveControl.Name

        Select Case e.KeyCode
            ' Up is consumed and replaced by Shift+Tab, moving focus to the previous control.
            Case Keys.Up
                e.Handled = True                    'イベント完結
                SendKeys.Send("+{TAB}")
            ' Function keys match an empty case and are not handled here.
            Case Keys.F1 To Keys.F12
            Case Else
                '何もしない
        End Select


    End Sub

    '■エンターキーの取り込み
    Private Sub ENT(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress

        '押されたキー
        Dim aName As String = Me.ActiveControl.Name

        '特殊キー処理されたため、ENTERは無視
        If gIgnoreKD = True Then
            gIgnoreKD = False
            Exit Sub
        End If

        Select Case e.KeyChar           'キー判定
            ' Enter is consumed and sent on as Tab, so the user moves through the fields with
            ' Enter.
            Case Chr(13)
                e.Handled = True        'イベント完結
                SendKeys.Send("{TAB}")  'タブを送る

            Case Else

        End Select


    End Sub

    '■ヘルプ起動
    Private Sub DoHelp(ByVal aCase As String)

        Select Case aCase

            Case "仕入先"

                Help_frm.Init("外注", "")
                Help_frm.ShowDialog()

                ' The code is copied only when the picker reports a selection; focus then jumps to
                ' 表示 so the next action can run the search.
                If Help_frm.receiveFlg = True Then

                    e外注.Text = Help_frm.receiveValue

                    '外注略称へセット
                    s外注.Text = GetRyaku("外注", S2NI(e外注.Text))

                    Btn表示.Focus()

                End If

        End Select

    End Sub

    '■表示ボタン押下
    Private Sub Btn表示_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn表示.Click
        Call DoAction()
    End Sub

    '■RBtn発注ボタン押下
    Private Sub RBtn発注_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn発注.Click

        ' Order mode uses the date range, so the date boxes are re-enabled.
        e日付S.Enabled = True
        e日付E.Enabled = True

    End Sub

    '■RBtn残件ボタン押下
    Private Sub RBtn残件_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn残件.Click

        ' Remaining mode ignores dates, so the boxes are disabled to match the query.
        e日付S.Enabled = False
        e日付E.Enabled = False

    End Sub


    '■F6押下(op一覧)
    Private Sub F6仕入先_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F6仕入先.Click
        Call DoHelp("仕入先")
    End Sub

    '■エクセルボタン
    Private Sub Btnエクセル_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnエクセル.Click
        ' Passes the grid as it is now shown, so it reflects the last search.
        Call MakeClipBoard(Me.List)
    End Sub

    '■フォームクロース
    Private Sub Repo発注一覧_frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Resets the shared reference so it no longer points at this closed form.
        g発注一覧 = Nothing
    End Sub

End Class
