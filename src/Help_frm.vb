''' <summary>
''' A lookup picker that lists codes and names from a table chosen by pState and hands one chosen
''' code back to the caller. Init stores the mode and its sub-key, clears the kana filter, and loads
''' the grid through Display. Pressing Enter in the kana box reruns Display with a prefix filter.
''' Clicking a row or pressing Enter on it calls Decide, which sets receiveFlg and receiveValue and
''' closes the form, so the caller reads those two fields after the form closes.
''' </summary>
Public Class Help_frm
    ''' <summary>
    ''' Chooses the query, the column layout and which control gets focus when the form is first
    ''' shown.
    ''' </summary>
    Private pState As String
    ''' <summary>
    ''' Read only in the 区分 query, as the 項目 value.
    ''' </summary>
    Private pSub As String
    ''' <summary>
    ''' Init clears this flag and only Decide sets it, so receiveValue counts only when the flag is
    ''' True.
    ''' </summary>
    Public receiveFlg As Boolean
    Public receiveValue As String

    Public Sub Init(ByVal aState As String, ByVal aSub As String)
        pState = aState
        pSub = aSub
        receiveFlg = False
        eカナ.Text = ""
        Display()
    End Sub

    Private Sub Help_frm_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Select Case pState
            Case "ヘム"
                List.Focus()
            Case Else
                eカナ.Focus()
        End Select
    End Sub

    Private Sub Display()
        Dim sSQL As String = ""
        Dim s追加条件 As String = ""
        ' Single quotes are doubled so the text stays inside the SQL literal, and the trailing %
        ' makes this a prefix match: typing ア matches any カナ that starts with ア. The 区分 query
        ' ignores this filter.
        If eカナ.Text <> "" Then s追加条件 = " AND カナ LIKE '" & eカナ.Text.Replace("'", "''") & "%'"

        Select Case pState
            Case "得意先"
                sSQL = "SELECT コード,略称 FROM 得意先 WHERE コード>0 " & s追加条件 & " ORDER BY カナ "
            Case "外注"
                sSQL = "SELECT コード,略称 FROM 外注 WHERE コード>0 " & s追加条件 & " ORDER BY コード "
            Case "区分"
                sSQL = "SELECT 番号,内容 FROM 区分 WHERE 項目='" & Replace(pSub, "'", "''") & "' ORDER BY 番号"
        End Select

        ' The grid's columns come from the query result, so the layout below works by column
        ' position.
        List.DataSource = CnDataSetSQL(sSQL).Tables(0)
        Select Case pState
            Case "商品"
                List.Columns(0).Width = 100
                List.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                List.Columns(1).Width = 320
                List.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Case "借入金"
                List.Columns(0).Width = 150
                List.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                List.Columns(1).Width = 130
                List.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                List.Columns(2).Width = 130
                List.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Case Else
                List.Columns(0).Width = 100
                List.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                List.Columns(1).Width = 320
                List.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        End Select
        List.AlternatingRowsDefaultCellStyle.BackColor = Color.AntiqueWhite
    End Sub

    Private Sub List_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List.Click
        Decide()
    End Sub

    Private Sub List_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles List.KeyDown
        If e.KeyCode = Keys.Enter Then Decide()
    End Sub

    Private Sub Decide()
        ' Y is -1 when there is no current cell, for example after a search that returns no rows,
        ' and then the form stays open.
        Dim aRow As Integer = List.CurrentCellAddress.Y
        If aRow < 0 Then Exit Sub
        ' The value in the first column (コード or 番号) is returned as text.
        Dim aValue As String = CStr(List.Rows(aRow).Cells(0).Value)
        receiveFlg = True
        receiveValue = aValue
        Me.Close()
    End Sub

    Private Sub NotDecide()
        receiveFlg = False
        Me.Close()
    End Sub

    Private Sub eカナ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles eカナ.KeyDown
        If e.KeyCode = Keys.Enter Then
            Display()
        End If
    End Sub
End Class
