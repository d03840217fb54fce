''' <summary>
''' Fills a monthly invoice sheet for one customer, taking the customer code, period, title flag and
''' totals from g請求書. PrintOutHead writes the title, page number, period, and the customer and
''' company addresses. It writes the grand total on page one only. PrintOutDetail writes one sales
''' line from rs at the row number it is given.
''' </summary>
Public Class Publish請求書
  Inherits Publish

#Region "ヘッダ"
  ''' <summary>
  ''' ヘッダ項目をセット
  ''' </summary>
  ''' <param name="aPage"></param>
  ''' <remarks></remarks>
  Public Overrides Sub PrintOutHead(aPage As Integer)

    'データセットオブジェクトの生成 
    Dim gCn = New OleDb.OleDbConnection
    Dim gCmd = New OleDb.OleDbCommand
    Dim dR As OleDb.OleDbDataReader
    Dim sSQL As String

    Call DbCn(gCn, gCmd)

    ' gFlg 1 prints the original title and 2 the copy title; any other value leaves M1 unchanged.
    Select Case g請求書.gFlg
      Case 1
        Call PSC("M1", "請 求 書")
      Case 2
        Call PSC("M1", "請 求 書 (控)")
    End Select

    Call PSC("AE1", "ページ " & aPage.ToString)

    Call PSC("M2", KFNum(g請求書.e年度.Text) & "年" & KFNum(g請求書.e月度.Text) & "月度")

    sSQL = "SELECT * FROM 得意先 WHERE コード=" & g請求書.g得意先.ToString

    gCmd.CommandText = sSQL
    dR = gCmd.ExecuteReader

    If dR.Read Then
      Call PSC("C3", "〒" & GF(dR.Item("郵便")))
      Call PSC("C4", GF(dR.Item("住所１")))
      Call PSC("C5", GF(dR.Item("住所２")))
      Call PSC("C6", GF(dR.Item("名称")) & " " & GetCombo("敬称", GVI(dR.Item("敬称"))))
    End If

    dR.Close()

    sSQL = "SELECT * FROM 会社"

    gCmd.CommandText = sSQL
    dR = gCmd.ExecuteReader

    If dR.Read Then
      Call PSC("X3", "〒" & GF(dR.Item("郵便")))
      Call PSC("X4", GF(dR.Item("住所１")) & " " & GF(dR.Item("住所２")))
      Call PSC("X5", GF(dR.Item("名称")))
      Call PSC("X6", GF(dR.Item("電話")))
      Call PSC("X7", GF(dR.Item("ファックス")))
    End If

    dR.Close()

    ' For example, 売上 120000 and 消費税 12000 put 132000 in E8 and "(本体 \120,000- 税 \12,000)" in M8;
    ' later pages show dashes in these cells instead.
    If aPage = 1 Then
      Call PSC("E8", g請求書.g売上 + g請求書.g消費税)
      Call PSC("M8", "(本体 \" & g請求書.g売上.ToString("#,###") & "- 税 \" & g請求書.g消費税.ToString("#,###") & ")")
    Else
      Call PSC("E8", "-")
      Call PSC("M8", "-")
      Call PSC("B9", "-")
    End If

    ' The B12:AG39 range is blanked on every header call.
    Call PSC("B12:AG39", "")

    gCmd.Dispose()

    gCn.Close()
    gCn.Dispose()

  End Sub
#End Region

#Region "明細部印刷ルーチン"
  ''' <summary>
  ''' 明細部出力
  ''' </summary>
  ''' <param name="aPos"></param>
  ''' <remarks></remarks>
  Public Overrides Sub PrintOutDetail(aPos As Integer)

    ' Unlike the delivery slip, aPos is used directly as the sheet row, with no offset.
    Call PSC("B" & aPos.ToString, GVI(rs.Item("伝票番号")))
    Call PSC("D" & aPos.ToString, rs.Item("納入日"))
    Call PSC("F" & aPos.ToString, GF(rs.Item("図番")))
    Call PSC("P" & aPos.ToString, GF(rs.Item("品名")))
    Call PSC("Z" & aPos.ToString, GVD(rs.Item("数量")))
    Call PSC("AB" & aPos.ToString, GetCombo("単位", GVI(rs.Item("単位"))))
    Call PSC("AC" & aPos.ToString, GVD(rs.Item("単価")))
    Call PSC("AG" & aPos.ToString, GVD(rs.Item("金額")))

  End Sub
#End Region

End Class
