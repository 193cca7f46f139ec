' Shared helpers for money, dates, database values, logging, unit conversion, quarters and
' resident phone PINs, all reading their settings from Globals.GlobalSettings. Money travels as
' whole cents and is divided by 100 only when formatted or rounded. Mass and volume are stored as
' integers in thousandths of an ounce and thousandths of a cubic inch, and are converted to and
' from the user's chosen display unit. A module-level override date, set by OverrideDate and
' cleared by CancelOverrideDate, feeds DateToday, DateNow and DateUtcNow, and through them the
' next-weekday and quarter calculations. The PIN reset routines load residents and pick new codes
' from SecureRandomNext, birthdays or PIN history, saving each resident as they go and keeping a
' running list of codes in use for the uniqueness checks.
Imports Microsoft.VisualBasic.Interaction
Imports Microsoft.VisualBasic.Strings
Imports System.Data.SqlClient
Imports System.Text
Imports System.Xml.Serialization
Imports System.Text.RegularExpressions
Imports System.Security.Cryptography
Imports System.Security
Imports System.Windows.Forms
Imports System.Net
Imports System.Globalization
Imports log4net
Imports Newtonsoft.Json

Public Module modMisc
    ''' <summary>
    ''' Same date that DBToDate returns for a missing or blank value.
    ''' </summary>
    Public Const DefaultDate As Date = #1/1/1900#

    ''' <summary>
    ''' Read only while _bUseOverrideDate is True; CancelOverrideDate clears the flag but leaves
    ''' this value in place.
    ''' </summary>
    Private _OverrideDate As Date
    Private _bUseOverrideDate As Boolean = False
    ''' <summary>
    ''' Inputs that GetEncryptedAccessTokenAnswer passes to Crypto.EncryptAES; TokenIV is one
    ''' 16-byte array shared by every call.
    ''' </summary>
    Friend Structure CryptoComponents
        Public Const VerificationString As String = "VERIFICATION_STRING_PLACEHOLDER"
        Public Shared ReadOnly TokenIV As Byte() = New Byte(15) {}
    End Structure

    ''' <summary>
    ''' Has the same field names as WSTokenManager.Credentials, but GetCreds builds the
    ''' WSTokenManager type, not this one.
    ''' </summary>
    Public Structure Credentials
        Dim EncryptedAnswer As String
        Dim EmailCode As Integer
    End Structure
    Public Enum ViewPrintEnum
        View
        Print
    End Enum

    Public Enum DebitTimeResultEnum
        Success
        Failed
        Duplicate
        Overage
    End Enum

    ''' <summary>
    ''' Chosen through UserOptions.ProductMassDisplayFormat; selects the factor in ConvertMassToSave
    ''' and ConvertMassToDisplay and the suffix from GetMassDisplay.
    ''' </summary>
    Public Enum MassDisplayFormat
        Ounce
        Pound
        Gram
        Kilogram
    End Enum

    ''' <summary>
    ''' Chosen through UserOptions.ProductVolumeDisplayFormat; selects the factor in
    ''' ConvertVolumeToSave and ConvertVolumeToDisplay and the suffix from GetVolumeDisplay.
    ''' </summary>
    Public Enum VolumeDisplayFormat
        USQuart
        USGallon
        CubicInch
        Liter
    End Enum

    Public Enum DebtExportFormat
        PPS
        HES
        TRIP
        PMJ
        SDC
    End Enum
    ''' <summary>
    ''' SensitiveSearchStringFromField writes each member's numeric value and
    ''' ParseSensitiveSearchFormat reads it back, so reordering or inserting members changes the
    ''' meaning of format strings that are already saved.
    ''' </summary>
    Public Enum SensitiveSearchFieldEnum
        Letter_or_Character
        Resident_ID
        Booking_ID
        DOC_Number
        Federal_ID
        Phone_Order_ID
        OPUS_ID
        SSN
        Drivers_License_Number
        First_Name
        Middle_Name
        Last_Name
        Suffix
        Gender
        Birthday
        Booking_Date
        Location_1
        Location_2
        Location_3
        Location_4
        Other
        Custom
    End Enum
    ''' <summary>
    ''' Numbering starts at 1, so the default value 0 of a variable of this type matches no member.
    ''' </summary>
    Public Enum ElectronicMonitoringSortOrder
        ID = 1
        Name
        Jurisdiction
        District
        Type
        Officer
    End Enum

    ''' <summary>
    ''' TaxRate is in thousandths of a percent. Subtotal 1000 cents at rate 7250 gives 1000 * 7250 /
    ''' 100000 = 72.5, which MoneyRounding rounds to whole cents; the Double is then narrowed to
    ''' Integer on return.
    ''' </summary>
    Public Function CalculateTax(ByVal Subtotal As Integer, ByVal TaxRate As Integer) As Integer
        Return MoneyRounding(Subtotal * TaxRate / 100000)
    End Function

    ''' <summary>
    ''' Quantity * Price is an Integer product, so a large quantity times a large price raises an
    ''' overflow before any tax is worked out.
    ''' </summary>
    Public Function CalculateTax(ByVal Quantity As Integer, ByVal Price As Integer, ByVal TaxRate As Integer) As Integer
        Return CalculateTax(Quantity * Price, TaxRate)
    End Function

    ''' <summary>
    ''' Amount is in cents, so 123456 is shown as 1234.56 with two decimals and a leading zero below
    ''' one dollar. Digit grouping and the negative style follow the user options, and the currency
    ''' symbol follows the current culture.
    ''' </summary>
    Public Function MoneyFormat(ByVal Amount As Long) As String
        Dim CommaInThousands As TriState
        Dim UseParenthesis As TriState
        If Globals.GlobalSettings.UserOptions.CommaInThousands = True Then
            CommaInThousands = TriState.True
        Else
            CommaInThousands = TriState.False
        End If
        If Globals.GlobalSettings.UserOptions.NegativeNumberFormat = UserOptions.MoneyFormatEnum.ParenthesizedNegatives Then
            UseParenthesis = TriState.True
        Else
            UseParenthesis = TriState.False
        End If
        Return FormatCurrency(Amount / 100, 2, TriState.True, UseParenthesis, CommaInThousands)
    End Function

    ''' <summary>
    ''' Takes fractional cents as a Decimal and shows four decimals of the dollar amount. 12.3456
    ''' cents becomes 0.123456 dollars, which is displayed to four places.
    ''' </summary>
    Public Function MoneyFormatExtended(ByVal Amount As Decimal) As String
        Dim CommaInThousands As TriState
        Dim UseParenthesis As TriState
        If Globals.GlobalSettings.UserOptions.CommaInThousands = True Then
            CommaInThousands = TriState.True
        Else
            CommaInThousands = TriState.False
        End If
        If Globals.GlobalSettings.UserOptions.NegativeNumberFormat = UserOptions.MoneyFormatEnum.ParenthesizedNegatives Then
            UseParenthesis = TriState.True
        Else
            UseParenthesis = TriState.False
        End If
        Return FormatCurrency(Amount / 100, 4, TriState.True, UseParenthesis, CommaInThousands)
    End Function

    ''' <summary>
    ''' Formats the same way as MoneyFormat, then removes only a literal dollar sign. Parentheses,
    ''' grouping and any other currency symbol remain.
    ''' </summary>
    Public Function MoneyFormatShort(ByVal Amount As Long) As String
        Dim CommaInThousands As TriState
        Dim UseParenthesis As TriState
        If Globals.GlobalSettings.UserOptions.CommaInThousands = True Then
            CommaInThousands = TriState.True
        Else
            CommaInThousands = TriState.False
        End If
        If Globals.GlobalSettings.UserOptions.NegativeNumberFormat = UserOptions.MoneyFormatEnum.ParenthesizedNegatives Then
            UseParenthesis = TriState.True
        Else
            UseParenthesis = TriState.False
        End If
        Return FormatCurrency(Amount / 100, 2, TriState.True, UseParenthesis, CommaInThousands).Replace("$", "")
    End Function

    ''' <summary>
    ''' Rounds a cents value to whole cents in three steps. It formats Input / 100 as currency with
    ''' two decimals, lets Visual Basic convert that text back to Double under the current culture,
    ''' and multiplies the result by 100. Because the text passes through FormatCurrency, the
    ''' grouping and negative-style options take part in the round trip.
    ''' </summary>
    Public Function MoneyRounding(ByVal Input As Double) As Double
        Dim CommaInThousands As TriState
        Dim UseParenthesis As TriState
        If Globals.GlobalSettings.UserOptions.CommaInThousands = True Then
            CommaInThousands = TriState.True
        Else
            CommaInThousands = TriState.False
        End If
        If Globals.GlobalSettings.UserOptions.NegativeNumberFormat = UserOptions.MoneyFormatEnum.ParenthesizedNegatives Then
            UseParenthesis = TriState.True
        Else
            UseParenthesis = TriState.False
        End If
        Return (FormatCurrency(Input / 100, 2, TriState.True, UseParenthesis, CommaInThousands)) * 100
    End Function

    ''' <summary>
    ''' Rounds to four decimals of the dollar amount (hundredths of a cent), always with parentheses
    ''' and grouping turned off.
    ''' </summary>
    Public Function MoneyRoundingPrecise(ByVal Input As Double) As Double
        Return (FormatCurrency(Input / 100, 4, TriState.True, TriState.False, TriState.False)) * 100
    End Function

    ''' <summary>
    ''' Rounds a value up when its fractional part is at least one half. 2.5 has floor 2 and
    ''' fraction 50, so it returns 3. 2.49 returns 2. -2.5 has floor -3 and fraction 50, so it
    ''' returns -2.
    ''' </summary>
    Public Function ArithmeticRoundingToInt(ByVal Input As Double) As Integer
        Dim TempDecimal As Double = Input
        Dim TempFloor As Integer = Math.Floor(Input)
        Dim FinalDecimal As Decimal = (TempDecimal - TempFloor) * 100
        If FinalDecimal >= 50 Then
            Return Math.Ceiling(Input)
        Else
            Return Math.Floor(Input)
        End If
    End Function

    ''' <summary>
    ''' Drops any time of day first, so the result is 23:59:59.900 of the given calendar day.
    ''' </summary>
    Public Function MaxDayDate(ByVal DayDate As Date) As Date
        'adding 1 day and subtract 100 milliseconds to get last time of DayDate
        MaxDayDate = DayDate.Date.Add(New TimeSpan(1, 0, 0, 0)).Add(New TimeSpan(0, 0, 0, 0, -100))
    End Function

    ''' <summary>
    ''' Steps back to the latest date on or before CheckDate that falls on Day. From a Wednesday
    ''' (3), Monday (1) is 2 days back. From a Monday (1), Friday (5) is 7 - (5 - 1) = 3 days back.
    ''' The result is always at midnight.
    ''' </summary>
    Public Function MostRecentDay(ByVal CheckDate As Date, ByVal Day As DayOfWeek) As Date
        If CheckDate.DayOfWeek > Day Then
            Return CheckDate.AddDays(-(CheckDate.DayOfWeek - Day)).Date
        ElseIf CheckDate.DayOfWeek = Day Then
            Return CheckDate.Date
        ElseIf CheckDate.DayOfWeek < Day Then
            Return CheckDate.AddDays(-(7 - (Day - CheckDate.DayOfWeek))).Date
        End If
    End Function

    ''' <summary>
    ''' Freezes DateToday, DateNow and DateUtcNow at SetDate until CancelOverrideDate is called. The
    ''' state is module-level, so every caller in the process sees the same override.
    ''' </summary>
    Public Sub OverrideDate(ByVal SetDate As Date)
        _OverrideDate = SetDate
        _bUseOverrideDate = True
    End Sub

    Public Sub CancelOverrideDate()
        _bUseOverrideDate = False
    End Sub

    ''' <summary>
    ''' Strips the time from the override, just as Date.Today has no time part.
    ''' </summary>
    Public Function DateToday() As Date
        If _bUseOverrideDate = True Then
            Return _OverrideDate.Date
        Else
            Return Date.Today
        End If
    End Function

    ''' <summary>
    ''' Returns the override exactly as set, time included; it does not advance while the override
    ''' is active.
    ''' </summary>
    Public Function DateNow() As Date
        If _bUseOverrideDate = True Then
            Return _OverrideDate
        Else
            Return DateTime.Now
        End If
    End Function

    ''' <summary>
    ''' ToUniversalTime treats a Local or Unspecified override as local time and converts it; an
    ''' override whose Kind is already Utc comes back unchanged.
    ''' </summary>
    Public Function DateUtcNow() As Date
        If _bUseOverrideDate Then
            Return _OverrideDate.ToUniversalTime()
        Else
            Return DateTime.UtcNow
        End If
    End Function

    ''' <summary>
    ''' Nothing and DBNull both become an empty string. Any other value goes through CStr and is
    ''' trimmed, so "  abc " gives "abc".
    ''' </summary>
    Public Function DBToString(ByVal Input As Object) As String
        If Input Is Nothing OrElse Input.GetType Is GetType(DBNull) Then
            Return ""
        Else
            Return CStr(Input).Trim
        End If
    End Function

    ''' <summary>
    ''' Nothing and DBNull become 0; other values go through CLng, which throws for text that is not
    ''' numeric.
    ''' </summary>
    Public Function DBToLong(ByVal Input As Object) As Long
        If Input Is Nothing OrElse Input.GetType Is GetType(DBNull) Then
            Return 0
        Else
            Return CLng(Input)
        End If
    End Function

    ''' <summary>
    ''' Nothing and DBNull become 0. CInt rounds fractions to the nearest even number, so 2.5 gives
    ''' 2 and 3.5 gives 4.
    ''' </summary>
    Public Function DBToInteger(ByVal Input As Object) As Integer
        If Input Is Nothing OrElse Input.GetType Is GetType(DBNull) Then
            Return 0
        Else
            Return CInt(Input)
        End If
    End Function

    ''' <summary>
    ''' Nothing and DBNull become 0; any other value is converted with CDbl.
    ''' </summary>
    Public Function DBToDouble(ByVal Input As Object) As Double
        If Input Is Nothing OrElse Input.GetType Is GetType(DBNull) Then
            Return 0
        Else
            Return CDbl(Input)
        End If
    End Function

    ''' <summary>
    ''' Nothing, DBNull and blank or whitespace-only text all give 1/1/1900, the same as
    ''' DefaultDate. Other values go through CDate, which parses text under the current culture.
    ''' </summary>
    Public Function DBToDate(ByVal Input As Object) As Date
        If Input Is Nothing OrElse Input.GetType Is GetType(DBNull) Then
            Return CDate("1/1/1900")
        Else
            If CStr(Input).Trim.Length > 0 Then
                Return CDate(Input)
            Else
                Return CDate("1/1/1900")
            End If

        End If
    End Function

    Public Function StripSemiColon(ByVal sInput As String) As String
        Return sInput.Replace(";", "")
    End Function

    Public Function StripPipe(ByVal sInput As String) As String
        Return sInput.Replace("|", "")
    End Function

    Public Function StripComma(ByVal sInput As String) As String
        Return sInput.Replace(",", "")
    End Function

    ''' <summary>
    ''' A line feed becomes a space and a carriage return is dropped, so each CRLF pair turns into a
    ''' single space.
    ''' </summary>
    Public Function StripCarrageReturn(ByVal sInput As String) As String
        Return sInput.Replace(Chr(10), " ").Replace(Chr(13), "")
    End Function

    ''' <summary>
    ''' Keeps only characters that Char.IsDigit accepts, so "A1-B2 3" gives "123".
    ''' </summary>
    Public Function StripAllButDigits(ByVal sInput As String) as String
        Dim SB As StringBuilder = New StringBuilder()
        For Each Carac As Char In sInput.ToCharArray()
            If Char.IsDigit(Carac) Then
                SB.Append(Carac)
            End If
        Next
        Return SB.ToString()
    End Function


    ''' <summary>
    ''' Finds the first run of digits and accepts the input only when that run is as long as the
    ''' trimmed input. "123" and " 123 " pass; "12a3" fails because the first run "12" is shorter
    ''' than 4. Empty input has no match, and Nothing makes Match throw, which the Catch turns into
    ''' False.
    ''' </summary>
    Public Function IsInteger(ByVal sInput As String) As Boolean
        Dim Rval As Boolean = False
        Dim r As Regex
        Dim m As Match
        Try
            r = New Regex("\d+")
            m = r.Match(sInput)
            If m.Success And (m.Length = sInput.Trim.Length) Then
                Rval = True
            End If
        Catch ex As Exception

        End Try
        Return Rval
    End Function


    ''' <summary>
    ''' A wrapper around EventLog entries to select either the event logs or the custom logs for Lockdown
    ''' </summary>
    ''' <param name="Type">Possible values are "Error", "Warning", "Information", "FailureAudit", and "SuccessAudit"</param>
    Public Sub EventLogEntry(ByVal Logger As String, ByVal Message As String, ByVal Type As EventLogType)
        ' Passes Nothing as the exception and keeps the default of also writing to the event log.
        EventLogEntry(Logger, Message, Type, Nothing)
    End Sub

    ''' <summary>
    ''' A wrapper around EventLog entries to select either the event logs or the custom logs for Lockdown
    ''' </summary>
    ''' <param name="Type">Possible values are "Error", "Warning", "Information", "FailureAudit", and "SuccessAudit"</param>
    Public Sub EventLogEntry(ByVal Logger As Type, ByVal Message As String, Optional ByVal Type As EventLogType = EventLogType.Information, Optional ByVal ex As Exception = Nothing, Optional ByVal WriteToEventLog As Boolean = True)
        ' Uses the type's full name as the log4net logger name.
        EventLogEntry(Logger.ToString, Message, Type, ex, WriteToEventLog)
    End Sub

    ''' <summary>
    ''' A wrapper around EventLog entries to select either the event logs or the custom logs for Lockdown
    ''' </summary>
    ''' <param name="Type">Possible values are "Error", "Warning", "Information", "FailureAudit", and "SuccessAudit"</param>
    ''' <param name="WriteToEventLog">False sends the entry to log4net only, not to the event log or diagnostic file</param>
    Public Sub EventLogEntry(ByVal Logger As String, ByVal Message As String, ByVal Type As EventLogType, ByVal ex As Exception, Optional ByVal WriteToEventLog As Boolean = True)

        ' The exception's message is appended on its own line. Its stack trace is not included.
        If Not IsNothing(ex) Then
            Message = Message & ControlChars.NewLine & ex.Message
        End If

        Try
            ' log4net gets every entry, including Debug. The event log and diagnostic file do not
            ' get Debug entries, nor those written with WriteToEventLog False.
            LogToLog4Net(Message, Type, New LogWrapper(Logger))
            If Type <> EventLogType.Debug AndAlso WriteToEventLog Then
                ' The cast to EventLogEntryType goes by numeric value, so an EventLogType member
                ' becomes the entry type with the same number.
                Dim Level As Object = Type
                ' When this option is set, the entry goes to a DiagnosticLog file in the
                ' configured folder instead of the Windows Application log.
                If Globals.GlobalSettings.UserOptions.LogEventsInsteadOfEventViewer Then
                    Dim Log As New DiagnosticLog(DiagnosticLog.Source.Lockdown, False)
                    Log.LogFolder = Globals.GlobalSettings.UserOptions.LogEventFolder
                    Log.WriteEntry(Message)
                Else
                    ' The Lockdown source is registered in the Application log the first time it
                    ' is missing. The entry itself is written through the shared
                    ' EventLog.WriteEntry method under that source.
                    If Not EventLog.SourceExists("Lockdown") Then
                        EventLog.CreateEventSource("Lockdown", "Application")
                    End If
                    Dim oEventLog As New EventLog("Application")
                    EventLog.WriteEntry("Lockdown", Message, CType(Level, EventLogEntryType))
                End If
            End If
        Catch ex2 As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Logs only the exception's Message, not its type or stack trace. Levels map the same way as
    ''' in the string overload.
    ''' </summary>
    Public Sub LogToLog4Net(ByVal ex As Exception, ByVal Type As EventLogType, ByVal Log4NetLog As LogWrapper)
        Dim LogMessage As String = String.Empty

        LogMessage = ex.Message

        ' Nothing is written until log4net's repository has been configured.
        If LogManager.GetRepository.Configured Then
            Select Case Type
                Case EventLogType.Error
                    Log4NetLog.Error(LogMessage)
                Case EventLogType.Warning
                    Log4NetLog.Warn(LogMessage)
                Case EventLogType.Information
                    Log4NetLog.Info(LogMessage)
                ' Audit types have no log4net level of their own, so FailureAudit is logged as
                ' Error and SuccessAudit as Info.
                Case EventLogType.FailureAudit
                    Log4NetLog.Error(LogMessage)
                Case EventLogType.SuccessAudit
                    Log4NetLog.Info(LogMessage)
                Case EventLogType.Debug
                    Log4NetLog.Debug(LogMessage)
            End Select
        End If


    End Sub


    Public Sub LogToLog4Net(ByVal Message As String, ByVal Type As EventLogType, ByVal Log4NetLog As LogWrapper)
        ' Nothing is written until log4net's repository has been configured; the level mapping
        ' matches the exception overload.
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

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a SQL string literal: O'Neil becomes
    ''' O''Neil.
    ''' </summary>
    Public Function EscapeQuotes(ByVal Str As String) As String
        If Str.Length > 0 Then
            Return Str.Replace("'", "''")
        Else

        End If
    End Function

    ''' <summary>
    ''' Checks to see if the vendor site can be reached.
    ''' </summary>
    ''' <returns>True means we can get to the site, False means we cannot.</returns>
    Public Function ConnectedToInternet() As Boolean
        ' Only resolves the vendor host name through DNS; no connection is opened. Any resolution
        ' failure returns False.
        Try
            Dns.GetHostEntry("www.vendor-portal.example")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' This simply maps a network username and password as these commands do not work right in VB.Net
    ''' </summary>
    Public Function MapSharedFolderCredentials()

        ' Runs the Windows "net use" command hidden, with the shared folder, password and user
        ' taken from the station configuration. Each value is wrapped by QuoteCommandArgument so
        ' spaces or quotes in it stay within one argument.
        Dim netInfo As New ProcessStartInfo
        Using netProcess As New Process
        netInfo.FileName = "net"
        netInfo.Arguments = "use " & QuoteCommandArgument(Globals.GlobalSettings.StationConfig.SharedFolder) & " " & QuoteCommandArgument(Globals.GlobalSettings.StationConfig.SharedFolderPassword) & " " & "/user:" & QuoteCommandArgument(Globals.GlobalSettings.StationConfig.SharedFolderUser)
        netInfo.WindowStyle = ProcessWindowStyle.Hidden
        netInfo.RedirectStandardError = True
        ' UseShellExecute must be False for standard error to be redirected and read after the
        ' process exits.
        netInfo.UseShellExecute = False
        netProcess.StartInfo = netInfo
        netProcess.Start()
        netProcess.WaitForExit()
        ' A non-zero exit code becomes an exception whose message carries whatever the command
        ' wrote to standard error.
        If netProcess.ExitCode <> 0 Then
            Throw New System.Exception("Could not map credentials to the shared folder: " & netProcess.StandardError.ReadToEnd)
        End If
        End Using

    End Function

    ''' <summary>
    ''' Quotes a value so it is passed to a process as a single command line argument
    ''' </summary>
    Private Function QuoteCommandArgument(ByVal Value As String) As String
        ' Null or empty input returns an empty string with no surrounding quotes.
        If String.IsNullOrEmpty(Value) Then
            Return ""
        End If
        ' Follows the usual Windows command-line quoting rules. Backslashes are literal unless
        ' they come before a quote, so their count is held back until the next character shows
        ' which case applies.
        Dim SB As New StringBuilder("""")
        Dim Backslashes As Integer = 0
        For Each C As Char In Value
            If C = "\"c Then
                Backslashes += 1
            Else
                If C = """"c Then
                    ' A run of n backslashes before a quote becomes 2n + 1 backslashes, so the
                    ' quote stays literal: a\"b becomes a\\\"b inside the outer quotes.
                    SB.Append("\"c, Backslashes * 2 + 1)
                Else
                    SB.Append("\"c, Backslashes)
                End If
                SB.Append(C)
                Backslashes = 0
            End If
        Next
        ' Trailing backslashes are doubled so they do not escape the closing quote: C:\dir\
        ' becomes "C:\dir\\".
        SB.Append("\"c, Backslashes * 2)
        SB.Append(""""c)
        Return SB.ToString
    End Function

    ''' <summary>
    ''' Reads two hex digits per byte, in either case: "0A1f" gives bytes &amp;H0A and &amp;H1F. A
    ''' pair that is not hex makes Convert.ToByte throw a FormatException.
    ''' </summary>
    Public Function HexStringToByteArray(hex As String) As Byte()
        Dim numberChars As Integer = hex.Length
        Dim bytes As Byte() = New Byte(numberChars / 2 - 1) {}
        For i As Integer = 0 To numberChars - 2 Step 2
            bytes(CInt(i / 2)) = Convert.ToByte(hex.Substring(i, 2), 16)
        Next
        Return bytes
    End Function

    ''' <summary>
    ''' Writes two lowercase hex digits per byte, the reverse of HexStringToByteArray; an empty
    ''' array gives an empty string.
    ''' </summary>
    Public Function ByteArrayToString(ByVal ba As Byte()) As String
        Dim hex As New StringBuilder(ba.Length * 2)
        For Each b As Byte In ba
            hex.AppendFormat("{0:x2}", b)
        Next b
        Return hex.ToString()
    End Function

    ''' <summary>
    ''' Converts a displayed mass to the stored unit, thousandths of an ounce. 2 lb becomes 2000 *
    ''' 16 = 32000. 1.5 kg becomes 1500 / 0.0283495, about 52911. The Double is rounded to the
    ''' nearest Integer on assignment, and a format matching no member returns 0.
    ''' </summary>
    Public Function ConvertMassToSave(ByVal DisplayMass As Double) As Integer
        Dim OutputMass As Integer = 0
        DisplayMass = DisplayMass * 1000
        Select Case Globals.GlobalSettings.UserOptions.ProductMassDisplayFormat
            Case modMisc.MassDisplayFormat.Ounce
                OutputMass = DisplayMass
            Case modMisc.MassDisplayFormat.Pound
                OutputMass = DisplayMass * 16
            Case modMisc.MassDisplayFormat.Gram
                OutputMass = DisplayMass / 28.349
            Case modMisc.MassDisplayFormat.Kilogram
                OutputMass = DisplayMass / 0.0283495
        End Select
        Return OutputMass
    End Function

    ''' <summary>
    ''' Reverses ConvertMassToSave: 32000 is 32 oz, shown as 2 when the format is Pound. Gram and
    ''' Kilogram divide by ounces per gram and ounces per kilogram.
    ''' </summary>
    Public Function ConvertMassToDisplay(ByVal SaveMass As Integer) As Double
        Dim OutputMass As Double = 0
        Dim DBMass As Double
        DBMass = SaveMass / 1000
        Select Case Globals.GlobalSettings.UserOptions.ProductMassDisplayFormat
            Case modMisc.MassDisplayFormat.Ounce
                OutputMass = DBMass
            Case modMisc.MassDisplayFormat.Pound
                OutputMass = DBMass / 16
            Case modMisc.MassDisplayFormat.Gram
                OutputMass = DBMass / 0.035274
            Case modMisc.MassDisplayFormat.Kilogram
                OutputMass = DBMass / 35.274
        End Select
        Return OutputMass
    End Function

    ''' <summary>
    ''' Converts a displayed volume to the stored unit, thousandths of a cubic inch. 2 L becomes
    ''' 2000 * 61.0237 = 122047.4, stored as 122047. One US gallon becomes 231000.
    ''' </summary>
    Public Function ConvertVolumeToSave(ByVal DisplayVolume As Double) As Integer
        Dim OutputVolume As Integer = 0
        DisplayVolume = DisplayVolume * 1000
        Select Case Globals.GlobalSettings.UserOptions.ProductVolumeDisplayFormat
            Case modMisc.VolumeDisplayFormat.USQuart
                OutputVolume = DisplayVolume * 57.75
            Case modMisc.VolumeDisplayFormat.USGallon
                OutputVolume = DisplayVolume * 231
            Case modMisc.VolumeDisplayFormat.CubicInch
                OutputVolume = DisplayVolume
            Case modMisc.VolumeDisplayFormat.Liter
                OutputVolume = DisplayVolume * 61.0237
        End Select
        Return OutputVolume
    End Function

    ''' <summary>
    ''' Reverses ConvertVolumeToSave by dividing by cubic inches per quart, gallon or liter: 231000
    ''' shows as 1 when the format is USGallon.
    ''' </summary>
    Public Function ConvertVolumeToDisplay(ByVal SaveVolume As Integer) As Double
        Dim OutputVolume As Double = 0
        Dim DBVolume As Double
        DBVolume = SaveVolume / 1000
        Select Case Globals.GlobalSettings.UserOptions.ProductVolumeDisplayFormat
            Case modMisc.VolumeDisplayFormat.USQuart
                OutputVolume = DBVolume / 57.75
            Case modMisc.VolumeDisplayFormat.USGallon
                OutputVolume = DBVolume / 231
            Case modMisc.VolumeDisplayFormat.CubicInch
                OutputVolume = DBVolume
            Case modMisc.VolumeDisplayFormat.Liter
                OutputVolume = DBVolume / 61.0237
        End Select
        Return OutputVolume
    End Function

    ''' <summary>
    ''' The suffix starts with a space so it can be appended straight to a label; a format matching
    ''' no member gives an empty string.
    ''' </summary>
    Public Function GetMassDisplay() As String
        Dim OutputMass As String = String.Empty
        Select Case Globals.GlobalSettings.UserOptions.ProductMassDisplayFormat
            Case modMisc.MassDisplayFormat.Ounce
                OutputMass = " (oz)"
            Case modMisc.MassDisplayFormat.Pound
                OutputMass = " (lb)"
            Case modMisc.MassDisplayFormat.Gram
                OutputMass = " (g)"
            Case modMisc.MassDisplayFormat.Kilogram
                OutputMass = " (kg)"
        End Select
        Return OutputMass
    End Function

    ''' <summary>
    ''' The suffix starts with a space so it can be appended straight to a label; a format matching
    ''' no member gives an empty string.
    ''' </summary>
    Public Function GetVolumeDisplay() As String
        Dim OutputVolume As String = String.Empty
        Select Case Globals.GlobalSettings.UserOptions.ProductVolumeDisplayFormat
            Case modMisc.VolumeDisplayFormat.USQuart
                OutputVolume = " (qt)"
            Case modMisc.VolumeDisplayFormat.USGallon
                OutputVolume = " (gal)"
            Case modMisc.VolumeDisplayFormat.CubicInch
                OutputVolume = " (in³)"
            Case modMisc.VolumeDisplayFormat.Liter
                OutputVolume = " (L)"
        End Select
        Return OutputVolume
    End Function

    ''' <summary>
    ''' Sets the option that IsOrderingBlocked reads; the ByRef argument is only read.
    ''' </summary>
    Public Sub BlockOrdering(ByRef BlockOrders As Boolean)
        Globals.GlobalSettings.UserOptions.BlockOrdering = BlockOrders
    End Sub

    ''' <summary>
    ''' Ordering is allowed whenever blocking is off. When blocking is on and no restriction set is
    ''' chosen, every resident is blocked. Otherwise a resident is blocked only if the chosen
    ''' restriction set matches them.
    ''' </summary>
    Public Function IsOrderingBlocked(ByRef ResidentID As String) As Boolean
        Dim EntList As New FinancialEntityList
        Dim FinancialEntity As New FinancialEntity
        Dim Blocked As Boolean = False
        Dim RestrictionID As Integer
        Dim Restrictions As New RestrictionList

        If Globals.GlobalSettings.UserOptions.BlockOrdering = True Then
            RestrictionID = Globals.GlobalSettings.UserOptions.PostingRestrictionID
            If RestrictionID <> 0 Then
                ' Looks the resident up by ID string and checks only the first entity found
                ' against the configured restriction set.
                EntList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ResidentID)
                FinancialEntity = EntList.Item(0)

                Dim RestrictionCheck As New RestrictionCheck(RestrictionID)
                Restrictions = RestrictionCheck.RestrictionMatches(FinancialEntity, False)
                If (Restrictions.Count > 0) Then
                    Blocked = True
                Else
                    Blocked = False
                End If
            Else
                Blocked = True 'If the user does not select a restriction set then use should not be allowed to post
            End If
        Else
            Blocked = False
        End If
        Return Blocked
    End Function

    ''' <summary>
    ''' Checks whether the text before the first underscore is an exact MMddyyyy date.
    ''' "03152024_report.csv" returns True. A name with no underscore is checked as a whole, so a
    ''' bare "03152024" also returns True. Anything that ParseExact rejects returns False.
    ''' </summary>
    Public Function DoesFileNameStartWithDateUnderscore(ByVal FileName As String) As Boolean
        Dim StringArray() As String = FileName.Split(New Char() {CChar("_")})
        Dim ResultDate As Date
        Dim VerifiedDate As Boolean = False
        If StringArray.Length > 0 Then
            Try
                ResultDate = DateTime.ParseExact(StringArray(0), "MMddyyyy", CultureInfo.InvariantCulture, DateTimeStyles.None)
                VerifiedDate = True
            Catch ex As Exception
                VerifiedDate = False
            End Try
        End If
        Return VerifiedDate
    End Function

    ''' <summary>
    ''' Two Nothing arrays are equal, and exactly one Nothing is not. Otherwise lengths are compared
    ''' first and bytes next, stopping at the first difference. The Boolean result is returned boxed
    ''' as Object.
    ''' </summary>
    Public Function ByteArraysEqual(ByVal A1 As Byte(), ByVal A2 As Byte()) As Object
        Dim TheyMatch As Boolean = True
        If A1 Is Nothing OrElse A2 Is Nothing Then
            TheyMatch = (A1 Is Nothing AndAlso A2 Is Nothing)
            Return TheyMatch
        End If
        If TheyMatch = True Then
            If A1.Length <> A2.Length Then TheyMatch = False
        End If
        If TheyMatch = True Then
            For i As Integer = 0 To A1.Length - 1
                If A1(i) <> A2(i) Then
                    TheyMatch = False
                    Exit For
                End If
            Next i
        End If


        Return TheyMatch
    End Function

    Public Function ReplaceComma(ByVal InputString As String, ByVal ReplaceChar As String) As String
        Return InputString.Replace(",", ReplaceChar)
    End Function

    ''' <summary>
    ''' Finds the loaded assembly named libLockdown and returns the text after "Version=" in its
    ''' full name. The result is Nothing when the assembly is not loaded or the name cannot be split
    ''' that way.
    ''' </summary>
    Public Function GetLibLockdownVersion() As String
        Dim AllAssemblies As System.Reflection.Assembly()
        Dim TargetAssembly As System.Reflection.Assembly = Nothing
        Dim Rval As String = String.Empty
        Dim i As Integer

        AllAssemblies = System.Threading.Thread.GetDomain.GetAssemblies
        For i = 0 To AllAssemblies.Length - 1
            ' String.Compare here is case-sensitive. If several loaded assemblies share the name,
            ' the last one in the list wins.
            If String.Compare(AllAssemblies(i).GetName.Name, "libLockdown") = 0 Then
                TargetAssembly = AllAssemblies(i)
            End If
        Next

        Try
            If Not TargetAssembly Is Nothing Then
                ' A full name has the form "libLockdown, Version=..., Culture=...,
                ' PublicKeyToken=...", so the second comma field split on "=" leaves the version
                ' number, keeping any leading space that followed the comma.
                Dim Fields As String() = TargetAssembly.FullName.Split(New Char() {","c})
                Fields = Fields(1).Split(New Char() {"="c})
                Rval = Fields(1)
            Else
                Rval = Nothing
            End If
        Catch ex As Exception
            Rval = Nothing
        End Try

        Return Rval
    End Function

    ''' <summary>
    ''' Take a string from the UI and truncate it if necessary when passing it to a DB
    ''' </summary>
    ''' <param name="Value">String that might need to be truncated.</param>
    ''' <param name="Row">Row the field belongs to.</param>
    ''' <param name="ColName">Name of the column the string will be inserted into</param>
    ''' <returns>String truncated if necessary</returns>
    Public Function TruncateStringForDB(ByVal Row As DataRow, ByVal ColName As String, ByVal Value As String) As String
        ' Trims by default before measuring against the column limit.
        Return TruncateStringForDB(Row, ColName, Value, True)
    End Function

    ''' <summary>
    ''' Take a string from the UI and truncate it if necessary when passing it to a DB
    ''' </summary>
    ''' <param name="Value">String that might need to be truncated.</param>
    ''' <param name="Row">Row the field belongs to.</param>
    ''' <param name="ColName">Name of the column the string will be inserted into</param>
    ''' <returns>String truncated if necessary</returns>
    Public Function TruncateStringForDB(ByVal Row As DataRow, ByVal ColName As String, ByVal Value As String, ByVal TrimValue As Boolean) As String
        ' Trimming happens before the length check, so surrounding spaces never use up the
        ' column's room.
        If TrimValue = True Then
            Value = Value.Trim
        End If
        ' DataColumn.MaxLength is -1 for columns with no limit, and such values pass through
        ' untouched. With a limit of 5, "  abcdefg " is trimmed to "abcdefg" and cut to "abcde".
        If Row.Table.Columns(ColName).MaxLength > 0 Then
            If Value.Length > Row.Table.Columns(ColName).MaxLength Then
                Value = Value.Substring(0, Row.Table.Columns(ColName).MaxLength)
            End If
        End If
        Return Value
    End Function

    ''' <summary>
    ''' Take a string from the UI and truncate it if necessary when passing it to a DB
    ''' </summary>
    ''' <param name="Value">String that might need to be truncated.</param>
    ''' <param name="MaxValue">Number of characters that the column can hold</param>
    ''' <returns>String truncated if necessary</returns>
    Public Function TruncateStringForDBExplicit(ByVal Value As String, ByVal TrimValue As Boolean, ByVal MaxValue As Integer) As String
        ' Same as TruncateStringForDB but with the limit given directly and no column lookup; a
        ' MaxValue of 0 yields an empty string.
        If TrimValue = True Then
            Value = Value.Trim
        End If
        If Value.Length > MaxValue Then
            Value = Value.Substring(0, MaxValue)
        End If
        Return Value
    End Function

    ''' <summary>
    ''' Builds a resident in memory with fixed sample values in every identity, date and location
    ''' field; nothing is saved to the database here.
    ''' </summary>
    Public Function GenerateSeedResident() As FinancialEntity
        Dim Ent As New FinancialEntity
        Ent.ResidentIDString = "123456789123456789123456789"
        Ent.FirstName = "John"
        Ent.MiddleName = "Joe"
        Ent.LastName = "Smith"
        Ent.SurName = "SR"
        Ent.DOCNumber = "00A0001"
        Ent.FederalID = "00000-O99"
        Ent.PhoneOrderID = "111000111"
        Ent.OPUSID = "222111222"
        Ent.DriversLicense = "111222333"
        Ent.BookingID = "333444555666"
        Ent.SocialSecurityID = "777889999"
        Ent.Gender = "M"
        Ent.Birthday = #1/1/1970#
        Ent.BookInDate = #1/1/1988#
        Ent.Location1 = "Bld 1"
        Ent.Location2 = "Blk 2"
        Ent.Location3 = "Pod 3"
        Ent.Location4 = "Bunk 4"
        Return Ent
    End Function

    ''' <summary>
    ''' Convert search field string to SensitiveSearchFormatStruct
    ''' </summary>
    ''' <returns>List of SensitiveSearchFormatStruct</returns>
    Public Function ParseSensitiveSearchFormat() As List(Of SensitiveSearchFormatStruct)
        ' Reads the format string saved in UserOptions.ResidentXMLExportSensitiveSearchFormat.
        Return ParseSensitiveSearchFormat(Globals.GlobalSettings.UserOptions.ResidentXMLExportSensitiveSearchFormat)
    End Function

    ''' <summary>
    ''' Convert search field string to SensitiveSearchFormatStruct
    ''' </summary>
    ''' <param name="FormatString">String that represents the list of fields</param>
    ''' <returns>List of SensitiveSearchFormatStruct</returns>
    Public Function ParseSensitiveSearchFormat(ByVal FormatString As String) As List(Of SensitiveSearchFormatStruct)
        ' Parses fields separated by ";", each written as type|length|value. "1|4;13|1|m" gives
        ' field 0 of type Resident_ID with length 4 and field 1 of type Gender with length 1 and
        ' value "M". Null or empty input gives an empty list.
        Dim Results As New List(Of SensitiveSearchFormatStruct)
        If Not String.IsNullOrEmpty(FormatString) Then
            Dim AllFields As String() = FormatString.Split(";")
            Dim ID As Integer = 0
            For Each Field As String In AllFields
                ' Empty entries, such as one left by a trailing ";", are skipped and do not use up
                ' an ID, so IDs stay consecutive.
                If Not String.IsNullOrEmpty(Field) Then
                    Dim RowVals As String() = Field.Split("|")
                    Dim PartCount As Integer = 0
                    Dim NewField As New SensitiveSearchFormatStruct
                    NewField.ID = ID
                    For Each Part As String In RowVals
                        ' Empty parts are skipped without advancing PartCount, so in "1||x" the
                        ' "x" lands in the length slot and the Integer conversion throws.
                        If Not String.IsNullOrEmpty(Part) Then
                            Select Case PartCount
                                Case 0
                                    ' The type part must be the member's number, as written by
                                    ' SensitiveSearchStringFromField, not its name.
                                    NewField.FieldType = CType(Part, SensitiveSearchFieldEnum)
                                Case 1
                                    NewField.Length = CType(Part, Integer)
                                Case 2
                                    ' Date values keep their case; all other values are
                                    ' upper-cased to match how the field string is written back.
                                    If NewField.FieldType = SensitiveSearchFieldEnum.Birthday OrElse NewField.FieldType = SensitiveSearchFieldEnum.Booking_Date Then
                                        NewField.Value = Part
                                    Else
                                        NewField.Value = Part.ToUpper
                                    End If

                                Case Else
                                    'nada
                            End Select
                            PartCount += 1
                        End If
                    Next
                    Results.Add(NewField)
                    ID += 1
                End If
            Next
        End If

        Return Results
    End Function

    ''' <summary>
    ''' Turns a field into a string that can be put into a preference
    ''' </summary>
    ''' <param name="SearchField">SensitiveSearchFormatStruct to turn into a string</param>
    ''' <returns>String</returns>
    Public Function SensitiveSearchStringFromField(ByVal SearchField As SensitiveSearchFormatStruct) As String
        ' The inverse of ParseSensitiveSearchFormat. It writes the numeric type and the length,
        ' then the value only if it is not empty. Dates keep their case and other values are
        ' upper-cased, so a Gender field of length 1 with value "m" becomes "13|1|M".
        Dim SB As New StringBuilder
        SB.Append(CInt(SearchField.FieldType).ToString("D"))
        SB.Append("|")
        SB.Append(SearchField.Length)
        If Not String.IsNullOrEmpty(SearchField.Value) Then
            SB.Append("|")
            If SearchField.FieldType = SensitiveSearchFieldEnum.Booking_Date OrElse SearchField.FieldType = SensitiveSearchFieldEnum.Birthday Then
                SB.Append(SearchField.Value)
            Else
                SB.Append(SearchField.Value.ToUpper)
            End If

        End If
        Return SB.ToString
    End Function

    ''' <summary>
    ''' See if a field can be entered based on global settings
    ''' </summary>
    ''' <param name="TargetField">Field to check</param>
    ''' <param name="SearchFields">Current list of settings so we don't enter the same type more than once</param>
    Public Function SensitiveSearchFieldValidForEntry(ByVal TargetField As SensitiveSearchFieldEnum, ByVal SearchFields As List(Of SensitiveSearchFormatStruct)) As Boolean
        ' Fields tied to a tracking option may be entered only when that option is on. Location_n
        ' needs at least n location fields configured, so Location_3 is rejected when
        ' ResidentLocationFields is 2. Types with no case here, such as the names, Resident_ID,
        ' Other and Custom, stay allowed.
        Dim CanEnter As Boolean = True
        Select Case TargetField
            Case SensitiveSearchFieldEnum.Booking_ID
                CanEnter = Globals.GlobalSettings.UserOptions.DisplayBookingID
            Case SensitiveSearchFieldEnum.DOC_Number
                CanEnter = Globals.GlobalSettings.UserOptions.ResidentDOCNumberTracked
            Case SensitiveSearchFieldEnum.Federal_ID
                CanEnter = Globals.GlobalSettings.UserOptions.FederalIDTracking
            Case SensitiveSearchFieldEnum.Phone_Order_ID
                CanEnter = Globals.GlobalSettings.UserOptions.UsePhoneOrderID
            Case SensitiveSearchFieldEnum.SSN
                CanEnter = Globals.GlobalSettings.UserOptions.ResidentSSNTracked
            Case SensitiveSearchFieldEnum.Drivers_License_Number
                CanEnter = Globals.GlobalSettings.UserOptions.ResidentDriversLicenseTracked
            Case SensitiveSearchFieldEnum.OPUS_ID
                CanEnter = Globals.GlobalSettings.UserOptions.ResidentOPUSIDTracked
            Case SensitiveSearchFieldEnum.Gender
                CanEnter = Globals.GlobalSettings.UserOptions.ResidentGenderTracked
            Case SensitiveSearchFieldEnum.Birthday
                CanEnter = Globals.GlobalSettings.UserOptions.ResidentBirthdayTracked
            Case SensitiveSearchFieldEnum.Booking_Date
                CanEnter = Globals.GlobalSettings.UserOptions.ResidentBookInTracked
            Case SensitiveSearchFieldEnum.Location_1
                CanEnter = Globals.GlobalSettings.UserOptions.ResidentLocationFields >= 1
            Case SensitiveSearchFieldEnum.Location_2
                CanEnter = Globals.GlobalSettings.UserOptions.ResidentLocationFields >= 2
            Case SensitiveSearchFieldEnum.Location_3
                CanEnter = Globals.GlobalSettings.UserOptions.ResidentLocationFields >= 3
            Case SensitiveSearchFieldEnum.Location_4
                CanEnter = Globals.GlobalSettings.UserOptions.ResidentLocationFields >= 4
        End Select

        If CanEnter = False Then
            Return False
        Else
            ' Each type may appear only once in the list, except Letter_or_Character, which can
            ' repeat.
            For Each Field As SensitiveSearchFormatStruct In SearchFields
                If Field.FieldType <> SensitiveSearchFieldEnum.Letter_or_Character AndAlso Field.FieldType = TargetField Then
                    Return False
                End If
            Next
            Return CanEnter
        End If

    End Function

    ''' <summary>
    ''' Strip excess characters like space and # so users can search more easily
    ''' </summary>
    ''' <param name="origString">String to parse</param>
    ''' <returns>origString minus unwanted characters</returns>
    Public Function SensitiveSearchStripCharacters(ByVal origString As String) As String
        ' Removes every space, "&", "#" and "+", so "AB #12 + 3" becomes "AB123". The final Trim
        ' only affects other whitespace, such as tabs, at the ends.
        Return origString.Replace(" ", "").Replace("&", "").Replace("#", "").Replace("+", "").Trim
    End Function

    ''' <summary>
    ''' The transfer access token stored as hex in UserOptions is turned into bytes. These go to
    ''' Crypto.EncryptAES together with the verification string and TokenIV.
    ''' </summary>
    Public Function GetEncryptedAccessTokenAnswer() As String
        Dim EncryptedAccessTokenAnswer As String = String.Empty
        Dim UnencryptedAccessToken As String = Globals.GlobalSettings.UserOptions.LockdownTransferAccessToken
        Dim HexArray As Byte() = HexStringToByteArray(UnencryptedAccessToken)
        Dim EncryptedArray As Byte() = Crypto.EncryptAES(CryptoComponents.VerificationString, HexArray, CryptoComponents.TokenIV)
        ' The encrypted bytes are read as UTF-16 text rather than encoded as hex or Base64, so the
        ' result may hold any characters.
        EncryptedAccessTokenAnswer = Encoding.Unicode.GetString(EncryptedArray)
        Return EncryptedAccessTokenAnswer
    End Function

    Public Function GetCreds() As WSTokenManager.Credentials
        ' Pairs the site's email code with the answer that WSTokenManager.CreateEncryptedAnswer
        ' builds from the same stored access token.
        Return New WSTokenManager.Credentials With {.EmailCode = Globals.GlobalSettings.UserOptions.EmailSiteCode, .EncryptedAnswer = WSTokenManager.CreateEncryptedAnswer(Globals.GlobalSettings.UserOptions.LockdownTransferAccessToken)}
    End Function

    ''' <summary>
    ''' Gte a DtaeTime value for the next occurance of the passed day at Time:00 
    ''' </summary>
    ''' <param name="Day">System.DayOfWeek (Sunday = 0)</param>
    ''' <param name="Time">24 hour time value without minutes (0-23)</param>
    ''' <returns>DateTime of the next occurance of Day + Time</returns>
    Public Function CalculateNextDayOfWeek(ByVal Day As DayOfWeek, ByVal Time As Integer) As DateTime
        ' Starts at midnight of DateToday plus Time hours and moves forward to the next Day.
        ' Because it goes through DateToday and DateNow, an active override date applies. From a
        ' Wednesday, Day = Monday gives 1 - 3 = -2, which wraps to 5 days ahead.
        Dim Result As DateTime = DateToday()
        Result = Result.AddHours(Time)
        Dim DayAdder As Integer = 0
        DayAdder = CInt(Day) - CInt(DateNow.DayOfWeek)
        If DayAdder < 0 Then
            DayAdder = 7 + DayAdder
        ElseIf DayAdder = 0 Then
            ' On the target day itself, the result moves a week ahead once the requested hour has
            ' begun. At 14:20, Time = 14 gives 0 and returns 14:00 a week later, while Time = 15
            ' returns 15:00 today.
            If (Time - DateNow.Hour) < 1 Then
                DayAdder = 7
            End If
        End If

        Result = Result.AddDays(DayAdder)
        Return Result
    End Function

    ''' <summary>
    ''' Uses DateNow, so an active override date decides the quarter.
    ''' </summary>
    Public Function GetCurrentQuarter() As Integer
        Return GetCurrentQuarter(DateNow)
    End Function

    ''' <summary>
    ''' Compares only the month with the configured start and end months of each quarter; days are
    ''' ignored. With quarter 2 set to April through June, any May date returns 2.
    ''' </summary>
    Public Function GetCurrentQuarter(ByVal CheckDate As Date) As Integer
        Dim Rval As Integer = 0
        Dim q1s As Integer = Globals.GlobalSettings.UserOptions.Quarter1Start.Month
        Dim q1e As Integer = Globals.GlobalSettings.UserOptions.Quarter1End.Month
        Dim q2s As Integer = Globals.GlobalSettings.UserOptions.Quarter2Start.Month
        Dim q2e As Integer = Globals.GlobalSettings.UserOptions.Quarter2End.Month
        Dim q3s As Integer = Globals.GlobalSettings.UserOptions.Quarter3Start.Month
        Dim q3e As Integer = Globals.GlobalSettings.UserOptions.Quarter3End.Month
        Dim q4s As Integer = Globals.GlobalSettings.UserOptions.Quarter4Start.Month
        Dim q4e As Integer = Globals.GlobalSettings.UserOptions.Quarter4End.Month
        Dim CM As Integer = CheckDate.Month

        ' Each range is checked as start month <= month <= end month within one calendar year, and
        ' the first quarter that matches wins. The result is 0 when none matches.
        If CM >= q1s AndAlso CM <= q1e Then
            Rval = 1
        ElseIf CM >= q2s AndAlso CM <= q2e Then
            Rval = 2
        ElseIf CM >= q3s AndAlso CM <= q3e Then
            Rval = 3
        ElseIf CM >= q4s AndAlso CM <= q4e Then
            Rval = 4
        End If
        Return Rval
    End Function

    ''' <summary>
    ''' Wraps quarter 1 back to 4. When the current quarter is 0, no case matches and the function
    ''' returns the Integer default 0.
    ''' </summary>
    Public Function GetPreviousQuarter() As Integer
        Dim CurrentQuarter = GetCurrentQuarter()
        Select Case CurrentQuarter
            Case 1
                Return 4
            Case 2
                Return 1
            Case 3
                Return 2
            Case 4
                Return 3
        End Select
    End Function

    ''' <summary>
    ''' Fills in the name and the configured start and end dates of the given quarter in its most
    ''' recent year. The dates are built from the configured month and day, so a day that does not
    ''' exist in that year makes the Date constructor throw.
    ''' </summary>
    Public Sub GetQuarterDates(ByVal Quarter As Integer, ByRef QuarterName As String, ByRef StartDate As Date, ByRef EndDate As Date)
        Dim CurrentQuarter As Integer = GetCurrentQuarter()
        Dim CurrentYear As Integer = DateNow.Year
        Dim QuarterStart As Date
        Dim QuarterEnd As Date
        ' A quarter numbered after the current one has not begun this year, so its dates come from
        ' last year. In quarter 2, asking for quarter 3 gives last year's quarter 3 dates.
        If Quarter > CurrentQuarter Then
            CurrentYear = CurrentYear - 1
        End If
        Select Case Quarter
            Case 1
                QuarterStart = New Date(CurrentYear, Globals.GlobalSettings.UserOptions.Quarter1Start.Month, Globals.GlobalSettings.UserOptions.Quarter1Start.Day)
                QuarterEnd = New Date(CurrentYear, Globals.GlobalSettings.UserOptions.Quarter1End.Month, Globals.GlobalSettings.UserOptions.Quarter1End.Day)
                QuarterName = "1st"
            Case 2
                QuarterStart = New Date(CurrentYear, Globals.GlobalSettings.UserOptions.Quarter2Start.Month, Globals.GlobalSettings.UserOptions.Quarter2Start.Day)
                QuarterEnd = New Date(CurrentYear, Globals.GlobalSettings.UserOptions.Quarter2End.Month, Globals.GlobalSettings.UserOptions.Quarter2End.Day)
                QuarterName = "2nd"
            Case 3
                QuarterStart = New Date(CurrentYear, Globals.GlobalSettings.UserOptions.Quarter3Start.Month, Globals.GlobalSettings.UserOptions.Quarter3Start.Day)
                QuarterEnd = New Date(CurrentYear, Globals.GlobalSettings.UserOptions.Quarter3End.Month, Globals.GlobalSettings.UserOptions.Quarter3End.Day)
                QuarterName = "3rd"
            Case 4
                QuarterStart = New Date(CurrentYear, Globals.GlobalSettings.UserOptions.Quarter4Start.Month, Globals.GlobalSettings.UserOptions.Quarter4Start.Day)
                QuarterEnd = New Date(CurrentYear, Globals.GlobalSettings.UserOptions.Quarter4End.Month, Globals.GlobalSettings.UserOptions.Quarter4End.Day)
                QuarterName = "4th"
            ' Any value other than 1 to 4 throws instead of returning empty dates.
            Case Else
                Throw New Exception("Unknown Quarter Value")
        End Select
        StartDate = QuarterStart
        EndDate = QuarterEnd
    End Sub

    ''' <summary>
    ''' DaysInMonth gives the last day, so February ends on the 29th in leap years and on the 28th
    ''' otherwise.
    ''' </summary>
    Public Sub GetMonthStartAndEndDates(ByVal CheckDate As Date, ByRef StartDate As Date, ByRef EndDate As Date)
        StartDate = New Date(CheckDate.Year, CheckDate.Month, 1)
        EndDate = New Date(CheckDate.Year, CheckDate.Month, Date.DaysInMonth(CheckDate.Year, CheckDate.Month))
    End Sub

    ''' <summary>
    ''' Returns the half-year before CheckDate's half. In quarter 1 or 2 that is quarter 3's start
    ''' through quarter 4's end of the prior year. In quarter 3 or 4 it is quarter 1's start through
    ''' quarter 2's end of the same year. If CheckDate matches no quarter, both outputs are left
    ''' unchanged.
    ''' </summary>
    Public Sub GetPreviousBiannualDates(ByVal CheckDate As Date, ByRef StartDate As Date, ByRef EndDate As Date)
        Dim CurrentQuarter As Integer = GetCurrentQuarter(CheckDate)
        Dim PrevQstart As Date
        Dim PrevQEnd As Date
        Select Case CurrentQuarter
            Case 1, 2
                ' Nothing is passed for the outputs that are not needed. Only the month and day of
                ' the result are kept, and the year is rebuilt from CheckDate below.
                GetQuarterDates(3, Nothing, PrevQstart, Nothing)
                GetQuarterDates(4, Nothing, Nothing, PrevQEnd)
                StartDate = New Date(CheckDate.AddYears(-1).Year, PrevQstart.Month, PrevQstart.Day)
                EndDate = New Date(CheckDate.AddYears(-1).Year, PrevQEnd.Month, PrevQEnd.Day)
            Case 3, 4
                GetQuarterDates(1, Nothing, PrevQstart, Nothing)
                GetQuarterDates(2, Nothing, Nothing, PrevQEnd)
                StartDate = New Date(CheckDate.Year, PrevQstart.Month, PrevQstart.Day)
                EndDate = New Date(CheckDate.Year, PrevQEnd.Month, PrevQEnd.Day)
        End Select
    End Sub

    ''' <summary>
    ''' Builds a parenthesized, comma-separated list for a SQL IN clause. {5, 9} gives "(-1,5,9)",
    ''' and the leading -1 means an empty list still yields the valid "(-1)".
    ''' </summary>
    Public Function BuildIntegerListString(ByVal intList As List(Of Long)) As String
        Dim Result As String = "(-1"
        For Each Val As Long In intList
            Result = Result & "," & CStr(Val)
        Next
        Result = Result & ")"
        Return Result
    End Function

    ''' <summary>
    ''' Give us a maximum value given a number of digits i.e. 4 digits = 9999
    ''' </summary>
    ''' <param name="DigitLength">Number of digits (Ex: 4)</param>
    ''' <returns>Integer representation of the maximum value we can store in that number of digits</returns>
    Public Function GetMaxValueForDigitLength(ByVal DigitLength As Integer) As Integer
        ' Ten or more nines would exceed Integer.MaxValue (2147483647), so the limit is nine
        ' digits.
        If DigitLength > 9 Then
            Throw New ArgumentException("Resulting value will be too large")
        End If
        Dim base As String = "9"
        ' PadRight widens "9" to DigitLength characters: 4 gives 9999. A length of 0 or 1 leaves
        ' "9", and a negative length makes PadRight throw.
        Return CInt(base.PadRight(DigitLength, "9"))
    End Function

    ''' <summary>
    ''' Returns a cryptographically random integer that is at least MinValue and less than MaxValue
    ''' </summary>
    Private Function SecureRandomNext(ByVal MinValue As Integer, ByVal MaxValue As Integer) As Integer
        ' Returns a value from MinValue up to but never including MaxValue. Equal bounds return
        ' MinValue without drawing any random bytes.
        If MinValue > MaxValue Then
            Throw New ArgumentOutOfRangeException("MinValue")
        End If
        If MinValue = MaxValue Then
            Return MinValue
        End If
        Dim Range As Long = CLng(MaxValue) - CLng(MinValue)
        ' Limit is the largest multiple of Range that fits in 2^32. Values at or above it are
        ' drawn again so each result is equally likely. For Range 10000, 2^32 Mod 10000 = 7296, so
        ' Limit = 4294960000.
        Dim Limit As Long = 4294967296L - (4294967296L Mod Range)
        Dim Buffer(3) As Byte
        Dim Value As Long
        Using Rng As New RNGCryptoServiceProvider
            Do
                Rng.GetBytes(Buffer)
                Value = CLng(BitConverter.ToUInt32(Buffer, 0))
            Loop While Value >= Limit
        End Using
        ' The sum is done in Long, so MinValue + (Value Mod Range) stays below MaxValue and fits
        ' back into Integer.
        Return CInt(CLng(MinValue) + (Value Mod Range))
    End Function

    ''' <summary>
    ''' Gives every selected active resident a new phone PIN and sets inactive residents' PINs to 0,
    ''' saving each resident as it goes. A record is added to ExportInfo, when given, for each
    ''' resident that changes.
    ''' </summary>
    Public Sub ResetAllResidentPasscodes(Optional ByVal OnlyResetBelowMinimum As Boolean = False, Optional ByVal OnlyReset0 As Boolean = False, Optional ByVal SetInactiveTo0 As Boolean = False, Optional ByVal ForceRandom As Boolean = False, Optional ByRef ExportInfo As List(Of PINResetExport.PINResetExportInfo) = Nothing)
        Dim Ents As New FinancialEntityList
        Ents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        If SetInactiveTo0 = True Then
            ' This second query is made only when SetInactiveTo0 is set; it is passed False where
            ' the first passed True. Entities that are not active take the zeroing branch below.
            Ents.DBFind(False, FinancialEntityList.DBFindEnum.InactiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        End If
        Dim CurrentPasses As New List(Of Integer)
        Dim PinMin As Integer = Globals.GlobalSettings.UserOptions.MinimumPasscode
        Dim PinMax As Integer = GetMaxValueForDigitLength(Globals.GlobalSettings.UserOptions.PasscodeLength)
        Dim TemporaryPass As Integer
        Dim DoReset As Boolean
        Dim Exp As PINResetExport.PINResetExportInfo
        DoReset = True

        ' Only in this mode does the in-use list start from the existing passcodes. Otherwise it
        ' starts empty and holds only the PINs assigned during this run.
        If OnlyResetBelowMinimum = True Then
            CurrentPasses = Ents.BuildPhonePasscodeList
        End If

        For Each Resident As FinancialEntity In Ents

            ' Assigning Nothing resets the export record to default values before it is filled for
            ' this resident.
            Exp = Nothing
            Exp.Location = Resident.DisplayLocation
            Exp.Name = Resident.Name
            ' The resident ID string must be numeric, or CLng throws and the run stops at this
            ' resident.
            Exp.ResidentID = CLng(Resident.ResidentIDString)
            Exp.OldPIN = Resident.PhonePassword
            If Resident.IsActive = True Then
                DoReset = True
                If OnlyResetBelowMinimum = True Then
                    DoReset = (Resident.PhonePassword < Globals.GlobalSettings.UserOptions.MinimumPasscode)
                End If
                ' Checked after the minimum test and overwrites its result, so when both flags are
                ' set only residents whose PIN is 0 are reset.
                If OnlyReset0 = True Then
                    DoReset = (Resident.PhonePassword = 0)
                End If
                If DoReset = True Then
                    If Globals.GlobalSettings.UserOptions.AssignRandomPIN OrElse Globals.GlobalSettings.UserOptions.PhonePINSetRandomOnReset Then
                        Resident.PhonePassword = SecureRandomNext(PinMin, PinMax)
                        ' Uniqueness against the in-use list applies when either of the first two
                        ' interface options is on, or when the debit interface is on without the
                        ' append-phone-order-ID option.
                        If Not (Not Globals.GlobalSettings.UserOptions.CalbemexInterfaceEnabled AndAlso Not Globals.GlobalSettings.UserOptions.CalbemexWebDebitServiceEnabled) OrElse
                            (Globals.GlobalSettings.UserOptions.CalbemexDebitInterfaceEnabled AndAlso Not Globals.GlobalSettings.UserOptions.CalbemexSCPAppendPhoneOrderID) Then
                            Dim Good As Boolean = False
                            ' Draws again until the PIN is not in the in-use list. If every value
                            ' in the range is taken, this loop never ends.
                            Do Until Good = True
                                If CurrentPasses.Contains(Resident.PhonePassword) = False Then
                                    Good = True
                                Else
                                    Resident.PhonePassword = SecureRandomNext(PinMin, PinMax)
                                End If
                            Loop
                        End If
                    ElseIf Globals.GlobalSettings.UserOptions.RentaNexInterfaceEnabled = True Then
                        ' With this interface enabled, every reset resident gets the fixed PIN
                        ' 9999.
                        Resident.PhonePassword = 9999
                    Else
                        If Globals.GlobalSettings.UserOptions.PhonePINSetBirthdateOnBookin = True OrElse Globals.GlobalSettings.UserOptions.PhonePINSetBirthdateOnReset = True Then
                            ' A birthday PIN is used only when the current PIN is 0 and the
                            ' birthday is later than 1/1/1900. Otherwise ForceRandom chooses
                            ' between a random PIN and 0.
                            If Resident.PhonePassword = 0 AndAlso Resident.Birthday > #1/1/1900# Then
                                ' The month-day text is stored in an Integer PIN, so leading zeros
                                ' are lost: a birthday in month 3 on day 7 gives "0307" under
                                ' length 4 and is stored as 307. Lengths other than 4, 6 and 8
                                ' fall back to random or 0.
                                Select Case Globals.GlobalSettings.UserOptions.PasscodeLength
                                    Case 4
                                        Resident.PhonePassword = Resident.Birthday.ToString("MMdd")
                                    Case 6
                                        Resident.PhonePassword = Resident.Birthday.ToString("MMddyy")
                                    Case 8
                                        Resident.PhonePassword = Resident.Birthday.ToString("MMddyyyy")
                                    Case Else
                                        If ForceRandom Then
                                            Resident.PhonePassword = SecureRandomNext(PinMin, PinMax)
                                        Else
                                            Resident.PhonePassword = 0
                                        End If

                                End Select
                            Else
                                If ForceRandom Then
                                    Resident.PhonePassword = SecureRandomNext(PinMin, PinMax)
                                Else
                                    Resident.PhonePassword = 0
                                End If

                            End If
                        Else
                            If Globals.GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.SmartCop Then
                                ' Builds the two-digit month followed by the two-digit year. Month
                                ' 3 of a year ending in 85 gives "0385", stored as 385.
                                Resident.PhonePassword = Resident.Birthday.Month.ToString.PadLeft(2, "0") & Resident.Birthday.ToString("yy")
                            Else
                                If ForceRandom Then
                                    Resident.PhonePassword = SecureRandomNext(PinMin, PinMax)
                                Else
                                    Resident.PhonePassword = 0
                                End If
                            End If
                        End If
                    End If

                    Resident.DBUpdate(Nothing)
                    ' The new PIN joins the in-use list, so later residents in the uniqueness
                    ' branch avoid it.
                    CurrentPasses.Add(Resident.PhonePassword)
                    If ExportInfo IsNot Nothing Then
                        Exp.NewPIN = Resident.PhonePassword
                        ExportInfo.Add(Exp)
                    End If
                End If
            Else
                ' Inactive residents lose their PIN. Their old value is taken out of the in-use
                ' list so an active resident can reuse it; Remove drops only one occurrence.
                TemporaryPass = Resident.PhonePassword
                Resident.PhonePassword = 0
                Resident.DBUpdate(Nothing)
                CurrentPasses.Remove(TemporaryPass)
                If ExportInfo IsNot Nothing Then
                    Exp.NewPIN = Resident.PhonePassword
                    ExportInfo.Add(Exp)
                End If
            End If
        Next


    End Sub

    ''' <summary>
    ''' Restores each active resident's most recent earlier PIN from history and sets inactive
    ''' residents' PINs to 0, saving each resident as it goes. An export record is added for every
    ''' resident processed.
    ''' </summary>
    Public Sub ResetPINsToLastUsed(Optional ByVal RandomIfNoLastPIN As Boolean = True, Optional ByVal LastPINRespectsLength As Boolean = True, Optional ByVal SetInactiveTo0 As Boolean = False, Optional ByRef ExportInfo As List(Of PINResetExport.PINResetExportInfo) = Nothing)
        Dim Ents As New FinancialEntityList
        Ents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        If SetInactiveTo0 = True Then
            Ents.DBFind(False, FinancialEntityList.DBFindEnum.InactiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        End If
        Dim HistList As New EntityHistoryList
        ' Loads PIN-change history once for all active residents; the loop narrows it to each
        ' resident with a filter.
        HistList.DBFind(EntityHistoryList.DBFindEnum.PINChangesActiveResidents, Nothing)

        Dim PinMin As Integer = Globals.GlobalSettings.UserOptions.MinimumPasscode
        Dim PinMax As Integer = GetMaxValueForDigitLength(Globals.GlobalSettings.UserOptions.PasscodeLength)
        Dim CurrentPasses As List(Of Integer) = Ents.BuildPhonePasscodeList
        Dim PinFound As Boolean
        Dim Exp As PINResetExport.PINResetExportInfo

        For Each Resident As FinancialEntity In Ents
            Exp = Nothing
            Exp.Location = Resident.DisplayLocation
            Exp.Name = Resident.Name
            Exp.ResidentID = CLng(Resident.ResidentIDString)
            Exp.OldPIN = Resident.PhonePassword
            If Resident.IsActive Then
                'Get the list of related History records
                HistList.ActivateFilter("EntityID = " & CStr(Resident.EntityID), "DatePosted DESC", DataViewRowState.CurrentRows)
                ' The resident's own current PIN is taken out of the in-use list so it is not
                ' treated as held by someone else.
                CurrentPasses.Remove(Resident.PhonePassword)
                ' Same condition as in ResetAllResidentPasscodes: in this branch a restored or
                ' random PIN must not be held by any other resident.
                If Not (Not Globals.GlobalSettings.UserOptions.CalbemexInterfaceEnabled AndAlso Not Globals.GlobalSettings.UserOptions.CalbemexWebDebitServiceEnabled) OrElse
                    (Globals.GlobalSettings.UserOptions.CalbemexDebitInterfaceEnabled AndAlso Not Globals.GlobalSettings.UserOptions.CalbemexSCPAppendPhoneOrderID) Then
                    PinFound = False
                    For Each Entry As EntityHistory In HistList
                        ' History is sorted newest first, and PinFound stops later entries from
                        ' replacing the first one accepted. The PIN taken is the newest one that
                        ' differs from the current PIN and is unused. When LastPINRespectsLength
                        ' is set, it must also fall between PinMin and PinMax.
                        If (PinFound = False) AndAlso ((Resident.PhonePassword <> Entry.Pin) AndAlso (CurrentPasses.Contains(Entry.Pin) = False) AndAlso (LastPINRespectsLength = False OrElse (Entry.Pin >= PinMin AndAlso Entry.Pin <= PinMax))) Then
                            Resident.PhonePassword = Entry.Pin
                            PinFound = True
                        End If
                    Next
                    ' In this branch a resident with no usable history always gets a random unused
                    ' PIN, whatever RandomIfNoLastPIN says.
                    If PinFound = False Then
                        Resident.PhonePassword = SecureRandomNext(PinMin, PinMax)
                        Do Until PinFound OrElse CurrentPasses.Contains(Resident.PhonePassword) = False
                            Resident.PhonePassword = SecureRandomNext(PinMin, PinMax)
                        Loop
                    End If
                Else
                    PinFound = False
                    For Each Entry As EntityHistory In HistList
                        ' Same history search without the in-use check, so two residents can end
                        ' up with the same PIN here.
                        If (PinFound = False) AndAlso ((Resident.PhonePassword <> Entry.Pin) AndAlso (LastPINRespectsLength = False OrElse (Entry.Pin >= PinMin AndAlso Entry.Pin <= PinMax))) Then
                            Resident.PhonePassword = Entry.Pin
                            PinFound = True
                        End If
                    Next
                    ' With no usable history and RandomIfNoLastPIN False, the resident keeps the
                    ' current PIN, but is still saved below.
                    If (PinFound = False) AndAlso (RandomIfNoLastPIN) Then
                        Resident.PhonePassword = SecureRandomNext(PinMin, PinMax)
                    End If
                End If

                Resident.DBUpdate(Nothing)
                CurrentPasses.Add(Resident.PhonePassword)
                ' Clears this resident's filter so the history list is unfiltered before the next
                ' resident's filter is applied.
                HistList.DeactivateFilter()
            Else
                ' Inactive residents go to PIN 0, and their old value is removed from the in-use
                ' list for the residents still to come.
                Dim TP As Integer = Resident.PhonePassword
                Resident.PhonePassword = 0
                Resident.DBUpdate(Nothing)
                CurrentPasses.Remove(TP)
            End If
            ' Unlike ResetAllResidentPasscodes, a record is added for every resident processed,
            ' including those whose PIN ends up unchanged.
            If ExportInfo IsNot Nothing Then
                Exp.NewPIN = Resident.PhonePassword
                ExportInfo.Add(Exp)
            End If
        Next
    End Sub


    ''' <summary>
    ''' The name of the facility the entity belongs to (by its primary resident restriction), or ""
    ''' when the entity or its facility is not found.
    ''' </summary>
    Public Function GetFacilitiesNameFromEntityID(ByVal EntityID As Long) As String
        Dim Entities As New FinancialEntityList
        Entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, EntityID, False)
        If Entities.Count = 0 Then Return ""
        ' Only the first entity returned by the ID lookup is used.
        Dim EntityFacility As Facility = Entities(0).GetFacility()
        Return If(EntityFacility Is Nothing, "", EntityFacility.Name)
    End Function
End Module
