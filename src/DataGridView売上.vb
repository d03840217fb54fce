''' <summary>
''' A sales-entry grid: arrow keys and Enter commit the current edit, save the grid through
''' Grid.SaveList, then move the current cell. Right or Enter first acts on the column being left.
''' Leaving column 0 fills columns 1 to 6 from the 指図 table by 製番. Leaving column 3 or 5 recomputes
''' column 6 as quantity times unit price. Leaving column 4 with columns 2 and 4 both empty jumps
''' back to column 2. Leaving column 7 on the last row sets Utility.gIgnoreKD and stops.
''' </summary>
Public Class DataGridView売上
    Inherits DataGridViewMono
    ''' <summary>
    ''' Returns False for every key without calling the base, so no dialog key is reported as
    ''' handled here.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim x As Integer = Me.CurrentCellAddress.X
        Dim y As Integer = Me.CurrentCellAddress.Y
        Select Case (keyData And Keys.KeyCode)
            Case Keys.F6
                If x = 1 Then
                End If
            Case Else
        End Select
        Select Case (keyData And Keys.KeyCode)
            Case Else
        End Select
        Return False
    End Function
    Protected Overrides Function ProcessDataGridViewKey(ByVal e As System.Windows.Forms.KeyEventArgs) As Boolean
        Dim x As Integer = Me.CurrentCellAddress.X
        Dim y As Integer = Me.CurrentCellAddress.Y
        ' Committing first makes the typed text visible to SaveList and to the calculations below.
        Me.EndEdit()
        Grid.SaveList(Me)
        Select Case e.KeyData
            Case Keys.Up
                Grid.LstMoveUp(Me)
            Case Keys.Down
                Grid.LstMoveDown(Me)
            Case Keys.Left
                Grid.LstMoveLeft(Me)
            Case Keys.Right, Keys.Enter
                Select Case x
                    Case 0
                        DispFrom指図(y)
                    Case 3, 5
                        Dim suryou As Decimal = Utility.S2ND(Me(3, y).Value)
                        Dim tanka As Decimal = Utility.S2ND(Me(5, y).Value)
                        ' For example, 3 × 1500 gives 4500, written as "4,500"; "#,##0" keeps a
                        ' zero amount as "0".
                        Dim kingaku As Decimal = suryou * tanka
                        Me(6, y).Value = kingaku.ToString("#,##0")
                    Case 4
                        If Me(2, y).Value = "" And Me(4, y).Value = "" Then
                            Me.CurrentCell = Me(2, y)
                            Me.Focus()
                            Exit Function
                        End If
                    Case 7
                        ' Exiting here skips LstMoveRight, so the cursor does not move past the
                        ' final row's last column.
                        If y = Me.RowCount - 1 Then
                            Utility.gIgnoreKD = True
                            Exit Function
                        End If
                End Select
                Grid.LstMoveRight(Me)
        End Select
    End Function

    Private Sub DispFrom指図(ByVal y As Integer)
        Dim dbcn As New OleDb.OleDbConnection
        Dim dbcm As New OleDb.OleDbCommand
        ' A row whose column 1 is already filled is not looked up again, which keeps values
        ' already entered.
        If Me.Item(1, y).Value <> "" Then Exit Sub
        database.DbCn(dbcn, dbcm)
        Dim sei As Integer = Utility.S2NI(Me.Item(0, y).Value)
        Dim sql As String = "SELECT * FROM 指図 WHERE 製番=" + sei.ToString
        dbcm.CommandText = sql
        Dim dbrd As OleDb.OleDbDataReader = dbcm.ExecuteReader
        ' Only the first matching row is used; if none matches, the cells stay unchanged.
        If dbrd.Read Then
            Me(1, y).Value = Utility.GF(dbrd.Item("品名"))
            Me(2, y).Value = Utility.GF(dbrd.Item("図番"))
            Me(3, y).Value = Utility.GVD(dbrd.Item("数量"))
            Me(4, y).Value = Utility.GetCombo("単位", Utility.GVI(dbrd.Item("単位")))
            ' "#,###" shows zero as an empty cell, unlike the "#,##0" used for recalculated
            ' amounts.
            Me(5, y).Value = Utility.GVD(dbrd.Item("単価")).ToString("#,###")
            Me(6, y).Value = Utility.GVD(dbrd.Item("金額")).ToString("#,###")
        End If
        dbrd.Close()
        dbcm.Dispose()
        dbcn.Close()
        dbcn.Dispose()
    End Sub
End Class
