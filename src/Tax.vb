' Computes tax from an amount and a percentage rate. CalcZei reads 税区分 and 税処理 from 得意先 when aFlg
' is 1, and from 仕入先 for any other flag, using the given コード. It returns 0 when 税区分 is 2 or 3.
' Otherwise it computes amount × rate / 100 and adjusts it according to 税処理. CalcZei仕入 skips the
' lookup and always applies Round.
Imports System.Data.OleDb
Module Tax
    Public Function CalcZei(ByVal aGaku As Decimal, ByVal aコード As Integer, ByVal aZeiRitu As Decimal, ByVal aFlg As Integer) As Decimal
        Dim q, w As Integer
        Dim Zei As Decimal
        Dim Cn As New OleDbConnection
        Dim Cm As New OleDbCommand
        DbCn(Cn, Cm)
        Dim Dr As OleDbDataReader
        Dim st As String
        If aFlg = 1 Then st = "SELECT * FROM 得意先 WHERE コード=" & aコード.ToString Else st = "SELECT * FROM 仕入先 WHERE コード=" & aコード.ToString
        Cm.CommandText = st
        Dr = Cm.ExecuteReader
        ' If no row matches, q and w stay 0. The tax is then computed, and no Select case changes
        ' it.
        If Dr.Read Then
            q = GVI(Dr("税区分"))
            w = GVI(Dr("税処理"))
        End If
        Dr.Close()
        Cm.Dispose()
        Cn.Close()
        Cn.Dispose()
        If q = 2 Or q = 3 Then Return 0
        ' For example, 1234 at rate 8 gives 98.72. A 税処理 of 1, 2 or 3 then picks Round, RoundDown
        ' or RoundUp to zero decimals.
        Zei = (aGaku * aZeiRitu) / 100
        Select Case w
            Case 1
                Zei = Round(Zei, 0)
            Case 2
                Zei = RoundDown(Zei, 0)
            Case 3
                Zei = RoundUp(Zei, 0)
        End Select
        Return Zei
    End Function
    Public Function CalcZei仕入(ByVal aGaku As Decimal, ByVal aZeiRitu As Decimal) As Decimal
        Dim Zei As Decimal
        Zei = (aGaku * aZeiRitu) / 100
        Zei = Round(Zei, 0)
        Return Zei
    End Function
End Module
