''' <summary>
''' Fills a delivery-slip sheet that repeats the same slip three times down the page, 19 rows apart.
''' PrintOutHead writes the slip number, the company details from 会社, and the customer and delivery
''' date from 売上 into each copy. It reads the slip number and the multi-page flag through g納品書印刷.
''' PrintOutDetail writes one line item from rs into the matching row of all three copies, so rs
''' must already be on the current row when it is called.
''' </summary>
Public Class Publish納品書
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

    ' When the slip has more than nine lines, the number gets a page suffix: slip 123 on page 2
    ' prints "No.123-2", and a single-page slip prints just "No.123".
    If Not g納品書印刷.g複数頁 Then
      Call PSC("Z2", "No." & g納品書印刷.g伝票番号.ToString)
      Call PSC("Z21", "No." & g納品書印刷.g伝票番号.ToString)
      Call PSC("Z40", "No." & g納品書印刷.g伝票番号.ToString)
    Else
      Call PSC("Z2", "No." & g納品書印刷.g伝票番号.ToString & "-" & aPage.ToString)
      Call PSC("Z21", "No." & g納品書印刷.g伝票番号.ToString & "-" & aPage.ToString)
      Call PSC("Z40", "No." & g納品書印刷.g伝票番号.ToString & "-" & aPage.ToString)
    End If

    ' Only the first 会社 row is used; if there is none, the company cells are left unchanged.
    sSQL = "SELECT * FROM 会社"

    gCmd.CommandText = sSQL
    dR = gCmd.ExecuteReader

    If dR.Read Then
      Call PSC("S3", GF(dR.Item("名称")))
      Call PSC("S4", GF(dR.Item("住所１")) & GF(dR.Item("住所２")))
      Call PSC("S5", "電話 " & GF(dR.Item("電話")))
      Call PSC("S22", GF(dR.Item("名称")))
      Call PSC("S23", GF(dR.Item("住所１")) & GF(dR.Item("住所２")))
      Call PSC("S24", "電話 " & GF(dR.Item("電話")))
      Call PSC("S41", GF(dR.Item("名称")))
      Call PSC("S42", GF(dR.Item("住所１")) & GF(dR.Item("住所２")))
      Call PSC("S43", "電話 " & GF(dR.Item("電話")))
    End If

    dR.Close()

    ' The first 売上 row of the slip supplies the customer and the delivery date, which all of its
    ' lines share.
    sSQL = "SELECT * FROM 売上 WHERE 伝票番号=" & g納品書印刷.g伝票番号

    gCmd.CommandText = sSQL
    dR = gCmd.ExecuteReader

    If dR.Read Then
      Call PSC("B3", sp.Get得意先名称(GVI(dR.Item("得意先"))))
      Call PSC("M5", DateFormat(dR.Item("納入日"), 0))
      Call PSC("B22", sp.Get得意先名称(GVI(dR.Item("得意先"))))
      Call PSC("M24", DateFormat(dR.Item("納入日"), 0))
      Call PSC("B41", sp.Get得意先名称(GVI(dR.Item("得意先"))))
      Call PSC("M43", DateFormat(dR.Item("納入日"), 0))
    End If

    dR.Close()

    gCmd.Dispose()

    gCn.Close()
    gCn.Dispose()

    ' These ranges are blanked on every header call, after the database values have been written.
    Call PSC("B9:Z16", "")
    Call PSC("B23:Q23", "")

  End Sub
#End Region

#Region "明細部印刷ルーチン"
  Public Overrides Sub PrintOutDetail(aPos As Integer)

    Dim aRow As Integer

    ' Offsets 7, 26 and 45 place the item in each of the three copies; for example, aPos 1 lands
    ' in rows 8, 27 and 46.
    aRow = aPos + 7
    Call PSC("B" & aRow.ToString, GF(rs.Item("図番")))
    Call PSC("L" & aRow.ToString, GF(rs.Item("品名")))
    Call PSC("S" & aRow.ToString, GVD(rs.Item("数量")))
    Call PSC("U" & aRow.ToString, GetCombo("単位", GVI(rs.Item("単位"))))
    Call PSC("V" & aRow.ToString, GVD(rs.Item("単価")))
    Call PSC("Z" & aRow.ToString, GVD(rs.Item("金額")))

    aRow = aPos + 26
    Call PSC("B" & aRow.ToString, GF(rs.Item("図番")))
    Call PSC("L" & aRow.ToString, GF(rs.Item("品名")))
    Call PSC("S" & aRow.ToString, GVD(rs.Item("数量")))
    Call PSC("U" & aRow.ToString, GetCombo("単位", GVI(rs.Item("単位"))))
    Call PSC("V" & aRow.ToString, GVD(rs.Item("単価")))
    Call PSC("Z" & aRow.ToString, GVD(rs.Item("金額")))

    aRow = aPos + 45
    Call PSC("B" & aRow.ToString, GF(rs.Item("図番")))
    Call PSC("L" & aRow.ToString, GF(rs.Item("品名")))
    Call PSC("S" & aRow.ToString, GVD(rs.Item("数量")))
    Call PSC("U" & aRow.ToString, GetCombo("単位", GVI(rs.Item("単位"))))

  End Sub
#End Region

End Class
