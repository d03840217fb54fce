Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Each test runs in a folder of its own holding a data file made from the shipped schema.</summary>
Public MustInherit Class TestData
    Implements IDisposable
    Protected ReadOnly Dir As String
    Private ReadOnly pHome As String = IO.Path.GetDirectoryName(GetType(TestData).Assembly.Location)
    Private ReadOnly pTimer As New Timer With {.Interval = 50}
    Private ReadOnly pAnswers As New Queue(Of String())

    Protected Sub New()
        Dir = IO.Path.Combine(IO.Path.GetTempPath(), "part-test-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Dir)
        Using cn As New SqliteConnection("Data Source=" & IO.Path.Combine(Dir, "生産販売管理.MDB"))
            cn.Open()
            Using cmd As SqliteCommand = cn.CreateCommand()
                cmd.CommandText = IO.File.ReadAllText(IO.Path.Combine(pHome, "生産販売管理.sql"))
                cmd.ExecuteNonQuery()
            End Using
        End Using
        IO.File.Copy(IO.Path.Combine(pHome, "お知らせ.txt"), IO.Path.Combine(Dir, "お知らせ.txt"))
        ChDir(Dir)
        AddHandler pTimer.Tick, AddressOf Answer
    End Sub

    ''' <summary>Runs SQL on the test's data file.</summary>
    Protected Function Sql(ByVal aSQL As String) As Object
        Using cn As New SqliteConnection("Data Source=" & IO.Path.Combine(Dir, "生産販売管理.MDB"))
            cn.Open()
            Using cmd As SqliteCommand = cn.CreateCommand()
                cmd.CommandText = aSQL
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>The next dialog that opens (a form named aForm) gets its button aButton clicked; the
    ''' label sMessage's text is kept in Said.</summary>
    Protected Sub Reply(ByVal aForm As String, ByVal aButton As String)
        pAnswers.Enqueue({aForm, aButton})
        pTimer.Start()
    End Sub
    Protected Said As New List(Of String)

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        If pAnswers.Count = 0 Then pTimer.Stop() : Return
        For Each f As Form In Application.OpenForms
            If f.Name = pAnswers.Peek()(0) AndAlso f.Visible Then
                Said.Add(f.Controls("sMessage").Text)
                CType(f.Controls(pAnswers.Dequeue()(1)), Button).PerformClick()
                Return
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        pTimer.Stop()
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
            f.Dispose()
        Next
        For Each g As Reflection.FieldInfo In GetType(sp).GetFields()
            If GetType(Form).IsAssignableFrom(g.FieldType) Then g.SetValue(Nothing, Nothing)
        Next
        ChDir(pHome)
    End Sub
End Class
