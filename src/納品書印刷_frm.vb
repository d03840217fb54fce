''' <summary>
''' Prints a delivery slip for one slip number. It first counts the slip's 売上 rows, then hands those
''' rows, ordered by 枝, to Publish納品書 with nine lines per page.
''' </summary>
Public Class 納品書印刷_frm

  Public g伝票番号 As Integer

#Region "単票印刷"
  Public Sub PrintOut(ByVal a伝票番号 As Integer)

    '-------------------------------------------------------------------------------
    '-- 変数宣言
    '-------------------------------------------------------------------------------
    Dim gCn As OleDb.OleDbConnection = New OleDb.OleDbConnection
    Dim gCmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
    Dim dR As OleDb.OleDbDataReader
    Dim sSQL As String

    g伝票番号 = a伝票番号

    Call DbCn(gCn, gCmd)

    '納品書が複数頁に渡るかをチェック
    sSQL = "SELECT COUNT(*) AS tCnt FROM 売上 WHERE 伝票番号=" & a伝票番号

    gCmd.CommandText = sSQL
    dR = gCmd.ExecuteReader

    If dR.Read Then
      ' More than nine rows means more than one page, which matches the 9 lines per page given to
      ' PrLstInit; for example, 10 rows sets the flag.
      g複数頁 = IIf(GVI(dR.Item("tCnt")) > 9, True, False)
    End If

    dR.Close()

    gCmd.Dispose()

    gCn.Close()
    gCn.Dispose()

    Call PrintOutSub()

  End Sub

  ''' <summary>
  ''' Publish納品書 reads this through g納品書印刷 to decide whether to add the page suffix to the slip
  ''' number.
  ''' </summary>
  Public g複数頁 As Integer = 0

#End Region

#Region "印刷実行"
  ''' <summary>
  ''' 抽出データを印刷
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub PrintOutSub()

    gCn = New OleDb.OleDbConnection
    gCn.ConnectionString = CnStr()
    gCn.Open()

    Dim aPrt = New Publish納品書

    Call aPrt.PrLstInit("SELECT * FROM 売上 " & _
                        " WHERE 伝票番号=" & g伝票番号.ToString & _
                        " ORDER BY 枝", "納品書", 1, 9)

    Call aPrt.PrLstPublish()

    gCn.Close()
    gCn.Dispose()

  End Sub

#End Region

End Class
