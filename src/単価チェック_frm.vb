' Lets a user choose a customer, optionally filter by drawing number and item name, and list each
' distinct drawing number, name and price combination from the sales table. Clicking a summary row
' fills the detail grid with every matching sale for that customer, newest delivery first, and
' switches to the second tab. The row-filling loops write cells by column position, so they depend
' on the layout Init builds. The customer field resolves its abbreviated name by Enter lookup or
' through the F6 help dialog.
Imports System.Data.OleDb
Public Class 単価チェック_frm

    ''' <summary>
    ''' Column positions fixed here are the indexes BtnOK_Click and ListG_CellClick write into, so
    ''' reordering columns means changing those handlers too.
    ''' </summary>
    Sub Init()
        With ListG
            .Rows.Clear()
            .ColumnCount = 3
            .RowCount = 0
            .Font = New System.Drawing.Font(.Font.Name, 12)
            .RowTemplate.Height = 25
            .Columns(0).HeaderText = "図番"
            .Columns(0).Width = 150
            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(1).HeaderText = "品名"
            .Columns(1).Width = 150
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(2).HeaderText = "単価"
            .Columns(2).Width = 120
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .AlternatingRowsDefaultCellStyle.BackColor = Color.AntiqueWhite
            Dim col As DataGridViewColumn
            ' Sorting is disabled so rows stay in the order the SQL ORDER BY produced.
            For Each col In .Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End With
        With ListD
            .Rows.Clear()
            .ColumnCount = 5
            .RowCount = 0
            .Font = New System.Drawing.Font(.Font.Name, 12)
            .RowTemplate.Height = 25
            .Columns(0).HeaderText = "日付"
            .Columns(0).Width = 100
            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(1).HeaderText = "数量"
            .Columns(1).Width = 60
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(2).HeaderText = "単位"
            .Columns(2).Width = 60
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(3).HeaderText = "単価"
            .Columns(3).Width = 120
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(4).HeaderText = "金額"
            .Columns(4).Width = 120
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .AlternatingRowsDefaultCellStyle.BackColor = Color.AntiqueWhite
            Dim col As DataGridViewColumn
            For Each col In .Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End With
    End Sub

    Private Sub e得意先_KeyDown(sender As Object, e As KeyEventArgs) Handles e得意先.KeyDown
        Select Case e.KeyCode
            Case Keys.F6
                DoHelp("得意先")
            Case Keys.Enter
                s得意先.Text = database.GetRyaku("得意先", S2NI(e得意先.Text))
        End Select
    End Sub
    ''' <summary>
    ''' Up arrow becomes Shift+Tab to move focus backward, and Handled stops the focused control
    ''' from also acting on it.
    ''' </summary>
    Private Sub KD(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Up
                e.Handled = True
                SendKeys.Send("+{TAB}")
            Case Keys.F1 To Keys.F12
                DoFKey(e.KeyCode)
        End Select
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab to advance focus. When the shared gIgnoreKD flag is set, one
    ''' keypress passes untranslated and the flag is cleared.
    ''' </summary>
    Private Sub ENT(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        Dim ActiveCtrlName As String = ActiveControl.Name
        If gIgnoreKD Then
            gIgnoreKD = False
        Else
            If e.KeyChar = ChrW(Keys.Enter) Then
                e.Handled = True
                SendKeys.Send("{TAB}")
            End If
        End If
    End Sub
    Private Sub DoHelp(aCase As String)
        Select Case aCase
            Case "得意先"
                Help_frm.Init("得意先", S2NI(e得意先.Text))
                Help_frm.ShowDialog()
                ' Fields change only when the dialog reports a selection, so cancelling leaves the
                ' typed code and name untouched.
                If Help_frm.receiveFlg Then
                    e得意先.Text = Help_frm.receiveValue
                    s得意先.Text = database.GetRyaku("得意先", S2NI(e得意先.Text))
                End If
        End Select

    End Sub
    Private Sub DoFKey(e As Integer)
    End Sub
    Private Sub F6得意先_Click(sender As System.Object, e As System.EventArgs) Handles F6得意先.Click
        DoHelp("得意先")
    End Sub
    Private Sub BtnOK_Click(sender As System.Object, e As System.EventArgs) Handles BtnOK.Click
        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand
        Dim dr As OleDbDataReader
        Dim SQL As String
        Dim I As Integer = -1
        ' A customer code of 0 is rejected before any connection is opened.
        If S2NI(e得意先.Text) = 0 Then
            Alert("得意先が選択されていません。")
            eBoxFocus(e得意先)
            Exit Sub
        End If
        DbCn(cn, cm)
        ' The customer code is joined into the SQL text via KFNum, while the text filters use
        ' OleDb '?' placeholders, which bind by position, so parameters must be added in
        ' placeholder order.
        SQL = "SELECT 図番,品名,単価 FROM 売上 " & _
        " WHERE 得意先=" & KFNum(e得意先.Text)
        If e図番.Text.Trim <> "" Then
            SQL &= " AND 図番 LIKE ?"
            ' The filter is wrapped in % for a substring match, so typing "AB" also matches
            ' "XAB-1".
            cm.Parameters.AddWithValue("@図番", "%" & e図番.Text & "%")
        End If
        If e品名.Text.Trim <> "" Then
            SQL &= " AND 品名 LIKE ?"
            cm.Parameters.AddWithValue("@品名", "%" & e品名.Text & "%")
        End If
        ' Grouping on all three selected columns gives one row per distinct combination, so a part
        ' sold at two different prices appears twice.
        SQL &= " GROUP BY 図番,品名,単価 " & _
        " ORDER BY 図番,品名,単価"
        cm.CommandText = SQL
        dr = cm.ExecuteReader
        ListG.Rows.Clear()
        Do Until Not dr.Read
            I += 1
            ListG.RowCount += 1
            ListG(0, I).Value = GF(dr.Item("図番"))
            ListG(1, I).Value = GF(dr.Item("品名"))
            ' With the "#,###" format, 1234567 shows as "1,234,567" and a zero price shows as an
            ' empty cell.
            ListG(2, I).Value = GVD(dr.Item("単価")).ToString("#,###")
        Loop
        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()
    End Sub

    Private Sub ListG_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles ListG.CellClick
        ' Y is -1 when there is no current cell, and nothing is loaded then.
        Dim I As Integer = ListG.CurrentCellAddress.Y
        If I < 0 Then
            Exit Sub
        End If
        Dim t図番 As String = ListG(0, I).Value
        s図番.Text = t図番
        Dim t品名 As String = ListG(1, I).Value
        s品名.Text = t品名
        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand
        DbCn(cn, cm)
        Dim dr As OleDbDataReader
        Dim SQL As String
        I = -1
        SQL = "SELECT * FROM 売上 " & _
                            " WHERE 得意先=" & KFNum(e得意先.Text) & _
                            " AND   図番=?" & _
                            " AND   品名=?" & _
                            " ORDER BY 納入日 DESC"
        ' These are added in the same order as the two placeholders, drawing number first, then
        ' name.
        cm.Parameters.AddWithValue("@図番", t図番)
        cm.Parameters.AddWithValue("@品名", t品名)
        cm.CommandText = SQL
        dr = cm.ExecuteReader
        ListD.Rows.Clear()
        Do Until Not dr.Read
            I += 1
            ListD.RowCount += 1
            ListD(0, I).Value = Format(dr.Item("納入日"), "yyyy/MM/dd")
            ListD(1, I).Value = GVI(dr.Item("数量"))
            ' The stored unit number is passed through GetCombo with the "単位" key to obtain the
            ' text shown.
            ListD(2, I).Value = GetCombo("単位", GVI(dr.Item("単位")))
            ListD(3, I).Value = GVD(dr.Item("単価")).ToString("#,###")
            ListD(4, I).Value = GVD(dr.Item("金額")).ToString("#,###")
        Loop
        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()
        ' Brings the detail tab forward after the detail grid is filled.
        TabCtrl.SelectTab(1)
    End Sub

    Private Sub 単価チェック_frm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyClass.FormClosed
        ' Resets the shared g単価チェック variable to Nothing when this form closes.
        g単価チェック = Nothing
    End Sub
End Class
