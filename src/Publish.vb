''' <summary>
''' Fills an Excel template with the rows of a database query, then prints it, previews it or saves
''' it, depending on gPort. Subclasses write the cells by overriding the head, detail and footer
''' hooks. PrLstInit followed by PrLstPublish spreads the records over pages of a fixed row count,
''' reopening the template for each page and finishing each page with Done. PrLstInit1Sheet followed
''' by PrLstPublish1Sheet instead resizes the detail area of one sheet to the record count and
''' writes every record in one pass. The Excel objects, the open reader and the record counters are
''' shared fields that the Init calls set and Done releases.
''' </summary>
Public Class Publish
	Private EXL
	Private WST
	Private pMaxLCnt As Integer
    Private pPosition As Integer
    Private pレコード数 As Integer
    Private pレコード位置 As Integer
    Private pFile As String
	Private cmd As New OleDb.OleDbCommand
    Public rs As OleDb.OleDbDataReader

    Public Sub PrLstInit(ByVal SQL As String, ByVal aFile As String, ByVal aTop As Integer, ByVal aRow As Integer)
		' The records are counted before the reader opens, so the loop can tell which record is
		' the last one and print the footer there.
		pレコード数 = CountRecCn(gCn, SQL)
		cmd = gCn.CreateCommand
		cmd.CommandText = SQL
        rs = cmd.ExecuteReader
		Dim nowpath As String
        nowpath = CurDir()
        ' The template path is built from the current working directory, so it changes if that
        ' directory changes.
        pFile = nowpath & "\Prt\" & aFile & ".xls"
        ' With aTop 5 and aRow 30, pMaxLCnt is 26 and the details fill rows 5 to 30 of each page.
        pMaxLCnt = aRow - aTop + 1
        pPosition = aTop
    End Sub
    Private Sub ExOpen()
        EXL = CreateObject("Excel.application")
        WST = EXL.workbooks.Open(pFile)
    End Sub
    Public Sub PrLstPublish()
        Dim Page As Integer
        Dim ppos As Integer
        Dim i As Integer
        Page = 1
        i = 0
		pレコード位置 = 1
		Do While rs.Read
            '----- 複数シートに出力(印刷準備) -----'
			If i Mod pMaxLCnt = 0 Then
				ExOpen()
				PrintOutHead(Page)
                Page = Page + 1
            End If

            '========== データ出力 ==========''
            ppos = i Mod pMaxLCnt + pPosition
            PrintOutDetail(ppos)

			'---- ﾌｯﾀｰ 印刷 ----
			If pレコード位置 = pレコード数 Then
				PrintOutFooter
			End If
			
			'----- 複数シートに出力(印刷）-----'
			If i Mod pMaxLCnt = pMaxLCnt - 1 Then
				Done
			    If gPort = 2 Then		'プレビュー
                    PrevDLG_frm.Activate()
                    PrevDLG_frm.ShowDialog()
			        '印刷・プレビューダイアログのキャンセルボタン押下
			        If PrevDLG_frm.pFlg = False Then
                        rs.Close()	'== 追加:2011/06/14 ==
                        Exit Sub	'== 追加:2011/06/14 ==
			        End If
			    End If
			End If


            i = i + 1
            pレコード位置 = pレコード位置 + 1
        Loop
		'----- 最後に１度も印刷されていないとき -----'
		If (i Mod pMaxLCnt <> 0) And (i Mod pMaxLCnt <> pMaxLCnt) Then Done	'追加:2011/07/27
		rs.Close()
    End Sub
	''' <summary>
	''' These hooks are empty here and are called only while a workbook is open, so cell writes
	''' inside them reach the current page.
	''' </summary>
	Public Overridable Sub PrintOutHead(aPage As Integer)
	End Sub
	Public Overridable Sub PrintOutDetail(aPos As Integer)
	End Sub
	Public Overridable Sub PrintOutFooter()
	End Sub

    Public Sub PSC(ByRef aPos As String, ByRef aValue As String)
        EXL.worksheets("Sheet1").Range(aPos).Value = aValue
    End Sub
    Public Sub PrtSetMerge(ByRef aPos As String, ByRef aVal As Boolean)
        EXL.worksheets("Sheet1").Range(aPos).MergeCells = aVal
    End Sub
    Public Sub PrtPicture(ByVal aPos As String, ByVal aPic As String)
        ' A missing picture file is skipped without error.
        If Dir(aPic) = "" Then
            Exit Sub
        End If
        EXL.worksheets("Sheet1").Range(aPos).Select()
        ' The picture is inserted, cut and pasted back at aPos so it ends up anchored at that
        ' cell.
        EXL.ActiveSheet.Pictures.Insert(aPic).Select()
        EXL.Selection.Cut()
        EXL.Range(aPos).Select()
        EXL.ActiveSheet.Paste()
    End Sub
    Public Sub PrtSetAlign(ByVal aPos As String, ByVal aVal As Integer)
        Dim pVal As Integer
        ' Any aVal other than 1, 2 or 3 leaves pVal at 0.
        Select Case aVal
            Case 1 : pVal = -4131	'左詰め
            Case 2 : pVal = -4108	'中央
            Case 3 : pVal = -4152	'右詰め
        End Select
        EXL.worksheets("Sheet1").Range(aPos).HorizontalAlignment = pVal
    End Sub
    Public Sub PrtSetLine(ByVal aPos As String)

        EXL.worksheets("Sheet1").Range(aPos).borders(9).linestyle = 1		'実線（直線）

		EXL.worksheets("Sheet1").Range(aPos).borders(9).weight = 1			'細線
	End Sub
    ''' <summary>
    ''' gPort 1 prints, 2 previews, 3 saves and opens the output folder. Excel is then always quit
    ''' and released.
    ''' </summary>
    Public Sub Done()
        Select Case gPort
            Case 1		'ﾌﾟﾘﾝﾀｰ
                WST.PrintOut()
            Case 2		'ﾌﾟﾚﾋﾞｭｰ
                EXL.visible = True
                EXL.windowstate = -4140		'xlMinimized
                EXL.windowstate = -4143		'xlNormal
                WST.printpreview()
            Case 3
                WST.Application.displayalerts = False
                Dim fname As String
                ' The file name joins the folder, gSaveAsName and a date string, and that folder
                ' is then opened.
                fname = Get機能(104) & "\" & gSaveAsName & GetDateString() & ".xls"
                WST.SaveAs(fname)
                System.Diagnostics.Process.Start(Get機能(104))
        End Select
        ' Without this, quitting would prompt to save the changed workbook.
        WST.Application.displayalerts = False
        WST.Application.Quit()
        If System.Runtime.InteropServices.Marshal.IsComObject(WST) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(WST)
        If System.Runtime.InteropServices.Marshal.IsComObject(EXL) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(EXL)
        EXL = Nothing
        WST = Nothing
        System.Windows.Forms.Application.DoEvents() 'メッセージ・ループ
    End Sub
    Public Sub PrLstInit1Sheet(SQL As String, ByVal aFile As String, ByVal aTop As Integer, ByVal aRow As Integer)
        pレコード数 = CountRecCn(gCn, SQL)
        cmd = gCn.CreateCommand
        cmd.CommandText = SQL
        rs = cmd.ExecuteReader
        Dim nowpath As String
        nowpath = CurDir()
        pFile = nowpath & "\Prt\" & aFile & ".xls"
        ' Unlike PrLstInit, Excel opens here, because the rows are reshaped before publishing.
        ExOpen()
        Dim pPosition2 As String	'== 追加 2012/09/17 ==
        Dim delpos As String
        Dim copypos As String
        ' With aTop 5, aRow 30 and 10 records, the ranges are "7:29", "6:6" and "7:13".
        pPosition2 = aTop + 2.ToString & ":" & aRow - 1.ToString
        delpos = aTop + 1.ToString & ":" & aTop + 1.ToString
        copypos = aTop + 2.ToString & ":" & aTop + pレコード数 - 2.ToString
        '一旦以降をすべて削除
		EXL.worksheets("Sheet1").Rows(pPosition2).Select()
		' -4162 shifts cells up, so the template's last row moves up to aTop + 2.
		EXL.Selection.Delete(Shift:=-4162)

        ' Inserts pレコード数 - 3 copies of row aTop + 1, so the detail area spans pレコード数 rows.
        If pレコード数 > 3 Then

            EXL.worksheets("Sheet1").Rows(delpos).Select()
            EXL.Selection.Copy()

            EXL.worksheets("Sheet1").Rows(copypos).Select()
            EXL.Selection.Insert(Shift:=-4121)

            EXL.worksheets("Sheet1").Range("A1").Select()

        End If

        pPosition = aTop

    End Sub
    ''' <summary>
    ''' PrLstInit1Sheet must run first, since it opens Excel.
    ''' </summary>
    Public Sub PrLstPublish1Sheet()
        Dim pPos As Integer
        Dim i As Integer
        Dim Page As Integer

        Page = 1
        i = 0

        ' The header is written once, even when the query returns no rows, and Done still outputs
        ' that sheet.
        PrintOutHead(Page) 'ヘッダ

        Do While rs.Read = True
            ' Details go on consecutive rows from aTop, since the sheet was already sized to the
            ' record count.
            pPos = i + pPosition
            PrintOutDetail(pPos)
            i = i + 1
        Loop

        Done()

        rs.Close()
    End Sub

End Class
