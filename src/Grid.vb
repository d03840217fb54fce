''' <summary>
''' Keeps a table of up to 100 column descriptors for a DataGridView and uses it to build the
''' headers, normalize edited cell values and move between cells. Callers run Init first, which
''' stores the list box and the append flag and empties the table. They then call AddLst once per
''' column in display order and then LSTMakeHeader, so grid column i is always described by
''' DTLST(i). The move methods skip columns whose rStp is False and set the grid's ImeMode from
''' rIME. For columns whose rCT is "C" they fill the shared list box from a database query and place
''' it under or above the cell, using the form saved by LSTMakeHeader.
''' </summary>
Module Grid
    ''' <summary>
    ''' Fixed slots 0 to 99, filled from index 0 by AddLst, and dCntLST holds how many are in use.
    ''' </summary>
    Public DTLST(99) As DetailRecLST
    Private dCntLST As Integer
    Public pForm As Form
    Public pLBox As ListBox
    ''' <summary>
    ''' When False, moving right past the last column of the last row appends a new row (see
    ''' LSTCRLF).
    ''' </summary>
    Private pNotApndLine As Boolean
    ''' <summary>
    ''' rFmt is either a Format pattern or a code whose first character SaveList checks. rAln is
    ''' "L", "R" or "C". rStp marks columns that navigation stops on, and rIME holds an ImeMode
    ''' value.
    ''' </summary>
    Structure DetailRecLST
        Dim rLbl As String
        Dim rFmt As String
        Dim rWid As Integer
        Dim rAln As String
        Dim rStp As Boolean
        Dim rCT As String
        Dim rIME As Integer
    End Structure

    Public Sub Init(ByVal aLBox As ListBox, ByVal aNotApndLine As Boolean)
        Dim i As Integer

        pLBox = aLBox
        pNotApndLine = aNotApndLine

        For i = 0 To 99
            DTLST(i).rLbl = ""
            DTLST(i).rFmt = ""
            DTLST(i).rAln = ""
            DTLST(i).rWid = 0
            ' Columns default to being navigation stops unless a later AddLst clears rStp.
            DTLST(i).rStp = True
            DTLST(i).rCT = ""
        Next i
        dCntLST = 0
    End Sub

    ''' <summary>
    ''' Copies the descriptor into the next free slot and advances the count, so the call order sets
    ''' the column order.
    ''' </summary>
    Public Sub AddLst(ByVal x As grid.DetailRecLST)
        DTLST(dCntLST).rLbl = x.rLbl
        DTLST(dCntLST).rFmt = x.rFmt
        DTLST(dCntLST).rAln = x.rAln
        DTLST(dCntLST).rWid = x.rWid
        DTLST(dCntLST).rStp = x.rStp
        DTLST(dCntLST).rCT = x.rCT
        DTLST(dCntLST).rIME = x.rIME
        dCntLST = dCntLST + 1
    End Sub

    Public Sub LSTMakeHeader(ByVal aForm As Form, ByVal aList As DataGridView)
        Dim i As Integer
        pForm = aForm
        ' Setting ColumnCount adds or removes columns to match the table. An rAln other than L, R
        ' or C keeps the grid's default alignment.
        aList.ColumnCount = dCntLST
        For i = 0 To dCntLST - 1
            aList.Columns(i).HeaderText = DTLST(i).rLbl
            aList.Columns(i).Width = DTLST(i).rWid
            Select Case DTLST(i).rAln
                Case "L"
                    aList.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Case "R"
                    aList.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Case "C"
                    aList.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            End Select
        Next i
    End Sub

    ''' <summary>
    ''' Rewrites the current cell according to the first character of its column's rFmt. "S" keeps
    ''' the text, "D" turns an accepted date into yyyy/MM/dd or clears it, and "@" list-box codes
    ''' are left alone. Any other rFmt is used as a Format pattern on the S2ND result, so with
    ''' "#,##0" and a value of 1234 the cell becomes "1,234".
    ''' </summary>
    Public Sub SaveList(ByVal aList As DataGridView)
        Dim x As Integer
        Dim y As Integer
        Dim aDAT As DateTime

        x = aList.CurrentCellAddress.X
        y = aList.CurrentCellAddress.Y

        Select Case DTLST(x).rFmt.Substring(0, 1)
            Case "S"
            Case "D"
                If IsValidDate(aList.Item(x, y).Value) = True Then
                    aDAT = CDate(aList.Item(x, y).Value)
                    aList.Item(x, y).Value = aDAT.ToString("yyyy/MM/dd")
                Else
                    aList.Item(x, y).Value = ""
                End If
            Case "@"
                Exit Sub
            Case Else
                aList.Item(x, y).Value = Format(S2ND(CStr(aList.Item(x, y).Value)), DTLST(x).rFmt)
        End Select
    End Sub

    Public Sub LstMoveRight(ByVal aList As DataGridView)
        Dim x As Integer
        Dim y As Integer


        y = aList.CurrentCellAddress.Y
        ' Scans rightward for the next stop column. For example, with rStp True, False, True
        ' starting at column 0, column 1 is skipped and column 2 is chosen.
        x = aList.CurrentCellAddress.X + 1
        Do
            If x >= aList.ColumnCount Then
                ' No stop column remains on this row, so control wraps to the first stop column of
                ' the next row.
                LSTCRLF(aList)
                Exit Sub
            End If
            If DTLST(x).rStp Then
                Exit Do
            End If
            x = x + 1
        Loop

        SetNewCell(x, y, aList)

    End Sub

    Public Sub LstMoveLeft(ByVal aList As DataGridView)
        Dim x As Integer
        Dim y As Integer

        y = aList.CurrentCellAddress.Y
        x = aList.CurrentCellAddress.X - 1

        ' From column 0 the cursor stays at 0, and the loop accepts column 0 even when its rStp is
        ' False, so leftward moves never wrap to the previous row.
        If x < 0 Then
            x = 0
        End If

        While x <> 0
            If DTLST(x).rStp = True Then
                Exit While
            End If
            x = x - 1
        End While

        SetNewCell(x, y, aList)
    End Sub

    Public Sub LstMoveUp(ByVal aList As DataGridView)
        Dim x As Integer
        x = aList.CurrentCellAddress.X
        ' Up and down keep the column and stop at the first or last row without adding rows.
        If aList.CurrentCellAddress.Y = 0 Then Exit Sub

        SetNewCell(x, aList.CurrentCellAddress.Y - 1, aList)
    End Sub

    Public Sub LstMoveDown(ByVal aList As DataGridView)
        Dim x As Integer
        Dim y As Integer

        x = aList.CurrentCellAddress.X
        y = aList.CurrentCellAddress.Y
        If y = aList.RowCount - 1 Then Exit Sub

        SetNewCell(x, aList.CurrentCellAddress.Y + 1, aList)
    End Sub

    Private Sub LSTCRLF(ByVal aList As DataGridView)
        Dim x As Integer

        ' x starts at 0, so this finds the first column with rStp True.
        While DTLST(x).rStp = False
            x = x + 1
        End While
        If pNotApndLine = False Then
            If aList.CurrentCellAddress.Y = aList.RowCount - 1 Then
                ' The row is appended before the move so that Y+1 exists when SetNewCell indexes
                ' it.
                aList.RowCount = aList.RowCount + 1
            End If
        End If

        If pNotApndLine = False Then
            SetNewCell(x, aList.CurrentCellAddress.Y + 1, aList)
        Else
            ' Without appending, the last row returns to its own first stop column.
            If aList.CurrentCellAddress.Y = aList.RowCount - 1 Then
                SetNewCell(x, aList.CurrentCellAddress.Y, aList)
            Else
                SetNewCell(x, aList.CurrentCellAddress.Y + 1, aList)
            End If
        End If
    End Sub

    ''' <summary>
    ''' rIME ImeMode.Disable or any unlisted value leaves the grid's ImeMode unchanged.
    ''' </summary>
    Private Sub SetNewCell(ByVal x As Integer, ByVal y As Integer, ByVal aList As DataGridView)


        aList.CurrentCell = aList.Item(x, y)

        ' Focus goes back to the grid so typing reaches the newly selected cell.
        aList.Focus()

        Select Case DTLST(x).rIME
            Case ImeMode.Off
                aList.ImeMode = ImeMode.Off
            Case ImeMode.Disable
            Case ImeMode.Hiragana
                aList.ImeMode = ImeMode.Hiragana
            Case ImeMode.Katakana
                aList.ImeMode = ImeMode.Katakana
            Case ImeMode.KatakanaHalf
                aList.ImeMode = ImeMode.KatakanaHalf
        End Select
        ' List-box columns show the list box over the newly selected cell after it is selected.
        If DTLST(x).rCT = "C" Then
            SetLBox(aList)
        End If
    End Sub

    ''' <summary>
    ''' Does the same work for the cell that is already current, without moving. A "C" column gets
    ''' the list box and not an ImeMode change.
    ''' </summary>
    Public Sub IsLBox(ByVal aList As DataGridView)
        Dim x As Integer
        x = aList.CurrentCellAddress.X
        If DTLST(x).rCT = "C" Then
            SetLBox(aList)
        Else
            Select Case DTLST(x).rIME
                Case ImeMode.Off
                    aList.ImeMode = ImeMode.Off
                Case ImeMode.Disable
                Case ImeMode.Hiragana
                    aList.ImeMode = ImeMode.Hiragana
                Case ImeMode.Katakana
                    aList.ImeMode = ImeMode.Katakana
                Case ImeMode.KatakanaHalf
                    aList.ImeMode = ImeMode.KatakanaHalf
            End Select
        End If
    End Sub

    Private Sub SetLBox(ByVal aList As DataGridView)
        Dim x As Integer
        Dim y As Integer
        Dim Cnt As Integer
        Dim pData As String
        Dim ca As Rectangle

        x = aList.CurrentCellAddress.X
        y = aList.CurrentCellAddress.Y

        pData = CStr(aList.Item(x, y).Value)
        Call SetLBoxItems(aList)
        ca = aList.GetCellDisplayRectangle(x, y, True)
        ' Cnt is the list box bottom if placed below the cell. With grid Top 40, cell top 100,
        ' height 20 and list height 120 it is 280. A taller form puts the box at 160, otherwise at
        ' 40+100-120=20, above the cell.
        Cnt = aList.Top + ca.Top + ca.Height + pLBox.Height

        If pForm.Height > Cnt Then
            pLBox.Top = aList.Top + ca.Top + ca.Height
        Else
            pLBox.Top = aList.Top + ca.Top - pLBox.Height
        End If
        pLBox.Left = aList.Left + ca.Left
        pLBox.Width = ca.Width
        ' Non-empty cell text selects the matching item through Text, and empty text clears the
        ' selection.
        If pData <> "" Then
            pLBox.Text = pData
        Else
            pLBox.SelectedIndex = -1
        End If
        pLBox.Visible = True
        pLBox.Focus()
    End Sub
    Private Sub SetLBoxItems(ByVal aList As DataGridView)
        Dim cn As New OleDb.OleDbConnection
        Dim com As New OleDb.OleDbCommand
        Dim pSQL As String
        Dim dr As OleDb.OleDbDataReader


        Call DbCn(cn, com)

        With DTLST(aList.CurrentCellAddress.X)
            Select Case .rFmt
                Case "@単位"
                    pLBox.Items.Clear()
                    pSQL = "SELECT * FROM 区分 WHERE 項目='単位' ORDER BY 番号"
                    com.CommandText = pSQL
                    dr = com.ExecuteReader
                    While dr.Read
                        pLBox.Items.Add(GF(dr("内容")))
                    End While
                    dr.Close()
            End Select
            com.Dispose()
            cn.Close()
            cn.Dispose()
        End With
    End Sub

End Module
