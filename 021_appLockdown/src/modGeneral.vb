' Shared helpers for a Windows Forms application: money shown as currency text or English words,
' SQL IN lists, date and quarter arithmetic, input and format checks, file dialogs, logging, and
' filling Infragistics and CheckedListBox controls from database lists. Many functions read the
' process-wide GlobalSettings (user options, station configuration, current user, database), so
' their results follow whatever those options hold at call time. Loaders and readers share item
' shapes: ImportLocations adds ValueListItems holding FinancialEntity objects that
' GetSelectedLocations casts back, and LoadGroupsPicker adds Restriction objects that
' GetGroupsFromPicker reads. Errors go through MsgBoxLog to a dialog or, in kiosk mode, to
' EventLogEntry, which fans out to log4net and then to a diagnostic log folder or the Windows
' event log. Two test routines write generated rows inside database transactions.
Imports libLockdown.Globals
Imports System.ServiceProcess
Imports clDatabase
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Runtime.CompilerServices
Imports log4net
Imports libLockdown
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports System.ComponentModel
Imports Infragistics.Documents.Excel
Imports System.IO.Compression

Module modGeneral

    ''' <summary>
    ''' Infragistics edit masks for times; the {LOC} prefix asks the editor for locale-specific
    ''' characters, and the tt form adds the AM/PM designator.
    ''' </summary>
    Public Const Infragistics24HourMask As String = "{LOC}hh:mm"
    Public Const Infragistics12HourMask As String = "{LOC}hh:mm tt"

    ''' <summary>
    ''' These character sets are Public fields rather than constants, so any code can reassign them
    ''' and every reader then sees the new value.
    ''' </summary>
    Public numbers As String = "0123456789"
    Public symbols As String = "`~!@#$^&*()-_=+[{]}\|;:<>/?""'"
    Public letters As String = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ"
    ''' <summary>
    ''' Placeholder date; as a mutable Public field it can be changed for every reader at once.
    ''' </summary>
    Public DefaultDate As Date = New Date(1900, 1, 1)
    ''' <summary>
    ''' Filled once by ListOfJMSsWithDeniedClosingOptions and handed out by reference on every call.
    ''' </summary>
    Private _ListOfDeniedInterfaces As New ArrayList 'Store this for quick access

#Region "Public Functions"

    ''' <summary>
    ''' Builds a two-line footer: the first line holds the current DateNow stamp as month/day/year
    ''' with 12-hour time and AM/PM, the second the logged-in user's DisplayName.
    ''' GlobalSettings.CurrentUser must be set before this is called.
    ''' </summary>
    Public Function GetReportPrintedOnBy() As String
        Return String.Format("Printed: {0} {1}By: {2}", DateNow.ToString("MM/dd/yyyy hh:mm tt"), vbNewLine, GlobalSettings.CurrentUser.DisplayName)
    End Function


    'splits up an array of ID's to BuildIDArray into 
    'a string list of ID array, incase the ID list needs to be queried. 
    Public Function BuildIDArrayFromList(Of T)(idList As List(Of T)) As String()
        ' The list is copied to an array so each chunk can be cut with Skip and Take. Every
        ' returned string starts with the sentinel -1, so no IN list built from it is ever empty.
        Dim idArray As T() = idList.ToArray
        Dim sb As New Text.StringBuilder

        'the IN statment has an unknown max limit, MSFTSQL has 2100
        'add everything is strings of 2000 ID's.
        Dim loop_count As Integer = idList.Count / 2000
        ' The division is floating point and assigning it to an Integer rounds to nearest, so
        ' loop_count ends up as the last chunk index: 2500 IDs give 1.25, rounded to 1, which
        ' makes two chunks of 2000 and 500; exactly 4000 gives 2, and the Mod test lowers it to 1
        ' so no empty third chunk is made.
        If idList.Count Mod 2000 = 0 Then loop_count -= 1

        ' The array has loop_count + 1 slots; an empty list gives loop_count -1, a zero-length
        ' array and no loop passes.
        Dim idStringList(loop_count) As String
        If loop_count = 0 Then
            ' With a single chunk the slot is filled here, but the loop's first pass replaces it,
            ' so a list holding only 5 still yields "(-1,5)".
            idStringList(0) = "(-1)"
        End If

        For i As Integer = 0 To loop_count
            ' Values are joined unquoted, as their ToString output, behind the -1 sentinel: IDs 7
            ' and 9 give "(-1,7,9)".
            Dim idSubList As String = "(-1," & String.Join(",", idArray.Skip(i * 2000).Take(2000)) & ")"
            ' An empty chunk would read "(-1,)"; the replace turns it into "(-1)".
            idStringList(i) = idSubList.Replace(",)", ")")
        Next

        Return idStringList

    End Function

    ''' <summary>
    ''' Returns the path to import from: a locally browsed file on a station that is not the server
    ''' and may not use shared folders, otherwise OriginalPath unchanged. A cancelled browse returns
    ''' an empty string, so callers must treat "" as no selection.
    ''' </summary>
    Public Function ClientImportDialog(InitialDirectory As String, OriginalPath As String) As String
        Dim NewImportPath As String = String.Empty

        'If they are a client and not server, but server allows clients to import from a shared
        '   directory on the server, then display that directory (Which was passed in), otherwise
        '   browse on the local machine for a file.
        If GlobalSettings.StationConfig.IsServer = False AndAlso GlobalSettings.StationConfig.AllowSharedFolders = False Then
            ' Opens the dialog in InitialDirectory with no description and Multiselect False.
            Dim NewPath As String = OpenFileDialogPath("", InitialDirectory, False)

            ' Both checks reject only the empty string a cancelled dialog returns.
            If NewPath <> "" Then
                If NewPath.Length > 0 Then
                    NewImportPath = NewPath
                End If
            End If
        Else
            NewImportPath = OriginalPath
        End If

        Return NewImportPath

    End Function

    ''' <summary>
    ''' Returns the last instant of DayDate's day: .Date drops the time, one day is added to reach
    ''' the next midnight, and 2 ms are taken off, so any time on a day becomes 23:59:59.998 of that
    ''' same day.
    ''' </summary>
    Public Function MaxDayDate(DayDate As Date) As Date

        Dim NewDate As Date

        NewDate = DayDate.Date.Add(New TimeSpan(1, 0, 0, 0))

        ' Subtracting 2 ms gives .998; a value ending in .999 would round up to the next day if
        ' stored in a SQL Server datetime column, which keeps about 3 ms steps.
        NewDate = NewDate.Add(New TimeSpan(0, 0, 0, 0, -2))

        Return NewDate

    End Function

    ''' <summary>
    ''' Unlike MaxDayDate, DayDate is not truncated first: 10:15:00 gives 10:15:59.998, but 10:15:30
    ''' gives 10:16:29.998.
    ''' </summary>
    Public Function MaxMinuteDate(DayDate As Date) As Date

        Dim NewDate As Date

        NewDate = DayDate.AddMinutes(1)

        NewDate = NewDate.Add(New TimeSpan(0, 0, 0, 0, -2))

        Return NewDate

    End Function

    '*******************************************************************************************
    'Short: Takes a ammount and formats it with a user selectable currency
    '*******************************************************************************************

    Public Function MoneyFormat(Amount As Long) As String

        ' Amount is in cents. The two user options below choose digit grouping and whether
        ' negatives show in parentheses.
        Dim NegativeNumbers As TriState
        Dim Grouping As TriState

        If GlobalSettings.UserOptions.CommaInThousands Then
            Grouping = TriState.True
        Else
            Grouping = TriState.False
        End If

        If GlobalSettings.UserOptions.NegativeNumberFormat = libLockdown.UserOptions.MoneyFormatEnum.ParenthesizedNegatives Then
            NegativeNumbers = TriState.True
        Else
            NegativeNumbers = TriState.False
        End If

        ' FormatCurrency takes the currency symbol from the current culture, and the third
        ' argument forces a leading zero. With grouping and parentheses on, 123456 gives $1,234.56
        ' under an en-US culture and -500 gives ($5.00). Amount / 100 is Double division, so cents
        ' are kept.
        Return FormatCurrency(CDbl(Amount / 100), 2, TriState.True, NegativeNumbers, Grouping)

    End Function

    '*******************************************************************************************
    'Short: Takes a amount and formats it with a user selectable currency
    'Detailed: THREAD SAFE VERSION
    '*******************************************************************************************
    Public Function MoneyFormatThreadSafe(Amount As Long) As String

        ' Uses fixed settings (no grouping, minus sign for negatives) and reads no GlobalSettings
        ' options, so the result never depends on shared user state; 123456 gives $1234.56 under
        ' an en-US culture.
        Return FormatCurrency(CDbl(Amount / 100), 2, TriState.True, TriState.False, TriState.False)

    End Function

    '*******************************************************************************************
    'Short: Takes a amount and formats it with a user selectable currency, has more digits than
    '       Format Money
    '*******************************************************************************************

    Public Function MoneyFormatExtended(Amount As Decimal) As String

        ' Decimal counterpart of MoneyFormat with four decimal places, for cent amounts that carry
        ' fractions of a cent.
        Dim Grouping As TriState
        Dim NegativeNumbers As TriState

        If GlobalSettings.UserOptions.CommaInThousands Then
            Grouping = TriState.True
        Else
            Grouping = TriState.False
        End If

        If GlobalSettings.UserOptions.NegativeNumberFormat = libLockdown.UserOptions.MoneyFormatEnum.ParenthesizedNegatives Then
            NegativeNumbers = TriState.True
        Else
            NegativeNumbers = TriState.False
        End If

        ' Amount is still in cents but Decimal: 12345.67 becomes 123.4567 and is shown as
        ' $123.4567; Decimal division keeps the digits exact.
        Return FormatCurrency(Amount / 100D, 4, TriState.True, NegativeNumbers, Grouping)

    End Function

    '*******************************************************************************************
    'Short: Takes a ammount and formats it with a user selectable currency
    '*******************************************************************************************

    Public Function MoneyFormatShort(Amount As Long) As String

        ' Same two options as MoneyFormat; only the symbol handling differs.
        Dim NegativeNumbers As TriState
        Dim Grouping As TriState

        If GlobalSettings.UserOptions.CommaInThousands Then
            Grouping = TriState.True
        Else
            Grouping = TriState.False
        End If

        If GlobalSettings.UserOptions.NegativeNumberFormat = libLockdown.UserOptions.MoneyFormatEnum.ParenthesizedNegatives Then
            NegativeNumbers = TriState.True
        Else
            NegativeNumbers = TriState.False
        End If

        ' Only the "$" character is removed, so a culture with another currency symbol keeps that
        ' symbol. With parentheses on, -500 gives "(5.00)".
        Return FormatCurrency(CDbl(Amount / 100), 2, TriState.True, NegativeNumbers, Grouping).Replace("$", "")

    End Function

    '*******************************************************************************************
    'Short: Takes a ammount and formats it with a user selectable currency
    'Don't Change This Function
    '*******************************************************************************************
    Public Function MoneyRounding(Input As Double) As Double

        ' Rounds a cent amount to whole cents by printing it as currency with two decimals and
        ' parsing the text back: 12345.6 cents becomes 123.456, prints as $123.46, parses to
        ' 123.46 and returns about 12346. The result is a Double product, so it can carry binary
        ' noise.
        Dim NegativeNumbers As TriState
        Dim Grouping As TriState

        ' Grouping and negative style shape the printed text, so the round-trip depends on CDbl
        ' parsing that text under the current culture.
        If GlobalSettings.UserOptions.CommaInThousands Then
            Grouping = TriState.True
        Else
            Grouping = TriState.False
        End If

        If GlobalSettings.UserOptions.NegativeNumberFormat = libLockdown.UserOptions.MoneyFormatEnum.ParenthesizedNegatives Then
            NegativeNumbers = TriState.True
        Else
            NegativeNumbers = TriState.False
        End If
        'Don't Change This Function
        Return CDbl(FormatCurrency(Input / 100, 2, TriState.True, NegativeNumbers, Grouping)) * 100

    End Function

    ''' <summary>
    ''' Reports an exception through MsgBoxLog with a fixed title line, a restart instruction and
    ''' the exception's message and stack trace as the reason; in kiosk mode that means logging and
    ''' exiting. Declared without a return type, it returns Nothing as Object.
    ''' </summary>
    Public Function GenericTryAgainError(Title As String, ex As Exception)
        Call MsgBoxLog(Title, ErrorMsgType.ErrorMsg, "Restart the program and try this action again.", "There has been an error performing this operation." & vbNewLine & vbNewLine & ex.Message & vbNewLine & ex.StackTrace)
    End Function

    ''' <summary>
    ''' Builds month/day/year hour:minute:second.milliseconds on a 24-hour clock with no zero
    ''' padding except three-digit milliseconds: 9:07:03.045 on the fifth of March shows as
    ''' 3/5/&lt;year&gt; 9:7:3.045.
    ''' </summary>
    Public Function DateFormatExtended(InDate As Date) As String

        DateFormatExtended = InDate.Month & "/" & InDate.Day & "/" & InDate.Year & " " & InDate.Hour & ":" & InDate.Minute & ":" & InDate.Second & "." & InDate.Millisecond.ToString.PadLeft(3, CChar("0"))

    End Function

    ''' <summary>
    ''' Returns False at the first character that is not an ASCII letter, digit or whitespace; an
    ''' empty string has no such character and returns True. A Nothing argument makes Regex.Match
    ''' throw.
    ''' </summary>
    Public Function IsAlphaNumeric(sString As String) As Boolean

        Dim strPattern As String = "[^a-zA-Z0-9\s]"

        Dim delimMatch As Match = Regex.Match(sString, strPattern)

        If delimMatch.Success Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' IsNumeric accepts numbers and numeric strings such as " 12"; the comparison with 0 is
    ''' late-bound, so a string is converted before comparing. Nothing and non-numeric text return
    ''' False.
    ''' </summary>
    Public Function IsNonNegativeNumeric(Expression As Object) As Boolean

        If IsNumeric(Expression) Then
            If Expression >= 0 Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Accepts only the letters d, M and y plus whitespace, case-sensitively, so "dd MM yyyy"
    ''' passes while "dd/MM/yyyy" and "mm" fail; an empty string passes.
    ''' </summary>
    Public Function IsDateFormat(sString As String) As Boolean

        Dim strPattern As String = "[^dMy\s]"

        Dim delimMatch As Match = Regex.Match(sString, strPattern)

        If delimMatch.Success Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Selects which component IsDateFormatValid checks.
    ''' </summary>
    Public Enum DateFormatTypeEnum
        Day
        Month
        Year
    End Enum

    Public Enum DebtExportFormat
        PPS
        HES
        TRIP
        PMJ
        SDC
    End Enum

    ''' <summary>
    ''' Checks one component of a custom date format. The component's letter is searched for as
    ''' runs: no run passes with FormatLength 0, more than one run fails, and a single run must be
    ''' an allowed width. FormatLength reports the digits the component will print: 2 for any valid
    ''' day or month, 2 for y or yy and 4 for yyy or yyyy. For "dd/MM/yyyy" with Year the run is
    ''' "yyyy", giving True and 4; for "ddd MMM" with Day the run "ddd" fails.
    ''' </summary>
    Public Function IsDateFormatValid(sTest As String, FormatType As DateFormatTypeEnum, ByRef FormatLength As Integer) As Boolean

        Dim strPattern As String
        Dim IsValid As Boolean = False

        ' Reset first so a False result or a missing component never leaves the caller's previous
        ' value.
        FormatLength = 0

        strPattern = "("

        Select Case FormatType
            Case DateFormatTypeEnum.Day
                strPattern = strPattern & "d"
            Case DateFormatTypeEnum.Month
                strPattern = strPattern & "M"
            Case DateFormatTypeEnum.Year
                strPattern = strPattern & "y"
            Case Else
                Return False
        End Select

        ' The pattern reads, for example, (d{1,}): one or more of the letter, matched
        ' case-sensitively, so runs of lowercase m are never taken as months.
        strPattern = strPattern & "{1,})"

        'This expression tries to find every possible day format
        '   so this function will accept ddd (day abrv) as date format even though
        '   '.Net' doesn't care for this. However, a simple expression on these results
        '   will tell us if the format is we are looking for.

        Dim delimMatches As MatchCollection = Regex.Matches(sTest, strPattern)

        'If no matches found return true to continue
        If delimMatches.Count <= 0 Then
            ' A format without this component is reported valid with FormatLength still 0.
            Return True
        ElseIf delimMatches.Count > 1 Then
            'MESSAGE: One day/month/year allowed
            Return False
        End If

        'Set sTest to be the sub string of dd*/MM*/yy* that we are evaluating
        '   and then use another Regex expression to look for our specific 'dd' format
        '   for a day object. This expression returns TRUE if sTest = dd entirely.
        sTest = delimMatches.Item(0).Value

        Dim strValid As String

        ' The anchors force the whole run to equal one alternative, so "yyyyy" fails even though
        ' it contains "yyyy".
        strValid = "^("

        Select Case FormatType
            Case DateFormatTypeEnum.Day
                strValid = strValid & "d|dd"
            Case DateFormatTypeEnum.Month
                strValid = strValid & "M|MM"
            Case DateFormatTypeEnum.Year
                strValid = strValid & "y|yy|yyy|yyyy"
        End Select

        strValid = strValid & ")$"

        Dim m As Match = Regex.Match(sTest, strValid)

        If m.Success Then
            'part of string matched the specific syntax
            IsValid = True

            ' Because the pattern is anchored, m.Value equals the whole run.
            sTest = m.Value
            Select Case FormatType
                Case DateFormatTypeEnum.Day
                    ' A single d still reports 2, the widest a day can print.
                    FormatLength = 2
                Case DateFormatTypeEnum.Month
                    FormatLength = 2
                Case DateFormatTypeEnum.Year
                    Select Case sTest
                        Case "y"
                            FormatLength = 2
                        Case "yy"
                            FormatLength = 2
                        Case "yyy"
                            FormatLength = 4
                        Case "yyyy"
                            FormatLength = 4
                    End Select
            End Select

        Else
            'MESSAGE: Wrong format for day, must be {d, dd, M, MM, y, yy, yyy, yyyy }
            Return False
        End If

        Return IsValid

    End Function

    ''' <summary>
    ''' The first three values select the modal error box; the two Popup values select a non-modal
    ''' popup.
    ''' </summary>
    Public Enum ErrorMsgType
        ErrorMsg
        WarningMsg
        InformationMsg
        PopupError
        PopupWarning
    End Enum

    ''' <summary>
    ''' Overload for callers with no exception to attach.
    ''' </summary>
    Public Function MsgBoxLog(ErrorTitle As String, Type As ErrorMsgType, UserAction As String, Reason As String) As Object
        Return MsgBoxLog(ErrorTitle, Type, UserAction, Reason, Nothing)
    End Function

    ''' <summary>
    ''' Shows or logs a message and returns Nothing. In kiosk mode no window appears: the reason is
    ''' written to the event log and Application.Exit is called, which does not stop the current
    ''' method, so the caller continues after this returns. Otherwise the three dialog types block
    ''' in a modal frmErrorBox until closed, while popups are shown non-modally and the call returns
    ''' at once.
    ''' </summary>
    Public Function MsgBoxLog(ErrorTitle As String, Type As ErrorMsgType, UserAction As String, Reason As String, ReasonEx As Exception) As Object

        If Not IsNothing(ReasonEx) Then
            ' Only the exception's message is appended on a new line, not its stack trace.
            Reason = Reason & vbNewLine & ReasonEx.Message
        End If


        If _KioskMode Then
            ' Only Reason reaches the log; the title and user action are dropped in kiosk mode.
            EventLogEntry(GetType(modGeneral), "Lockdown Error" & vbNewLine & Reason, EventLogType.Error)
            Application.Exit()
        Else
            Select Case Type
                Case ErrorMsgType.ErrorMsg, ErrorMsgType.WarningMsg, ErrorMsgType.InformationMsg
                    Dim f As New frmErrorBox
                    f.MsgType = Type
                    f.ErrorTitle = ErrorTitle
                    f.UserActionMsg = UserAction
                    f.ReasonMsg = Reason
                    f.ShowDialog()
                Case ErrorMsgType.PopupError
                    Dim f As New frmMsgPopup
                    f.Title = ErrorTitle
                    f.MsgType = Type
                    f.Message = Reason
                    f.Show()
                Case ErrorMsgType.PopupWarning
                    Dim f As New frmMsgPopup
                    f.Title = ErrorTitle
                    ' PopupWarning is passed on as WarningMsg, whereas PopupError keeps its own
                    ' value.
                    f.MsgType = ErrorMsgType.WarningMsg
                    f.Message = Reason
                    f.Show()
            End Select
        End If

    End Function

    ''' <summary>
    ''' Writes a timestamp with milliseconds to the Debug listeners, which runs only in builds with
    ''' DEBUG defined. Now is read twice, so the millisecond part comes from a second clock read.
    ''' Returns Nothing.
    ''' </summary>
    Public Function DebugTiming()
        Debug.WriteLine("DEBUG [" & Now.ToString & " " & Now.Millisecond & "]")
    End Function

    ''' <summary>
    ''' Spells an amount given as digits with an optional decimal point in English words, dollars
    ''' then cents. "1234567.89" gives "One Million Two Hundred Thirty Four Thousand Five Hundred
    ''' Sixty Seven Dollars And Eighty Nine Cents", and "1" gives "One Dollar And No Cents".
    ''' </summary>
    Public Function ConvertCurrencyToEnglish(strAmount As String) As String
        Dim sDollar As String
        Dim sCents As String
        Dim i As Integer
        Dim StrReturn As String
        Dim ThreeDigitGroup As String

        ' Scale words indexed by three-digit group counted from the right: index 1 (units) stays
        ' empty, 2 is thousands, up to 5 for trillions; groups beyond the fifth get no word.
        Dim strThisGroup(9) As String

        'Use this for three digit expansion
        strThisGroup(2) = " Thousand "
        strThisGroup(3) = " Million "
        strThisGroup(4) = " Billion "
        strThisGroup(5) = " Trillion "

        strAmount = strAmount.Trim

        'PROCESS CENTS
        i = InStr(strAmount, ".")

        If i > 0 Then
            ' Cents are the first two characters after the first point, right-padded with zeros:
            ' ".5" gives "50" and ".567" gives "56", truncated rather than rounded.
            ThreeDigitGroup = Left(Mid(strAmount, i + 1) & "00", 2)
            sCents = ConvertTens(ThreeDigitGroup)
            ' The dollar part keeps only what precedes the point, so "0.25" leaves "0".
            strAmount = Trim(Left(strAmount, i - 1))
        End If

        ' i counts groups from the right, starting at the units group.
        i = 1 'Amount group

        'PROCESS AMOUNT
        Do While strAmount <> ""
            ' Takes the rightmost three digits; a group of zeros converts to nothing and adds no
            ' scale word, so "2000000" contributes only "Two Million".
            ThreeDigitGroup = CStr(ConvertHundreds(Right(strAmount, 3)))

            If ThreeDigitGroup <> "" Then
                ' New groups are prepended because groups are read from the right.
                sDollar = ThreeDigitGroup & strThisGroup(i) & sDollar
            End If

            If Len(strAmount) > 3 Then
                strAmount = Left(strAmount, Len(strAmount) - 3)
            Else
                strAmount = ""
            End If

            i = i + 1

        Loop

        ' A zero amount or only zero groups leave sDollar empty; the singular form is used only
        ' when the whole dollar text is exactly "One".
        Select Case sDollar
            Case ""
                sDollar = "No Dollars"
            Case "One"
                sDollar = "One Dollar"
            Case Else
                sDollar = sDollar & " Dollars"
        End Select

        ' No decimal point, or cents of "00", leave sCents empty, giving "And No Cents".
        Select Case sCents
            Case ""
                sCents = " And No Cents"
            Case "One"
                sCents = " And One Cent"
            Case Else
                sCents = " And " & sCents & " Cents"
        End Select

        StrReturn = sDollar & sCents
        Return StrReturn

    End Function

    ''' <summary>
    ''' Spells one group of up to three digits: "405" gives "Four Hundred Five" and "12" gives
    ''' "Twelve". A group whose Val is 0 returns Nothing, which the caller's CStr turns into an
    ''' empty string.
    ''' </summary>
    Private Function ConvertHundreds(strAmount As Object)
        Dim strReturn As String
        Dim strOfTheHundreds As String

        If Val(strAmount) = 0 Then
            'Case of zero
        Else
            'Make sure current digit of three is zero filled
            strAmount = Right("000" & strAmount, 3)

            'Do we have at least one hundred
            If Left(CStr(strAmount), 1) <> "0" Then
                strOfTheHundreds = ConvertDigit(Left(CStr(strAmount), 1)) & " Hundred "
            End If

            'Do we have tens and if not just the ones
            If Mid(CStr(strAmount), 2, 1) <> "0" Then
                ' When the tens digit is not zero, both remaining digits go to ConvertTens, which
                ' handles the teens. Otherwise only a nonzero last digit is spelled.
                strOfTheHundreds = strOfTheHundreds & ConvertTens(Mid(CStr(strAmount), 2))
            ElseIf Right(CStr(strAmount), 1) <> "0" Then
                strOfTheHundreds = strOfTheHundreds & ConvertDigit(Mid(CStr(strAmount), 3))
            End If

            ' Trim drops the trailing space " Hundred " leaves when tens and ones are zero, as in
            ' "300".
            strReturn = Trim(strOfTheHundreds)
        End If

        ConvertHundreds = strReturn

    End Function

    ''' <summary>
    ''' Spells a two-character string: a leading 1 selects the teen words, any other leading digit
    ''' selects a tens word with a trailing space, followed by the ones digit. "05" gives "Five",
    ''' "40" gives "Forty " and "00" gives Nothing, which the callers treat as empty.
    ''' </summary>
    Function ConvertTens(MyTens) As Object

        Dim sResult As String

        ' Is value between zero and nine?
        If Val(Left(MyTens, 1)) = 1 Then
            ' Is value between ten and nineteen?
            Select Case Val(MyTens)
                Case 10 : sResult = "Ten"
                Case 11 : sResult = "Eleven"
                Case 12 : sResult = "Twelve"
                Case 13 : sResult = "Thirteen"
                Case 14 : sResult = "Fourteen"
                Case 15 : sResult = "Fifteen"
                Case 16 : sResult = "Sixteen"
                Case 17 : sResult = "Seventeen"
                Case 18 : sResult = "Eighteen"
                Case 19 : sResult = "Nineteen"
                Case Else
            End Select
        Else
            ' .. otherwise it is between 20 and 99.
            Select Case Val(Left(MyTens, 1))
                Case 2 : sResult = "Twenty "
                Case 3 : sResult = "Thirty "
                Case 4 : sResult = "Forty "
                Case 5 : sResult = "Fifty "
                Case 6 : sResult = "Sixty "
                Case 7 : sResult = "Seventy "
                Case 8 : sResult = "Eighty "
                Case 9 : sResult = "Ninety "
                Case Else
            End Select
            ' Convert ones place if any
            If Right(MyTens, 1) <> "0" Then
                sResult = sResult & ConvertDigit(Right(MyTens, 1))
            End If
        End If
        ConvertTens = sResult

    End Function

    ''' <summary>
    ''' Maps the numeric value of its argument to a word; Val of a non-digit character is 0, so that
    ''' also yields "Zero", and only values outside 0 to 9 give an empty string. Within this module
    ''' it is called only for nonzero digits.
    ''' </summary>
    Function ConvertDigit(MyDigit) As Object

        Select Case Val(MyDigit)
            Case 0 ' place value holder for tens/hundreds/3 digits
                ConvertDigit = "Zero"
            Case 1
                ConvertDigit = "One"
            Case 2
                ConvertDigit = "Two"
            Case 3
                ConvertDigit = "Three"
            Case 4
                ConvertDigit = "Four"
            Case 5
                ConvertDigit = "Five"
            Case 6
                ConvertDigit = "Six"
            Case 7
                ConvertDigit = "Seven"
            Case 8
                ConvertDigit = "Eight"
            Case 9
                ConvertDigit = "Nine"
            Case Else
                ConvertDigit = ""
        End Select

    End Function

    ''' <summary>
    ''' Opens Page with the named browser executable, falling back to the shell's default handler if
    ''' starting that browser throws; with the default argument the shell handler is used directly.
    ''' Exceptions from the fallback start are not caught. Returns Nothing.
    ''' </summary>
    Public Function OpenWebPage(Page As String, Optional ByVal browser As String = "default") As Object

        If browser <> "default" Then
            Try
                Process.Start(browser, Page)
            Catch ex As Exception
                Process.Start(Page)
            End Try
        Else
            Process.Start(Page)
        End If

    End Function

    ''' <summary>
    ''' The overloads turn a Type logger into a string and a missing exception into Nothing, all
    ''' ending in the four-argument string version.
    ''' </summary>
    Public Function EventLogEntry(Logger As String, Message As String, Type As EventLogType) As Object
        Return EventLogEntry(Logger, Message, Type, Nothing)
    End Function

    Public Function EventLogEntry(Logger As System.Type, Message As String, Type As EventLogType) As Object
        Return EventLogEntry(Logger, Message, Type, Nothing)
    End Function

    Public Function EventLogEntry(Logger As System.Type, Message As String, Type As EventLogType, ex As Exception) As Object
        ' A Type logger is named by its ToString, the full type name.
        Return EventLogEntry(Logger.ToString(), Message, Type, ex)
    End Function

    ''' <summary>
    ''' Sends Message to log4net, then, for every type except Debug, to a diagnostic log folder or
    ''' the Windows Application event log, chosen by the LogEventsInsteadOfEventViewer option. Every
    ''' exception is swallowed, so a logging failure never reaches the caller; the function returns
    ''' Nothing.
    ''' </summary>
    Public Function EventLogEntry(Logger As String, Message As String, Type As EventLogType, ex As Exception) As Object

        ' Only the exception's message is appended, not its stack trace.
        If Not IsNothing(ex) Then Message = Message & vbNewLine & ex.Message

        Try
            LogToLog4Net(Message, Type, New LogWrapper(Logger))
            If Type <> EventLogType.Debug Then
                ' The conversion is by underlying number, so each non-Debug EventLogType value
                ' must equal the EventLogEntryType value with the same meaning.
                Dim eventType As EventLogEntryType = Type

                If GlobalSettings.UserOptions.LogEventsInsteadOfEventViewer = True Then
                    ' The entry goes to the folder in the LogEventFolder option; this path writes
                    ' the message without its event type.
                    Dim log As New DiagnosticLog(DiagnosticLog.Source.Lockdown, False)
                    log.LogFolder = GlobalSettings.UserOptions.LogEventFolder
                    log.WriteEntry(Message)
                Else
                    ' If the Event Log helper source does not exist, create it.
                    If Not EventLog.SourceExists("Lockdown") Then
                        ' Creating an event source needs administrative rights; if it fails, the
                        ' exception is swallowed and the entry is not written.
                        EventLog.CreateEventSource("Lockdown", "Application")
                    End If

                    Dim elog As New EventLog("Application")

                    ' The shared WriteEntry writes under the "Lockdown" source and needs no
                    ' EventLog instance.
                    EventLog.WriteEntry("Lockdown", Message, eventType)
                End If
            End If

        Catch ex2 As Exception
        End Try

    End Function

    ''' <summary>
    ''' Does nothing until log4net has been configured. Audit types map onto existing levels:
    ''' FailureAudit logs as Error and SuccessAudit as Info.
    ''' </summary>
    Public Sub LogToLog4Net(ByVal Message As String, Type As EventLogType, Log4NetLog As LogWrapper)
        If LogManager.GetRepository.Configured Then
            Select Case Type
                Case EventLogType.Error
                    Log4NetLog.Error(Message)
                Case EventLogType.Warning
                    Log4NetLog.Warn(Message)
                Case EventLogType.Information
                    Log4NetLog.Info(Message)
                Case EventLogType.FailureAudit
                    Log4NetLog.Error(Message)
                Case EventLogType.SuccessAudit
                    Log4NetLog.Info(Message)
                Case EventLogType.Debug
                    Log4NetLog.Debug(Message)
            End Select
        End If
    End Sub

    '*******************************************************************************************
    'Short: Are they all digets
    '*******************************************************************************************

    Public Function IsInteger(ByVal sInput As String) As Boolean

        ' The regex finds the first run of digits; the input counts as an integer only if that run
        ' is as long as the trimmed input, so " 42 " passes while "4a2", "-5", "1.0" and "" fail.
        ' \d also matches non-ASCII Unicode digits. A Nothing input throws inside the Try and
        ' returns False.
        Dim val_fine As Boolean = False
        Try
            Dim re As New Regex("\d+")
            Dim m As Match = re.Match(sInput)
            If (m.Success = True And m.Length = sInput.Trim.Length) Then
                val_fine = True
            End If
        Catch
        End Try

        ' Return the value.
        IsInteger = val_fine

    End Function

    '*******************************************************************************************
    'Short: Adds Quotes for prasing
    '*******************************************************************************************

    Public Function EscapeQuotes(ByVal Str As String) As String

        Return TextHelpers.EscapeQuotes(Str)

    End Function

    '*******************************************************************************************
    'Short: Gets the current month as a day and year
    '*******************************************************************************************

    Public Function GetCurrentMonth(InDate As Date) As Date

        ' Returns the first day of InDate's month by building "month/1/year" text and parsing it
        ' with CDate under the current culture settings. A parse failure falls back to today minus
        ' 30 days, which need not be a month start.
        Dim TempDate As String

        Try
            TempDate = InDate.Month & "/" & "1/" & InDate.Year
            GetCurrentMonth = CDate(TempDate)
        Catch ex As Exception
            GetCurrentMonth = Today.Subtract(New TimeSpan(30, 0, 0, 0))
        End Try

    End Function

    Public Function GetCurrentMonthString(InDate As Date) As String

        ' InDate.Month is always 1 to 12, so one English name is always chosen; the names ignore
        ' the current culture.
        Dim CurrentMonth As String = ""
        Select Case InDate.Month
            Case 1
                CurrentMonth = "January"
            Case 2
                CurrentMonth = "February"
            Case 3
                CurrentMonth = "March"
            Case 4
                CurrentMonth = "April"
            Case 5
                CurrentMonth = "May"
            Case 6
                CurrentMonth = "June"
            Case 7
                CurrentMonth = "July"
            Case 8
                CurrentMonth = "August"
            Case 9
                CurrentMonth = "September"
            Case 10
                CurrentMonth = "October"
            Case 11
                CurrentMonth = "November"
            Case 12
                CurrentMonth = "December"
        End Select

        Return CurrentMonth

    End Function

    ''' <summary>
    ''' Finds the configured quarter holding the current month of DateNow, testing quarters 1 to 4
    ''' in order and taking the first whose start and end months bracket it. Only months are
    ''' compared, so the configured days play no part, and a quarter whose end month precedes its
    ''' start month never matches. With quarters starting in months 1, 4, 7 and 10, month 5 gives 2;
    ''' with no match the result is 0.
    ''' </summary>
    Public Function GetCurrentQuarter() As Integer

        Dim iQuarter As Integer = 0
        Dim Quarter1StartDate As Integer = GlobalSettings.UserOptions.Quarter1Start.Month
        Dim Quarter1EndDate As Integer = GlobalSettings.UserOptions.Quarter1End.Month
        Dim Quarter2StartDate As Integer = GlobalSettings.UserOptions.Quarter2Start.Month
        Dim Quarter2EndDate As Integer = GlobalSettings.UserOptions.Quarter2End.Month
        Dim Quarter3StartDate As Integer = GlobalSettings.UserOptions.Quarter3Start.Month
        Dim Quarter3EndDate As Integer = GlobalSettings.UserOptions.Quarter3End.Month
        Dim Quarter4StartDate As Integer = GlobalSettings.UserOptions.Quarter4Start.Month
        Dim Quarter4EndDate As Integer = GlobalSettings.UserOptions.Quarter4End.Month

        Dim iCurrent As Integer = DateNow.Month

        If iCurrent >= Quarter1StartDate AndAlso iCurrent <= Quarter1EndDate Then
            iQuarter = 1
        ElseIf iCurrent >= Quarter2StartDate AndAlso iCurrent <= Quarter2EndDate Then
            iQuarter = 2
        ElseIf iCurrent >= Quarter3StartDate AndAlso iCurrent <= Quarter3EndDate Then
            iQuarter = 3
        ElseIf iCurrent >= Quarter4StartDate AndAlso iCurrent <= Quarter4EndDate Then
            iQuarter = 4
        End If

        Return iQuarter

    End Function

    ''' <summary>
    ''' Returns the most recent occurrence of the given quarter: quarters numbered above the current
    ''' one are placed in the previous year. While in quarter 2, asking for 3 or 4 gives last year's
    ''' dates and asking for 1 or 2 gives this year's. Dates come from the configured month and day
    ''' of each start and end, and a quarter number outside 1 to 4 throws.
    ''' </summary>
    Public Sub GetQuarterDates(Quarter As Integer, ByRef QuarterName As String, ByRef StartDate As Date, ByRef EndDate As Date)

        Dim CurrentQuarter As Integer = GetCurrentQuarter()
        Dim QuarterYear As Integer = DateNow.Year

        ' When GetCurrentQuarter returns 0, every valid quarter is above it, so all four resolve
        ' to the previous year.
        If Quarter > CurrentQuarter Then
            QuarterYear -= 1
        End If

        Select Case Quarter
            Case 1
                StartDate = New Date(QuarterYear, GlobalSettings.UserOptions.Quarter1Start.Month, GlobalSettings.UserOptions.Quarter1Start.Day)
                EndDate = New Date(QuarterYear, GlobalSettings.UserOptions.Quarter1End.Month, GlobalSettings.UserOptions.Quarter1End.Day)
                QuarterName = "1st"
            Case 2
                StartDate = New Date(QuarterYear, GlobalSettings.UserOptions.Quarter2Start.Month, GlobalSettings.UserOptions.Quarter2Start.Day)
                EndDate = New Date(QuarterYear, GlobalSettings.UserOptions.Quarter2End.Month, GlobalSettings.UserOptions.Quarter2End.Day)
                QuarterName = "2nd"
            Case 3
                StartDate = New Date(QuarterYear, GlobalSettings.UserOptions.Quarter3Start.Month, GlobalSettings.UserOptions.Quarter3Start.Day)
                EndDate = New Date(QuarterYear, GlobalSettings.UserOptions.Quarter3End.Month, GlobalSettings.UserOptions.Quarter3End.Day)
                QuarterName = "3rd"
            Case 4
                StartDate = New Date(QuarterYear, GlobalSettings.UserOptions.Quarter4Start.Month, GlobalSettings.UserOptions.Quarter4Start.Day)
                EndDate = New Date(QuarterYear, GlobalSettings.UserOptions.Quarter4End.Month, GlobalSettings.UserOptions.Quarter4End.Day)
                QuarterName = "4th"
            Case Else
                Throw New Exception("Unknown Quarter Value")
        End Select

    End Sub

    '*******************************************************************************************
    'Short: Gets the last 3 months as of inpute date
    '*******************************************************************************************

    Public Function GetLast3Months(InDate As Date) As Date

        ' Returns the first day of the month three months before InDate's month, wrapping into the
        ' previous year: month 2 gives month 11 of the prior year, month 5 gives month 2. The date
        ' text is parsed by CDate under the current culture, and a failure falls back to today
        ' minus 90 days.
        Dim TempDate As String
        Dim TempMonth As Integer
        Dim TempYear As Integer

        Try

            TempMonth = InDate.Month - 3
            TempYear = InDate.Year

            ' Month minus 3 ranges from -2 to 9; adding 12 moves the values below 1 into 10 to 12.
            If TempMonth < 1 Then
                TempMonth = TempMonth + 12
                TempYear = TempYear - 1
            End If

            TempDate = TempMonth & "/" & "1/" & TempYear
            GetLast3Months = CDate(TempDate)
        Catch ex As Exception
            GetLast3Months = Today.Subtract(New TimeSpan(90, 0, 0, 0))
        End Try

    End Function

    '*******************************************************************************************
    'Short: Gets the last 12 months as of inpute date
    '*******************************************************************************************

    Public Function GetLast12Months(InDate As Date) As Date

        ' Month minus 12 is always below 1, so the wrap is taken for every month and the result is
        ' the first day of InDate's month one year earlier. A parse failure falls back to today
        ' minus 365 days.
        Dim TempDate As String
        Dim TempMonth As Integer
        Dim TempYear As Integer

        Try

            TempMonth = InDate.Month - 12
            TempYear = InDate.Year

            If TempMonth < 1 Then
                TempMonth = TempMonth + 12
                TempYear = TempYear - 1
            End If

            TempDate = TempMonth & "/" & "1/" & TempYear
            GetLast12Months = CDate(TempDate)
        Catch ex As Exception
            GetLast12Months = Today.Subtract(New TimeSpan(365, 0, 0, 0))
        End Try

    End Function

    ''' <summary>
    ''' Tests only whether a fixed host name resolves through DNS; no connection is opened. The call
    ''' blocks until resolution succeeds or fails, and any failure returns False.
    ''' </summary>
    Public Function ConnectedToInternet() As Boolean

        Try
            Dim entry As System.Net.IPHostEntry
            entry = System.Net.Dns.GetHostEntry("www.vendor-site.example")
            Return True
        Catch
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Overload with no label to show or hide.
    ''' </summary>
    Public Sub LoadInventoryLocationCombo(Combo As Infragistics.Win.UltraWinEditors.UltraComboEditor)
        LoadInventoryLocationCombo(Combo, Nothing)
    End Sub

    ''' <summary>
    ''' Fills the combo with the active inventory locations, each item holding the FinancialEntity
    ''' as DataValue and its DisplayName as text. With exactly one location it is selected and the
    ''' combo and optional label are hidden, since there is nothing to choose; with several both are
    ''' shown and the first is selected; with none, visibility and selection stay as they were.
    ''' </summary>
    Public Sub LoadInventoryLocationCombo(Combo As Infragistics.Win.UltraWinEditors.UltraComboEditor,
                                                    ComboLabel As Infragistics.Win.Misc.UltraLabel)

        Combo.Items.Clear()

        Dim vli As Infragistics.Win.ValueListItem
        Dim Location As FinancialEntity

        Dim Inventories As FinancialEntityList = New FinancialEntityList
        ' Entities of the Inventory group are loaded here; inactive ones are skipped in the loop.
        Inventories.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup,
            FinancialEntity.EntityGroupEnum.Inventory, True)

        For Each Location In Inventories
            If Location.IsActive Then
                vli = New Infragistics.Win.ValueListItem()
                vli.DataValue = Location
                vli.DisplayText = Location.DisplayName
                Combo.Items.Add(vli)
            End If
        Next

        If Combo.Items.Count = 1 Then
            Combo.SelectedIndex = 0
            Combo.Visible = False
            If ComboLabel IsNot Nothing Then
                ComboLabel.Visible = False
            End If
        ElseIf Combo.Items.Count > 1 Then
            Combo.Visible = True
            If ComboLabel IsNot Nothing Then
                ComboLabel.Visible = True
            End If
            Combo.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Items are appended to whatever the list already holds. With exactly one item the list is
    ''' pre-checked and hidden, so GetSelectedLocations still returns that location although the
    ''' user never sees it.
    ''' </summary>
    Public Sub LoadInventoryList(ByRef ListBox As CheckedListBox)

        ImportLocations(ListBox.Items)

        If ListBox.Items.Count = 1 Then
            ListBox.SelectedIndex = 0
            ListBox.SetItemChecked(0, True)
            ListBox.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Overload that leaves "None" selected.
    ''' </summary>
    Public Sub LoadTagsCombo(cmbTags As Infragistics.Win.UltraWinEditors.UltraComboEditor)
        LoadTagsCombo(cmbTags, 0)
    End Sub

    ''' <summary>
    ''' Fills the combo with a "None" item whose DataValue is 0, followed by every tag with its
    ''' TagID as DataValue. The tag whose ID equals SelectedID is selected; an unmatched ID, or 0,
    ''' leaves "None" selected.
    ''' </summary>
    Public Sub LoadTagsCombo(cmbTags As Infragistics.Win.UltraWinEditors.UltraComboEditor, SelectedID As Integer)

        Dim Tags As TagList = New TagList()
        Tags.DBFind(TagList.DBFindEnum.All, 0)
        cmbTags.Items.Clear()

        Dim vli As Infragistics.Win.ValueListItem

        vli = New Infragistics.Win.ValueListItem()
        vli.DisplayText = "None"
        vli.DataValue = 0
        cmbTags.Items.Add(vli)
        cmbTags.SelectedIndex = 0
        If SelectedID = 0 Then
            cmbTags.SelectedIndex = 0
        End If

        Dim objtag As Tag
        For Each objtag In Tags
            vli = New Infragistics.Win.ValueListItem()
            vli.DisplayText = objtag.Name
            vli.DataValue = objtag.TagID
            cmbTags.Items.Add(vli)
            If SelectedID = objtag.TagID Then
                cmbTags.SelectedItem = vli
            End If
        Next

    End Sub

    ''' <summary>
    ''' Appends, without clearing, a ValueListItem per active inventory location.
    ''' GetSelectedLocations relies on this shape, casting each checked item to ValueListItem and
    ''' its DataValue to FinancialEntity.
    ''' </summary>
    Public Sub ImportLocations(ByRef List As CheckedListBox.ObjectCollection)
        Dim vli As Infragistics.Win.ValueListItem
        Dim Location As FinancialEntity

        Dim Inventories As FinancialEntityList = New FinancialEntityList
        Inventories.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup,
            FinancialEntity.EntityGroupEnum.Inventory, True)

        For Each Location In Inventories
            If Location.IsActive Then
                vli = New Infragistics.Win.ValueListItem()
                vli.DataValue = Location
                vli.DisplayText = Location.DisplayName
                List.Add(vli)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Test routine that writes generated rows into the handheldtransactions table for the given
    ''' residents and products, through a Database object built from the stored connection string.
    ''' </summary>
    Public Class SyncTester

        Private _Residents As FinancialEntityList
        Private _Products As ProductList
        Private _ConnString As String

        Public Sub New(ConnectionString As String, Residents As FinancialEntityList, Products As ProductList)
            _ConnString = ConnectionString
            _Residents = Residents
            _Products = Products
        End Sub

        Public Sub TESTSimulateSync()
            Dim db As New clDatabase.Database(clDatabase.DataProviderType.SqlServer, _ConnString)
            Dim ProductIndex As Integer
            Dim ResidentIndex As Integer
            Dim ProductCount As Integer = _Products.Count
            ' Static inside an instance method, so the counter is kept per SyncTester instance
            ' across calls and continues from the last receipt written; the first row of a new
            ' instance gets 80002.
            Static ReceiptNumber As Integer = 80001
            Dim TestProduct As Product
            Dim TestResident As FinancialEntity
            Dim rnd As Random

            ' The fixed seed makes the product, resident and value choices repeat identically on
            ' every run.
            rnd = New Random(1)
            ' One product is picked per call and used for every inserted row.
            ProductIndex = rnd.Next(0, ProductCount)
            TestProduct = _Products(ProductIndex)

            ' Rows left by earlier runs, recognised by receipt numbers above 80000, are deleted
            ' first, before any transaction is joined.
            db.SQLNonQueryNoTimeout("Delete from handheldtransactions where receiptnumber > 80000")

            Try
                db.JoinTransaction()
                ' The loop has no exit condition; it ends only when an exception is thrown, which
                ' rolls back the rows written since the last commit.
                Do
                    ' With no residents the loop spins without writing anything.
                    If _Residents.Count > 0 Then
                        ReceiptNumber += 1
                        ResidentIndex = rnd.Next(0, _Residents.Count)
                        TestResident = _Residents(ResidentIndex)
                        ' Values are positional, so they follow the table's column order; the
                        ' receipt number appears twice, and the date is the current culture's
                        ' short date string.
                        db.SQLNonQueryNoTimeout("Insert into handheldtransactions values('1201', " & TestProduct.ProductID & ", " & TestResident.EntityID & ", 1, " & rnd.Next(1, 10) & ", 0, " & rnd.Next(10, 200) & ", 8250, '" & Date.Now.ToShortDateString & "', " & ReceiptNumber & ", 0," & ReceiptNumber & ")")
                        ' Every hundredth receipt commits the batch, pauses 15 seconds and joins a
                        ' new transaction.
                        If ReceiptNumber Mod 100 = 0 Then
                            db.CommitTransaction()
                            Threading.Thread.Sleep(15000)
                            db.JoinTransaction()
                        End If
                    End If
                Loop
            Catch ex As Exception
                db.RollbackTransaction()
            End Try
        End Sub

    End Class

    ''' <summary>
    ''' Display wrapper for list controls: ToString supplies the visible text and DataValue carries
    ''' the payload. CompareTo orders items by DisplayText, so sorting a collection of them gives
    ''' ascending text order.
    ''' </summary>
    Public Class ClbItem
        Implements IComparable

        Public DisplayText As String
        Public DataValue As Object

        Public Overrides Function ToString() As String
            Return DisplayText
        End Function

        Public Function CompareTo(obj As Object) As Integer Implements IComparable.CompareTo
            ' Exact type check: a subclass of ClbItem is rejected too, and a Nothing argument
            ' throws a NullReferenceException here.
            If obj.GetType IsNot GetType(ClbItem) Then
                Throw New Exception("Object must be of type ClbItem")
            End If

            'Return -compareresult so list is in alphabetical order when sorted.
            If CType(obj, ClbItem).DisplayText < Me.DisplayText Then
                ' VB's string < and > follow the Option Compare setting, which is binary unless
                ' the project sets Text.
                Return 1
            ElseIf CType(obj, ClbItem).DisplayText > Me.DisplayText Then
                Return -1
            Else
                Return 0
            End If
        End Function
    End Class

    ''' <summary>
    ''' Holds pairs of resident and job assignment IDs in two parallel lists that add keeps in step,
    ''' read through a cursor moved by MoveNext. The cursor starts at -1, so MoveNext must be called
    ''' before reading ResidentID or JobAssignmentID; reading first throws from the ArrayList index.
    ''' There is no reset: once MoveNext returns False the cursor stays on the last pair, and pairs
    ''' added later become reachable by further MoveNext calls.
    ''' </summary>
    Public Class UnpaidPayrollEnumerator

        Private _ResidentID As ArrayList
        Private _JobAssignmentID As ArrayList
        Private _Count As Integer
        Private _Position As Integer

        Public Sub New()
            _Count = 0
            _Position = -1
            _ResidentID = New ArrayList
            _JobAssignmentID = New ArrayList
        End Sub

        Public Sub add(ResidentID As Long, JobAssignmentID As Long)
            _ResidentID.Add(ResidentID)
            _JobAssignmentID.Add(JobAssignmentID)
            _Count += 1
        End Sub

        Public Function MoveNext() As Boolean
            Dim HasNext As Boolean = False
            ' Advances only while another pair exists; at the end the position stays where it is.
            If _Position + 1 < _Count Then
                HasNext = True
                _Position += 1
            End If
            Return HasNext
        End Function

        Public ReadOnly Property ResidentID As Long
            Get
                ' add boxed the value as Long, and CLng unboxes it.
                Return CLng(_ResidentID(_Position))
            End Get
        End Property

        Public ReadOnly Property JobAssignmentID As Long
            Get
                Return CLng(_JobAssignmentID(_Position))
            End Get
        End Property

        Public ReadOnly Property Count As Long
            Get
                Return _Count
            End Get
        End Property

        Public ReadOnly Property Position As Long
            Get
                Return _Position
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Chooses an English ordinal suffix from the last two digits: 11, 12, 13 and numbers ending in
    ''' them, such as 112, take "th"; otherwise the last digit picks "st", "nd" or "rd", so 21 gives
    ''' "st" and 102 gives "nd". Mod keeps the sign, so Math.Abs makes -22 give "nd".
    ''' </summary>
    Public Function GetNumberSuffix(Number As Integer) As String

        Dim modNumber As Integer = Math.Abs(Number Mod 100)
        If modNumber >= 11 AndAlso modNumber <= 13 Then
            Return "th"
        Else
            Select Case modNumber Mod 10
                Case 1
                    Return "st"
                Case 2
                    Return "nd"
                Case 3
                    Return "rd"
                Case Else
                    Return "th"
            End Select
        End If

    End Function

    ''' <summary>
    ''' -1 means no limit: every checked item is taken.
    ''' </summary>
    Public Function GetSelectedLocations(ByRef List As CheckedListBox.CheckedItemCollection) As FinancialEntityList

        Return GetSelectedLocations(List, -1)

    End Function

    ''' <summary>
    ''' Copies the DataRow of each checked location into a new list. Items must be ValueListItems
    ''' whose DataValue is a FinancialEntity, as ImportLocations adds them. Top caps the count: with
    ''' Top 2 and five checked, only the first two are kept, and Top 0 returns an empty list; the
    ''' loop still visits every item.
    ''' </summary>
    Public Function GetSelectedLocations(ByRef List As CheckedListBox.CheckedItemCollection, Top As Integer) As FinancialEntityList

        Dim Item As Infragistics.Win.ValueListItem
        Dim NewList As FinancialEntityList = New FinancialEntityList

        For Each Item In List

            If NewList.Count < Top OrElse Top = -1 Then
                NewList.AddRow(CType(Item.DataValue, FinancialEntity).DataRow)
            End If

        Next

        GetSelectedLocations = NewList

    End Function

    ''' <summary>
    ''' Builds a bracketed list of InventoryID values such as "(3, 7)". Nothing or an empty list
    ''' gives an empty string rather than "()", so callers must check for "" before putting it in an
    ''' IN clause.
    ''' </summary>
    Public Function BuildSearchStringFromInventoryLocations(InventoryLocations As FinancialEntityList) As Object

        Dim SearchString As String = ""
        Dim Location As FinancialEntity

        If InventoryLocations IsNot Nothing Then
            If InventoryLocations.Count > 0 Then
                SearchString = "("
                For Each Location In InventoryLocations
                    ' A length above 1 means at least one ID already follows the opening bracket.
                    If SearchString.Length > 1 Then SearchString &= ", "
                    SearchString &= Location.InventoryID
                Next
                SearchString &= ")"
            End If
        End If

        Return SearchString

    End Function

    ''' <summary>
    ''' True only when a cash drawer is configured and a record with its ID is still found in the
    ''' database; with none configured the list stays empty and the result is False.
    ''' </summary>
    Public Function CheckCashDrawer() As Boolean

        Dim HasCashDrawer As Boolean = False
        Dim CashDrawers As New CashDrawerList

        If GlobalSettings.CashDrawer IsNot Nothing Then CashDrawers.DBFind(CashDrawerList.DBFindEnum.ByID, GlobalSettings.CashDrawer.CashDrawerID)

        If CashDrawers.Count > 0 Then HasCashDrawer = True

        Return HasCashDrawer

    End Function

    ''' <summary>
    ''' True when a trust fund account is configured or any bank account record exists; the database
    ''' query runs in both cases.
    ''' </summary>
    Public Function CheckBankAccount() As Boolean

        Dim HasBankAccount As Boolean = False
        Dim BankAccounts As New BankAccountList

        BankAccounts.DBFind(BankAccountList.DBFindEnum.All, 0)

        If GlobalSettings.BankAccountTrustFund IsNot Nothing OrElse BankAccounts.Count > 0 Then HasBankAccount = True

        Return HasBankAccount

    End Function

    ''' <summary>
    ''' Every element must be a Control; any other type fails the For Each cast with an
    ''' InvalidCastException.
    ''' </summary>
    Public Sub ToggleVisibleState(Controls As ArrayList, Visible As Boolean)

        For Each ctl As Control In Controls
            ctl.Visible = Visible
        Next

    End Sub

    ''' <summary>
    ''' Fills the combo with months 1 through MaxMonth, clamped to 1..12, each with its number as
    ''' DataValue and its full month name in the current culture as text. MaxMonth 15 gives all
    ''' twelve and 0 gives only the first month; the current year only supplies a valid date to
    ''' format.
    ''' </summary>
    Public Sub LoadDateCombo(Combo As Infragistics.Win.UltraWinEditors.UltraComboEditor, MaxMonth As Integer)

        If MaxMonth > 12 Then MaxMonth = 12
        If MaxMonth < 1 Then MaxMonth = 1

        Combo.Items.Clear()

        Dim vli As Infragistics.Win.ValueListItem

        For i As Integer = 1 To MaxMonth
            vli = New Infragistics.Win.ValueListItem()
            vli.DataValue = i
            vli.DisplayText = New Date(Date.Now.Year, i, 1).ToString("MMMM")
            Combo.Items.Add(vli)
        Next

    End Sub

    ''' <summary>
    ''' Fills the combo with NumYears consecutive years from StartYear, each as number and text:
    ''' StartYear S with NumYears 3 gives S, S+1 and S+2, and NumYears 0 or less leaves it empty.
    ''' </summary>
    Public Sub LoadYearCombo(Combo As Infragistics.Win.UltraWinEditors.UltraComboEditor, StartYear As Integer, NumYears As Integer)

        Combo.Items.Clear()

        Dim vli As Infragistics.Win.ValueListItem

        For i As Integer = StartYear To StartYear + NumYears - 1
            vli = New Infragistics.Win.ValueListItem()
            vli.DataValue = i
            vli.DisplayText = CStr(i)
            Combo.Items.Add(vli)
        Next

    End Sub

    ''' <summary>
    ''' Appends every active restriction as a Restriction object, pre-checking the one set as the
    ''' primary resident restriction. GetGroupsFromPicker reads these objects back from the checked
    ''' items.
    ''' </summary>
    Public Sub LoadGroupsPicker(clbGroups As CheckedListBox)

        Dim Group As Restriction
        Dim Groups As New RestrictionList

        Groups.DBFind(RestrictionList.DBFindEnum.AllActive, 0)
        Groups.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)

        For Each Group In Groups
            ' An item is added checked only when its ID equals the PrimaryResidentRestriction
            ' option.
            If Group.RestrictionID = GlobalSettings.UserOptions.PrimaryResidentRestriction Then
                clbGroups.Items.Add(Group, True)
            Else
                clbGroups.Items.Add(Group, False)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns the checked restrictions and extends ReportSubtitle with their names. Rows are
    ''' copied, one per checked item, from a full load of all restrictions filtered by
    ''' RestrictionID. ReportSubtitle must not be Nothing; if it starts empty, checking groups A and
    ''' B gives a new line followed by "Groups: A, B", and non-empty caller text "X" becomes "X, A,
    ''' B".
    ''' </summary>
    Public Function GetGroupsFromPicker(clbGroups As CheckedListBox, ByRef ReportSubtitle As String) As RestrictionList

        Dim SelectedGroups As New RestrictionList
        Dim AllGroups As New RestrictionList

        AllGroups.DBFind(RestrictionList.DBFindEnum.All, 0)

        For Each Group As Restriction In clbGroups.CheckedItems
            AllGroups.CopyInto(SelectedGroups.BaseDataset, "RestrictionID = " & Group.RestrictionID, DataViewRowState.CurrentRows)

            If ReportSubtitle.Length > 0 Then
                ReportSubtitle = ReportSubtitle & ", "
            Else
                ReportSubtitle = vbNewLine & "Groups: "
            End If

            ReportSubtitle = ReportSubtitle & Group.Name
        Next

        Return SelectedGroups

    End Function

    ''' <summary>
    ''' Looks for ASCII digits only, unlike the Char.IsDigit test in StripLetters; a Nothing
    ''' argument throws.
    ''' </summary>
    Public Function ContainsDigits(Text As String) As Boolean

        Dim Digits() As Char = {"0"c, "1"c, "2"c, "3"c, "4"c, "5"c, "6"c, "7"c, "8"c, "9"c}

        If Text.IndexOfAny(Digits) >= 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Keeps only characters that Char.IsDigit accepts, so spaces, punctuation and signs are
    ''' dropped along with letters: "A-12 b3" gives "123".
    ''' </summary>
    Public Function StripLetters(Text As String) As String

        Dim AlphaChars() As Char = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz".ToCharArray
        Dim sb As New System.Text.StringBuilder

        For Each c As Char In Text.ToCharArray
            If Char.IsDigit(c) Then sb.Append(c)
        Next

        Return sb.ToString

    End Function

    ''' <summary>
    ''' Returns the source with each non-digit replaced by ReplaceWith: "A1-2" with "0" gives "0102"
    ''' and with "" gives "12". An empty source leaves Result unassigned, so Nothing is returned.
    ''' </summary>
    Public Function ReplaceNonNumerics(SourceString As String, ReplaceWith As String) As String

        Dim Result As String

        For Each c As Char In SourceString.ToCharArray
            If Char.IsDigit(c) Then
                Result &= CStr(c)
            Else
                Result &= ReplaceWith
            End If
        Next

        Return Result

    End Function

    '************************************************************************************
    'Short: Converts an Array to a list string for SQL
    '************************************************************************************
    Public Function ArrayToInList(Array As Array) As String

        ' Joins the elements unquoted in enumeration order: {3, 5, 8} gives "(3,5,8)". An empty
        ' array produces just ")".
        Dim strList As String = ""

        For Each i As Object In Array

            If strList.Length = 0 Then
                strList = strList & "("
            Else
                strList = strList & ","
            End If

            strList = strList & i

        Next

        strList = strList & ")"
        Return strList

    End Function

    ''' <summary>
    ''' Generates test data inside one database transaction: NumberOfOrders residents with random
    ''' nine-digit IDs, then random preorders and cash receipts for each. Any exception rolls the
    ''' whole run back, puts ex.ToString into Errors and returns False. The
    ''' LastRandomlyGeneratedInmateNum option advances only on success, so numbering resumes from
    ''' the same point after a failed run.
    ''' </summary>
    Public Function RandomOrderGeneration(NumberOfOrders As Integer, ByRef Errors As String) As Boolean

        Dim Success As Boolean = True
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim StartInmateNum As Integer = GlobalSettings.UserOptions.LastRandomlyGeneratedInmateNum
        Dim InmateNum As Integer = StartInmateNum
        Dim SaleEntity As FinancialEntity
        Dim InventoryLocation As FinancialEntity
        Dim InventoryProducts As InventoryProductList
        Dim AllResidents As FinancialEntityList
        Dim GeneratedResidents As FinancialEntityList
        Dim IDList As System.Text.StringBuilder
        Dim UsedIDs As ArrayList
        Dim rnd As Random
        Dim Products As ProductList
        Dim Prices As ProductPriceList
        Dim Resident As FinancialEntity
        Dim NewID As String
        Dim IsUnique As Boolean
        Dim Matches As FinancialEntityList
        Dim OrderResident As FinancialEntity
        Dim ItemCount As Integer
        Dim Preorders As PreorderList
        Dim UsedProducts As ArrayList
        Dim PaymentType As Integer
        Dim OrderTotal As Integer
        Dim ProductIndex As Integer
        Dim IsNewProduct As Boolean
        Dim OrderProduct As Product
        Dim Quantity As Integer
        Dim PreorderAmount As Long

        Try
            ' The sale entity is looked up among site funds by the default sale entity option, and
            ' the first configured inventory location supplies the inventory products for every
            ' order.
            SaleEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.DefaultSaleEntityID)
            InventoryLocation = GlobalSettings.InventoryLocations(0)
            InventoryProducts = InventoryLocation.GetInventoryProducts()

            AllResidents = New FinancialEntityList
            ' Existing residents are loaded once so each generated ID can be matched against them.
            AllResidents.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroupAndSubGroup, FinancialEntity.EntityGroupEnum.Resident, FinancialEntity.ResidentSubGroups.None, 0)

            GeneratedResidents = New FinancialEntityList
            IDList = New System.Text.StringBuilder
            UsedIDs = New ArrayList
            UsedIDs.Clear()
            rnd = New Random

            ' The quoted list starts with the '-1' sentinel, so it is never empty even with zero
            ' orders.
            IDList.Append("('-1'")

            db.JoinTransaction()

            For i As Integer = 0 To NumberOfOrders - 1
                NewID = ""
                IsUnique = False
                Do While Not IsUnique
                    ' Next's upper bound is exclusive, so IDs run from 100000000 to 999999999; the
                    ' loop redraws until the ID is new to this run.
                    NewID = CStr(rnd.Next(100000000, 1000000000))
                    If Not UsedIDs.Contains(NewID) Then
                        UsedIDs.Add(NewID)
                        IsUnique = True
                    End If
                Loop

                ' The counter advances for every order, including those matched to existing
                ' residents, and names new residents "Test Inmate N".
                InmateNum += 1

                Matches = New FinancialEntityList
                ' An existing resident whose SSNString equals the new ID is reused instead of
                ' creating another.
                AllResidents.CopyInto(Matches.BaseDataset, "SSNString = '" & NewID & "'", DataViewRowState.CurrentRows)

                If Matches.Count > 0 Then
                    Resident = Matches(0)
                Else
                    Resident = New FinancialEntity
                    Resident.FirstName = "Test"
                    Resident.LastName = "Inmate " & InmateNum
                    Resident.IsActive = True
                    Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                    Resident.ResidentIDString = NewID
                    Resident.Location1 = "Training"
                End If

                ' New residents go through OpenEntity and inactive matches through ReopenEntity;
                ' active matches are used as found.
                If Resident.IsNew Then
                    Resident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Automatic, "AUTOMATICALLY GENERATED", False, Date.Now, Date.Now, "", 0, 0, False)
                ElseIf Not Resident.IsActive Then
                    Resident.ReopenEntity(False, False, True)
                End If

                ' Each ID is added quoted, so the finished list reads like ('-1','<id1>','<id2>').
                IDList.Append(",'" & NewID & "'")
            Next

            IDList.Append(")")

            ' The generated residents are reloaded by that ID list, so the order loop below covers
            ' both new and reused residents.
            GeneratedResidents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDList, IDList.ToString, 0, 0)

            Products = New ProductList
            Products.DBFind(True, ProductList.DBFindEnum.AllActiveProducts, 0)

            Prices = GeneratedResidents(0).GetResidentPrices()

            For Each OrderResident In GeneratedResidents
                ' Next's upper bound is exclusive: each order gets 1 to 20 items, each a distinct
                ' product, with quantity 1 to 7.
                ItemCount = rnd.Next(1, 21)
                Preorders = OrderResident.GetPreorders(CInt(SaleEntity.EntityID))
                UsedProducts = New ArrayList
                UsedProducts.Clear()

                For j As Integer = 0 To ItemCount - 1
                    ProductIndex = 0
                    IsNewProduct = False
                    ' Redraws until the product index is unused in this order, so one order never
                    ' repeats a product.
                    Do While Not IsNewProduct
                        ProductIndex = rnd.Next(0, Products.Count)
                        If Not UsedProducts.Contains(ProductIndex) Then
                            UsedProducts.Add(ProductIndex)
                            IsNewProduct = True
                        End If
                    Loop

                    OrderProduct = Products(ProductIndex)
                    Quantity = rnd.Next(1, 8)

                    Preorders.AddPreorder(OrderProduct, OrderResident, SaleEntity, OrderProduct.OrderCode, Quantity, PreorderAmount, 0, False, OrderResident.GetResidentPrices(), GlobalSettings.OnsiteCustomer, False, InventoryProducts)
                    ' Preorders are saved after each item rather than once per order.
                    Preorders.DBUpdate()
                Next

                PaymentType = 0
                ' Payment type 1 to 3 decides the receipt amount: 1 pays the total, 2 half rounded
                ' down, 3 double. For a total of 1001 these are 1001, 500 and 2002.
                PaymentType = rnd.Next(1, 4)
                OrderTotal = 0

                Preorders.GetTotals("", 0, Nothing, Nothing, OrderTotal, Nothing, True, False)

                Select Case PaymentType
                    Case 1
                        OrderResident.CashReceipt(GlobalSettings.Database, Nothing, OrderTotal, "Money to cover automatically generated order", Transaction.AddTypeEnum.Normal, Date.Now, Date.Now, "", 0, 0, False, Nothing, "", 0, Nothing, 0)
                    Case 2
                        OrderResident.CashReceipt(GlobalSettings.Database, Nothing, CLng(Math.Floor(OrderTotal / 2)), "Money to cover automatically generated order", Transaction.AddTypeEnum.Normal, Date.Now, Date.Now, "", 0, 0, False, Nothing, "", 0, Nothing, 0)
                    Case 3
                        OrderResident.CashReceipt(GlobalSettings.Database, Nothing, OrderTotal * 2, "Money to cover automatically generated order", Transaction.AddTypeEnum.Normal, Date.Now, Date.Now, "", 0, 0, False, Nothing, "", 0, Nothing, 0)
                End Select
            Next

            db.CommitTransaction()

        Catch ex As Exception
            db.RollbackTransaction()
            Errors = ex.ToString
            Success = False
        End Try

        If Success Then
            GlobalSettings.UserOptions.LastRandomlyGeneratedInmateNum = InmateNum
        Else
            GlobalSettings.UserOptions.LastRandomlyGeneratedInmateNum = StartInmateNum
        End If

        Return Success

    End Function

    ''' <summary>
    ''' Returns the shared cached list, filling it on the first call while it is empty. Every call
    ''' returns the same ArrayList instance, so a caller that adds or removes entries changes the
    ''' list for all later callers, and clearing it makes the next call refill it.
    ''' </summary>
    Public Function ListOfJMSsWithDeniedClosingOptions() As ArrayList

        If _ListOfDeniedInterfaces.Count = 0 Then
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.WITS)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Cashless)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.NewWorld)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.GenericLANDAVEL1)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.SRWITS)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.WTH)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.SunGardOSSI)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.GoldenEagle)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Wise)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Netdata)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.SouthernSoftware)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.DataNetBooking)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Prinebex)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Tiburon)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.ComnetiX)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.ETS)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.SynergisticSoftware)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Smart)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.VisionAirCustom)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.DSI)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.VisionAir)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.ComputerArts)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Cisco)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.CriminalInformation)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.KCDS)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.AbbeyGroup)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.LCP)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Prevatech)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Bloodhound)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.SI3000)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.LCPJMS)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Netdata2)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.EDOC)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.CalrevelDeposit)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.SelriDex)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.WVIMIS)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.CJMS)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Shieldware)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.SolraTec)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.RalvotecGCD)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.JailTracker)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.InterSLam)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Portage)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.TextData)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.GenericWithDeposit)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Spillman)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Dapro)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Odyssey)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.ILEADS)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Weltarex)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.CIS)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.PoliceCentral)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.VisionairRMS)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.OSSIWithBilling)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.JailManagement2k)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Emergitech)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.SpillmanWS)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.DalrerelOSSI)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.VisionAirXML)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.BluHorse)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.LEMS)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.DSIEvolutionDirect)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.LanrerelInterface)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Renovo)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.SouthernSoftwareSync)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Dorvador)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.SmartCop)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Northpointe)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.EIS)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.OSSIDirect)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Zuercher)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.SouthernSoftwareAlt)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.EZMar)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.ICON)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.NewWorld2)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.ProPhoenix)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Syvetra)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.GEO1)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.PoliceCentral2)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.LANTEBEX)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.JalteLin)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.HDI)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.SouthEasternSoftware1)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.SmartJAIL)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Tiburon2)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.IXVELIO)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Paragon)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.ElreNix)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Paragon2)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.FenbedexGenericInterface)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.BRANETIA)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.OSSIWithBillingZalnoria)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.GEONoPadding)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.NewWorldMSD)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.SynergisticSync)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.NewWorldMD)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.JailGuardianIO)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.SunGardGAIO)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Obvotro)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Enterpol)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.DaProSync)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.SpillmanWS46)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.TiburonLANDAVELInterface)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.WellaTecInterface)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.RALSAVIAInterface)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.ARMMSInterface)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.ASGDC)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.SpillmanWS62Plus)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Legacy)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Wings)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.StMarys)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.DRABEVOBulkOMS)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.MiriVel)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.Sleuth)
            _ListOfDeniedInterfaces.Add(TFFileIOBase.Interfaces.eForceWeb)
        End If

        Return _ListOfDeniedInterfaces

    End Function

    ''' <summary>
    ''' Masked prompt with a fixed title and message.
    ''' </summary>
    Public Function GetPasswordWithDefaultPrompt() As String
        Return GetPassword("Enter Access Code", "Enter the access code given by technical support.")
    End Function

    ''' <summary>
    ''' Shows frmGetInfo with masked input in its long-text layout; returns the entry on OK and an
    ''' empty string otherwise, so cancelling and an empty entry look the same to the caller.
    ''' </summary>
    Public Function GetPasswordLongText(Title As String, Message As String) As String

        Dim f As New frmGetInfo
        f.MaskInput = True
        Dim Password As String = ""

        If f.ShowDialogLongText(Message, Title, frmGetInfo.DataType.Text) = DialogResult.OK Then Password = f.UserInput

        Return Password

    End Function

    ''' <summary>
    ''' Same as GetPasswordLongText but through the standard ShowDialog layout.
    ''' </summary>
    Public Function GetPassword(Title As String, Message As String) As String

        Dim f As New frmGetInfo
        f.MaskInput = True
        Dim Password As String = ""

        If f.ShowDialog(Message, Title, frmGetInfo.DataType.Text) = DialogResult.OK Then Password = f.UserInput

        Return Password

    End Function

    ''' <summary>
    ''' Validity is decided by letting GDI+ load the file; any exception, such as a missing file or
    ''' an unsupported format, returns False. The image is disposed at once, releasing the file lock
    ''' Image.FromFile holds.
    ''' </summary>
    Public Function IsValidImage(filename As String) As Boolean

        Try
            Using img As Image = Image.FromFile(filename)
            End Using
        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Reads from the stream's current position and leaves the position moved, so a caller that
    ''' reuses the stream needs to rewind it.
    ''' </summary>
    Public Function IsValidImage(fileStream As Stream) As Boolean

        Try
            Using img As Image = Image.FromStream(fileStream)
            End Using
        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' The overloads fill defaults and end in the six-argument version with no default extension
    ''' and no filters.
    ''' </summary>
    Public Function OpenFileDialogPath(Description As String, InitialDirectory As String) As String
        Return OpenFileDialogPath(Description, InitialDirectory, True)
    End Function

    Public Function OpenFileDialogPath(Description As String, InitialDirectory As String, Multiselect As Boolean) As String
        Return OpenFileDialogPath(Description, InitialDirectory, Multiselect, "")
    End Function

    Public Function OpenFileDialogPath(Description As String, InitialDirectory As String, Multiselect As Boolean, DefaultExt As String) As String
        Return OpenFileDialogPath(Description, InitialDirectory, Multiselect, DefaultExt, "", "")
    End Function

    ''' <summary>
    ''' Shows the secure file explorer when the UseSecureFileDialog option is on, else the standard
    ''' OpenFileDialog; MSFilter applies only to the standard dialog and SecureFilter only to the
    ''' secure one. Returns the chosen path, or an empty string when the dialog is cancelled.
    ''' </summary>
    Public Function OpenFileDialogPath(Description As String, InitialDirectory As String, Multiselect As Boolean, DefaultExt As String, MSFilter As String, SecureFilter As String) As String

        Dim SelectedPath As String = ""

        If GlobalSettings.UserOptions.UseSecureFileDialog Then
            Dim f As New frmSecureFileExplorer
            f.Description = Description
            f.StartingPath = InitialDirectory
            f.DefaultExt = DefaultExt
            f.Filter = SecureFilter
            If f.ShowDialog() = DialogResult.OK Then SelectedPath = f.SelectedPath
        Else
            Dim ofd As New OpenFileDialog
            ofd.DefaultExt = DefaultExt
            ofd.Multiselect = False
            ofd.InitialDirectory = InitialDirectory
            ofd.Title = Description
            ofd.Filter = MSFilter
            If ofd.ShowDialog() = DialogResult.OK Then SelectedPath = ofd.FileName
        End If

        Return SelectedPath

    End Function

    ''' <summary>
    ''' Defaults: no filters, AddExtension True, no default extension and no suggested file name.
    ''' </summary>
    Public Function SaveFileDialogPath(Description As String, InitialDirectory As String) As String
        Return SaveFileDialogPath(Description, InitialDirectory, "", "")
    End Function

    Public Function SaveFileDialogPath(Description As String, InitialDirectory As String, MSFilter As String, SecureFilter As String) As String
        Return SaveFileDialogPath(Description, InitialDirectory, MSFilter, SecureFilter, True, "")
    End Function

    Public Function SaveFileDialogPath(Description As String, InitialDirectory As String, MSFilter As String, SecureFilter As String, AddExtension As Boolean, DefaultExtension As String) As String
        Return SaveFileDialogPath(Description, InitialDirectory, MSFilter, SecureFilter, AddExtension, DefaultExtension, "")
    End Function

    ''' <summary>
    ''' Chooses between secure and standard dialog like OpenFileDialogPath; DocumentName pre-fills
    ''' the file name and AddExtension lets the dialog append DefaultExtension. Returns the chosen
    ''' path, or an empty string on cancel.
    ''' </summary>
    Public Function SaveFileDialogPath(Description As String, InitialDirectory As String, MSFilter As String, SecureFilter As String, AddExtension As Boolean, DefaultExtension As String, DocumentName As String) As String

        Dim SelectedPath As String = ""

        If GlobalSettings.UserOptions.UseSecureFileDialog Then
            Dim f As New frmSecureFileExplorer
            f.IsSaveDialog = True
            f.Description = Description
            f.StartingPath = InitialDirectory
            f.Filter = SecureFilter
            f.AddExtension = AddExtension
            f.DefaultExt = DefaultExtension
            f.DocumentName = DocumentName
            If f.ShowDialog() = DialogResult.OK Then SelectedPath = f.SelectedPath
        Else
            Dim sfd As New SaveFileDialog
            sfd.Title = Description
            sfd.InitialDirectory = InitialDirectory
            sfd.FileName = DocumentName
            sfd.DefaultExt = DefaultExtension
            sfd.Filter = MSFilter
            sfd.AddExtension = AddExtension
            If sfd.ShowDialog() = DialogResult.OK Then SelectedPath = sfd.FileName
        End If

        Return SelectedPath

    End Function

    ''' <summary>
    ''' When the secure dialog option is on, folder browsing is refused with a message box and an
    ''' empty string is returned; if reading the option throws, browsing is allowed. Otherwise
    ''' returns the chosen folder, or an empty string on cancel.
    ''' </summary>
    Public Function FolderBrowserDialogPath(Description As String, InitialDirectory As String) As String

        Dim SelectedPath As String = ""
        Dim IsDisabled As Boolean = False

        Try
            If GlobalSettings.UserOptions.UseSecureFileDialog Then
                IsDisabled = True
                MsgBox("File Explorer is disabled on this system.", MsgBoxStyle.OkOnly)
            Else
                IsDisabled = False
            End If
        Catch ex As Exception
            IsDisabled = False
        End Try

        If Not IsDisabled Then
            Dim fbd As New FolderBrowserDialog
            fbd.Description = Description
            fbd.SelectedPath = InitialDirectory
            If fbd.ShowDialog() = DialogResult.OK Then SelectedPath = fbd.SelectedPath
        End If

        Return SelectedPath

    End Function

    ''' <summary>
    ''' Accepts an SSN with any punctuation and rejects it unless its digits pass every rule in
    ''' order: exactly nine digits, no 666 prefix, not one of a fixed list of numbers, not between
    ''' 987654320 and 987654329, no all-zero area (first three), group (next two) or serial (last
    ''' four), and an area below 900. "234-56-7890" passes, "234-00-7890" fails on its group and
    ''' "912-34-5678" on its area. Nothing, empty or blank input returns False.
    ''' </summary>
    Public Function ValidateSSN(SSN As String) As Boolean

        Dim IsValid As Boolean = False

        If String.IsNullOrWhiteSpace(SSN) Then
            IsValid = False
        Else
            ' Non-digit characters are removed, so "123-45-6789" and "123 45 6789" both reduce to
            ' "123456789". A plus sign is removed as well.
            Dim Digits As String = Regex.Replace(SSN, "([^\d])", Function(m As Match) New String(CChar(String.Empty), m.Length)).Replace(vbNullChar, String.Empty)
            ' Convert.ToInt32 runs only when there are exactly nine digits, which always fit in an
            ' Integer. Any other length gives 0 and is rejected by the length check below.
            Dim SSNNumber As Integer = If(Digits.Length <> 9, 0, Convert.ToInt32(Digits))

            If Digits.Length <> 9 Then
                IsValid = False
            ElseIf Digits.StartsWith("666") Then
                IsValid = False
            ElseIf Digits.StartsWith("078051120") OrElse Digits.StartsWith("111111111") OrElse Digits.StartsWith("123456789") OrElse
                   Digits.StartsWith("219099999") OrElse Digits.StartsWith("999999999") OrElse Digits.StartsWith("002281852") OrElse
                   Digits.StartsWith("042103580") OrElse Digits.StartsWith("062360749") OrElse Digits.StartsWith("078051120") OrElse
                   Digits.StartsWith("095073645") OrElse Digits.StartsWith("128036045") OrElse Digits.StartsWith("135016629") OrElse
                   Digits.StartsWith("141186941") OrElse Digits.StartsWith("165167999") OrElse Digits.StartsWith("165187999") OrElse
                   Digits.StartsWith("165207999") OrElse Digits.StartsWith("165227999") OrElse Digits.StartsWith("165247999") OrElse
                   Digits.StartsWith("189092294") OrElse Digits.StartsWith("212097694") OrElse Digits.StartsWith("212099999") OrElse
                   Digits.StartsWith("306302348") OrElse Digits.StartsWith("308125070") OrElse Digits.StartsWith("468288779") OrElse
                   Digits.StartsWith("549241889") Then
                ' Each listed prefix is nine digits long, so StartsWith matches only that exact
                ' number.
                IsValid = False
            ElseIf SSNNumber >= 987654320 AndAlso SSNNumber <= 987654329 Then
                IsValid = False
            Else
                Dim Area As String = String.Empty
                Dim Group As String = String.Empty
                Dim Serial As String = String.Empty

                ' Digits is exactly nine characters here, so the three substrings split it into
                ' area, group and serial without overlap.
                Area = Digits.Substring(0, 3)
                Group = Digits.Substring(3, 2)
                Serial = Digits.Substring(5, 4)

                Dim AreaNumber As Integer = Convert.ToInt32(Area)

                ' StartsWith with the full width of each part is true only when that part is all
                ' zeros, such as group "00".
                If Area.StartsWith("000") OrElse Group.StartsWith("00") OrElse Serial.StartsWith("0000") Then
                    IsValid = False
                ElseIf AreaNumber >= 900 AndAlso AreaNumber <= 999 Then
                    IsValid = False
                Else
                    IsValid = True
                End If
            End If
        End If

        Return IsValid

    End Function

#End Region

    ''' <summary>
    ''' Shows the wait cursor from its creation until RestoreCursor puts back the cursor it found.
    ''' </summary>
    Public Class clsWaitCursor
        ''' <summary>
        ''' Cursor in effect when the instance was created, put back by RestoreCursor. The class is
        ''' not IDisposable, so a caller that wants the cursor restored after an exception calls
        ''' RestoreCursor in a Finally block; nested instances restore correctly when released in
        ''' reverse order.
        ''' </summary>
        Private _OldCursor As Cursor

        Public Sub New()
            _OldCursor = Cursor.Current
            Cursor.Current = Cursors.WaitCursor
        End Sub

        Public Sub RestoreCursor()
            Cursor.Current = _OldCursor
        End Sub
    End Class

End Module
