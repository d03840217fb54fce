' Stand-in for the Microsoft Jet OLE DB provider, which cannot be had here (Mono's System.Data.OleDb
' throws on Open). Only the members the program calls, in namespace System.Data.OleDb; the work is
' handed to SQLite through Mono.Data.Sqlite. The data file is the SQLite file named by the connection
' string's Data Source. Jet SQL the program uses: CDATE('text'), FIRST() and TRANSFORM ... PIVOT.
' Results are read whole when the command runs, so a reader holds no lock on the file.
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Inherits DbConnection
        Private pCnStr As String = ""
        Friend Inner As SqliteConnection

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(JetCDate))
            SqliteFunction.RegisterFunction(GetType(JetFirst))
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return pCnStr
            End Get
            Set(ByVal value As String)
                pCnStr = value
            End Set
        End Property

        ''' <summary>The Data Source path with / for \, the file name matched ignoring case.</summary>
        Public Overrides ReadOnly Property DataSource As String
            Get
                Dim b As New DbConnectionStringBuilder
                b.ConnectionString = pCnStr
                Dim aPath As String = CStr(b("Data Source")).Replace("\", "/")
                Dim aDir As String = IO.Path.GetDirectoryName(aPath)
                If IO.Directory.Exists(aDir) Then
                    For Each f As String In IO.Directory.GetFiles(aDir)
                        If String.Compare(IO.Path.GetFileName(f), IO.Path.GetFileName(aPath), True) = 0 Then Return f
                    Next
                End If
                Return aPath
            End Get
        End Property

        Public Overrides Sub Open()
            ' Only Data Source is taken from the connection string, so Provider and every other
            ' key are ignored here, unlike the Jet provider, which uses them.
            Inner = New SqliteConnection("Data Source=" & DataSource & ";Journal Mode=Wal")
            Inner.Open()
        End Sub

        Public Overrides Sub Close()
            If Inner IsNot Nothing Then Inner.Dispose()
            Inner = Nothing
        End Sub

        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand With {.Connection = Me}
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(Inner Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            ' Always throws NotSupportedException here, unlike OleDbConnection, whose
            ' BeginTransaction returns an OleDbTransaction.
            Throw New NotSupportedException()
        End Function
    End Class

    ''' <summary>Values for the ? markers, bound in the order they were added, whatever their names.</summary>
    Public Class OleDbParameterCollection
        Friend Values As New List(Of Object)

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As Object
            ' Decimal values are bound as Double here, and the call returns the value itself,
            ' unlike OleDbParameterCollection.AddWithValue, which returns the new OleDbParameter.
            Values.Add(If(TypeOf value Is Decimal, CDbl(value), value))
            Return value
        End Function
    End Class

    Public Class OleDbCommand
        Inherits DbCommand
        Private pCn As OleDbConnection
        Private pParameters As New OleDbParameterCollection
        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property UpdatedRowSource As UpdateRowSource
        Public Overrides Property DesignTimeVisible As Boolean

        Public Shadows Property Connection As OleDbConnection
            Get
                Return pCn
            End Get
            Set(ByVal value As OleDbConnection)
                pCn = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return pCn
            End Get
            Set(ByVal value As DbConnection)
                pCn = value
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return pParameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                ' Gives Nothing here, unlike OleDbCommand, where this is the same collection that
                ' Parameters returns.
                Return Nothing
            End Get
        End Property

        Protected Overrides Property DbTransaction As DbTransaction

        Private Function Sqlite(ByVal aSQL As String) As SqliteCommand
            Dim c As SqliteCommand = pCn.Inner.CreateCommand()
            c.CommandText = aSQL
            For Each v As Object In pParameters.Values
                c.Parameters.Add(New SqliteParameter With {.Value = v})
            Next
            Return c
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using c As SqliteCommand = Sqlite(CommandText)
                Return c.ExecuteNonQuery()
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using c As SqliteCommand = Sqlite(CommandText)
                Return c.ExecuteScalar()
            End Using
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Dim m As Match = Regex.Match(CommandText, "^\s*TRANSFORM\s+(?<agg>.+?)(\s+AS\s+\S+)?\s+SELECT\s+(?<cols>.+?)\s+FROM\s+(?<from>.+?)\s+GROUP\s+BY\s+(?<grp>.+?)(\s+ORDER\s+BY\s+(?<ord>.+?))?\s+PIVOT\s+(?<pv>.+?)\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If m.Success Then Return New OleDbDataReader(Pivot(m))
            Return New OleDbDataReader(Load(CommandText, 0))
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader()
        End Function

        ''' <summary>Every row of the query; the last aKeys columns are left out of the table and kept as each row's key.</summary>
        Private Function Load(ByVal aSQL As String, ByVal aKeys As Integer, Optional ByVal aKeyOf As Dictionary(Of String, DataRow) = Nothing) As DataTable
            Dim t As New DataTable
            Using c As SqliteCommand = Sqlite(aSQL), r As SqliteDataReader = c.ExecuteReader()
                Dim n As Integer = r.FieldCount - aKeys
                For i As Integer = 0 To n - 1
                    Dim aName As String = r.GetName(i)
                    Do While t.Columns.Contains(aName)
                        aName &= "_"
                    Loop
                    t.Columns.Add(aName, GetType(Object))
                Next
                While r.Read
                    Dim row As DataRow = t.NewRow()
                    Dim k As String = ""
                    For i As Integer = 0 To r.FieldCount - 1
                        If i < n Then row(i) = r.GetValue(i) Else k &= r.GetValue(i).ToString() & vbTab
                    Next
                    t.Rows.Add(row)
                    If aKeyOf IsNot Nothing Then aKeyOf(k) = row
                End While
            End Using
            Return t
        End Function

        ''' <summary>TRANSFORM agg SELECT cols FROM ... GROUP BY g [ORDER BY o] PIVOT p: the SELECT's
        ''' rows, then one column per value of p (in its order, named by its text) holding agg.</summary>
        Private Function Pivot(ByVal m As Match) As DataTable
            Dim aFrom As String = " FROM " & m.Groups("from").Value & " GROUP BY " & m.Groups("grp").Value
            Dim nKeys As Integer = m.Groups("grp").Value.Split(","c).Length
            Dim rows As New Dictionary(Of String, DataRow)
            Dim aOrder As String = If(m.Groups("ord").Success, " ORDER BY " & m.Groups("ord").Value, "")
            Dim t As DataTable = Load("SELECT " & m.Groups("cols").Value & ", " & m.Groups("grp").Value & aFrom & aOrder, nKeys, rows)
            Using c As SqliteCommand = Sqlite("SELECT " & m.Groups("pv").Value & ", " & m.Groups("agg").Value & ", " & m.Groups("grp").Value & aFrom & ", " & m.Groups("pv").Value & " ORDER BY 1"), r As SqliteDataReader = c.ExecuteReader()
                While r.Read
                    Dim aName As String = r.GetValue(0).ToString()
                    Dim k As String = ""
                    For i As Integer = 2 To r.FieldCount - 1
                        k &= r.GetValue(i).ToString() & vbTab
                    Next
                    If Not t.Columns.Contains(aName) Then t.Columns.Add(aName, GetType(Object))
                    rows(k)(aName) = r.GetValue(1)
                End While
            End Using
            Return t
        End Function

        ''' <summary>
        ''' Does nothing here, unlike OleDbCommand, which asks the provider to stop a running
        ''' command.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            ' Throws here, unlike OleDbCommand, which returns a new OleDbParameter.
            Throw New NotSupportedException()
        End Function
    End Class

    ''' <summary>The rows of one query, read by column name (dr("x"), dr!x) or index.</summary>
    Public Class OleDbDataReader
        Inherits DbDataReader
        Private pTable As DataTable
        Private pRow As Integer = -1

        Public Sub New(ByVal aTable As DataTable)
            pTable = aTable
        End Sub

        Public Overrides Function Read() As Boolean
            pRow += 1
            Return pRow < pTable.Rows.Count
        End Function

        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Return pTable.Rows(pRow)(ordinal)
        End Function

        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            If Not pTable.Columns.Contains(name) Then Throw New IndexOutOfRangeException(name)
            Return pTable.Columns(name).Ordinal
        End Function

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return pTable.Columns(ordinal).ColumnName
        End Function

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return pTable.Columns.Count
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return pTable.Rows.Count > 0
            End Get
        End Property

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            ' Every column reports Object here, unlike OleDbDataReader, which gives the column's
            ' own CLR type.
            Return GetType(Object)
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return GetValue(ordinal) Is DBNull.Value
        End Function

        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Dim n As Integer = Math.Min(values.Length, FieldCount)
            For i As Integer = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function

        Public Overrides Sub Close()
            pRow = pTable.Rows.Count
        End Sub

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                ' True as soon as Read has passed the last row, unlike OleDbDataReader, where
                ' IsClosed stays False until Close is called.
                Return pRow >= pTable.Rows.Count
            End Get
        End Property

        Public Overrides Function NextResult() As Boolean
            Return False
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Dim t As New DataTable
            t.Columns.Add("ColumnName")
            t.Columns.Add("ColumnOrdinal", GetType(Integer))
            t.Columns.Add("DataType", GetType(Type))
            For Each c As DataColumn In pTable.Columns
                t.Rows.Add(c.ColumnName, c.Ordinal, GetType(Object))
            Next
            Return t
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return -1
            End Get
        End Property

        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return "Object"
        End Function

        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return CBool(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return CByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            ' Throws here, unlike OleDbDataReader, which copies the field's bytes into the buffer;
            ' GetChars below does the same for characters.
            Throw New NotSupportedException()
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return CChar(GetValue(ordinal))
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Throw New NotSupportedException()
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return CDate(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return CDec(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return CDbl(GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return CSng(GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return CType(GetValue(ordinal), Guid)
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return CShort(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return CInt(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return CLng(GetValue(ordinal))
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return CStr(GetValue(ordinal))
        End Function
    End Class

    Public Class OleDbDataAdapter
        Inherits DbDataAdapter
    End Class

    ''' <summary>The factory CnDataSetSQL takes its connection, command and data adapter from.</summary>
    Public Class OleDbFactory
        Inherits DbProviderFactory
        Public Shared ReadOnly Instance As New OleDbFactory

        Public Overrides Function CreateConnection() As DbConnection
            Return New OleDbConnection
        End Function

        Public Overrides Function CreateCommand() As DbCommand
            Return New OleDbCommand
        End Function

        Public Overrides Function CreateDataAdapter() As DbDataAdapter
            Return New OleDbDataAdapter
        End Function
    End Class

    ''' <summary>Jet's CDATE('text'): text made by CStr(Date) in the current culture, stored as a
    ''' DateTime parameter is ('yyyy-MM-dd HH:mm:ss'); a time alone is on 1899/12/30.</summary>
    <SqliteFunction(Name:="CDATE", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetCDate
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d As Date = CDate(args(0))
            If d.Year = 1 Then d = #12/30/1899#.Add(d.TimeOfDay)
            ' Returns text rather than a date value as Jet's CDATE does, so SQLite compares and
            ' stores this text.
            Return d.ToString("yyyy-MM-dd HH:mm:ss")
        End Function
    End Class

    ''' <summary>Jet's FIRST(): the value of the first row of the group.</summary>
    <SqliteFunction(Name:="FIRST", Arguments:=1, FuncType:=FunctionType.Aggregate)>
    Friend Class JetFirst
        Inherits SqliteFunction

        Public Overrides Sub [Step](ByVal args() As Object, ByVal stepNumber As Integer, ByRef contextData As Object)
            If stepNumber = 1 Then contextData = args(0)
        End Sub

        Public Overrides Function Final(ByVal contextData As Object) As Object
            Return contextData
        End Function
    End Class
End Namespace
