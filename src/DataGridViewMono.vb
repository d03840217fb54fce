''' <summary>
''' The entry grids' base, for Mono. In .NET the keys typed in a cell's edit box stay in the box,
''' but Enter, Up and Down go to the grid's ProcessDataGridViewKey with the cell's value already
''' stored and the current cell kept on a new row just committed. Mono passes every key to
''' ProcessDataGridViewKey, ends the edit before storing the value and moves to the next new row.
''' </summary>
Public Class DataGridViewMono
    Inherits DataGridView

    Protected Overrides Sub OnCellBeginEdit(ByVal e As DataGridViewCellCancelEventArgs)
        If Rows(e.RowIndex).IsNewRow Then
            e.Cancel = True
            Rows.Add()
            CurrentCell = Me(e.ColumnIndex, e.RowIndex)
            BeginEdit(True)
            Return
        End If
        MyBase.OnCellBeginEdit(e)
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        If Not IsCurrentCellInEditMode Then MyBase.OnKeyDown(e)
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If IsCurrentCellInEditMode AndAlso (keyData = Keys.Enter Or keyData = Keys.Up Or keyData = Keys.Down) Then
            ProcessDataGridViewKey(New KeyEventArgs(keyData))
            Return True
        End If
        If (keyData And Keys.KeyCode) >= Keys.F1 AndAlso (keyData And Keys.KeyCode) <= Keys.F12 Then ProcessDialogKey(keyData)
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
End Class
