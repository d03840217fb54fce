''' <summary>
''' Data access helpers for an OleDb database file that sits in the current working directory. Most
''' helpers open a fresh connection through DbCn, run one SQL statement, then close and dispose that
''' connection. The ...Cn variants instead reuse an open connection that the caller owns and leave
''' it open. Lookups return an empty string or False when no row matches. A module-level buffer
''' builds INSERT and UPDATE text in steps: InsertSQLInit or UpdateSQLInit sets the table and clears
''' the count, AddSQL appends field/value pairs, and InsertSQL or UpdateSQL joins them into one
''' statement.
''' </summary>
Module database
    Public gCn As New OleDb.OleDbConnection
    ''' <summary>
    ''' The path comes from CurDir at call time, so a change of working directory redirects every
    ''' later DbCn connection.
    ''' </summary>
    Function CnStr() As String
        Dim aCurDir As String
        aCurDir = CurDir()
        CnStr = "Provider='Microsoft.Jet.OLEDB.4.0';" _
                      & "Data Source='" & aCurDir & "\生産販売管理.MDB'"
    End Function

    ''' <summary>
    ''' Opens cn with CnStr and replaces cmd with a command bound to it, so the new command the
    ''' callers pass in is discarded. Callers must close and dispose cn themselves.
    ''' </summary>
    Sub DbCn(ByRef cn As OleDb.OleDbConnection, ByRef cmd As OleDb.OleDbCommand)
        cn.ConnectionString = CnStr()
        cn.Open()
        cmd = cn.CreateCommand()
    End Sub

    ''' <summary>
    ''' Builds the same connection string inline rather than through CnStr, then fills a new DataSet
    ''' through the provider factory. The connection is closed before returning, so the DataSet
    ''' holds a disconnected copy of the rows.
    ''' </summary>
    Function CnDataSetSQL(ByVal SQL As String) As DataSet
        Dim aCurDir As String
        Dim aCnStr As String

        aCurDir = CurDir()
        aCnStr = "Provider='Microsoft.Jet.OLEDB.4.0';" _
                      & "Data Source='" & aCurDir & "\生産販売管理.mdb'"

        Dim fac As System.Data.Common.DbProviderFactory
        Dim cn As System.Data.Common.DbConnection
        Dim cmd As System.Data.Common.DbCommand
        Dim da As System.Data.Common.DbDataAdapter
        Dim ds As New DataSet
        ' Mono lists its own OleDb factory first, whatever the .config registers.
        fac = System.Data.OleDb.OleDbFactory.Instance
        cn = fac.CreateConnection
        cn.ConnectionString = aCnStr
        cn.Open()
        da = fac.CreateDataAdapter
        cmd = fac.CreateCommand
        cmd.Connection = cn
        cmd.CommandText = SQL
        da.SelectCommand = cmd
        da.Fill(ds)
        CnDataSetSQL = ds
        da.Dispose()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()

    End Function
    ''' <summary>
    ''' Returns the 内容 value passed through GF, or an empty string when no row has the code.
    ''' </summary>
    Function Get機能(ByVal aCode As Integer) As String
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim aSql As String
        DbCn(cn, cmd)
        Get機能 = ""
        aSql = "SELECT 内容 FROM 機能 WHERE コード=" & aCode.ToString
        cmd.CommandText = aSql
        dr = cmd.ExecuteReader()
        If dr.Read Then
            Get機能 = GF(dr!内容)
        End If
        dr.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
    End Function

    ''' <summary>
    ''' Inserts a bare row with the code when none exists, then sets 内容 through a positional ?
    ''' parameter, so the text needs no quoting. Nothing is stored as an empty string.
    ''' </summary>
    Sub Put機能(ByVal aCode As Integer, ByVal aStr As String)
        Dim aSql As String
        aSql = "SELECT * FROM 機能 WHERE コード=" & aCode.ToString
        If Not IsExistRec(aSql) Then
            aSql = "INSERT INTO 機能(コード) VALUES(" & aCode.ToString & ")"
            DoExe(aSql)
        End If
        aSql = "UPDATE 機能 SET 内容=? WHERE コード=" & aCode.ToString
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        DbCn(cn, cmd)
        cmd.CommandText = aSql
        cmd.Parameters.AddWithValue("内容", If(aStr, ""))
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
    End Sub
    ''' <summary>
    ''' aFile is a table name spliced into the SQL. Returns that table's 名称 for the code, or an
    ''' empty string when the code is absent.
    ''' </summary>
    Function GetNamae(ByVal aFile As String, ByVal aCode As Integer) As String
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim aSql As String
        DbCn(cn, cmd)
        GetNamae = ""
        aSql = "SELECT 名称 FROM " & aFile _
            & " WHERE コード=" & aCode.ToString
        cmd.CommandText = aSql
        dr = cmd.ExecuteReader()
        If dr.Read Then
            GetNamae = GF(dr!名称)
        End If
        dr.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
    End Function
    ''' <summary>
    ''' Same lookup as GetNamae, reading the 略称 column instead.
    ''' </summary>
    Function GetRyaku(ByVal aFile As String, ByVal aCode As Integer) As String
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim aSql As String
        DbCn(cn, cmd)
        GetRyaku = ""
        aSql = "SELECT 略称 FROM " & aFile _
            & " WHERE コード=" & aCode.ToString
        cmd.CommandText = aSql
        dr = cmd.ExecuteReader()
        If dr.Read Then
            GetRyaku = GF(dr!略称)
        End If
        dr.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
    End Function
    ''' <summary>
    ''' Returns True as soon as the query yields a first row; no further rows are read.
    ''' </summary>
    Function IsExistRec(ByVal SQL) As Boolean
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        DbCn(cn, cmd)
        IsExistRec = False
        cmd.CommandText = SQL
        dr = cmd.ExecuteReader()
        If dr.Read Then
            IsExistRec = True
        End If
        dr.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
    End Function
    ''' <summary>
    ''' Counts rows by reading the whole result on the caller's connection, which it leaves open.
    ''' </summary>
    Function CountRecCn(ByVal aCn As OleDb.OleDbConnection, ByVal SQL As String) As Integer
        Dim cmd As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        CountRecCn = 0
        cmd = aCn.CreateCommand
        cmd.CommandText = SQL
        dr = cmd.ExecuteReader()
        Do While dr.Read
            CountRecCn = CountRecCn + 1
        Loop
        dr.Close()
        cmd.Dispose()
    End Function
    ''' <summary>
    ''' Same counting as CountRecCn, but on a connection of its own that it closes afterwards.
    ''' </summary>
    Function CountRec(ByVal SQL As String) As Integer
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        DbCn(cn, cmd)
        CountRec = 0
        cmd = cn.CreateCommand
        cmd.CommandText = SQL
        dr = cmd.ExecuteReader()
        Do While dr.Read
            CountRec = CountRec + 1
        Loop
        dr.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
    End Function
    ''' <summary>
    ''' Runs a statement through ExecuteScalar and ignores any returned value. Put機能 uses it for its
    ''' INSERT.
    ''' </summary>
    Sub DoExe(ByVal SQL As String)
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        DbCn(cn, cmd)
        cmd.CommandText = SQL
        cmd.ExecuteScalar()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
    End Sub
    ''' <summary>
    ''' Same as DoExe, but on a caller-owned connection that stays open, so several statements can
    ''' share it.
    ''' </summary>
    Sub DoExeCn(ByVal aCn As OleDb.OleDbConnection, ByVal SQL As String)
        Dim cmd As New OleDb.OleDbCommand
        cmd = aCn.CreateCommand
        cmd.CommandText = SQL
        cmd.ExecuteScalar()
        cmd.Dispose()
    End Sub
    ''' <summary>
    ''' The item name is quoted through StrF, while the number is written into the SQL as it is.
    ''' </summary>
    Function IsExist区分(ByVal a項目 As String, ByVal aコード As Integer) As Boolean
        Dim aSQL As String
        aSQL = "SELECT * FROM 区分 " _
            & " WHERE 項目=" & StrF(a項目) _
            & " AND   番号=" & aコード.ToString
        IsExist区分 = IsExistRec(aSQL)
    End Function

    ''' <summary>
    ''' Wraps the PF result in single quotes for use as a SQL string literal.
    ''' </summary>
    Function StrF(ByVal aFld As String) As String
        StrF = "'" & PF(aFld) & "'"
    End Function

    ''' <summary>
    ''' Holds up to 51 field/value pairs, at indices 0 to 50, shared by every builder call.
    ''' </summary>
    Dim pFld(50) As FldRec
    ''' <summary>
    ''' Number of slots in use; both Init calls reset it to zero.
    ''' </summary>
    Dim pFldCnt As Integer
    Structure FldRec
        ''' <summary>
        ''' rVal is written into the SQL exactly as given, so string values must already be quoted,
        ''' e.g. through StrF.
        ''' </summary>
        Dim rFld As String, rVal As String
    End Structure
    ''' <summary>
    ''' Copies the pair into the next free slot and advances the count.
    ''' </summary>
    Sub AddSQL(ByVal aFld As FldRec)
        pFld(pFldCnt).rFld = aFld.rFld
        pFld(pFldCnt).rVal = aFld.rVal
        pFldCnt += 1
    End Sub
    ''' <summary>
    ''' Target table name set by InsertSQLInit or UpdateSQLInit.
    ''' </summary>
    Dim pFieldName As String
    Sub InsertSQLInit(ByVal aFieldName As String)
        pFieldName = aFieldName
        pFldCnt = 0
    End Sub
    ''' <summary>
    ''' Pairs (A,'x') and (B,1) on table T give INSERT INTO T(A,B) VALUES ('x',1). With zero pairs,
    ''' no closing parentheses are emitted.
    ''' </summary>
    Function InsertSQL() As String
        Dim aSQL As String
        Dim aVal As String
        Dim aCnt As Integer
        aSQL = "INSERT INTO " & pFieldName & "("
        For aCnt = 0 To pFldCnt - 1
            aSQL = aSQL & pFld(aCnt).rFld
            aSQL = aSQL & IIf(aCnt <> pFldCnt - 1, ",", ") ")
        Next
        aVal = "VALUES ("
        For aCnt = 0 To pFldCnt - 1
            aVal = aVal & pFld(aCnt).rVal
            aVal = aVal & IIf(aCnt <> pFldCnt - 1, ",", ")")
        Next
        InsertSQL = aSQL & aVal
    End Function
    Sub UpdateSQLInit(ByVal aFieldName As String)
        pFieldName = aFieldName
        pFldCnt = 0
    End Sub
    ''' <summary>
    ''' Pairs (A,1) and (B,2) on table T give UPDATE T SET A=1,B=2. The text ends after the last
    ''' pair, with no WHERE clause.
    ''' </summary>
    Function UpdateSQL() As String
        Dim aSQL As String
        Dim aCnt As Integer
        aSQL = "UPDATE " & pFieldName & " SET "
        For aCnt = 0 To pFldCnt - 1
            aSQL = aSQL & pFld(aCnt).rFld & "=" & pFld(aCnt).rVal
            aSQL = aSQL & IIf(aCnt <> pFldCnt - 1, ",", "")
        Next
        UpdateSQL = aSQL
    End Function
End Module
