' Shared helpers for the Windows Forms screens: lookups that fill and read combo boxes from the 区分
' code table or from any table with 番号 and 名称 columns, plus text-to-number and null conversion,
' rounding, period calculation and wrappers around the modal dialog forms. Each database helper
' creates its own OleDbConnection and command, hands them to DbCn, runs one query and reads its
' rows. It then closes and disposes the reader, command and connection, so no connection is held
' between calls. The Set* routines and the Get* functions work as inverse pairs: one turns a code
' into display text in a combo box, and the other turns the box's text back into the code. GF, GVI
' and GVD turn DBNull column values into empty text or zero, and PF writes a single space for
' empty text, which GF reads back as empty.
Imports System.Data.OleDb
Imports System
Imports System.Security
Imports System.Math

''' <summary>
''' Being a Module, its members are called unqualified from every form, and gIgnoreKD is one
''' process-wide flag shared by all of them.
''' </summary>
Module Utility

    '=================================================================================================
    '
    '                  コントロールグループの初期化
    '
    'aFrm : 処理対象のフォーム
    '=================================================================================================
    Sub ClearBox(ByVal aFrm As Form)
        ' Only the form's direct children are visited; controls inside a panel or group box sit in
        ' that container's own Controls collection and are left unchanged.
        For Each oControl As Control In aFrm.Controls
            If TypeOf oControl Is TextBox Then
                oControl.Text = ""
            End If
            If TypeOf oControl Is ComboBox Then
                CType(oControl, ComboBox).SelectedIndex = -1
            End If
            ' MaskedTextBox does not derive from TextBox, so it needs its own branch, and it is
            ' reset to the ___-____ pattern rather than to empty text.
            If TypeOf oControl Is MaskedTextBox Then
                oControl.Text = "___-____"
            End If
        Next
    End Sub

    '=================================================================================================
    '
    '                  コンボボックスへの区分のセット
    '
    'cbox : 対象のコンボボックス
    'aKoumoku : 項目名
    '=================================================================================================
    Sub SetKubun(ByVal cbox As ComboBox, ByVal aKoumoku As String)
        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim r As OleDbDataReader
        Dim SQL As String

        ' The reader is executed right after this call, so the code relies on DbCn leaving cn open
        ' and cmd attached to it.
        Call DbCn(cn, cmd)

        With cbox
            ' Items are cleared first so that repeated calls replace the list instead of appending
            ' to it.
            .Items.Clear()
            SQL = "SELECT * FROM 区分 WHERE 項目=? ORDER BY 番号"
            cmd.CommandText = SQL
            ' OleDb binds ? placeholders by position, not by name, so @項目 is only a label and
            ' parameters must be added in the order of the ? marks; a Nothing item name is sent as
            ' an empty string.
            cmd.Parameters.AddWithValue("@項目", If(aKoumoku, ""))
            r = cmd.ExecuteReader
            While r.Read
                ' GF turns a DBNull or single-space 内容 into empty text, so such rows still add a
                ' blank entry to the list.
                .Items.Add(GF(r("内容")))
            End While
            ' The reader is closed before the command and connection are released, because an open
            ' reader keeps the connection busy.
            r.Close()
        End With
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
    End Sub

    ''' <summary>
    ''' Same as SetKubun but with an extra condition joined to the WHERE clause as SQL text, so aWHR
    ''' must be a complete boolean expression; for example 番号&lt;10 gives WHERE 項目=? AND 番号&lt;10
    ''' ORDER BY 番号.
    ''' </summary>
    Sub SetKubunWHR(ByVal cbox As ComboBox, ByVal aKoumoku As String, ByVal aWHR As String)
        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim r As OleDbDataReader
        Dim SQL As String

        Call DbCn(cn, cmd)

        With cbox
            .Items.Clear()
            SQL = "SELECT * FROM 区分 WHERE 項目=? AND " & aWHR & " ORDER BY 番号"
            ' A new command is taken from cn here, so it starts with no parameters and is bound to
            ' the same connection.
            cmd = cn.CreateCommand
            cmd.CommandText = SQL
            cmd.Parameters.AddWithValue("@項目", If(aKoumoku, ""))
            r = cmd.ExecuteReader
            While r.Read
                .Items.Add(GF(r("内容")))
            End While
            r.Close()
        End With
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
    End Sub
    '=================================================================================================
    '
    '                  コンボボックスへのコードの指定による表示
    '
    'cbox : コンボボックスのインスタンス
    'aKoumoku : 項目名
    'aNo : コード
    '                                               
    '=================================================================================================
    Sub SetComboByItem(ByVal cbox As ComboBox, ByVal aKoumoku As String, ByVal aNo As Integer)
        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim r As OleDbDataReader
        Dim SQL As String
        Call DbCn(cn, cmd)

        ' aNo is an Integer, so its text is only digits and an optional sign; only 項目 goes through
        ' a parameter.
        SQL = "SELECT 内容 FROM 区分 " _
            & " WHERE 項目=? AND   番号=" & aNo.ToString
        cmd.CommandText = SQL
        cmd.Parameters.AddWithValue("@項目", If(aKoumoku, ""))
        r = cmd.ExecuteReader
        With cbox
            ' Only the first matching row is used. With no match, SelectedIndex -1 clears the
            ' selection, whereas SetComboByItemTBL writes empty text instead.
            If r.Read Then
                .Text = GF(r("内容"))
            Else
                .SelectedIndex = -1
            End If
        End With
        r.Close()

        cmd.Dispose()
        cn.Close()
        cn.Dispose()
    End Sub

    '=================================================================================================
    '
    '                  コンボボックスの選択名のコードへの変換
    '
    'cbox : コンボボックスのインスタンス
    'aKoumoku : 項目名
    '
    '戻り：項目に該当するコード、該当しない場合0を返す。                                               
    '=================================================================================================
    Function GetItemData(ByVal cbox As ComboBox, _
                         ByVal aKoumoku As String) As Integer
        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim r As OleDbDataReader
        Dim SQL As String
        Call DbCn(cn, cmd)
        ' 0 is the not-found result, so a row whose 番号 is 0 or NULL (GVI maps DBNull to 0) cannot
        ' be told apart from no match.
        GetItemData = 0
        SQL = "SELECT 番号 FROM 区分 " _
            & " WHERE 項目=? AND   内容=?"
        cmd.CommandText = SQL
        cmd.Parameters.AddWithValue("@項目", If(aKoumoku, ""))
        ' The box's current Text, not its selected item, is matched against 内容, so a value the
        ' user typed is looked up too; it fills the second ? because it is added second.
        cmd.Parameters.AddWithValue("@内容", cbox.Text)
        r = cmd.ExecuteReader
        If r.Read Then
            GetItemData = GVI(r("番号"))
        End If
        r.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
    End Function

    '=================================================================================================
    '
    '                  与えられた項目と表示名による番号の検索
    '
    'aKoumoku : 項目名
    'aStr : 表示名
    '
    '戻り：項目に該当する番号、項目、表示名に該当しない場合0を返す。                                               
    '=================================================================================================
    Function GetItemCode(ByVal aKoumoku As String, ByVal aStr As String) As Integer
        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim r As OleDbDataReader
        Dim SQL As String
        Call DbCn(cn, cmd)

        GetItemCode = 0
        SQL = "SELECT 番号 FROM 区分 " _
            & " WHERE 項目=? AND   内容=?"
        cmd.CommandText = SQL
        cmd.Parameters.AddWithValue("@項目", If(aKoumoku, ""))
        cmd.Parameters.AddWithValue("@内容", If(aStr, ""))
        r = cmd.ExecuteReader
        If r.Read Then
            GetItemCode = GVI(r("番号"))
        End If
        r.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
    End Function

    '=================================================================================================
    '
    '                  文字列の値をコード値に変換する
    '
    'aStr : 区分表に格納されている表示文字列
    '
    'aKoumoku : 検索する項目名
    '
    '戻り：項目に該当するコード、該当しない場合0を返す。                                               
    '=================================================================================================
    Function GetItemDataStr(ByVal aStr As String, ByVal aKoumoku As String) As Integer
        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim r As OleDbDataReader
        Dim SQL As String
        Call DbCn(cn, cmd)
        GetItemDataStr = 0
        SQL = "SELECT 番号 FROM 区分 " _
            & " WHERE 項目=? AND   内容=?"
        cmd.CommandText = SQL
        cmd.Parameters.AddWithValue("@項目", If(aKoumoku, ""))
        cmd.Parameters.AddWithValue("@内容", If(aStr, ""))
        r = cmd.ExecuteReader
        If r.Read Then
            GetItemDataStr = GVI(r("番号"))
        End If
        r.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
    End Function

    '=================================================================================================
    '
    '                  コードに該当する値を返す
    '
    'aKoumoku : 項目
    'aCode : コード
    '
    '戻り：項目に該当する表示データを返す。該当しない場合は「」を返す。
    '=================================================================================================
    Function GetCombo(ByVal aKoumoku As String, ByVal aCode As Integer) As String
        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim r As OleDbDataReader
        Dim SQL As String
        Call DbCn(cn, cmd)

        SQL = "SELECT 内容 FROM 区分 " _
            & " WHERE 項目=? AND   番号= " & aCode.ToString
        cmd.CommandText = SQL
        cmd.Parameters.AddWithValue("@項目", If(aKoumoku, ""))
        r = cmd.ExecuteReader
        If r.Read Then
            GetCombo = GF(r("内容"))
        Else
            GetCombo = ""
        End If
        r.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
    End Function

    '=================================================================================================
    '
    '                  コードに該当する注釈を返す
    '
    'aKoumoku : 項目
    'aCode : コード
    '
    '戻り：項目に該当する注釈を返す。該当しない場合は「」を返す。
    '=================================================================================================
    Function GetCombo注釈(ByVal aKoumoku As String, ByVal aCode As Integer) As String
        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim r As OleDbDataReader
        Dim SQL As String
        Call DbCn(cn, cmd)
        SQL = "SELECT 注釈 FROM 区分 " _
            & " WHERE 項目=? AND   番号= " & aCode.ToString
        cmd.CommandText = SQL
        cmd.Parameters.AddWithValue("@項目", If(aKoumoku, ""))
        r = cmd.ExecuteReader
        If r.Read Then
            GetCombo注釈 = GF(r("注釈"))
        Else
            GetCombo注釈 = ""
        End If
        r.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
    End Function

    '=================================================================================================
    '
    '                  コンボボックスへの区分のセット
    '
    'cbox : 対象のコンボボックス
    'aTbl : テーブル名
    '=================================================================================================
    Sub SetKubunTBL(ByVal cbox As ComboBox, ByVal aTbl As String)
        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim r As OleDbDataReader
        Dim SQL As String

        Call DbCn(cn, cmd)

        With cbox
            .Items.Clear()
            SQL = "SELECT * FROM " & aTbl & " ORDER BY 番号"
            cmd.CommandText = SQL
            r = cmd.ExecuteReader
            While r.Read
                .Items.Add(GF(r("名称")))
            End While
            r.Close()
        End With
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
    End Sub

    '=================================================================================================
    '
    '                  コンボボックスへのコードの指定による表示
    '
    'cbox : コンボボックスのインスタンス
    'aTbl : テーブル名
    'aNo : コード
    '                                               
    '=================================================================================================
    Sub SetComboByItemTBL(ByVal cbox As ComboBox, ByVal aTbl As String, ByVal aNo As Integer)
        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim r As OleDbDataReader
        Dim SQL As String
        Call DbCn(cn, cmd)


        ' Only the first row with that 番号 is shown, and when no row matches the box is left with
        ' empty text.
        SQL = "SELECT 名称 FROM " & aTbl & " WHERE 番号 =" & aNo.ToString
        cmd.CommandText = SQL
        r = cmd.ExecuteReader
        With cbox
            If r.Read Then
                .Text = GF(r("名称"))
            Else
                .Text = ""
            End If
        End With
        r.Close()

        cmd.Dispose()
        cn.Close()
        cn.Dispose()
    End Sub

    '=================================================================================================
    '
    '                  コンボボックスの選択名のコードへの変換
    '
    'cbox : コンボボックスのインスタンス
    'aTbl : テーブル名
    '
    '戻り：項目に該当するコード、該当しない場合0を返す。                                               
    '=================================================================================================
    Function GetItemDataTBL(ByVal cbox As ComboBox, ByVal aTbl As String) As Integer
        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim r As OleDbDataReader
        Dim SQL As String
        Call DbCn(cn, cmd)
        ' Returns the 番号 of the first row whose 名称 equals the box text, or 0 when nothing matches
        ' or the 番号 is NULL.
        GetItemDataTBL = 0
        SQL = "SELECT 番号 FROM " & aTbl & " WHERE 名称=?"
        cmd.CommandText = SQL
        cmd.Parameters.AddWithValue("@名称", cbox.Text)
        r = cmd.ExecuteReader
        If r.Read Then
            GetItemDataTBL = GVI(r("番号"))
        End If
        r.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
    End Function

    '=================================================================================================
    '
    '                  SQLで読み込んだ「名称」をコンボボックスへ格納
    '
    'cbox : コンボボックスのインスタンス
    'aSQL : SQL
    '                         
    '=================================================================================================
    Sub SetKubunSQL(ByVal cbox As ComboBox, ByVal aSQL As String)
        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim r As OleDbDataReader
        Dim SQL As String
        Call DbCn(cn, cmd)

        With cbox
            .Items.Clear()
            ' The caller's statement runs as given, so it must return a column named 名称 or reading
            ' r("名称") throws; its own ORDER BY decides the list order.
            SQL = aSQL
            cmd.CommandText = SQL
            r = cmd.ExecuteReader
            While r.Read
                .Items.Add(GF(r("名称")))
            End While
            r.Close()
        End With
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
    End Sub

    '=================================================================================================
    '
    '                  SQLで読み込んだ文字列のコンボボックスへのセット
    '
    'cbox : コンボボックスのインスタンス
    'aSQL : SQL
    '                          
    '=================================================================================================
    Sub SetComboByItemSQL(ByVal cbox As ComboBox, ByVal aSQL As String)
        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim r As OleDbDataReader
        Call DbCn(cn, cmd)

        Dim SQL As String = aSQL
        cmd.CommandText = SQL
        r = cmd.ExecuteReader
        With cbox
            ' Only the first row the query returns is used, and any further rows are ignored.
            If r.Read Then
                .Text = GF(r("名称"))
            Else
                .Text = ""
            End If
        End With
        r.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
    End Sub

    ''' <summary>
    ''' Process-wide flag raised by eBoxFocus and cBoxFocus just before they move focus; nothing in
    ''' this module reads or lowers it.
    ''' </summary>
    Public gIgnoreKD As Boolean = False

    Sub eBoxFocus(ByVal eBox As TextBox)
        gIgnoreKD = True
        ' Selecting the whole text before focusing means the next keystroke replaces the old
        ' value.
        eBox.SelectionStart = 0
        eBox.SelectionLength = Len(eBox.Text)
        eBox.Focus()
    End Sub
    Sub cBoxFocus(ByVal cBox As ComboBox)
        gIgnoreKD = True
        cBox.Focus()
    End Sub
    '=================================================================================================
    '                  文字列の数値化
    '
    'aStr : 対象の文字列
    '                                              
    '=================================================================================================
    Function S2NI(ByVal aStr As String) As Integer
        Dim aBuf As String = ""
        Dim i, aLen, aAsciiCode As Integer
        Dim aChar As String

        ' Nothing also compares equal to "" in VB, so both empty and Nothing input take this path
        ' and become "0".
        If aStr = "" Then
            aStr = "0"
        End If
        aLen = Len(aStr)

        For i = 1 To aLen
            aChar = Mid(aStr, i, 1)
            ' Asc gives the character code, and only codes 48 to 57, the ASCII digits 0 to 9,
            ' pass, along with '.' and '-'.
            aAsciiCode = Asc(aChar)
            If (aAsciiCode >= 48 And aAsciiCode <= 57) Or aChar = "." Or aChar = "-" Then
                aBuf = aBuf & aChar
            End If
        Next
        If aBuf = "" Then
            S2NI = 0
        Else
            S2NI = Val(aBuf)
        End If
    End Function
    ''' <summary>
    ''' Decimal version of S2NI without the empty-string guard, which it does not need: for empty or
    ''' Nothing text Len is 0, the loop never runs and the result is 0. Val still returns a Double,
    ''' so "12.50" gives 12.5 with no rounding to a whole number.
    ''' </summary>
    Function S2ND(ByVal aStr As String) As Decimal
        Dim aBuf As String = ""
        Dim i, aLen, aAsciiCode As Integer
        Dim aChar As String

        aLen = Len(aStr)
        For i = 1 To aLen
            aChar = Mid(aStr, i, 1)
            aAsciiCode = Asc(aChar)
            If (aAsciiCode >= 48 And aAsciiCode <= 57) Or aChar = "." Or aChar = "-" Then
                aBuf = aBuf & aChar
            End If
        Next
        If aBuf = "" Then
            S2ND = 0
        Else
            S2ND = Val(aBuf)
        End If
    End Function

    ''' <summary>
    ''' Same filtering as S2ND but returns the filtered text itself, or "0" when nothing survives;
    ''' "-1,200円" gives "-1200" and "A" gives "0".
    ''' </summary>
    Function KFNum(ByVal aStr As String) As String
        Dim aBuf As String = ""
        Dim i, aLen, aAsciiCode As Integer
        Dim aChar As String

        aLen = Len(aStr)
        For i = 1 To aLen
            aChar = Mid(aStr, i, 1)
            aAsciiCode = Asc(aChar)
            If (aAsciiCode >= 48 And aAsciiCode <= 57) Or aChar = "." Or aChar = "-" Then
                aBuf = aBuf & aChar
            End If
        Next
        If aBuf = "" Then
            aBuf = "0"
        End If
        KFNum = aBuf
    End Function

    '=================================================================================================
    '                  NullをVbNullStringにする
    '
    'aStr : 対象の値
    '=================================================================================================
    Function GF(ByRef aStr) As String
        If IsDBNull(aStr) Then
            Return ""
        Else
            If aStr <> " " Then
                Return aStr
            Else
                Return ""
            End If
        End If
    End Function

    ''' <summary>
    ''' Inverse of GF: empty or Nothing text becomes a single space, so a value written this way and
    ''' read back through GF round-trips to "".
    ''' </summary>
    Function PF(ByVal aStr As String) As String
        If aStr = "" Then
            Return " "
        Else
            Return aStr
        End If
    End Function

    ''' <summary>
    ''' DBNull becomes 0. Other values go through Val, which reads leading numeric text and gives 0
    ''' when there is none, and the Double is then narrowed to Integer with round-half-to-even.
    ''' </summary>
    Function GVI(ByRef aStr) As Integer
        If IsDBNull(aStr) Then
            Return 0
        Else
            Return Val(aStr)
        End If
    End Function
    ''' <summary>
    ''' Decimal counterpart of GVI; the value still passes through Val's Double, so digits beyond
    ''' Double precision are not kept.
    ''' </summary>
    Function GVD(ByRef aStr) As Decimal
        If IsDBNull(aStr) Then
            Return 0
        Else
            Return Val(aStr)
        End If
    End Function
    '=================================================================================================
    '                  対象の文字列がVbNullStringならTrueを返す
    '
    'aStr : 対象の文字列
    '=================================================================================================
    Function IsNull(ByVal aStr As String) As Boolean
        ' Nothing, empty text and whitespace-only text such as "   " all count as null; Nothing is
        ' tested first because calling Trim on it would throw.
        If IsNothing(aStr) = True Then
            Return True
        ElseIf aStr Is String.Empty Then
            Return True
        ElseIf aStr.Trim = "" Then
            Return True
        End If
        Return False
    End Function

    '=================================================================================================
    '                  数値の書式化（0なら空文字を返す）
    '
    'aValue : 対象の数値
    'fmat : 書式
    '=================================================================================================
    Function Fmt0(ByVal aValue As Decimal, ByVal fmat As String) As String
        ' Zero becomes empty text so blank fields show instead of 0; Fmt0(1234, "#,##0") gives
        ' "1,234" and Fmt0(0, "#,##0") gives "".
        If aValue <> 0 Then
            Return Format(aValue, fmat)
        Else
            Return ""
        End If
    End Function

    '=================================================================================================
    '                  文字列をaLen桁までに切り詰める
    '
    'aStr : 対象の文字列
    'aLen : 桁数
    '=================================================================================================
    Function ChkLn(ByVal aStr As String, ByVal aLen As Integer) As String
        ' Cuts to the first aLen characters, so ChkLn("ABCDE", 3) gives "ABC". Length counts
        ' UTF-16 characters, not bytes, so full-width text is cut by character count, and Nothing
        ' comes back as "".
        If aStr = "" Then
            Return ""
        ElseIf aStr.Length > aLen Then
            Return aStr.Substring(0, aLen)
        Else
            Return aStr
        End If
    End Function

    '=================================================================================================
    '                  文字列の右のaLN桁を返す
    '
    'aStr : 対象の文字列
    'aLN : 桁数
    '=================================================================================================
    Function RightS(ByVal aStr As String, ByVal aLn As Integer) As String
        ' RightS("AB12", 2) gives "12"; when aLn exceeds the length, the whole string comes back
        ' unchanged.
        If aLn <= aStr.Length Then
            Return aStr.Substring(aStr.Length - aLn)
        Else
            Return aStr
        End If
    End Function

    '=================================================================================================
    '                  文字列から右の1文字をとり、その1つ前までを返す
    '
    'aStr : 対象の文字列
    '=================================================================================================
    Function eName(ByVal aStr As String) As String
        ' Drops the last character, so eName("eBox3") gives "eBox". The string needs at least one
        ' character because Substring is called with length Length − 1.
        Dim nLen As Integer = aStr.Length

        Return aStr.Substring(0, nLen - 1)
    End Function

    '=================================================================================================
    '                  文字列から右の1文字をとり、それを数値にして返す
    '
    'aStr : 対象の文字列
    '=================================================================================================
    Function eIdx(ByVal aStr As String) As Integer
        ' Reads only the last character as a number, so eIdx("eBox3") is 3 but eIdx("eBox12") is
        ' 2, and a non-digit last character gives 0 through S2NI; with eName it splits a name into
        ' a base and a one-digit index.
        Return S2NI(RightS(aStr, 1))
    End Function

    '=================================================================================================
    '                  前月度の算出
    '
    'aNen : 年度
    'aGetudo : 月度
    '=================================================================================================
    Function GetPrevNen(ByVal aNen As Integer, _
                        ByVal aGetudo As Integer) As Integer
        ' Together with GetPrevGetudo, gives the period before (aNen, aGetudo): month 1 steps back
        ' to month 12 of the previous year, so (N, 1) gives (N−1, 12) and (N, 5) gives (N, 4).
        If aGetudo = 1 Then
            Return aNen - 1
        Else
            Return aNen
        End If
    End Function
    Function GetPrevGetudo(ByVal aNen As Integer, _
                           ByVal aGetudo As Integer) As Integer
        ' Month 1 wraps to 12, and every other month simply subtracts one.
        If aGetudo = 1 Then
            Return 12
        Else
            Return aGetudo - 1
        End If
    End Function
    ''' <summary>
    ''' Works out the year and month a date is counted in for a customer: a day later than that
    ''' customer's 締日 moves the date into the next month.
    ''' </summary>
    Sub Get年月度(ByVal a得意先 As Integer, _
                  ByVal a日付 As Date, _
                  ByRef a年度 As Integer, _
                  ByRef a月度 As Integer)
        Dim aNen, aGetu, aShime As Integer
        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Call DbCn(cn, cmd)
        Dim r As OleDbDataReader
        ' The customer code is an Integer, so it is joined into the SQL as digits.
        Dim SQL As String = "SELECT 締日 FROM 得意先 WHERE コード=" & a得意先.ToString

        cmd.CommandText = SQL
        r = cmd.ExecuteReader
        If r.Read Then
            aShime = GVI(r("締日"))
        Else
            ' An unknown customer falls back to 31, which no day exceeds, so the date keeps its
            ' own month. A NULL 締日 reads as 0 through GVI, which moves every date on to the next
            ' month.
            aShime = 31
        End If
        r.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
        aNen = Year(a日付)
        aGetu = Month(a日付)

        ' With 締日 20, day 20 of month 12 stays in month 12, while day 25 moves to month 1 of the
        ' next year through the wrap below.
        If aShime < a日付.Day Then
            aGetu += 1
            If aGetu = 13 Then
                aNen += 1
                aGetu = 1
            End If
        End If

        a年度 = aNen
        a月度 = aGetu

    End Sub

    '=================================================================================================
    '
    '                  メッセージ表示
    '
    'aMessage : 表示するエラーメッセージ
    '=================================================================================================
    Sub Alert(ByVal aMessage As String)
        ' Alert_frm is used through its form name, the VB default instance, so Init fills that
        ' shared instance before ShowDialog blocks until the user closes it.
        Alert_frm.Init(aMessage)
        Alert_frm.ShowDialog()
    End Sub

    '=================================================================================================
    '
    '                  選択のための入力
    '
    'aMessage : 表示するエラーメッセージ
    'aDefault : 初期値
    '=================================================================================================
    Function Request(ByVal aMessage As String, _
                     ByVal aDefaultStr As String) As String
        ' ShowDialog blocks, so ebox.Text is read after the user has closed the dialog; a form
        ' closed from ShowDialog is hidden rather than disposed, which keeps its controls
        ' readable.
        Request_frm.Init(aMessage, aDefaultStr)
        Request_frm.ShowDialog()
        Return Request_frm.ebox.Text
    End Function

    '=================================================================================================
    '
    '                  データ入力訂正
    '
    'aMessage : 表示するエラーメッセージ
    'aButton1 : 左のボタンのキャプション（未使用で””とする）
    'aButton2 : 右のボタンのキャプション（未使用で””とする）
    'aFrm : 表示するフォームのインスタンス
    '
    '戻り値
    'True : 訂正なら（左のボタン）　False : 入力再開（右のボタン）
    '=================================================================================================
#Disable Warning BC42353
    Function Confirm(ByVal aMessage As String, _
                     ByVal option1 As String, _
                     ByVal option2 As String, ByVal aFrm As Form) As Boolean
        ' The result is taken from the dialog's pOpt once it closes, and aFrm is then shown and
        ' activated again so focus returns to the calling form.
        Confirm_frm.Init(aMessage, option1, option2)
        Confirm_frm.ShowDialog()
        Confirm = Confirm_frm.pOpt
        aFrm.Show()
        aFrm.Activate()
    End Function
#Enable Warning BC42353


    '=================================================================================================
    '
    '                  メッセージ表示
    '
    'aMessage : 表示する情報
    '=================================================================================================
    Sub MessageShow(ByVal aMessage As String)
        ' Uses Show rather than ShowDialog, so the caller keeps running while the message is up;
        ' pair it with MessageHide once the work is done.
        Message_frm.Init(aMessage)
        Message_frm.Show()
    End Sub

    Sub MessageHide()
        ' Closing a modeless form disposes it, and the next use of Message_frm creates a fresh
        ' default instance for MessageShow.
        Message_frm.Close()
    End Sub

    '=================================================================================================
    '
    '                  フォルダ選択
    '
    'aFolder : フォルダ名
    '=================================================================================================
    Function GetFolder(ByVal aFolder As String) As String
        ' The dialog opens at aFolder with the new-folder button hidden, and cancelling gives "",
        ' so callers can treat empty text as no choice made.
        Dim fld As New FolderBrowserDialog
        fld.SelectedPath = aFolder
        fld.ShowNewFolderButton = False
        fld.Description = "フォルダを選択してください。"
        If fld.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return fld.SelectedPath
        Else
            Return ""
        End If
    End Function


    '=================================================================================================
    '=================================================================================================
    Private Declare Function SystemParametersInfo Lib "user32" _
          Alias "SystemParametersInfo" (ByVal uAction As UInt32, ByVal uParam As UInt32, ByVal lpvParam As String, ByVal fuWinIni As UInt32) As Boolean

    Private SPI_SETBEEP As UInt32 = Convert.ToUInt32(2)
    '=================================================================================================
    '                  丸め（四捨五入)
    '                 
    'dValue : 対象の数値
    'iDigits : 小数点以下の桁数
    '=================================================================================================
    Function Round(ByVal dValue As Decimal, _
                   ByVal iDigits As Integer) As Decimal
        ' 10 ^ iDigits is computed as a Double and stored in mult. A negative iDigits rounds to
        ' tens and above; for example, in Round(1234, -1), 123.4 + 0.5 floors to 123, giving 1230.
        Dim mult As Decimal = 10 ^ iDigits
        ' Halves go away from zero: Round(2.345, 2) makes 234.5 + 0.5 = 235 and so 2.35, while
        ' Round(-2.345, 2) makes -235 and so -2.35. The Double 0.5 moves this arithmetic into
        ' Double before CDec turns it back into Decimal, and zero takes the else branch and still
        ' gives 0.
        If dValue > 0 Then
            Return CDec(Floor(dValue * mult + 0.5) / mult)
        Else
            Return CDec(Ceiling(dValue * mult - 0.5) / mult)
        End If
    End Function

    '=================================================================================================
    '                  丸め(切り上げ)
    '                 
    'dValue : 対象の数値
    'iDigits : 小数点以下の桁数
    '=================================================================================================
    Function RoundUp(ByVal dValue As Decimal, _
                     ByVal iDigits As Integer) As Decimal
        Dim mult As Decimal = 10 ^ iDigits
        ' Rounds away from zero: RoundUp(1.231, 2) goes 123.1 to 124 to 1.24, and -1.231 gives
        ' -1.24 through Floor.
        If dValue > 0 Then
            Return Ceiling(dValue * mult) / mult
        Else
            Return Floor(dValue * mult) / mult
        End If
    End Function
    '=================================================================================================
    '                  丸め(切り捨て)
    '                 
    'dValue : 対象の数値
    'iDigits : 小数点以下の桁数
    '=================================================================================================
    Function RoundDown(ByVal dValue As Decimal, _
                       ByVal iDigits As Integer) As Decimal
        Dim mult As Decimal = 10 ^ iDigits
        ' Rounds toward zero: 1.239 with 2 digits gives 1.23, and -1.239 gives -1.23 because
        ' negatives use Ceiling.
        If dValue > 0 Then
            Return Floor(dValue * mult) / mult
        Else
            Return Ceiling(dValue * mult) / mult
        End If
    End Function

    Sub SetAddr(ByVal e郵便 As MaskedTextBox, _
                ByVal e住所 As TextBox)

    End Sub
    Sub RefrectRyaku(ByVal e名称 As TextBox, ByVal e略称 As TextBox)
        ' Copies the 名称 text into the 略称 box only when that box is blank or whitespace, so an
        ' abbreviation the user already typed is kept.
        If e略称.Text.Trim = "" Then
            e略称.Text = e名称.Text
        End If
    End Sub
End Module
