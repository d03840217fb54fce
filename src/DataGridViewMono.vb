''' <summary>
''' The entry grids' base, for Mono. In .NET a grid that gets the focus makes its first cell
''' current, the keys typed in a cell's edit box stay in the box, and Enter, Up and Down there go to
''' the grid's ProcessDataGridViewKey with the cell's value stored; F1-F12 go to ProcessDialogKey.
''' Mono makes no cell current, passes every key to ProcessDataGridViewKey, ends an edit before
''' storing its value, stores the new row's values only after the edit and takes F1-F12 as input
''' keys. This does as .NET does.
''' </summary>
Public Class DataGridViewMono
    Inherits DataGridView

    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        If CurrentCell Is Nothing And RowCount > 0 Then CurrentCell = Me(0, 0)
        MyBase.OnEnter(e)
    End Sub

    ''' <summary>Editing the new row edits a row added in its place, as .NET does.</summary>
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

    ''' <summary>Each column added gets its cell in the new row too, as in .NET; Mono leaves that row
    ''' out, and cannot paint it while it is the current row (it rebuilds it only when not).</summary>
    Protected Overrides Sub OnColumnAdded(ByVal e As DataGridViewColumnEventArgs)
        If NewRowIndex >= 0 Then Rows(NewRowIndex).Cells.Insert(e.Column.Index, e.Column.CellTemplate.Clone())
        MyBase.OnColumnAdded(e)
    End Sub

    ''' <summary>A removed row at or above the current cell leaves Mono's CurrentCellAddress one row
    ''' past the current cell; .NET's follows the cell.</summary>
    Protected Overrides Sub OnRowsRemoved(ByVal e As DataGridViewRowsRemovedEventArgs)
        If CurrentCell IsNot Nothing Then CurrentCell = CurrentCell
        MyBase.OnRowsRemoved(e)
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
