Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Each test runs in a folder of its own holding a data file made from the shipped schema.</summary>
Public MustInherit Class TestData
    Implements IDisposable
    Protected ReadOnly Dir As String
    Private ReadOnly pHome As String = IO.Path.GetDirectoryName(GetType(TestData).Assembly.Location)
    Private ReadOnly pTimer As New Timer With {.Interval = 50}
    Private ReadOnly pAnswers As New Queue(Of KeyValuePair(Of String, Action(Of Form)))
    Protected Said As New List(Of String)
    ''' <summary>What the program wrote to standard output (the Excel stand-in's sheets).</summary>
    Protected ReadOnly Printed As New IO.StringWriter
    Private ReadOnly pOut As IO.TextWriter = Console.Out

    Protected Sub New()
        Dir = IO.Path.Combine(IO.Path.GetTempPath(), "part-test-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Dir)
        Sql(IO.File.ReadAllText(IO.Path.Combine(pHome, "生産販売管理.sql")))
        IO.File.Copy(IO.Path.Combine(pHome, "お知らせ.txt"), IO.Path.Combine(Dir, "お知らせ.txt"))
        IO.Directory.CreateDirectory(IO.Path.Combine(Dir, "Prt"))
        For Each t As String In IO.Directory.GetFiles(IO.Path.Combine(pHome, "Prt"))
            IO.File.Copy(t, IO.Path.Combine(Dir, "Prt", IO.Path.GetFileName(t)))
        Next
        ChDir(Dir)
        Console.SetOut(Printed)
        AddHandler pTimer.Tick, AddressOf Answer
        pTimer.Start()
    End Sub

    ''' <summary>Runs SQL on the test's data file.</summary>
    Protected Function Sql(ByVal aSQL As String) As Object
        Using cn As New SqliteConnection("Data Source=" & IO.Path.Combine(Dir, "生産販売管理.MDB") & ";Journal Mode=Wal")
            cn.Open()
            Using cmd As SqliteCommand = cn.CreateCommand()
                cmd.CommandText = aSQL
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    <Runtime.InteropServices.DllImport("libc")>
    Private Shared Function readlink(ByVal path As String, ByVal buf As Byte(), ByVal size As IntPtr) As IntPtr
    End Function

    ''' <summary>The files this process holds open of the data file (an open connection holds three).</summary>
    Protected Function OpenOnDataFile() As Integer
        Dim n As Integer = 0
        Dim buf(4095) As Byte
        For Each fd As String In IO.Directory.GetFiles("/proc/self/fd")
            Dim len As Integer = readlink(fd, buf, CType(buf.Length, IntPtr)).ToInt32()
            If len > 0 AndAlso Text.Encoding.UTF8.GetString(buf, 0, len).StartsWith(IO.Path.Combine(Dir, "生産販売管理.MDB")) Then n += 1
        Next
        Return n
    End Function

    ''' <summary>The menu as the start makes it.</summary>
    Protected Function OpenMenu() As menu_frm
        Dim app As New 生産販売管理.My.MyApplication
        Run(app, "OnCreateMainForm")
        Dim m As menu_frm = app.GetType().GetProperty("MainForm", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(app)
        m.Show()
        Return m
    End Function

    ''' <summary>A button clicked as a user does: on a tab page, that page is chosen first.</summary>
    Protected Shared Sub Choose(ByVal aButton As Button)
        Dim page As TabPage = TryCast(aButton.Parent, TabPage)
        If page IsNot Nothing Then CType(page.Parent, TabControl).SelectedTab = page
        aButton.PerformClick()
    End Sub

    ''' <summary>Calls a member that a control keeps to itself (its event raisers, key processing).</summary>
    Protected Shared Function Run(ByVal aObj As Object, ByVal aName As String, ParamArray args() As Object) As Object
        Return aObj.GetType().GetMethod(aName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(aObj, args)
    End Function

    ''' <summary>A user clicks cell (aCol, aRow) of a grid, then types each text and presses Enter.</summary>
    Protected Shared Sub TypeInGrid(ByVal list As DataGridView, ByVal aCol As Integer, ByVal aRow As Integer, ParamArray texts() As String)
        list.Focus()
        list.CurrentCell = list(aCol, aRow)
        For Each t As String In texts
            list.BeginEdit(True)
            list.EditingControl.Text = t
            GridKey(list, Keys.Enter)
        Next
    End Sub

    ''' <summary>A key pressed while a grid (or its edit box) has the focus.</summary>
    Protected Shared Sub GridKey(ByVal list As DataGridView, ByVal aKey As Keys)
        Run(list, "ProcessCmdKey", New Message(), aKey)
    End Sub

    ''' <summary>A key pressed in a grid as the message loop hands it on: PreProcessMessage, then, where
    ''' that does not take it, the grid's own WM_KEYDOWN (OnKeyDown).</summary>
    Protected Shared Sub PressInGrid(ByVal list As DataGridView, ByVal aKey As Keys)
        Dim msg As Message = Message.Create(list.Handle, &H100, New IntPtr(aKey), IntPtr.Zero)
        If Not list.PreProcessMessage(msg) Then Run(list, "WndProc", msg)
    End Sub

    ''' <summary>A key pressed on aControl (with KeyPreview, the form sees it first).</summary>
    Protected Shared Sub Press(ByVal aControl As Control, ByVal aKey As Keys)
        Dim f As Form = aControl.FindForm()
        Dim e As New KeyEventArgs(aKey)
        If f IsNot Nothing AndAlso f IsNot aControl AndAlso f.KeyPreview Then Run(f, "OnKeyDown", e)
        If Not e.Handled Then Run(aControl, "OnKeyDown", e)
    End Sub

    ''' <summary>The next dialog named aForm that opens gets its button aButton clicked; its label
    ''' sMessage's text is kept in Said. A dialog that no test expects is closed and noted there.</summary>
    Protected Sub Reply(ByVal aForm As String, ByVal aButton As String)
        Reply(aForm, Sub(f) CType(f.Controls(aButton), Button).PerformClick())
    End Sub

    Protected Sub Reply(ByVal aForm As String, ByVal aAct As Action(Of Form))
        pAnswers.Enqueue(New KeyValuePair(Of String, Action(Of Form))(aForm, aAct))
    End Sub

    ''' <summary>The next 検索 lookup that opens gets its row aRow clicked.</summary>
    Protected Sub PickInLookup(ByVal aRow As Integer)
        Reply("Help_frm", Sub(h)
                              Dim list As DataGridView = h.Controls("List")
                              list.CurrentCell = list(0, aRow)
                              Run(list, "OnClick", EventArgs.Empty)
                          End Sub)
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms
            If f.Visible AndAlso f.Modal Then
                Dim aText As String = If(f.Controls.ContainsKey("sMessage"), f.Controls("sMessage").Text, f.Text)
                If pAnswers.Count > 0 AndAlso f.Name = pAnswers.Peek().Key Then
                    If f.Controls.ContainsKey("sMessage") Then Said.Add(aText)
                    pAnswers.Dequeue().Value.Invoke(f)
                Else
                    Said.Add("unexpected " & f.Name & ": " & aText)
                    f.Close()
                End If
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
        Console.SetOut(pOut)
    End Sub
End Class
