' Shows each product's sales for one business year that runs from February through the following
' January. The grid has one row per product code, with a total and twelve monthly columns. Init
' picks the default year, builds the fifteen columns with MakeHeader and then fills them with
' Display. Pressing Enter in the year box runs Display again. Display builds a crosstab query
' whose month keys come from GetPivotStr, then reads each month back by that same yyyymm name, so
' both must derive their keys from the same year text.
Imports System.Math
Imports System.Data.OleDb

Public Class 商品別売上_frm
    Public Sub Init()
        Dim 作年 As Integer = Year(Today)
        ' In January the default is the previous year, because January closes the year that began
        ' the prior February: on a January 2024 date the box shows 2023, which covers 202302 to
        ' 202401.
        Me.e年度.Text = IIf(Month(Today) <> 1, Format(作年, "0000"), Format(作年 - 1, "0000"))

        ' MakeHeader has to run before Display, which writes by index into columns 0 to 14 and
        ' would fail on a grid with fewer columns.
        MakeHeader()

        ' After this, the name column is frozen; freezing a DataGridView column also freezes every
        ' column to its left, so code and name stay in view while the months scroll sideways.
        Display()

        '固定列設定
        List.Columns(1).Frozen = True
    End Sub

    ''' <summary>
    ''' Lays out fifteen fixed columns: code, name, total, then months from February at index 3 to
    ''' January at index 14. This month order must match the index each month is written to in
    ''' Display, and sorting is switched off so rows keep the product-code order from the query.
    ''' </summary>
    Private Sub MakeHeader()
        List.ColumnCount = 15    '列数の設定
        List.RowCount = 1

        'フォント変更
        List.Font = New Font(List.Font.Name, 12)

        'ヘッダー行の高さ
        List.RowTemplate.Height = 25

        '表示
        List.Columns(0).HeaderText = "ｺｰﾄﾞ"
        List.Columns(0).Width = 70
        ' Code and name are left aligned as text, while the total and month columns below are
        ' right aligned so amounts line up by digit.
        List.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        List.Columns(1).HeaderText = "品名"
        List.Columns(1).Width = 150
        List.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        List.Columns(2).HeaderText = "合計"
        List.Columns(2).Width = 90
        List.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        List.Columns(3).HeaderText = "2月"
        List.Columns(3).Width = 90
        List.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        List.Columns(4).HeaderText = "3月"
        List.Columns(4).Width = 90
        List.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        List.Columns(5).HeaderText = "4月"
        List.Columns(5).Width = 90
        List.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        List.Columns(6).HeaderText = "5月"
        List.Columns(6).Width = 90
        List.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        List.Columns(7).HeaderText = "6月"
        List.Columns(7).Width = 90
        List.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        List.Columns(8).HeaderText = "7月"
        List.Columns(8).Width = 90
        List.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        List.Columns(9).HeaderText = "8月"
        List.Columns(9).Width = 90
        List.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        List.Columns(10).HeaderText = "9月"
        List.Columns(10).Width = 90
        List.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        List.Columns(11).HeaderText = "10月"
        List.Columns(11).Width = 90
        List.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        List.Columns(12).HeaderText = "11月"
        List.Columns(12).Width = 90
        List.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        List.Columns(13).HeaderText = "12月"
        List.Columns(13).Width = 90
        List.Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        List.Columns(14).HeaderText = "1月"
        List.Columns(14).Width = 90
        List.Columns(14).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        'ゼブラカラー
        List.AlternatingRowsDefaultCellStyle.BackColor = Color.AntiqueWhite

        '並べ替え禁止
        For Each 列 As DataGridViewColumn In List.Columns
            列.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

    End Sub

    ''' <summary>
    ''' Enter reloads the grid for whatever year is typed; other keys leave the current rows as they
    ''' are.
    ''' </summary>
    Private Sub e年度_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles e年度.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Display()
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch: it clears the rows, runs the crosstab for the year in e年度,
    ''' then adds one row per reader record and fills code, total and the twelve months. Each amount
    ''' is formatted with "#,###", so it gets thousands separators, and a zero amount shows as an
    ''' empty cell.
    ''' </summary>
    Private Sub Display()
        Dim 項目 As DataGridViewCell
        Dim 資料 As Object
        Dim リーダー As OleDbDataReader
        Dim Ａコマンド As OleDbCommand
        ' Row index of the record being written; it starts at -1, so the first Read moves it to 0,
        ' the row that RowCount + 1 has just added.
        Dim 全件数 As Integer
        ' Pivot column name looked up in the reader, the yyyymm number as text. For year 2023 it
        ' runs from "202302" through "202312" and then "202401", each matching a name listed by
        ' GetPivotStr.
        Dim 月 As String
        Dim 年 As Integer

        Dim コネクション As New OleDbConnection
        Ａコマンド = New OleDbCommand

        DbCn(コネクション, Ａコマンド)

        ' 年
        年 = S2NI(e年度.Text)

        ' ループ用
        全件数 = -1

        ' Earlier results are dropped first, so reloading never appends to the previous year's
        ' rows.
        List.Rows.Clear()

        ' For year 2023 the WHERE range is 202302 to 202401, exactly the twelve keys listed in the
        ' PIVOT IN clause.
        Dim strSql As String

        ' The PIVOT IN list fixes the month columns to the twelve yyyymm keys of the chosen year.
        ' The reader can therefore look each one up by name even when a month has no sales. The
        ' WHERE keeps the total to the same twelve months.
        strSql = "TRANSFORM SUM(売上.金額) AS t金額s " & _
                " SELECT 売上.商品コード, Sum(売上.金額) AS t金額 " & _
                " FROM(売上) " & _
                " WHERE YEAR(納入日)*100+MONTH(納入日) BETWEEN " & (年 * 100 + 2) & " AND " & ((年 + 1) * 100 + 1) & _
                " GROUP BY 売上.商品コード " & _
                " ORDER BY 商品コード " & _
                "PIVOT YEAR(納入日)*100+MONTH(納入日) IN (" & GetPivotStr() & ")"

        ' データとってきます
        Ａコマンド.CommandText = strSql

        リーダー = Ａコマンド.ExecuteReader()

        ' 値を取り出します
        While リーダー.Read()
            全件数 = 全件数 + 1

            '行数を増やす
            List.RowCount = List.RowCount + 1

            項目 = List.Item(0, 全件数)
            資料 = リーダー.Item("商品コード")
            項目.Value = GF(資料)

            項目 = List.Item(2, 全件数)
            資料 = リーダー.Item("t金額")
            項目.Value = Format(GVD(資料), "#,###")


            月 = S2NI(年 * 100 + 2)

            項目 = List.Item(3, 全件数)
            資料 = リーダー.Item(月)
            項目.Value = Format(GVD(資料), "#,###")

            月 = S2NI(年 * 100 + 3)

            項目 = List.Item(4, 全件数)
            資料 = リーダー.Item(月)
            項目.Value = Format(GVD(資料), "#,###")

            月 = S2NI(年 * 100 + 4)

            項目 = List.Item(5, 全件数)
            資料 = リーダー.Item(月)
            項目.Value = Format(GVD(資料), "#,###")

            月 = S2NI(年 * 100 + 5)

            項目 = List.Item(6, 全件数)
            資料 = リーダー.Item(月)
            項目.Value = Format(GVD(資料), "#,###")

            月 = S2NI(年 * 100 + 6)

            項目 = List.Item(7, 全件数)
            資料 = リーダー.Item(月)
            項目.Value = Format(GVD(資料), "#,###")

            月 = S2NI(年 * 100 + 7)

            項目 = List.Item(8, 全件数)
            資料 = リーダー.Item(月)
            項目.Value = Format(GVD(資料), "#,###")

            月 = S2NI(年 * 100 + 8)

            項目 = List.Item(9, 全件数)
            資料 = リーダー.Item(月)
            項目.Value = Format(GVD(資料), "#,###")

            月 = S2NI(年 * 100 + 9)

            項目 = List.Item(10, 全件数)
            資料 = リーダー.Item(月)
            項目.Value = Format(GVD(資料), "#,###")

            月 = S2NI(年 * 100 + 10)

            項目 = List.Item(11, 全件数)
            資料 = リーダー.Item(月)
            項目.Value = Format(GVD(資料), "#,###")

            月 = S2NI(年 * 100 + 11)

            項目 = List.Item(12, 全件数)
            資料 = リーダー.Item(月)
            項目.Value = Format(GVD(資料), "#,###")

            月 = S2NI(年 * 100 + 12)

            項目 = List.Item(13, 全件数)
            資料 = リーダー.Item(月)
            項目.Value = Format(GVD(資料), "#,###")

            月 = S2NI((年 + 1) * 100 + 1)

            項目 = List.Item(14, 全件数)
            資料 = リーダー.Item(月)
            項目.Value = Format(GVD(資料), "#,###")
        End While

        リーダー.Close()

        Ａコマンド.Dispose()

        コネクション.Close()
        コネクション.Dispose()

    End Sub

    ''' <summary>
    ''' Builds the quoted, comma-separated list of twelve yyyymm keys for the PIVOT IN clause, for
    ''' 2023 '202302','202303' and so on up to '202312','202401'. It reads e年度.Text itself, so its
    ''' keys follow the same year that Display reads.
    ''' </summary>
    Private Function GetPivotStr() As String
        Dim wkNen As Integer
        Dim strWork As String

        wkNen = S2NI(e年度.Text)

        strWork = "'" & S2NI(wkNen * 100 + 2) & "',"
        strWork = strWork & "'" & S2NI(wkNen * 100 + 3) & "',"
        strWork = strWork & "'" & S2NI(wkNen * 100 + 4) & "',"
        strWork = strWork & "'" & S2NI(wkNen * 100 + 5) & "',"
        strWork = strWork & "'" & S2NI(wkNen * 100 + 6) & "',"
        strWork = strWork & "'" & S2NI(wkNen * 100 + 7) & "',"
        strWork = strWork & "'" & S2NI(wkNen * 100 + 8) & "',"
        strWork = strWork & "'" & S2NI(wkNen * 100 + 9) & "',"
        strWork = strWork & "'" & S2NI(wkNen * 100 + 10) & "',"
        strWork = strWork & "'" & S2NI(wkNen * 100 + 11) & "',"
        strWork = strWork & "'" & S2NI(wkNen * 100 + 12) & "',"
        ' January rolls into the next year as (year + 1) * 100 + 1 rather than year * 100 + 13,
        ' and this last entry has no trailing comma.
        strWork = strWork & "'" & S2NI((wkNen + 1) * 100 + 1) & "'"

        Return (strWork)
    End Function

    ''' <summary>
    ''' Hands the grid as currently displayed, with its formatted text values, to MakeClipBoard.
    ''' </summary>
    Private Sub Btnエクセル_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnエクセル.Click
        MakeClipBoard(List)
    End Sub
End Class
