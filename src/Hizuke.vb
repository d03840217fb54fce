Module Hizuke
    'コントロールに日付を表示
    '---データベースの日付を表示
    Sub LoadDate(ByVal aDate As Object, ByVal eHizuke As TextBox)
        ' Values that fail IsValidDate blank the box instead of being converted. These are
        ' non-dates such as DBNull, and anything on or before 1900/1/1.
        If IsValidDate(aDate) Then
            dispDate(CDate(aDate), eHizuke)
        Else
            eHizuke.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Label counterpart of LoadDate, with the same validity rule, writing through dispDateLabel.
    ''' </summary>
    Sub LoadDateLabel(ByVal aDate As Object, ByVal eHizuke As Label)
        If IsValidDate(aDate) Then
            dispDateLabel(CDate(aDate), eHizuke)
        Else
            eHizuke.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Returns the zero Date when the text is not a slash-separated year/month/day date, so callers
    ''' must treat that value as no date. IsRichDbox requires two slashes, so a month/day entry that
    ''' CalcDate would complete is rejected here.
    ''' </summary>
    Function SaveDate(ByVal eHizuke As TextBox) As Date
        If IsRichDbox(eHizuke) Then
            SaveDate = CalcDate(eHizuke)
        Else
            SaveDate = #12:00:00 AM#
        End If
    End Function
    ''' <summary>
    ''' The string is converted implicitly to Date on return, so parsing follows the current
    ''' culture. Invalid or pre-1900 text yields the zero Date.
    ''' </summary>
    Function SaveDateStr(ByVal aHizuke As String) As Date
        If IsValidDate(aHizuke) Then
            SaveDateStr = aHizuke
        Else
            SaveDateStr = #12:00:00 AM#
        End If
    End Function
    '日付、時刻の真偽判定
    Function IsRichDbox(ByVal aEBox As TextBox) As Boolean
        Dim ST As String, Si As Integer
        Dim Stm As String, Std As String, Sty As String
        ST = aEBox.Text
        ' Splits at the first two slashes into year, month and day pieces. Text with fewer than
        ' two slashes fails before IsDate is tried, so a month/day-only or dash-separated entry is
        ' rejected.
        Si = InStr(1, ST, "/")
        If Si = 0 Then Return False
        Sty = Left(ST, Si - 1)
        ST = Mid(ST, Si + 1)
        Si = InStr(1, ST, "/")
        If Si = 0 Then Return False
        Stm = Left(ST, Si - 1)
        ST = Mid(ST, Si + 1)
        Std = ST
        ' Everything after the second slash becomes the day piece, so extra text there is left for
        ' IsDate to judge.
        If IsDate(Sty & "/" & Stm & "/" & Std) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The untyped parameter accepts DBNull, strings or Dates. Anything IsDate rejects is invalid,
    ''' and so is any date on or before 1900/1/1, which excludes the zero Date used elsewhere as
    ''' empty.
    ''' </summary>
    Function IsValidDate(ByVal aDate) As Boolean
        If Not IsDate(aDate) Then Return False
        If aDate <= CDate("1900/1/1") Then Return False
        Return True
    End Function

    Function GetYear(ByVal aDate As Date) As Integer
        GetYear = Year(aDate)
    End Function
    Function GetYearOnly(ByVal aYear As Integer) As Integer
        GetYearOnly = aYear
    End Function
    ''' <summary>
    ''' Writes the year followed by a zero-padded month and day, e.g. year 2005, month 3, day 7
    ''' shows as 2005/03/07. The zero Date, and anything on or before 1899/12/30, leave the box
    ''' empty.
    ''' </summary>
    Sub dispDate(ByVal aDate As Date, ByVal aEBox As TextBox)
        Dim ST As String
        If aDate = #12:00:00 AM# Or aDate <= CDate("1899/12/30") Then
            aEBox.Text = ""
        Else
            ST = aDate.Year.ToString & "/" & Format(aDate.Month, "00") _
           & "/" & Format(aDate.Day, "00")
            aEBox.Text = ST
        End If
    End Sub
    ''' <summary>
    ''' Label twin of dispDate, with the same format and the same blanking rule.
    ''' </summary>
    Sub dispDateLabel(ByVal aDate As Date, ByVal aLabel As Label)
        Dim ST As String
        If aDate = #12:00:00 AM# Or aDate <= CDate("1899/12/30") Then
            aLabel.Text = ""
        Else
            ST = aDate.Year.ToString & "/" & Format(aDate.Month, "00") _
           & "/" & Format(aDate.Day, "00")
            aLabel.Text = ST
        End If
    End Sub
    ''' <summary>
    ''' Weekday with Sunday as the first day returns 1 to 7, so subtracting 1 maps Sunday to 0 and
    ''' Saturday to 6. Each case returns the weekday name with the 曜 suffix.
    ''' </summary>
    Function WeekDayStr(ByVal aDate As Date) As String
        Select Case Weekday(aDate, FirstDayOfWeek.Sunday) - 1
            Case 0
                WeekDayStr = "日曜"
            Case 1
                WeekDayStr = "月曜"
            Case 2
                WeekDayStr = "火曜"
            Case 3
                WeekDayStr = "水曜"
            Case 4
                WeekDayStr = "木曜"
            Case 5
                WeekDayStr = "金曜"
            Case 6
                WeekDayStr = "土曜"
            Case Else
                WeekDayStr = ""
        End Select
    End Function
    ''' <summary>
    ''' Same mapping as WeekDayStr, but each case returns the single-character weekday name.
    ''' </summary>
    Function WeekDayStrS(ByVal aDate As Date) As String
        Select Case Weekday(aDate, FirstDayOfWeek.Sunday) - 1
            Case 0
                WeekDayStrS = "日"
            Case 1
                WeekDayStrS = "月"
            Case 2
                WeekDayStrS = "火"
            Case 3
                WeekDayStrS = "水"
            Case 4
                WeekDayStrS = "木"
            Case 5
                WeekDayStrS = "金"
            Case 6
                WeekDayStrS = "土"
            Case Else
                WeekDayStrS = ""
        End Select
    End Function
    '日付入力(西暦入力専用)
    Function CalcDate(ByVal aEBox As TextBox) As Date
        ' Unlike IsRichDbox, the text first passes through DblSlsh. A month/day entry gets the
        ' current year prefixed, and text with no slash becomes empty and ends in the zero Date.
        Dim ST As String, Si As Integer
        Dim Stm As String, Std As String, Sty As String
        ' Blank or whitespace-only text yields the zero Date, which dispDate and IsValidDate both
        ' treat as no date.
        If Trim(aEBox.Text) = "" Then
            CalcDate = #12:00:00 AM#
            Exit Function
        End If
        ST = aEBox.Text
        ST = DblSlsh(ST)
        Si = InStr(1, ST, "/")
        If Si = 0 Then
            CalcDate = #12:00:00 AM#
            Exit Function
        End If
        Sty = Left(ST, Si - 1)
        ST = Mid(ST, Si + 1)
        Si = InStr(1, ST, "/")
        If Si = 0 Then
            CalcDate = #12:00:00 AM#
            Exit Function
        End If
        Stm = Left(ST, Si - 1)
        ST = Mid(ST, Si + 1)
        Std = ST
        If IsDate(Sty & "/" & Stm & "/" & Std) Then
            ' The validated string is converted implicitly to Date on assignment.
            CalcDate = Sty & "/" & Stm & "/" & Std
        Else
            CalcDate = #12:00:00 AM#
        End If
    End Function
    ''' <summary>
    ''' Same parsing as CalcDate, applied to a plain string instead of a TextBox.
    ''' </summary>
    Function CalcDateStr(ByVal itsStr As String) As Date
        Dim ST As String, Si As Integer
        Dim Stm As String, Std As String, Sty As String
        If Trim(itsStr) = "" Then
            CalcDateStr = #12:00:00 AM#
            Exit Function
        End If
        ST = itsStr
        ST = DblSlsh(ST)
        Si = InStr(1, ST, "/")
        If Si = 0 Then
            CalcDateStr = #12:00:00 AM#
            Exit Function
        End If
        Sty = Left(ST, Si - 1)
        ST = Mid(ST, Si + 1)
        Si = InStr(1, ST, "/")
        If Si = 0 Then
            CalcDateStr = #12:00:00 AM#
            Exit Function
        End If
        Stm = Left(ST, Si - 1)
        ST = Mid(ST, Si + 1)
        Std = ST
        If IsDate(Sty & "/" & Stm & "/" & Std) Then
            CalcDateStr = Sty & "/" & Stm & "/" & Std
        Else
            CalcDateStr = #12:00:00 AM#
        End If
    End Function
    ''' <summary>
    ''' Three characters are read as HMM, four as HHMM, and five as HH:MM with the middle character
    ''' skipped. For example, 930 gives 09:30 and 1745 gives 17:45.
    ''' </summary>
    Function CalcTime(ByVal aStr As String) As Date
        Dim aHour As Integer, aMinute As Integer
        ' A Date cannot hold hour 24, so end of day is stored as 23:59:59, and dispTime shows that
        ' value back as 24:00.
        If aStr = "2400" Or aStr = "24:00" Then
            Return "23:59:59"
        End If
        Select Case Len(aStr)
            Case 3
                aHour = S2NI(Left(aStr, 1))
                aMinute = S2NI(Mid(aStr, 2))
            Case 4
                aHour = S2NI(Left(aStr, 2))
                aMinute = S2NI(Mid(aStr, 3))
            Case 5
                aHour = S2NI(Left(aStr, 2))
                aMinute = S2NI(Mid(aStr, 4))
            ' Any other length, including an empty string, becomes 00:00.
            Case Else
                aHour = 0
                aMinute = 0
        End Select
        ' Out-of-range parts are reset to zero rather than rejected. For example, 2575 splits into
        ' hour 25 and minute 75, and both become 0.
        If aHour < 0 Or aHour > 23 Then aHour = 0
        If aMinute < 0 Or aMinute > 59 Then aMinute = 0
        ' The HH:mm text is converted implicitly to a Date on return, giving that time on the
        ' default date.
        Return Format(aHour, "00") & ":" & Format(aMinute, "00")
    End Function

    '1980/9/2 -> 1980/9/2 (1980が足されている)
    '9/2 -> 1990/9/2 (1990が足されている)(今年)
    '2/9 -> 1990/2/9 (入力されたmm/dd。今年)
    Private Function DblSlsh(ByVal itsStr As String) As String
        Dim aStr As String, Si As Integer
        ' With no slash, the result is an empty string, which makes CalcDate and CalcDateStr
        ' return the zero Date. Text with two or more slashes passes through unchanged.
        Si = InStr(1, itsStr, "/")
        If Si = 0 Then
            Return ""
        End If
        aStr = Mid(itsStr, Si + 1)
        Si = InStr(1, aStr, "/")
        If Si <> 0 Then
            Return itsStr
        End If
        ' Exactly one slash means month/day, so the current year and a slash are put in front.
        Return GetYear(Now) & "/" & itsStr
    End Function
    ''' <summary>
    ''' A parseable full date is redisplayed in padded form. Anything else, including a blank box,
    ''' is replaced with today's date.
    ''' </summary>
    Sub DisplayDate(ByVal aEBox As TextBox)
        Dim aDate As Date
        If IsRichDbox(aEBox) Then
            aDate = CalcDate(aEBox)
            dispDate(aDate, aEBox)
        Else
            dispDate(Now, aEBox)
        End If
    End Sub
    ''' <summary>
    ''' 23:59:59 is the value CalcTime stores for 24:00, so it is shown as 24:00. All other values
    ''' show as 24-hour HH:mm with the seconds dropped.
    ''' </summary>
    Sub dispTime(ByVal aDate As Date, ByVal aEBox As TextBox)
        Dim ST As String
        If Hour(aDate) = 23 And Minute(aDate) = 59 And Second(aDate) = 59 Then
            ST = "24:00"
        Else
            ST = Format(aDate, "HH:mm")
        End If
        aEBox.Text = ST
    End Sub
    'その月の最後の日を求める
    Function EndOfMonth(ByVal aYear As Integer, ByVal aMonth As Integer) As Date
        ' Day 0 of the following month is the last day of aMonth, and DateSerial rolls month 13
        ' into January of the next year. For example, year 2024 month 2 gives the 29th, and month
        ' 12 gives the 31st.
        EndOfMonth = DateSerial(aYear, aMonth + 1, 0)
    End Function
    Function DateToStr(ByVal aDate As Date, ByVal aFlg As Integer) As String
        Dim aY As String
        Dim aM As String
        Dim aD As String
        Dim aW As String

        aY = Year(aDate).ToString
        aM = Format(Month(aDate), "00")
        aD = Format(DateAndTime.Day(aDate), "00")
        aW = WeekDayStr(aDate)

        ' Flags -1 and 0 give the same year/MM/dd text. Flag 1 gives the long form with the
        ' weekday in parentheses, 2 gives MM/dd, 3 gives the day only, 4 gives MMdd with no
        ' separator, and 7 gives a two-digit year. Unknown flags return an empty string.
        Select Case aFlg
            Case -1
                Return Year(aDate) & "/" & aM & "/" & aD
            Case 0
                Return aY & "/" & aM & "/" & aD
            Case 1
                Return aY & "年" & aM & "月" & aD & "日" & " (" & aW & ")"
            Case 2
                Return aM & "/" & aD
            Case 3
                Return aD
            Case 4
                Return aM & aD
            Case 5
                ' Year minus 1988 gives the Heisei year number, e.g. 1990 gives 2.
                Return "平成" & (Year(aDate) - 1988).ToString & "年" & aM & "月" & aD & "日"
            Case 6
                Return "H" & (Year(aDate) - 1988).ToString & "年" & aM & "月" & aD & "日"
            Case 7
                ' The two-digit year is taken from the third and fourth characters of the year
                ' text.
                Return aY.Substring(2, 2) & "/" & aM & "/" & aD
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Guards DateToStr with IsValidDate, so DBNull, non-dates and dates on or before 1900/1/1
    ''' format as an empty string.
    ''' </summary>
    Function DateFormat(ByVal aDate As Object, ByVal aFlg As Integer) As String
        If Not IsValidDate(aDate) Then Return ""
        Return DateToStr(CDate(aDate), aFlg)
    End Function
    Function SetDate締日(ByVal a得意先 As Integer, ByVal a年 As Integer, ByVal a月 As Integer) As Date
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim aSql As String
        ' Opens its own connection through DbCn and closes it at the end. An unknown customer code
        ' returns the zero Date.
        DbCn(cn, cmd)
        aSql = "SELECT 締日 FROM 得意先 WHERE コード=" & a得意先.ToString
        cmd.CommandText = aSql
        dr = cmd.ExecuteReader()
        If dr.Read Then
            ' A stored 31 means month-end, so EndOfMonth gives the real last day. Other days go
            ' straight to DateSerial, so day 30 in February rolls over into March.
            If GVI(dr!締日) <> 31 Then
                SetDate締日 = DateSerial(a年, a月, GVI(dr!締日))
            Else
                '月末締め
                SetDate締日 = EndOfMonth(a年, a月)
            End If
        Else
            SetDate締日 = #12:00:00 AM#
        End If
        dr.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
    End Function

End Module
