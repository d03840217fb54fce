' Edits the 区分 rows for one 項目 value in a two-column grid of 番号 and 内容. Init stores the 項目 value,
' builds the columns and loads the matching rows. Each committed cell edit goes to Register, which
' inserts the row when it is missing and then updates its 内容. F2 deletes the current row after
' confirmation and F9 reloads the grid. The grid subclass sends F1 to F12 to the form and commits
' edits before moving the current cell.
Option Explicit On


Public Class 区分_frm
    ''' <summary>
    ''' Every query, insert, update and delete here filters on this value, so Init must set it
    ''' before anything reads or writes.
    ''' </summary>
    Dim p項目 As String
    Dim pDelMode As Boolean = False

    ''' <summary>
    ''' p項目 is set before Display because Display's query uses it, and MakeHeader runs first because
    ''' Display writes to the columns it creates.
    ''' </summary>
    Public Sub Init(ByVal aMnuTitle As String, ByVal a項目 As String)
        p項目 = a項目
        sTitle.Text = aMnuTitle
        MakeHeader()
        Display()
    End Sub

    Private Sub clearDisplay()
        Utility.ClearBox(Me)
    End Sub

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a quoted SQL literal, so a value with one
    ''' quote gets two.
    ''' </summary>
    Private Function SqlStr(ByVal aStr As String) As String
        Return Replace(aStr, "'", "''")
    End Function

    Private Sub MakeHeader()
        List.ColumnCount = 0
        List.RowCount = 1
        List.Font = New System.Drawing.Font(List.Font.Name, 14.0F)
        List.RowTemplate.Height = 24
        ' The two records are added in order, so column 0 is 番号 and column 1 is 内容, the indexes
        ' used by Display, Register and DoDelete.
        Grid.Init(lBox, True)
        Dim vRec As Grid.DetailRecLST
        ' vRec is reused, and every field is set again before each AddLst call.
        With vRec

            .rLbl = "番号" : .rFmt = "###"
            .rWid = 60 : .rAln = "R" : .rStp = True : .rCT = "T" : .rIME = ImeMode.Off
            Grid.AddLst(vRec)

            .rLbl = "内容" : .rFmt = "S"
            .rWid = 300 : .rAln = "L" : .rStp = True : .rCT = "T" : .rIME = ImeMode.Hiragana
            Grid.AddLst(vRec)
        End With
        Grid.LSTMakeHeader(Me, List)
        List.AlternatingRowsDefaultCellStyle.BackColor = Color.AntiqueWhite

        ' Sorting is switched off so rows keep the ORDER BY order from Display.
        For Each oColumn As DataGridViewColumn In List.Columns
            oColumn.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        List.AllowUserToResizeColumns = False   '列幅変更
        List.AllowUserToResizeRows = False      '行幅変更
        List.ColumnHeadersHeightSizeMode = _
            DataGridViewColumnHeadersHeightSizeMode.DisableResizing  '見出し行高さ固定
        List.RowHeadersWidthSizeMode = _
            DataGridViewRowHeadersWidthSizeMode.DisableResizing  '見出し列幅固定

    End Sub

    Private Sub Display()
        Dim myCn As New System.Data.OleDb.OleDbConnection
        Dim myCm As New System.Data.OleDb.OleDbCommand
        Call database.DbCn(myCn, myCm)
        Dim myDr As System.Data.OleDb.OleDbDataReader
        Dim mySQL As String
        Dim vRowIndex As Integer
        ' The index starts at -1 and is raised before use, so the first record fills row 0.
        ' RowCount grows by one before each row is filled.
        vRowIndex = -1
        List.Rows.Clear()
        '
        mySQL = "SELECT 番号,内容 FROM 区分 " _
              & " WHERE 項目=?" _
              & " ORDER BY 項目,番号"
        myCm.CommandText = mySQL
        ' OleDb matches the ? placeholder by position. A Nothing 項目 is sent as an empty string.
        myCm.Parameters.AddWithValue("@項目", If(p項目, ""))
        myDr = myCm.ExecuteReader
        With List
            While myDr.Read()
                vRowIndex = vRowIndex + 1
                .RowCount = .RowCount + 1
                .Item(0, vRowIndex).Value = Utility.GVI(myDr.Item("番号"))
                .Item(1, vRowIndex).Value = Utility.GF(myDr.Item("内容"))
            End While
        End With
        myDr.Close()
        myCm.Dispose() : myCn.Close() : myCn.Dispose()
    End Sub

    ''' <summary>
    ''' Saving happens per cell: each finished edit writes straight to the database.
    ''' </summary>
    Private Sub List_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles List.CellEndEdit
        Register()
    End Sub
    Private Sub Register()
        Dim myRec As database.FldRec, mySQL As String : Dim myNo As Integer
        With Me.List
            Dim i As Integer = .CurrentCellAddress.Y
            myNo = 0
            ' DoDelete sets this flag while it removes a row, so an end-edit raised by the removal
            ' does not write the deleted row back.
            If pDelMode Then
                pDelMode = False
            Else
                ' A result of 0 is rejected with an alert and nothing is written.
                myNo = Utility.S2NI(.Item(0, i).Value)
                If myNo = 0 Then
                    Utility.Alert("番号が正しくありません。")
                Else
                    mySQL = "SELECT * FROM 区分 " _
                          & " WHERE 項目='" & SqlStr(p項目) & "'" _
                          & " AND 番号=" & myNo.ToString
                    ' New and existing rows share one UPDATE path. With 番号 5 absent, a key-only
                    ' row (項目, 5) is inserted first, and the UPDATE then sets its 内容.
                    If Not database.IsExistRec(mySQL) Then
                        Call database.DoExe("INSERT INTO 区分(項目,番号) VALUES('" & SqlStr(p項目) & "'," & myNo.ToString & ")")
                    End If

                    ' The statement is built in order: UpdateSQLInit names the table, AddSQL adds
                    ' the 内容 field, and UpdateSQL is then read and given the key condition.
                    database.UpdateSQLInit("区分")

                    myRec.rFld = "内容" : myRec.rVal = database.StrF(.Item(1, i).Value)
                    database.AddSQL(myRec)

                    mySQL = database.UpdateSQL & " WHERE 項目='" & SqlStr(p項目) & "' AND 番号=" & myNo.ToString
                    Call database.DoExe(mySQL)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns the highest 番号 stored for the current 項目 plus one. With a highest value of 7 it
    ''' gives 8.
    ''' </summary>
    Private Function GetNewCode() As Integer
        Dim myCn As New System.Data.OleDb.OleDbConnection
        Dim myCm As New System.Data.OleDb.OleDbCommand
        Call database.DbCn(myCn, myCm)
        Dim myDr As System.Data.OleDb.OleDbDataReader
        Dim mySQL As String

        mySQL = "SELECT MAX(番号) AS t番号 " _
              & " FROM 区分" _
              & " WHERE 項目=?"
        myCm.CommandText = mySQL
        myCm.Parameters.AddWithValue("@項目", If(p項目, ""))
        myDr = myCm.ExecuteReader
        myDr.Read()
        GetNewCode = CInt(Utility.GVD(myDr.Item("t番号")) + 1)
        myDr.Close()
        myCm.Dispose() : myCn.Close() : myCn.Dispose()

    End Function
    Private Sub DoPrintOut()
    End Sub

    Private Sub DoDelete()
        Dim myNo As Integer, mySQL As String
        With Me.List
            Dim i As Integer = .CurrentCellAddress.Y
            ' The method exits when Confirm returns True. Otherwise the database row is deleted
            ' before the grid row is removed.
            If Utility.Confirm("削除しますか？", "いいえ", "削除", Me) Then Exit Sub
            myNo = Utility.S2NI(.Item(0, i).Value)
            mySQL = "DELETE FROM 区分 WHERE 項目='" & SqlStr(p項目) & "' AND 番号=" & myNo.ToString
            Call database.DoExe(mySQL)
            ' Set before RemoveAt so that an end-edit raised during removal finds the flag set, and
            ' cleared after it, since a removal with no cell being edited raises none.
            pDelMode = True
            .Rows.RemoveAt(i)
            pDelMode = False
        End With
    End Sub
    ''' <summary>
    ''' Form-level keys are ignored while List or lBox has focus. Up is marked handled and sends
    ''' Shift+Tab, moving focus backward.
    ''' </summary>
    Private Sub KD(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If Me.ActiveControl.Name = "List" Then Exit Sub
        If Me.ActiveControl.Name = "lBox" Then Exit Sub
        Select Case e.KeyCode
            '------------------------------------------
            ' 上下移動
            '------------------------------------------
            Case Keys.Up
                e.Handled = True
                'リストからフォーカスを外す
                Call SendKeys.Send("+{TAB}")
            Case Keys.F1 To Keys.F12
            Case Else
        End Select

    End Sub
    ''' <summary>
    ''' Outside List and lBox, Enter is swallowed and sent as Tab, moving focus to the next control.
    ''' </summary>
    Private Sub ENT(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Me.ActiveControl.Name = "List" Then Exit Sub
        If Me.ActiveControl.Name = "lBox" Then Exit Sub
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            'リストからフォーカスを外す
            Call SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' F2 deletes the current row and F9 reloads from the database. Other keys do nothing.
    ''' </summary>
    Private Sub DoFKey(ByVal e As Integer)
        Const cF2 As Integer = Keys.F2     '行削除
        Const cF9 As Integer = Keys.F9    'ページャー再表示
        Select Case e
            Case cF2 : DoDelete()
            Case cF9 : Display()
            Case Else
        End Select
    End Sub

    Private Sub F2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnF2.Click
        DoFKey(Keys.F2)
    End Sub

    Private Sub F9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnF9.Click
        DoFKey(Keys.F9)
    End Sub

    ''' <summary>
    ''' Public so the grid subclass, which only has the form through FindForm, can pass function
    ''' keys on.
    ''' </summary>
    Public Sub DoFKeyEX(ByVal e As Integer)
        DoFKey(e)
    End Sub

End Class
Public Class DataGridView区分
    Inherits DataGridViewMono

    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean

        ' Modifier bits are masked off, so Shift+F2 is forwarded as F2. The method returns False
        ' without calling the base.
        Dim k As Keys = keyData And Keys.KeyCode
        If k >= Keys.F1 AndAlso k <= Keys.F12 Then
            ' The cast requires the grid to sit on a 区分_frm.
            CType(FindForm(), 区分_frm).DoFKeyEX(keyData And Keys.KeyCode)
        End If
        Return False
    End Function
    Protected Overrides Function ProcessDataGridViewKey(ByVal e As System.Windows.Forms.KeyEventArgs) As Boolean
        Dim myRow As Integer, myCol As Integer, RetFlg As Boolean
        myCol = Me.CurrentCellAddress.X
        myRow = Me.CurrentCellAddress.Y
        ' EndEdit commits any open edit, which raises CellEndEdit and so Register, before
        ' Grid.SaveList runs and the current cell moves.
        Me.EndEdit()
        Grid.SaveList(Me)

        Select Case e.KeyData
            Case Keys.Up     '↑
                Grid.LstMoveUp(Me)
            Case Keys.Down   '↓
                Grid.LstMoveDown(Me)
            Case Keys.Left   '←
                Grid.LstMoveLeft(Me)
            ' Enter moves the same way as the right arrow.
            Case Keys.Right, Keys.Enter      '→ & Enter
                myRow = myCol
                Grid.LstMoveRight(Me)
        End Select
        Return RetFlg
    End Function
End Class
