' Lets the user choose a printer in 印刷設定_frm's PrintDialog1 and makes it the system default
' through the WScript.Network COM object. It remembers the previous default so that it can be
' restored. ShowPrinterDialog must run before ResetDefaultPrinter, which compares the two names it
' saves.
Imports System.Drawing.Printing
Imports System.Reflection

Module PrintSetting
    Private pDefaultPrinterName As String
    Private pThisPrinterName As String

    Public Function ShowPrinterDialog() As Boolean
        Dim aPrinterName As String

        '現在の既定のプリンタを取得
        pDefaultPrinterName = _
            New PrintDocument().PrinterSettings.PrinterName
        '初期設定をデフォルトに
        印刷設定_frm.PrintDialog1.PrinterSettings = New PrinterSettings

        '印刷ダイアログ表示
        If 印刷設定_frm.PrintDialog1.ShowDialog() = DialogResult.Cancel Then
            ' Cancel leaves the system default untouched.
            Return False
        End If

        '選択したプリンタ
        aPrinterName = 印刷設定_frm.PrintDialog1. _
            PrinterSettings.PrinterName
        pThisPrinterName = aPrinterName
        '選択したプリンタを既定のプリンタに
        If aPrinterName <> pDefaultPrinterName Then
            SetDefaultPrinter(aPrinterName)
        End If
        Return True
    End Function

    Sub ResetDefaultPrinter()
        ' Restores the saved default only when the chosen printer differed from it.
        If pDefaultPrinterName <> pThisPrinterName Then
            SetDefaultPrinter(pDefaultPrinterName)
        End If

    End Sub

    Public Function SetDefaultPrinter(ByVal printerName As String) As Boolean
        Try
            ' The COM object is created late-bound by its ProgID. Any failure, such as a missing
            ' ProgID or a rejected name, returns False instead of raising.
            Dim objWshNetwork As Type = Type.GetTypeFromProgID("WScript.Network")
            Dim objInstance As Object = Activator.CreateInstance(objWshNetwork)
            objWshNetwork.InvokeMember("SetDefaultPrinter",
                BindingFlags.InvokeMethod, Nothing, objInstance, New Object() {printerName})
            Return True
        Catch ex As System.Exception
            Return False
        End Try
    End Function
    Public Function GetDefaultPrinter() As String
        ' A new PrintDocument starts on the current default printer, so its name is the default's
        ' name.
        Return New PrintDocument().PrinterSettings.PrinterName
    End Function

End Module
