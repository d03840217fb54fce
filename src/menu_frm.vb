' Acts as the main menu form. On load it reads the first row of the 会社 table into the globals
' gZeiDate, gZeiOld and gZeiNew, sets gPort and gDemo from database.Get機能 values, and in one case
' hides Btn認証キー. Most buttons open a child form kept in a global field, creating it and calling
' Init only the first time, then showing it and bringing it to the front. The machine, worker and
' unit buttons instead call Init on every click with string arguments, so one instance is
' re-initialised for each button.
Option Explicit On
Public Class menu_frm
    ''' <summary>
    ''' InitializeComponent must run here so the buttons named in the Handles clauses exist before
    ''' Load or any click handler runs.
    ''' </summary>
    Public Sub New()

        MyBase.New()


        InitializeComponent()

    End Sub
    Private Sub menu_frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        ' cm is executed right after this call with no further setup, so this code depends on DbCn
        ' leaving cm attached to an open connection.
        DbCn(cn, cm)

        Dim rs As OleDb.OleDbDataReader
        Dim Sql As String
        Sql = "SELECT * FROM 会社"
        cm.CommandText = Sql
        rs = cm.ExecuteReader

        ' Only the first row of 会社 is read; if the table is empty, the three globals keep whatever
        ' values they held before.
        If rs.Read() Then
            gZeiDate = rs.Item("日付")
            gZeiOld = GVD(rs.Item("税率前"))
            gZeiNew = GVD(rs.Item("税率後"))
        End If
        ' The reader is closed before the command and connection are released, since an open OleDb
        ' reader keeps its connection busy.
        rs.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()

        ' A Get機能(2) value of 0 gives gPort 1 and a value of 1 gives gPort 2; any other value
        ' leaves gPort unchanged.
        Select Case database.Get機能(2)
            Case 0
                gPort = 1
            Case 1
                gPort = 2
        End Select

        gDemo = 0
        ' The result is compared with the string "7". On a match gDemo is 0 and Btn認証キー is hidden.
        ' Otherwise gDemo is 1 and お知らせ.txt is handed to Process.Start; because the name has no
        ' path, it is resolved against the current working directory.
        If database.Get機能(1001) = "7" Then
            gDemo = 0
            Btn認証キー.Visible = 0
        Else
            gDemo = 1
            Process.Start("お知らせ.txt")
        End If

    End Sub

    Private Sub menu_frm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        DoEnd()
    End Sub

    Private Sub DoEnd()

    End Sub

    ''' <summary>
    ''' Every form button below follows one pattern. The global field keeps a single instance, and
    ''' Init runs only when that instance is first created, so reopening shows the same form with
    ''' its existing state. BringToFront raises the form if it is already open behind others.
    ''' </summary>
    Private Sub Btn指図書_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn指図書.Click
        If g指図書 Is Nothing Then
            g指図書 = New 指図書_frm
            g指図書.Init()
        End If
        g指図書.Show()
        g指図書.BringToFront()
    End Sub


    Private Sub Btn売上_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn売上.Click
        If g売上 Is Nothing Then
            g売上 = New 売上_frm
            g売上.Init()
        End If
        g売上.Show()
        g売上.BringToFront()
        ' Clearing CurrentCell on each showing leaves no cell of List selected when the form comes
        ' forward; the 発注 and 受入 buttons do the same.
        g売上.List.CurrentCell = Nothing
    End Sub

    Private Sub Btn受注一覧_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn受注一覧.Click
        If g受注一覧 Is Nothing Then
            g受注一覧 = New Repo受注一覧_frm
            g受注一覧.Init()
        End If
        g受注一覧.Show()
        g受注一覧.BringToFront()
    End Sub

    Private Sub Btn単価チェック_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn単価チェック.Click
        If g単価チェック Is Nothing Then
            g単価チェック = New 単価チェック_frm
            g単価チェック.Init()
        End If
        g単価チェック.Show()
        g単価チェック.BringToFront()
    End Sub


    Private Sub Btn発注書_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn発注書.Click
        If g発注 Is Nothing Then
            g発注 = New 発注_frm
            g発注.Init()
        End If
        g発注.Show()
        g発注.BringToFront()
        g発注.List.CurrentCell = Nothing
    End Sub

    Private Sub Btn発注一覧_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn発注一覧.Click
        If g発注一覧 Is Nothing Then
            g発注一覧 = New Repo発注一覧_frm
            g発注一覧.Init()
        End If
        g発注一覧.Show()
        g発注一覧.BringToFront()
    End Sub

    Private Sub Btn受入_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn受入.Click
        If g受入 Is Nothing Then
            g受入 = New 受入_frm
            g受入.Init()
        End If
        g受入.Show()
        g受入.BringToFront()
        g受入.List.CurrentCell = Nothing
    End Sub

    Private Sub Btn日報_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn日報.Click
        If g作業日報 Is Nothing Then
            g作業日報 = New 作業日報_frm
            g作業日報.Init()
        End If
        g作業日報.Show()
        g作業日報.BringToFront()
    End Sub

    Private Sub Btn請求書_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn請求書.Click
        If g請求書 Is Nothing Then
            g請求書 = New Repo請求書_frm
            g請求書.Init()
        End If
        g請求書.Show()
        g請求書.BringToFront()
    End Sub
    Private Sub Btn売上推移_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn売上推移.Click
        If g売上推移 Is Nothing Then
            g売上推移 = New Repo売上推移_frm
            g売上推移.Init()
        End If
        g売上推移.Show()
        g売上推移.BringToFront()
    End Sub

    Private Sub Btn売上明細_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn売上明細.Click
        If g売上明細 Is Nothing Then
            g売上明細 = New Repo売上明細_frm
            g売上明細.Init()
        End If
        g売上明細.Show()
        g売上明細.BringToFront()
    End Sub
    Private Sub Btn原価集計表_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn原価集計表.Click
        If g原価集計表 Is Nothing Then
            g原価集計表 = New Repo原価集計表_frm
            g原価集計表.Init()
        End If
        g原価集計表.Show()
        g原価集計表.BringToFront()
    End Sub

    Private Sub Btn作業集計表_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn作業集計表.Click
        If g作業集計表 Is Nothing Then
            g作業集計表 = New Repo作業集計表_frm
            g作業集計表.Init()
        End If
        g作業集計表.Show()
        g作業集計表.BringToFront()
    End Sub
    Private Sub Btn会社_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn会社.Click
        If g会社 Is Nothing Then
            g会社 = New 会社_frm
            g会社.Init()
        End If
        g会社.Show()
        g会社.BringToFront()
    End Sub

    Private Sub Btn得意先_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn得意先.Click
        If g得意先 Is Nothing Then
            g得意先 = New 得意先_frm
            g得意先.Init()
        End If
        g得意先.Show()
        g得意先.BringToFront()
    End Sub

    Private Sub Btn外注先_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn外注先.Click
        If g外注 Is Nothing Then
            g外注 = New 外注_frm
            g外注.Init()
        End If
        g外注.Show()
        g外注.BringToFront()
    End Sub

    ''' <summary>
    ''' Unlike the other buttons, this one runs Init on every click, and it shares the same マスター_frm
    ''' instance with Btn作業者. Pressing either button therefore re-initialises the form the other may
    ''' be showing, with "機械" or "作業者".
    ''' </summary>
    Private Sub Btn機械_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn機械.Click
        If gマスター Is Nothing Then gマスター = New マスター_frm
        gマスター.Init("機械")
        gマスター.Show()
        gマスター.BringToFront()
    End Sub

    Private Sub Btn作業者_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn作業者.Click
        If gマスター Is Nothing Then gマスター = New マスター_frm
        gマスター.Init("作業者")
        gマスター.Show()
        gマスター.BringToFront()
    End Sub

    Private Sub Btn単位_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn単位.Click
        ' 区分_frm likewise gets Init on every click, here with "単位" for both arguments.
        If g区分 Is Nothing Then g区分 = New 区分_frm
        g区分.Init("単位", "単位")
        g区分.Show()
        g区分.BringToFront()
    End Sub

    Private Sub BtnInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnInfo.Click
        If g情報 Is Nothing Then
            g情報 = New 情報_frm
            g情報.Init()
        End If
        g情報.Show()
        g情報.BringToFront()
    End Sub

    Private Sub BtnQA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQA.Click
        If gQA Is Nothing Then
            gQA = New QA_frm
            gQA.Init()
        End If
        gQA.Show()
        gQA.BringToFront()
    End Sub

    ''' <summary>
    ''' Btn認証キー is hidden on load when Get機能(1001) returns "7", so this handler can only fire in the
    ''' other case.
    ''' </summary>
    Private Sub Btn認証キー_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn認証キー.Click
        If g認証キー Is Nothing Then
            g認証キー = New 認証キー_frm
            g認証キー.Init()
        End If
        g認証キー.Show()
        g認証キー.BringToFront()
    End Sub
End Class
