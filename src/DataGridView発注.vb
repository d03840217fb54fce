''' <summary>
''' A grid for order rows that commits the edit and calls SaveList on each navigation key, then
''' moves the cursor with the LstMove helpers. Leaving column 0 with Return or Right fills the row
''' from the 指図 table by 製番. Leaving columns 3 or 5 sets column 6 to their product, and leaving
''' column 4 returns to column 2 when both are blank.
''' </summary>
Public Class DataGridView発注
    Inherits DataGridViewMono
    ''' <summary>
    ''' Returns False for every key, so this override consumes no dialog key.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        Dim x, y As Integer
        x = Me.CurrentCellAddress.X
        y = Me.CurrentCellAddress.Y

        If (keyData And Keys.KeyCode) = Keys.F6 Then
            If x = 1 Then
            End If
        End If
        Select Case keyData And Keys.KeyCode
        End Select
        Return False
    End Function

    Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
        Dim x, y As Integer
        x = Me.CurrentCellAddress.X
        y = Me.CurrentCellAddress.Y

        ' Committing first makes the calculation below read the value just typed rather than the
        ' old one.
        Me.EndEdit()

        SaveList(Me)

        Select Case e.KeyData
            Case Keys.Up
                LstMoveUp(Me)
            Case Keys.Down
                LstMoveDown(Me)
            Case Keys.Left
                LstMoveLeft(Me)
            Case Keys.Return, Keys.Right
                Select Case x
                    Case 0
                        DispFrom指図(y)
                    Case 3, 5
                        Dim suryou As Decimal = S2ND(Me(3, y).Value)
                        Dim tanka As Decimal = S2ND(Me(5, y).Value)
                        ' For example, 3 and "1,200" give 3600, shown as "3,600".
                        Dim kingaku As Decimal = suryou * tanka
                        Me(6, y).Value = kingaku.ToString("#,##0")
                    Case 4
                        ' Exit Function skips LstMoveRight, so the cursor stays on column 2.
                        If Me(2, y).Value = "" And Me(4, y).Value = "" Then
                            Me.CurrentCell = Me(2, y)
                            Me.Focus()
                            Exit Function
                        End If
                End Select
                LstMoveRight(Me)
        End Select
    End Function
    Private Sub DispFrom指図(ByVal y As Integer)

        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand

        ' A row that already has a 品名 is never overwritten.
        If Me(1, y).Value <> "" Then
            Exit Sub
        End If
        DbCn(cn, cm)

        Dim sno As Integer = S2NI(Me(0, y).Value)

        Dim sSQL As String = "SELECT * FROM 指図 WHERE 製番=" & sno.ToString
        cm.CommandText = sSQL
        Dim dr As OleDb.OleDbDataReader = cm.ExecuteReader

        ' Only the first matching record is used; with none, the row is left as it was.
        If dr.Read Then
            Me(1, y).Value = GF(dr("品名"))
            Me(2, y).Value = GF(dr("図番"))
            Me(3, y).Value = GVD(dr("数量"))
            Me(4, y).Value = GetCombo("単位", GVI(dr("単位")))
            ' The "#,###" format shows zero as an empty cell.
            Me(5, y).Value = GVD(dr("単価")).ToString("#,###")
            Me(6, y).Value = GVD(dr("金額")).ToString("#,###")
        End If
        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()
    End Sub

End Class
