' Stand-in for Microsoft Excel, a host program that cannot be had here. The program's unchanged
' CreateObject("Excel.application") finds ExcelApplication by its ProgId. It opens a template only
' when the file exists, keeps the cells the program sets, and PrintOut or PrintPreview writes the
' sheet to standard output: a line naming the template and whether it was printed or previewed,
' then one line per filled cell, address<TAB>value, in row and column order.
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

<ProgId("Excel.Application")>
Public Class ExcelApplication
    Public Property Visible As Boolean
    Public Property WindowState As Integer
    Public Property DisplayAlerts As Boolean = True
    Public ReadOnly Property Workbooks As New ExcelWorkbooks(Me)
    Friend ActiveWorkbook As ExcelWorkbook

    Public Function Worksheets(ByVal aName As String) As ExcelWorksheet
        Return ActiveWorkbook.Worksheets(aName)
    End Function

    Public Sub Quit()
        ActiveWorkbook = Nothing
    End Sub
End Class

Public Class ExcelWorkbooks
    Private ReadOnly pApp As ExcelApplication

    Friend Sub New(ByVal aApp As ExcelApplication)
        pApp = aApp
    End Sub

    Public Function Open(ByVal aPath As String) As ExcelWorkbook
        Dim aFile As String = aPath.Replace("\", "/")
        If Not IO.File.Exists(aFile) Then Throw New IO.FileNotFoundException("'" & aPath & "' が見つかりません。", aPath)
        pApp.ActiveWorkbook = New ExcelWorkbook(pApp, IO.Path.GetFileName(aFile))
        Return pApp.ActiveWorkbook
    End Function
End Class

Public Class ExcelWorkbook
    Public ReadOnly Property Application As ExcelApplication
    Private ReadOnly pName As String
    Private ReadOnly pSheets As New Dictionary(Of String, ExcelWorksheet)(StringComparer.OrdinalIgnoreCase)

    Friend Sub New(ByVal aApp As ExcelApplication, ByVal aName As String)
        Application = aApp
        pName = aName
    End Sub

    Public Function Worksheets(ByVal aName As String) As ExcelWorksheet
        If Not pSheets.ContainsKey(aName) Then pSheets(aName) = New ExcelWorksheet
        Return pSheets(aName)
    End Function

    Public Sub PrintOut()
        Write("printed")
    End Sub

    Public Sub PrintPreview()
        Write("previewed")
    End Sub

    Private Sub Write(ByVal aHow As String)
        Console.WriteLine("Excel: " & pName & " " & aHow)
        For Each s As ExcelWorksheet In pSheets.Values
            For Each c As KeyValuePair(Of Long, Object) In s.Cells
                Console.WriteLine(ExcelWorksheet.Address(c.Key) & vbTab & CStr(c.Value))
            Next
        Next
    End Sub
End Class

Public Class ExcelWorksheet
    ''' <summary>Filled cells by row * 1000 + column, so they sort in row and column order.</summary>
    Friend ReadOnly Cells As New SortedDictionary(Of Long, Object)

    Public Function Range(ByVal aAddress As String) As ExcelRange
        Return New ExcelRange(Me, aAddress)
    End Function

    Friend Shared Function Key(ByVal aCell As String) As Long
        Dim m As Match = Regex.Match(aCell.ToUpperInvariant(), "^([A-Z]+)([0-9]+)$")
        Dim col As Long = 0
        For Each ch As Char In m.Groups(1).Value
            col = col * 26 + AscW(ch) - 64
        Next
        Return CLng(m.Groups(2).Value) * 1000 + col
    End Function

    Friend Shared Function Address(ByVal aKey As Long) As String
        Dim col As Long = aKey Mod 1000
        Dim s As String = ""
        Do While col > 0
            s = ChrW(CInt((col - 1) Mod 26) + 65) & s
            col = (col - 1) \ 26
        Loop
        Return s & (aKey \ 1000).ToString()
    End Function
End Class

''' <summary>One cell ("B3") or a block ("B12:AG39") set as a whole.</summary>
Public Class ExcelRange
    Private ReadOnly pSheet As ExcelWorksheet
    Private ReadOnly pFrom, pTo As Long

    Friend Sub New(ByVal aSheet As ExcelWorksheet, ByVal aAddress As String)
        pSheet = aSheet
        Dim ends() As String = aAddress.Split(":"c)
        pFrom = ExcelWorksheet.Key(ends(0))
        pTo = ExcelWorksheet.Key(ends(ends.Length - 1))
    End Sub

    Public Property Value As Object
        Get
            Return If(pSheet.Cells.ContainsKey(pFrom), pSheet.Cells(pFrom), Nothing)
        End Get
        Set(ByVal aValue As Object)
            For r As Long = pFrom \ 1000 To pTo \ 1000
                For c As Long = pFrom Mod 1000 To pTo Mod 1000
                    If aValue Is Nothing OrElse CStr(aValue) = "" Then pSheet.Cells.Remove(r * 1000 + c) Else pSheet.Cells(r * 1000 + c) = aValue
                Next
            Next
        End Set
    End Property
End Class
