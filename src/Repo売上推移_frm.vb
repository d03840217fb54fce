' Builds a sales trend grid with one row per customer, showing a total and one column per month
' over a chosen number of months that ends at the entered year and month. Init resets the inputs,
' and the display button runs DoAction, which lays out the columns and runs one crosstab query
' keyed by year*100+month. DoAction then fills the rows. GetYM builds each month column's header
' and GetYMVal builds the pivot field name that column reads, so both must step back through the
' months the same way. The Excel button passes the grid to MakeClipBoard.
Imports System.Data.OleDb

Public Class Repo売上推移_frm
    '========================================================================================
    'Repo売上推移_frm            : 売上推移
    '
    '履歴    : 2015/05/13          :新規
    '========================================================================================

    '---------------------------------------------------------------------------------
    '　処理概要：初期処理
    '　　引数  ：
    '　　戻り値：
    '　備考    ：
    '---------------------------------------------------------------------------------
    Public Sub Init()
        Call clearDisplay()
    End Sub

    '----------------------------------------
    '表示値の初期化
    '----------------------------------------
    Private Sub clearDisplay()
        ' Defaults to the current year and month with a twelve-month span.
        e年.Text = Year(Today)
        e月.Text = Month(Today)
        e期間.Text = "12"
        List.Rows.Clear()

    End Sub

    '---------------------------------------------------------------------------------
    '　処理概要：検索メイン処理の実行
    '　　引数  ：
    '　　戻り値：
    '　備考    ：
    '---------------------------------------------------------------------------------
    Private Sub DoAction()
        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim reader As OleDbDataReader
        Dim i As Integer
        Dim j As Integer
        Dim m As Integer
        Dim k As Integer
        Dim r As Integer
        Dim sqlWhere As String
        Dim sql As String
        Dim a売上 As Decimal
        Dim d As Integer
        Dim a As Integer

        Call DbCn(cn, cmd)

        ' m is the end month as yyyymm; for example, year 2015 and month 5 give 201505.
        m = S2NI(e年.Text) * 100 + S2NI(e月.Text)

        r = -1
        sqlWhere = ""

        d = S2NI(e年.Text)
        ' The start month is the end month minus the span plus one, carried into earlier years.
        ' For 2015/5 with a span of 12, a starts at -6, and one loop pass gives 2014 and 6, so
        ' k=201406 and the range 201406..201505 covers exactly 12 months.
        a = S2NI(e月.Text) - S2NI(e期間.Text) + 1
        While (a < 1)
            d = d - 1
            a = a + 12
        End While

        k = d * 100 + a

        ' Column 0 is the customer, column 1 is the total, and each later column is one month,
        ' newest first.
        List.ColumnCount = S2NI(e期間.Text) + 2

        'タイトルセット
        List.Columns(0).HeaderText = "得意先"
        List.Columns(0).Width = 170
        List.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        List.Columns(1).HeaderText = "合計"
        List.Columns(1).Width = 110
        List.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        List.Columns(1).Frozen = True
        List.Columns(1).DividerWidth = 1

        List.Font = New System.Drawing.Font(List.Font.Name, 12)

        For i = 0 To S2NI(e期間.Text) - 1
            ' Column i+2 is i months before the end month, so column 2 is the end month itself.
            List.Columns(i + 2).HeaderText = GetYM(S2NI(e年.Text), S2NI(e月.Text), (-i))
            List.Columns(i + 2).Width = 100
            List.Columns(i + 2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        ' Only positive amounts are counted. PIVOT yields one column per yyyymm value present in
        ' the range, named by that number, so a month with no sales has no column; GetValue turns
        ' that case into 0.
        sql = "TRANSFORM SUM(金額) AS a売上 " & _
                " SELECT 得意先, SUM(金額) AS t売上 " & _
                " FROM  売上 " & _
                " WHERE 金額 > 0 " & _
                " AND   年度*100+月度<=" & m.ToString() & _
                " AND   年度*100+月度>=" & k.ToString() & _
                " GROUP BY 得意先 ORDER BY 得意先 PIVOT 年度*100+月度"

        cmd.CommandText = sql
        reader = cmd.ExecuteReader

        List.Rows.Clear()
        While reader.Read
            ' r starts at -1, so the first reader row lands in grid row 0.
            r = r + 1
            List.RowCount = List.RowCount + 1
            List(0, r).Value = GetRyaku("得意先", GVI(reader("得意先")))
            List(1, r).Value = Format(GVD(reader("t売上")), "#,###")
            For j = 0 To S2NI(e期間.Text) - 1
                ' The field requested is the same yyyymm that GetYMVal gives for j months back,
                ' which matches the header of column j+2.
                a売上 = GetValue(reader, GetYMVal(S2NI(e年.Text), S2NI(e月.Text), -j))
                List(j + 2, r).Value = Fmt0(a売上, "#,###")
            Next
        End While

        reader.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
     
    End Sub

    ''' <summary>
    ''' Adds aAdd months and returns yyyymm, but only carries into earlier years, so callers pass
    ''' zero or negative shifts. For example, 2015, 3 and -4 give month -1, which becomes 2014 and
    ''' 11, returning 201411.
    ''' </summary>
    Private Function GetYMVal(ByVal itsYear As Long, ByVal itsMonth As Long, ByVal aAdd As Integer) As Integer
        Dim tsiTmpYear As Long
        Dim tsiTmpMonth As Long

        tsiTmpYear = itsYear

        tsiTmpMonth = itsMonth + aAdd

        While (tsiTmpMonth < 1)
            tsiTmpYear = tsiTmpYear - 1
            tsiTmpMonth = tsiTmpMonth + 12
        End While

        GetYMVal = tsiTmpYear * 100 + tsiTmpMonth
    End Function

    '---------------------------------------------------------------------------------
    '　処理概要：年月の文字列を得る
    '　　引数  ：
    '　　戻り値：年月文字列
    '　備考    ：
    '---------------------------------------------------------------------------------
    Private Function GetYM(ByVal itsYear As Long, ByVal itsMonth As Long, ByVal aAdd As Integer) As String
        Dim tsiTmpYear As Long
        Dim tsiTmpMonth As Long

        tsiTmpYear = itsYear

        tsiTmpMonth = itsMonth + aAdd

        While (tsiTmpMonth < 1)
            tsiTmpYear = tsiTmpYear - 1
            tsiTmpMonth = tsiTmpMonth + 12
        End While

        ' Uses the same arithmetic as GetYMVal, formatted as "2014/11" with no zero padding.
        GetYM = tsiTmpYear.ToString() + "/" + tsiTmpMonth.ToString

    End Function

    ''' <summary>
    ''' Reads the pivot column named by the yyyymm number. Any error, such as the column being
    ''' absent for a month with no sales, sets the result to 0, and Resume Next then reaches Exit
    ''' Function.
    ''' </summary>
    Private Function GetValue(ByVal rs As OleDbDataReader, ByVal aFld As Long) As Object

        On Error GoTo ERR_GetValue

        GetValue = GVD(rs(aFld.ToString()))

        Exit Function

ERR_GetValue:

        GetValue = 0
        Resume Next
    End Function

    Private Sub KD(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim objSender As String
        objSender = ActiveControl.Name
        Select Case e.KeyCode
            ' Up arrow is replaced by Shift+Tab to move focus back; F1 to F12 are matched but do
            ' nothing.
            Case Keys.Up
                e.Handled = True
                SendKeys.Send("+{TAB}")
            Case Keys.F1 To Keys.F12

        End Select
    End Sub

    '---------------------------------------------------------------------------------
    '　処理概要：ENTERキー押下処理
    '　　引数  ：
    '　　戻り値：
    '　備考    ：ENTERキーでTABキーの押下動作を行う
    '---------------------------------------------------------------------------------
    Private Sub ENT(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim objSender As String
        objSender = ActiveControl.Name

        '詳細エリアの場合、明細の挿入・削除のショートカットが効かなくなるため抜ける
        If gIgnoreKD Then
            gIgnoreKD = False
            Exit Sub
        End If

        ' Enter is swallowed and sent as Tab so focus advances.
        If e.KeyChar = System.Convert.ToChar(Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub


    '---------------------------------------------------------------------------------
    '　処理概要：検索ボタン押下処理
    '　　引数  ：
    '　　戻り値：
    '　備考    ：
    '---------------------------------------------------------------------------------
    Private Sub Btn表示_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn表示.Click

        Call DoAction()

    End Sub

    '---------------------------------------------------------------------------------
    '　処理概要：ExceIへ出力ボタン押下処理
    '　　引数  ：
    '　　戻り値：
    '　備考    ：
    '---------------------------------------------------------------------------------
    Private Sub Btnエクセル_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnエクセル.Click
        Call MakeClipBoard(List)
    End Sub

    Private Sub Repo売上推移_frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Clears the global reference to this form when it closes.
        g売上推移 = Nothing

    End Sub

End Class
