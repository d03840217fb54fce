''' <summary>
''' Drives Excel through late-bound COM automation to fill and output report templates, plus a
''' second, independent path that builds a fresh sheet and saves it. The template path needs this
''' order: PrtInit opens the template and stores the application in EXL and the workbook in WST, the
''' PrtSet and cell helpers write to the sheet named Sheet1, PrtPublish prints, previews or saves
''' according to gPort, and PrtDone quits Excel and releases both objects. InitExcel, PutCell,
''' SetFormat and DoneExcel instead share a caller-held object passed as x. GetDateString supplies
''' timestamps for saved file names.
''' </summary>
Module Excel
    Dim EXL As Object
    Dim WST As Object
    Public gSaveAsName As String
    Dim pFile As String
    Public gPort As Integer

    Public Sub PrtInit(ByRef aFile As String)
        Dim pwd As String

        Dim wbs As Object

        '初期設定
        pwd = CurDir()

        ' The template path is built from the current directory, so whatever CurDir returns at
        ' call time decides which Prt folder is used.
        pFile = pwd & "\Prt\" & aFile & ".xls"
        EXL = CreateObject("Excel.application")
        wbs = EXL.workbooks
        WST = wbs.Open(pFile)

        ' Port 2 is the preview mode in PrtPublish, so Excel is shown as soon as the template is
        ' open.
        If gPort = 2 Then EXL.Visible = True

    End Sub

    Public Sub PrtSetCell(ByRef aPos As String, ByRef aValue As String)

        EXL.worksheets("Sheet1").Range(aPos).Value = aValue

    End Sub


    Public Sub CellCopy(ByRef aPosTo As String, ByRef aPosFrom As String)
        '同じシートで行う
        EXL.worksheets("Sheet1").Range(aPosTo).Value = EXL.worksheets("Sheet1").Range(aPosFrom).Value
    End Sub


    ''' <summary>
    ''' Example: aPosFrom "B2" and aPosTo "B9" write =SUM(B2:B9). Mode 0 shows a zero total as 0,
    ''' while the other format leaves a zero total blank.
    ''' </summary>
    Public Sub PrtSetSum(ByRef aPosTo As String, ByRef aPosFrom As String, ByRef aPosSum As String, ByRef aMode As Short)
        If aMode = 0 Then
            EXL.worksheets("Sheet1").Range(aPosSum).NumberFormat = "##,###,##0"
        Else
            EXL.worksheets("Sheet1").Range(aPosSum).NumberFormat = "##,###,###"
        End If
        EXL.worksheets("Sheet1").Range(aPosSum).Formula = "=SUM(" & aPosFrom & ":" & aPosTo & ")"
    End Sub


    Public Sub PrtSetStrSum(ByRef aPosSTR As String, ByRef aPosSum As String, ByRef aMode As Short)
        '数式の場所を指定するので数式を書き込む
        If aMode = 0 Then
            EXL.worksheets("Sheet1").Range(aPosSum).NumberFormat = "##,###,##0"
        Else
            EXL.worksheets("Sheet1").Range(aPosSum).NumberFormat = "##,###,###"
        End If
        EXL.worksheets("Sheet1").Range(aPosSum).Formula = aPosSTR
    End Sub


    Public Function GetCell(ByRef aPos As String)

        Return EXL.worksheets("Sheet1").Range(aPos).Value

    End Function

    Public Sub PrtSetCellPos(ByRef aCol As String, ByRef aRow As Short, ByRef aValue As String)

        Dim wos As String
        ' Str puts a leading space before positive numbers, which Trim removes, so "C" and 12 give
        ' "C12".
        wos = aCol & Trim(Str(aRow))

        PrtSetCell(wos, aValue)
    End Sub

    Public Sub PrtSetMerge(ByRef aPos As String, ByRef aVal As Boolean)

        WST.worksheets("Sheet1").Range(aPos).MergeCells = aVal

    End Sub

    Public Sub PrtSetAlign(ByVal aPos As String, ByVal aVal As Integer)

        EXL.worksheets("Sheet1").Range(aPos).HorizontalAlignment = aVal

    End Sub

    Public Sub PrtPublish()

        Select Case gPort
            Case 1
                WST.PrintOut()

            Case 2
                EXL.visible = True
                EXL.windowstate = -4140
                EXL.windowstate = -4143
                WST.printpreview()

            Case 3
                WST.Application.displayalerts = False
                ' Alerts are turned off first so SaveAs does not stop on a prompt. The target
                ' folder comes from Get機能(104), and the file name ends in a 14-digit timestamp.
                Dim saveFile As String = database.Get機能(104) & "\" & gSaveAsName & GetDateString() & ".xls"
                WST.SaveAs(saveFile)

        End Select
    End Sub

    Public Sub PrtDone()
        WST.Application.displayalerts = False
        WST.Application.Quit()
        'close some variables
        EXL = Nothing
        WST = Nothing
        System.Windows.Forms.Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Converts column letters to a zero-based index, adds h columns and v rows, then converts
    ''' back. Example: "AB", row 3, h 1, v 2 gives index 27, then 28, which is 1 and 2, so the
    ''' result is "AC5". Only one- or two-letter columns are read.
    ''' </summary>
    Public Function ShiftCell(ByVal aCol As String, ByVal aRow As Integer, ByVal h As Integer, ByVal v As Integer) As String

        Dim rCol As Integer
        Dim ChrCol1 As String
        Dim ChrCol2 As String
        Dim temp As Integer
        Dim temp1 As Integer
        Dim temp3 As Integer

        '終わりの文字位置を求める
        If Len(aCol) = 1 Then
            rCol = Asc(aCol) - 65
        Else
            ChrCol1 = Left(aCol, 1)
            ChrCol2 = Right(aCol, 1)
            rCol = (Asc(ChrCol1) - 65 + 1) * 26 + (Asc(ChrCol2) - 65)
        End If
        rCol = rCol + h
        temp = Int(rCol / 26)
        temp1 = rCol Mod 26
        If temp <> 0 Then
            ShiftCell = (Chr(temp + 65 - 1)) & (Chr(temp1 + 65))
        Else
            ShiftCell = (Chr(temp1 + 65))
        End If
        temp3 = aRow + v
        ShiftCell = ShiftCell & temp3.ToString
    End Function

    Public Sub InitExcel(ByRef x As Object, ByRef aFlg As Boolean)
        aFlg = False
        ' This local EXL hides the module field, so the template state is never touched here.
        Dim EXL As Object

        On Error GoTo L0

        x = CreateObject("Excel.Sheet")
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        'Visible
        x.Application.Visible = False

        'エクセル起動の確認を始める場合（動作がゆっくり）
        EXL = x.worksheets.Application
        ' Writing one cell confirms that automation really works. Any failure jumps to L0.
        EXL.Cells(1, 1).Value = " "
        Exit Sub

L0: :
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ' Error 429 and errors 438 and 1000 each show a message, set aFlg and return. Every other
        ' error resumes at the statement after the failing one.
        Select Case Err.Number
            Case 429
                MsgBox("エクセルがインストールされていません。")
                aFlg = True
                Exit Sub
        End Select
        If Err.Number <> 438 And Err.Number <> 1000 Then
        Else
            MsgBox("エクセルのバージョンが異なります。")
            aFlg = True
            Exit Sub
        End If
        Resume Next
    End Sub

    Public Sub PutCell(ByRef x As Object, ByRef i As Integer, ByRef j As Integer, ByRef aValue As Object)
        x.worksheets.Application.cells(i, j).value = aValue
    End Sub

    Public Sub SetFormat(ByRef x As Object, ByRef i As Short, ByRef j As Short, ByRef aValue As Object)
        x.worksheets.Application.cells(i, j).NumberFormat = aValue
    End Sub

    Public Sub DoneExcel(ByRef x As Object, ByRef aName As String)
        Dim TMPPath As String
        Dim FullPath As String
        TMPPath = ""

        x.Application.Visible = True

        If Dir("PathExcel", FileAttribute.Normal) = "PathExcel" Then
            ' The first value in the PathExcel file is prepended directly to the file name, so it
            ' must end with its own separator. With no file, the save goes to a bare relative
            ' name.
            FileOpen(1, "PathExcel", OpenMode.Input)
            Input(1, TMPPath)
            FileClose(1)
        Else
            TMPPath = ""
        End If
        FullPath = TMPPath & aName & GetDateString() & ".xls"
        x.SaveAs(FullPath)

        x.Application.Quit()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Public Function GetDateString() As String
        Dim wk2 As String

        Dim wkDay As Integer
        wkDay = DateAndTime.Day(Now)

        ' Builds yyyyMMddHHmmss from separate clock reads. The day is taken from Now and the other
        ' parts from Today and TimeOfDay.
        wk2 = Format(Year(Today), "0000") & Format(Month(Today), "00") & Format(wkDay, "00") & Format(Hour(TimeOfDay), "00") & Format(Minute(TimeOfDay), "00") & Format(Second(TimeOfDay), "00")
        GetDateString = wk2

    End Function

    Public Sub MakeClipBoard(ByVal aList As System.Windows.Forms.DataGridView)

        ' All cells are selected with header text included, copied, then deselected, and the user
        ' is told to paste into Excel as text.
        aList.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText

        aList.SelectAll()
        '選択されたセルをクリップボードにコピーする
        System.Windows.Forms.Clipboard.SetDataObject(aList.GetClipboardContent())
        aList.ClearSelection()
        Utility.Alert("エクセルに貼りつけて下さい。" & vbNewLine & "エクセルで[形式を選択して貼付け-テキスト]を選択します。")

    End Sub

End Module
