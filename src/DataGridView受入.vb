' A data grid that fills a row from the 発注 table and keeps the column 8 amount equal to column 5
' times column 7. When Right or Enter leaves column 1, the row is looked up by the integers in
' columns 0 and 1. When it leaves column 5 or 7, the product is recomputed. Each key that reaches
' the grid first commits the edit and calls SaveList, then the Lst* helpers move the current cell.
Option Explicit On

Imports System.Data.SqlClient
Imports System.Data.OleDb

Public Class DataGridView受入
    Inherits DataGridViewMono

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean

        Dim x, y As Integer
        x = Me.CurrentCellAddress.X
        y = Me.CurrentCellAddress.Y

        ' Every path returns False, F6 included, since Exit Function leaves the Boolean result at
        ' its default.
        If (keyData And Keys.KeyCode) = Keys.F6 Then
            If x = 1 Then

            End If
            Exit Function
        End If

        Select Case (keyData And Keys.KeyCode)

            Case Else
        End Select

        Return False

    End Function

    Protected Overrides Function ProcessDataGridViewKey(ByVal e As System.Windows.Forms.KeyEventArgs) As Boolean

        Dim bReturn As Boolean

        Dim x, y As Integer
        Dim UT As Decimal, SU As Decimal, KIN As Decimal

        x = Me.CurrentCellAddress.X
        y = Me.CurrentCellAddress.Y

        ' The edit is committed before SaveList and before the cell values below are read, so the
        ' value just typed is included.
        Me.EndEdit()
        SaveList(Me)

        Select Case e.KeyData
            Case Keys.Up
                LstMoveUp(Me)
            Case Keys.Down
                LstMoveDown(Me)
            Case Keys.Left
                LstMoveLeft(Me)
            Case Keys.Right, Keys.Enter

                ' x and y were read before any move, so they name the cell being left.
                Select Case x
                    Case 1
                        DispFrom発注(y)
                    Case 5, 7
                        SU = S2ND(Me(5, y).Value)
                        UT = S2ND(Me(7, y).Value)
                        ' For example, quantity 3 and price 1,200 give 3600, written back as
                        ' "3,600".
                        KIN = SU * UT
                        Me(8, y).Value = KIN.ToString("#,##0")
                End Select
                LstMoveRight(Me)
        End Select

        Return bReturn

    End Function


    Private Sub DispFrom発注(ByVal y As Integer)

        Dim stSQL As String
        Dim cn As New System.Data.OleDb.OleDbConnection
        Dim cm As New System.Data.OleDb.OleDbCommand

        Dim dr As System.Data.OleDb.OleDbDataReader
        Dim iDENNO As Integer
        Dim iEDA As Integer

        ' A row whose column 2 already holds a value keeps it, so only a blank row is filled.
        If CStr(Me(2, y).Value) <> "" Then
            Exit Sub
        End If
        Call DbCn(cn, cm)

        ' An empty or non-numeric slip or line number reads as 0, which no order line has.
        iDENNO = S2NI(Me(0, y).Value)
        iEDA = S2NI(Me(1, y).Value)

        ' Both keys come from S2NI as Integers, so only integer text goes into the SQL.
        stSQL = "SELECT * FROM 発注 " & _
             " WHERE 伝票番号=" & iDENNO.ToString & " AND " & _
                "   枝      =" & iEDA.ToString
        cm.CommandText = stSQL
        dr = cm.ExecuteReader

        ' Only the first matching row is used, and with no match the row is left unchanged.
        If dr.Read Then
            Me(2, y).Value = GVI(dr("製番"))
            Me(3, y).Value = GF(dr("品名"))
            Me(4, y).Value = GF(dr("図番"))

            Me(5, y).Value = GVD(dr("数量"))
            Me(6, y).Value = GetCombo("単位", GVI(dr("単位")))

            ' Under "#,###" a zero price or amount shows as an empty cell.
            Me(7, y).Value = GVD(dr("単価")).ToString("#,###")
            Me(8, y).Value = GVD(dr("金額")).ToString("#,###")

        End If
        ' The reader is closed before the connection it reads through.
        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()

    End Sub


End Class
