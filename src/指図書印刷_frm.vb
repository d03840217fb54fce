''' <summary>
''' Prints one production instruction sheet for a given 製番. PrintOut stores the number and may ask
''' for a printer. PrintOutSub then opens the 製造指図書 template, fills it from 会社 and 指図, and publishes
''' and finishes it.
''' </summary>
Public Class 指図書印刷_frm

  Public p製番 As Integer

#Region "単票印刷"
  Public Sub PrintOut(ByVal a製番 As Integer)

    p製番 = a製番

    ' With gPort 1 a printer dialog is shown; if it returns False, nothing is printed and the
    ' default printer is not reset.
    If gPort = 1 Then
      If ShowPrinterDialog() = False Then
        Exit Sub
      End If
    End If

    Call PrintOutSub()

    If gPort = 1 Then
      Call ResetDefaultPrinter()
    End If

  End Sub

#End Region

#Region "印刷実行"
  ''' <summary>
  ''' 抽出データを印刷
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub PrintOutSub()
    '変数宣言
    Dim gCn As OleDb.OleDbConnection = New OleDb.OleDbConnection
    Dim gCmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
    Dim dR As OleDb.OleDbDataReader
    Dim sSQL As String

    Call DbCn(gCn, gCmd)

    '製造指図書様紙をOPEN
    Call PrtInit("製造指図書")

    sSQL = "SELECT * FROM 会社"

    gCmd.CommandText = sSQL
    dR = gCmd.ExecuteReader

    If dR.Read Then
      Call PrtSetCell("U2", GF(dR.Item("名称")))
    End If

    dR.Close()

    ' If no 指図 row matches, the sheet prints with only the company name filled in.
    sSQL = "SELECT * FROM 指図 WHERE 製番=" & p製番.ToString

    gCmd.CommandText = sSQL
    dR = gCmd.ExecuteReader

    If dR.Read Then
      Call PrtSetCell("D2", p製番)
      ' Dates that fail IsValidDate are printed as empty text instead of the stored value.
      If IsValidDate(dR.Item("受注日")) Then
        Call PrtSetCell("B4", dR.Item("受注日"))
      Else
        Call PrtSetCell("B4", "")
      End If
      If IsValidDate(dR.Item("納期")) Then
        Call PrtSetCell("G4", dR.Item("納期"))
      Else
        Call PrtSetCell("G4", "")
      End If
      Call PrtSetCell("L4", GF(dR.Item("受注番号")))
      Call PrtSetCell("U4", GetRyaku("得意先", GVI(dR.Item("得意先"))))
      Call PrtSetCell("B6", GF(dR.Item("材質")))
      Call PrtSetCell("G6", GVD(dR.Item("数量")) & " " & GetCombo("単位", GVI(dR.Item("単位"))))
      Call PrtSetCell("L6", GF(dR.Item("図番")))
      Call PrtSetCell("U6", GF(dR.Item("品名")))
      Call PrtSetCell("B8", GF(dR.Item("備考")))
    End If

    dR.Close()

    gCmd.Dispose()

    gCn.Close()
    gCn.Dispose()

    ' The connection is already closed at this point; PrtPublish must come before PrtDone.
    Call PrtPublish()
    Call PrtDone()

  End Sub

#End Region

End Class
