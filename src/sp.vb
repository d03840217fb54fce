' Holds shared form references, a few global tax and demo values, and lookup helpers keyed by
' numeric codes. Each lookup opens a connection and command through DbCn and runs one SELECT. It
' reads only the first row, then closes the reader, command and connection in that order. When no
' row matches, a lookup returns "" or 0 instead of failing. The string helpers split text around
' "-", truncate text, and add quotes.
Imports System.Data.OleDb
Module sp
    ''' <summary>
    ''' Holds one shared reference per form type, each starting as Nothing.
    ''' </summary>
    Public g指図書 As 指図書_frm = Nothing
    Public g売上 As 売上_frm = Nothing
    Public g受注一覧 As Repo受注一覧_frm = Nothing
    Public g単価チェック As 単価チェック_frm = Nothing
    Public g発注 As 発注_frm = Nothing
    Public g発注一覧 As Repo発注一覧_frm = Nothing
    Public g受入 As 受入_frm = Nothing
    Public g作業日報 As 作業日報_frm = Nothing
    Public g請求書 As Repo請求書_frm = Nothing
    Public g売上推移 As Repo売上推移_frm = Nothing
    Public g売上明細 As Repo売上明細_frm = Nothing
    Public g原価集計表 As Repo原価集計表_frm = Nothing
    Public g作業集計表 As Repo作業集計表_frm = Nothing
    Public g納品書印刷 As 納品書印刷_frm = Nothing
    Public g会社 As 会社_frm = Nothing
    Public g得意先 As 得意先_frm = Nothing
    Public g外注 As 外注_frm = Nothing
    Public gマスター As マスター_frm = Nothing
    Public g区分 As 区分_frm = Nothing
    Public g情報 As 情報_frm = Nothing
    Public gQA As QA_frm = Nothing
    Public g認証キー As 認証キー_frm = Nothing

    ''' <summary>
    ''' Bundles the 指図 fields returned by GetTN.
    ''' </summary>
    Public Structure TNInfo
        Public r得意先略 As String
        Public r品名 As String
        Public r図番 As String
        Public r数量 As Decimal
        Public r単位 As Integer
    End Structure
    ''' <summary>
    ''' Looks up a 指図 row by 製番. 得意先略 is resolved through GetRyaku from the row's 得意先 code, and the
    ''' other fields are read directly.
    ''' </summary>
    Public Function GetTN(ByVal a製番 As Long) As TNInfo
        Dim Cn As New OleDbConnection
        Dim Cm As New OleDbCommand
        DbCn(Cn, Cm)
        Dim Dr As OleDbDataReader
        Dim str As String
        str = "SELECT * FROM 指図 WHERE 製番=" & a製番.ToString
        Cm.CommandText = str
        Dr = Cm.ExecuteReader
        If Dr.Read Then
            GetTN.r得意先略 = GetRyaku("得意先", GVI(Dr("得意先")))
            GetTN.r品名 = GF(Dr("品名"))
            GetTN.r図番 = GF(Dr("図番"))
            GetTN.r数量 = GVD(Dr("数量"))
            GetTN.r単位 = GVI(Dr("単位"))
        Else
            GetTN.r得意先略 = ""
            GetTN.r品名 = ""
            GetTN.r図番 = ""
            GetTN.r数量 = 0
            GetTN.r単位 = 0
        End If
        ' The result was assigned through the function name, so it is returned after this cleanup.
        Dr.Close()
        Cm.Dispose()
        Cn.Close()
        Cn.Dispose()
    End Function
    Public Function Get得意先略称From製番(ByVal a製番 As Integer) As String
        Dim Cn As New OleDbConnection
        Dim Cm As New OleDbCommand
        DbCn(Cn, Cm)
        Dim Dr As OleDbDataReader
        Dim str As String
        ' The inner join on 指図.得意先 = 得意先.コード fetches 略称 in one query. The result is "" when the 製番
        ' is missing or its 得意先 has no matching row.
        str = "SELECT 略称 " & _
                " FROM 得意先 INNER JOIN 指図 ON 指図.得意先=得意先.コード  WHERE 指図.製番=" & a製番.ToString
        Cm.CommandText = str
        Dr = Cm.ExecuteReader
        If Dr.Read Then
            Get得意先略称From製番 = GF(Dr("略称"))
        Else
            Get得意先略称From製番 = ""
        End If
        Dr.Close()
        Cm.Dispose()
        Cn.Close()
        Cn.Dispose()
    End Function
    Public Function Get得意先名称(ByVal a得意先 As Integer) As String
        Dim Cn As New OleDbConnection
        Dim Cm As New OleDbCommand
        DbCn(Cn, Cm)
        Dim Dr As OleDbDataReader
        Dim str As String
        str = "SELECT * FROM 得意先 WHERE コード=" & a得意先.ToString
        Cm.CommandText = str
        Dr = Cm.ExecuteReader
        If Dr.Read Then
            ' Produces 名称, a single space, then the 敬称 text that GetCombo gives for the stored 敬称
            ' code.
            Get得意先名称 = GF(Dr("名称")) & " " & GetCombo("敬称", GVI(Dr("敬称")))
        Else
            Get得意先名称 = ""
        End If
        Dr.Close()
        Cm.Dispose()
        Cn.Close()
        Cn.Dispose()
    End Function
    Public gDemo As Boolean
    Public gZeiDate As Date
    Public gZeiOld, gZeiNew As Decimal
    Public Function Get締日(ByVal aコード As Integer) As Integer
        Dim Cn As New OleDbConnection
        Dim Cm As New OleDbCommand
        DbCn(Cn, Cm)
        ' Returns 0 when the コード has no 得意先 row.
        Get締日 = 0
        Dim Dr As OleDbDataReader
        Dim str As String
        str = "SELECT 締日 FROM 得意先 WHERE コード=" & aコード.ToString
        Cm.CommandText = str
        Dr = Cm.ExecuteReader
        If Dr.Read Then
            Get締日 = GVI(Dr("締日"))
        End If
        Dr.Close()
        Cm.Dispose()
        Cn.Close()
        Cn.Dispose()
    End Function
    ''' <summary>
    ''' Converts the text before the first "-" with S2NI; for example, "12-34" gives Substring(0,
    ''' 2), which is "12". Without a "-", IndexOf returns -1 and Substring throws.
    ''' </summary>
    Public Function LeftVal(ByVal aStr As String) As Integer
        Dim S As Integer
        S = aStr.IndexOf("-")
        Return S2NI(aStr.Substring(0, S))
    End Function
    ''' <summary>
    ''' For "12-34", S + 1 = 3 gives "34". Without a "-", S + 1 is 0, so the whole string goes to
    ''' S2NI.
    ''' </summary>
    Public Function RightVal(ByVal aStr As String) As Integer
        Dim S As Integer
        S = aStr.IndexOf("-")
        Return S2NI(aStr.Substring(S + 1))
    End Function
    ''' <summary>
    ''' Returns at most aLen characters; for example, "ABCDE" with 3 gives "ABC", and shorter
    ''' strings come back unchanged.
    ''' </summary>
    Public Function LeftCut(ByVal aStr As String, ByVal aLen As Integer) As String
        Dim L As Integer
        L = aStr.Length
        If L < aLen Then Return aStr
        Return aStr.Substring(0, aLen)
    End Function
    ''' <summary>
    ''' Returns the GetCombo text for the 仕入先 row's 敬称 code, or "" if no row matches.
    ''' </summary>
    Public Function Get仕入敬称(ByVal a仕入先 As Integer) As String
        Dim Cn As New OleDbConnection
        Dim Cm As New OleDbCommand
        DbCn(Cn, Cm)
        Dim Dr As OleDbDataReader
        Dim nStr As String
        Dim nCode As Integer
        nStr = ""
        Dim str As String
        str = "SELECT * FROM 仕入先 WHERE コード=" & a仕入先.ToString
        Cm.CommandText = str
        Dr = Cm.ExecuteReader
        If Dr.Read Then
            nCode = GVI(Dr("敬称"))
            nStr = GetCombo("敬称", nCode)
        End If
        Dr.Close()
        Cm.Dispose()
        Cn.Close()
        Cn.Dispose()
        Return nStr
    End Function
    ''' <summary>
    ''' Gives the same result as Get仕入敬称 but selects only the 敬称 column.
    ''' </summary>
    Public Function Get敬称(ByVal a仕入先 As Integer) As String
        Dim Cn As New OleDbConnection
        Dim Cm As New OleDbCommand
        DbCn(Cn, Cm)
        Get敬称 = ""
        Dim Dr As OleDbDataReader
        Dim str As String
        str = "SELECT 敬称 FROM 仕入先 WHERE コード=" & a仕入先.ToString
        Cm.CommandText = str
        Dr = Cm.ExecuteReader
        If Dr.Read Then
            Get敬称 = GetCombo("敬称", GVI(Dr("敬称")))
        End If
        Dr.Close()
        Cm.Dispose()
        Cn.Close()
        Cn.Dispose()
    End Function
    ''' <summary>
    ''' aFld is used as the table name, so it must name a table with a コード column. The result comes
    ''' from IsExistRec on the built query.
    ''' </summary>
    Public Function IsExist(ByVal aFld As String, ByVal aコード As Integer) As Boolean
        Dim str As String
        str = "SELECT * FROM " & aFld & " WHERE コード=" & aコード.ToString
        Return IsExistRec(str)
    End Function
    ''' <summary>
    ''' Wraps the text in double quotes (Chr(34)); for example, abc becomes "abc".
    ''' </summary>
    Public Function C34(ByVal aStr As String) As String
        Return Chr(34) & aStr & Chr(34)
    End Function
End Module
