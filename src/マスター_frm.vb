' Edits one master table whose name is passed to Init, showing each record as a grid row of code,
' kana and name. Init stores the table name and then builds the columns and loads the rows, so it
' must run before any other member touches the database. Ending a cell edit calls Register, which
' inserts a key-only record when the code is new and then updates both text fields. F2 deletes the
' current row and F9 reloads it, from either the form buttons or the grid subclass, which forwards
' function keys. pDelMode is shared by DoDelete and Register so that removing a row does not save
' it again.
Imports System.Data.OleDb

Public Class マスター_frm
    ''' <summary>
    ''' Table name joined into every SQL statement in this form; it is empty until Init sets it.
    ''' </summary>
    Private pファイル As String
    Private pDelMode As Boolean = False

    Public Sub Init(ByVal aファイル As String)
        pファイル = aファイル
        ' Only these two names set a title, but any other name is still used as the table.
        Select Case (aファイル)
            Case "機械" : sTitle.Text = "機械マスター"
            Case "作業者" : sTitle.Text = "作業者マスター"
        End Select
        MakeHeader()
        Display()
    End Sub

    Private Sub clearDisplay()
        ClearBox(Me)
    End Sub
    Private Sub MakeHeader()
        ' Dropping all columns first lets the header be rebuilt from scratch on each call.
        List.ColumnCount = 0
        List.RowCount = 1
        List.Font = New System.Drawing.Font(List.Font.Name, 14)
        List.RowTemplate.Height = 24
        Call Grid.Init(Me.lBox, True)

        Dim rLST As DetailRecLST
        ' These three calls run in the order that Display and Register read by index: 0 code, 1
        ' kana, 2 name.
        rLST.rLbl = "番号" : rLST.rFmt = "###" : rLST.rWid = 60 : rLST.rAln = "R" : rLST.rStp = True : rLST.rCT = "T" : rLST.rIME = ImeMode.Off : Call AddLst(rLST)
        rLST.rLbl = "ﾌﾘｶﾞﾅ" : rLST.rFmt = "S" : rLST.rWid = 70 : rLST.rAln = "L" : rLST.rStp = True : rLST.rCT = "T" : rLST.rIME = ImeMode.KatakanaHalf : Call AddLst(rLST)
        rLST.rLbl = "名称" : rLST.rFmt = "S" : rLST.rWid = 300 : rLST.rAln = "L" : rLST.rStp = True : rLST.rCT = "T" : rLST.rIME = ImeMode.Hiragana : Call AddLst(rLST)
        Call LSTMakeHeader(Me, List)

        List.AlternatingRowsDefaultCellStyle.BackColor = Color.AntiqueWhite

        Dim col As DataGridViewColumn
        ' With sorting off, rows stay in the コード order given by the query.
        For Each col In List.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        List.AllowUserToResizeColumns = False
        List.AllowUserToResizeRows = False
        List.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        List.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing

    End Sub
    Private Sub Display()
        clearDisplay()
        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        DbCn(cn, cm)
        Dim [cStr] As String = ""
        With List
            ' k starts at -1 so the first record fills row 0, and RowCount is raised before each
            ' fill so row k exists.
            Dim k As Integer = -1
            .Rows.Clear()

            [cStr] = "SELECT * FROM " & pファイル & " ORDER BY コード"
            cm.CommandText = [cStr]

            Dim dr As OleDbDataReader = cm.ExecuteReader()
            While dr.Read
                k = k + 1
                List.RowCount += 1
                .Item(0, k).Value = GVI(dr("コード"))
                .Item(1, k).Value = GF(dr("カナ"))
                .Item(2, k).Value = GF(dr("名称"))
            End While

            dr.Close()
            cm.Dispose()
            cn.Close()
            cn.Dispose()

        End With
    End Sub

    Private Sub List_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles List.CellEndEdit
        Register()
    End Sub

    Private Sub Register()
        ' The edited row is taken from the current cell, so that cell must still be on the row
        ' being saved.
        Dim crntRow As Integer = List.CurrentCellAddress.Y
        Dim aCode As Integer = 0

        ' The flag is set only while DoDelete removes a row, so an end-edit raised by the removal
        ' saves nothing.
        If pDelMode = True Then
            pDelMode = False
            Exit Sub
        End If
        aCode = S2NI(List.Item(0, crntRow).Value)
        ' A code of 0 writes nothing and only shows an alert.
        If aCode = 0 Then
            Alert("コードが正しくありません。")
            Exit Sub
        End If
        Dim dspStr As String = "SELECT * FROM " & pファイル & " WHERE コード=" & aCode.ToString
        ' The record is upserted, for example code 5 typed in a new row inserts (5) first, so the
        ' UPDATE below always has a row to hit.
        If IsExistRec(dspStr) = False Then
            DoExe("INSERT INTO " & pファイル & " (コード) VALUES(" & aCode.ToString & ")")
        End If

        Call UpdateSQLInit(pファイル)
        With List
            Dim rFld As FldRec
            rFld.rFld = "カナ" : rFld.rVal = StrF(.Item(1, crntRow).Value) : Call AddSQL(rFld)
            rFld.rFld = "名称" : rFld.rVal = StrF(.Item(2, crntRow).Value) : Call AddSQL(rFld)
        End With

        ' The SET list comes from the two AddSQL calls after UpdateSQLInit, and this WHERE limits
        ' it to the edited code.
        Dim upSQL1 As String = UpdateSQL() & " WHERE コード=" & aCode.ToString
        DoExe(upSQL1)


    End Sub

    ''' <summary>
    ''' Returns one more than the highest コード in the table, for example 13 when the maximum is 12.
    ''' </summary>
    Private Function GetNewCode() As Integer
        Dim dr As OleDbDataReader
        Dim cn As New OleDb.OleDbConnection, cm As New OleDb.OleDbCommand
        DbCn(cn, cm)
        Dim ToRtn As Integer

        Dim dspStr As String = "SELECT MAX(コード) AS tコード  FROM " & pファイル
        cm.CommandText = dspStr

        dr = cm.ExecuteReader()
        dr.Read()
        ToRtn = GVD(dr("tコード")) + 1
        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()

        Return ToRtn

    End Function

    Private Sub DoPrintOut()
    End Sub

    Private Sub DoDelete()
        Dim crntRow As Integer = List.CurrentCellAddress.Y
        ' Deletion goes ahead only when Confirm returns False.
        If Confirm("削除しますか？", "いいえ", "削除", Me) Then Return
        ' The database record is removed before the grid row, and both use the current row's code.
        Dim aCode As Integer = S2NI(List.Item(0, crntRow).Value)
        Dim delStr As String = "DELETE FROM " & pファイル & " WHERE コード=" & aCode.ToString
        DoExe(delStr)
        ' Set before RemoveAt so that a CellEndEdit raised while the row is removed makes Register
        ' skip once instead of re-inserting the code just deleted. Cleared after it, since a
        ' removal with no cell being edited raises none.
        pDelMode = True
        List.Rows.RemoveAt(crntRow)
        pDelMode = False
    End Sub

    ''' <summary>
    ''' Off the grid and lBox, Up becomes Shift+Tab so focus moves back one control.
    ''' </summary>
    Private Sub KD(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If Me.ActiveControl.Name = "List" Then
        ElseIf Me.ActiveControl.Name = "lBox" Then
        Else
            Dim kc As Keys = e.KeyCode

            If kc = Keys.Up Then
                e.Handled = True
                SendKeys.Send("+{TAB}")
            ElseIf kc >= Keys.F1 AndAlso kc <= Keys.F12 Then

            Else

            End If
        End If

    End Sub

    ''' <summary>
    ''' Off the grid and lBox, Enter becomes Tab so focus moves forward.
    ''' </summary>
    Private Sub ENT(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        If Me.ActiveControl.Name = "List" Then
        ElseIf Me.ActiveControl.Name = "lBox" Then
        Else
            If e.KeyChar = ChrW(Keys.Return) Then
                e.Handled = True
                SendKeys.Send("{TAB}")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only F2 (delete) and F9 (reload) act, and other keys are ignored.
    ''' </summary>
    Private Sub DoFKey(ByVal e As Integer)
        Select Case (e)
            Case Keys.F2 : DoDelete()
            Case Keys.F9 : Display()
        End Select
    End Sub
    Private Sub F2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnF2.Click
        DoFKey(Keys.F2)
    End Sub
    Private Sub F9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnF9.Click
        DoFKey(Keys.F9)
    End Sub
    ''' <summary>
    ''' Public entry point the grid subclass uses to pass function keys to the form.
    ''' </summary>
    Public Sub DoFKeyEX(ByVal e As Integer)
        DoFKey(e)
    End Sub

    Private Sub マスター_frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Clears the global reference to this form once it closes.
        gマスター = Nothing
    End Sub
End Class

Public Class DataGridViewマスター
    Inherits DataGridViewMono
    ''' <summary>
    ''' Modifiers are masked off, and the cast requires the grid to sit on a マスター_frm.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim kc As Keys = keyData And Keys.KeyCode
        If kc >= Keys.F1 AndAlso kc <= Keys.F12 Then
            CType(FindForm(), マスター_frm).DoFKeyEX(keyData And Keys.KeyCode)
        End If
        Return False
    End Function

    Protected Overrides Function ProcessDataGridViewKey(ByVal e As System.Windows.Forms.KeyEventArgs) As Boolean
        Dim crntCol As Integer = Me.CurrentCellAddress.X
        Dim crntRow As Integer = Me.CurrentCellAddress.Y
        ' Committing the edit first can raise CellEndEdit, so Register saves the row before the
        ' cell moves.
        Me.EndEdit()
        Call SaveList(Me)

        Select Case (e.KeyData)
            Case Keys.Up : Call LstMoveUp(Me)
            Case Keys.Down : Call LstMoveDown(Me)
            Case Keys.Left : Call LstMoveLeft(Me)
            ' Right and Enter both move one cell to the right.
            Case Keys.Right, Keys.Enter : Dim i As Integer = crntCol : Call LstMoveRight(Me)

        End Select
    End Function
End Class
