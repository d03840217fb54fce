''' <summary>
''' Maintains records of the 指図 table keyed by 製番: a record can be entered, browsed, deleted and
''' printed. Init fills the 単位 combo and clears the screen with a proposed new 製番 and the last saved
''' 受注日, and Display loads an existing row into the boxes. The Prev and Next buttons step to
''' neighbouring 製番 values with MIN and MAX queries. F1, F2, F9 and F10, pressed as keys or as
''' buttons, all go through DoFKey. Register inserts a bare row for a new 製番, then updates every
''' field of that row and stores the 受注日 in p日付.
''' </summary>
Public Class 指図書_frm
    ''' <summary>
    ''' Date offered in 受注日 on a cleared screen. It starts as today and is replaced after each
    ''' successful Register, so consecutive entries keep the same order date.
    ''' </summary>
    Dim p日付 As Date = Today

    Sub New()
        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' Prepares the form for a new entry. gIgnoreKD is reset so that the next key press is handled
    ''' normally by ENT.
    ''' </summary>
    Public Sub Init()
        Call SetKubun(c単位, "単位")                '区分をコンボボックスにセット
        clearDisplay()
        gIgnoreKD = False
        ActiveControl = e受注日
    End Sub

    Private Sub clearDisplay()
        Call ClearBox(Me)                   '初期画面作成
        ' Proposes the next free number from GetNewCode. This is the highest stored 製番 plus one.
        e製番.Text = GetNewCode()
        Call dispDate(p日付, e受注日)            '前回の日付は引き継がれる。
        s得意先.Text = ""
        s金額.Text = ""
        Call eBoxFocus(e受注日)
    End Sub

#Region "イベント"
    Private Sub e製番_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles e製番.KeyDown
        Select Case e.KeyCode
            Case Keys.F6
                Call DoHelp("伝票番号")
            Case Keys.Enter
                ' Enter in the 製番 box loads that record. If no row matches, the other boxes keep
                ' their current contents.
                Call Display()
        End Select
    End Sub

    ''' <summary>
    ''' Converts whatever was typed into a date and writes it back to the box, so Register's
    ''' CalcDate reads the normalized value.
    ''' </summary>
    Private Sub e受注日_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles e受注日.LostFocus
        Dim d As Date = CalcDate(e受注日)      '入力された日付を西暦で返す
        Call dispDate(d, e受注日)               '日付をセットする
    End Sub

    Private Sub e得意先_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles e得意先.KeyDown
        Select Case e.KeyCode
            Case Keys.F6
                Call DoHelp("得意先")
            Case Keys.Enter
                ' Enter shows the customer's short name beside the code.
                s得意先.Text = GetRyaku("得意先", S2NI(e得意先.Text))
        End Select
    End Sub

    Private Sub e納期_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles e納期.LostFocus
        Dim d As Date = CalcDate(e納期)      '入力された日付を西暦で返す
        Call dispDate(d, e納期)               '日付をセットする
    End Sub

    ''' <summary>
    ''' Recomputes the amount whenever either quantity or unit price loses focus. For example, 3 ×
    ''' 1200 gives "3,600". With the "#,###" format a product of zero displays as empty text.
    ''' Register saves this formatted text, not a fresh product.
    ''' </summary>
    Private Sub Calc金額(ByVal sender As Object, ByVal e As System.EventArgs) Handles e数量.LostFocus, e単価.LostFocus
        Dim cnt, u As Decimal
        cnt = S2ND(e数量.Text)
        u = S2ND(e単価.Text)

        s金額.Text = (cnt * u).ToString("#,###")
    End Sub

#End Region

    ''' <summary>
    ''' Lets other code open this form on a given 製番. It sets the box and reuses Display.
    ''' </summary>
    Public Sub DispEX(ByVal a製番 As Object)
        e製番.Text = a製番.ToString
        Call Display()
    End Sub

    Private Sub Display()
        Dim cn As New OleDb.OleDbConnection     '内部でコネクションオブジェクトを使用
        Dim cm As New OleDb.OleDbCommand        'データベースコマンド(SQL文)を発行する為のオブジェクト
        Dim dr As OleDb.OleDbDataReader         'データリーダーオブジェクト
        Dim sql As String

        Call DbCn(cn, cm)

        sql = "SELECT * FROM 指図  WHERE 製番=" & KFNum(e製番.Text)
        cm.CommandText = sql
        dr = cm.ExecuteReader()
        If dr.Read() Then
            ' CDate requires 受注日 and 納期 to hold dates in the row.
            Call dispDate(CDate(dr!受注日), e受注日)
            e得意先.Text = GVI(dr!得意先)
            s得意先.Text = GetRyaku("得意先", S2NI(e得意先.Text))
            e受注番号.Text = GF(dr!受注番号)
            e品名.Text = GF(dr!品名)
            e図番.Text = GF(dr!図番)
            e材質.Text = GF(dr!材質)
            Call dispDate(CDate(dr!納期), e納期)
            e数量.Text = GVD(dr!数量)
            Call SetComboByItem(c単位, "単位", GVI(dr!単位))
            e単価.Text = GVD(dr!単価).ToString("#,###")
            s金額.Text = GVD(dr!金額).ToString("#,###")
            e備考.Text = GF(dr!備考)

        End If
        ' The reader is closed before the command and connection it depends on.
        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()

    End Sub

#Region "登録"


    ''' <summary>
    ''' Returns True when the named box is invalid, meaning its text converts to 0. True therefore
    ''' means reject. Any other name returns False.
    ''' </summary>
    Private Function CheckValue(ByVal aStr As String) As Boolean

        Select Case aStr
            Case "製番"
                If S2NI(e製番.Text) = 0 Then
                    Return True
                End If
            Case "得意先"
                If S2NI(e得意先.Text) = 0 Then
                    Return True
                End If
        End Select

        Return False
    End Function
    ''' <summary>
    ''' Validates, saves and returns True only when the record was written. DoFKey prints or clears
    ''' the screen only on True.
    ''' </summary>
    Private Function Register() As Boolean
        Dim cm As New OleDb.OleDbCommand
        Dim sql As String
        Dim f As FldRec
        Dim aWhere As String

        If CheckValue("製番") Then
            Alert("製番が正しくありません。")
            Call eBoxFocus(e製番)
            Return False
        End If


        If CheckValue("得意先") Then
            Alert("得意先が正しくありません。")
            Call eBoxFocus(e得意先)
            Return False
        End If


        sql = "SELECT * FROM 指図 WHERE 製番=" & KFNum(e製番.Text)
        ' A bare row is inserted first so that the following UPDATE always finds a row. This gives
        ' one save path for both new and existing 製番.
        If Not IsExistRec(sql) Then
            sql = "INSERT INTO 指図(製番) VALUES(" & KFNum(e製番.Text) & ")"
            DoExe(sql)
        End If

        ' Fields are collected with AddSQL between UpdateSQLInit and UpdateSQL. Dates are wrapped
        ' in CDATE('…') so the database parses the text as a date.
        Call UpdateSQLInit("指図")
        f.rFld = "受注日" : f.rVal = "CDATE('" & CalcDate(e受注日) & "')" : AddSQL(f)
        f.rFld = "得意先" : f.rVal = KFNum(e得意先.Text) : AddSQL(f)
        f.rFld = "受注番号" : f.rVal = StrF(e受注番号.Text) : AddSQL(f)
        f.rFld = "図番" : f.rVal = StrF(e図番.Text) : AddSQL(f)
        f.rFld = "品名" : f.rVal = StrF(e品名.Text) : AddSQL(f)
        f.rFld = "材質" : f.rVal = StrF(e材質.Text) : AddSQL(f)
        f.rFld = "納期" : f.rVal = "CDATE('" & CalcDate(e納期) & "')" : AddSQL(f)
        f.rFld = "数量" : f.rVal = KFNum(e数量.Text) : AddSQL(f)
        f.rFld = "単位" : f.rVal = GetItemData(c単位, "単位") : AddSQL(f)
        f.rFld = "単価" : f.rVal = KFNum(e単価.Text) : AddSQL(f)
        f.rFld = "金額" : f.rVal = KFNum(s金額.Text) : AddSQL(f)
        f.rFld = "備考" : f.rVal = StrF(e備考.Text) : AddSQL(f)
        aWhere = " WHERE 製番=" & KFNum(e製番.Text)
        sql = UpdateSQL() & aWhere
        Call DoExe(sql)
        ' Remembered so the next cleared screen starts on the same 受注日.
        p日付 = CalcDate(e受注日)
        Return True
    End Function

    ''' <summary>
    ''' Returns the highest 製番 plus one. For example, a maximum of 105 yields 106.
    ''' </summary>
    Private Function GetNewCode() As Integer

        Dim cn As New OleDb.OleDbConnection     '内部でコネクションオブジェクトを使用
        Dim cm As New OleDb.OleDbCommand        'データベースコマンド(SQL文)を発行する為のオブジェクト
        Dim dr As OleDb.OleDbDataReader         'データリーダーオブジェクト
        Dim sql As String

        Call DbCn(cn, cm)

        sql = "SELECT MAX(製番) AS t製番 FROM 指図"
        cm.CommandText = sql
        dr = cm.ExecuteReader()
        dr.Read()
        GetNewCode = GVD(dr!t製番) + 1

        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()
    End Function

#End Region

#Region "各種キー操作"

    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        Dim cn As New OleDb.OleDbConnection     '内部でコネクションオブジェクトを使用
        Dim cm As New OleDb.OleDbCommand        'データベースコマンド(SQL文)を発行する為のオブジェクト
        Dim dr As OleDb.OleDbDataReader         'データリーダーオブジェクト
        Dim sql As String

        Call DbCn(cn, cm)

        ' Finds the largest 製番 below the current one. A result that GVI turns into 0 is treated as
        ' there being no earlier record.
        sql = "SELECT MAX(製番) AS a製番 FROM 指図  WHERE 製番<" & KFNum(e製番.Text)
        cm.CommandText = sql
        dr = cm.ExecuteReader()
        If dr.Read() Then
            If GVI(dr!a製番) <> 0 Then
                e製番.Text = GVI(dr!a製番)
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

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Dim cn As New OleDb.OleDbConnection     '内部でコネクションオブジェクトを使用
        Dim cm As New OleDb.OleDbCommand        'データベースコマンド(SQL文)を発行する為のオブジェクト
        Dim dr As OleDb.OleDbDataReader         'データリーダーオブジェクト
        Dim sql As String

        Call DbCn(cn, cm)

        ' Mirror of btnPrev: finds the smallest 製番 above the current one. A result of 0 means
        ' there is no later record.
        sql = "SELECT MIN(製番) AS a製番 FROM 指図  WHERE 製番>" & KFNum(e製番.Text)
        cm.CommandText = sql
        dr = cm.ExecuteReader()
        If dr.Read() Then
            If GVI(dr!a製番) <> 0 Then
                e製番.Text = GVI(dr!a製番)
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

    Private Sub DoDelete()
        ' The number is captured before the confirmation dialog, so the row deleted is the one
        ' shown when deletion was requested.
        Dim irec As Integer = S2NI(e製番.Text)
        Dim sql As String

        ' When Confirm returns True, nothing is deleted.
        If Confirm("削除しますか？", "いいえ", "削除", Me) Then
            Exit Sub
        End If
        sql = "DELETE FROM 指図  WHERE 製番=" & irec.ToString
        Call DoExe(sql)

        ' After deleting, the screen is reset and a new 製番 is proposed.
        Call clearDisplay()
    End Sub

    ''' <summary>
    ''' Uses a temporary instance of the print form for one record and closes and disposes it
    ''' straight after printing.
    ''' </summary>
    Private Sub PrintOut()
        ' 指図書印刷_frm はシングルトンインスタンスではありません。そのため、複数の
        ' 指図書印刷_frm フォーム オブジェクトを作成できます。そのフォームの
        ' インスタンスを作成してからメソッドにアクセスする必要があります。
        Dim aFrm As New 指図書印刷_frm

        Call aFrm.PrintOut(S2NI(e製番.Text))
        aFrm.Close()
        aFrm.Dispose()
    End Sub
#End Region

#Region "KeyDown"

    ''' <summary>
    ''' KeyDown イベントの処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub KD(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Up arrow moves focus backward by sending Shift+Tab. Every function key F1 to F12 is
        ' routed to DoFKey.
        Select Case e.KeyCode
            Case Keys.Up
                e.Handled = True
                SendKeys.Send("+{TAB}")
            Case Keys.F1 To Keys.F12
                Call DoFKey(e.KeyCode)
        End Select

    End Sub

    ''' <summary>
    ''' KeyPress処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ENT(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Turns Enter into Tab so that Enter advances through the boxes, except in 備考.
        Dim nm As String = Me.ActiveControl.Name

        ' The flag swallows exactly one key press and then clears itself.
        If gIgnoreKD Then           'キー入力を無視する
            gIgnoreKD = False
            Exit Sub
        End If

        If nm = "e備考" Then Exit Sub

        '備考以外

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub
#End Region

#Region "Help"
    ''' <summary>
    ''' ヘルプ
    ''' </summary>
    ''' <param name="aCase"></param>
    ''' <remarks></remarks>
    Private Sub DoHelp(ByVal aCase As String)

        ' Opens the search form modally with the current code. The chosen value and its short name
        ' are copied back only when receiveFlg is set.
        Select Case aCase

            Case "得意先"
                Help_frm.Init("得意先", S2NI(e得意先.Text))       '得意先検索
                Help_frm.ShowDialog()

                If Help_frm.receiveFlg Then
                    e得意先.Text = Help_frm.receiveValue
                    s得意先.Text = GetRyaku("得意先", S2NI(e得意先.Text))       '得意先検索
                End If
        End Select

    End Sub
#End Region

    ''' <summary>
    ''' F9 prints before clearDisplay because PrintOut reads 製番 from e製番, which clearDisplay
    ''' replaces with a new number. Keys with no case here do nothing.
    ''' </summary>
    Private Sub DoFKey(ByVal e As Integer)
        Select Case e
            Case Keys.F1
                Call clearDisplay()
            Case Keys.F2
                Call DoDelete()

            Case Keys.F9
                If Register() Then
                    Call PrintOut()
                    Call clearDisplay()
                End If

            Case Keys.F10
                If Register() Then
                    Call clearDisplay()
                End If
            Case Else
        End Select

    End Sub


    ''' <summary>
    ''' The F-buttons give mouse access to the same actions as the keys.
    ''' </summary>
    Private Sub F1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnF1.Click
        DoFKey(Keys.F1)
    End Sub

    Private Sub F2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnF2.Click
        DoFKey(Keys.F2)
    End Sub

    Private Sub F9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnF9.Click
        DoFKey(Keys.F9)
    End Sub

    Private Sub F10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnF10.Click
        DoFKey(Keys.F10)
    End Sub

    Private Sub F6得意先_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F6得意先.Click
        DoHelp("得意先")         '得意先ヘルプ
    End Sub

    Private Sub 指図書_frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Clears the global reference to this form once it closes.
        g指図書 = Nothing
    End Sub
End Class
