' Runs scripted test steps against the SDC field validators, debit card loads, resident PINs,
' pending cash loads, debt transfers and work-release card accounts. Each step reads its arguments
' from a token array starting at index 1; index 0 is never read here. Each step performs its
' action or check and reports through LogSuccess, and any exception is caught and logged as a
' failure. Steps share state only through the database and global settings. Verify steps such as
' DebitCardMisLoadVerify and ParseVerifyPIN therefore depend on earlier steps having written the
' records they look up.
Imports System.IO
Imports System.IO.Compression
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Web.Services
Imports System.Xml.XPath
Imports libLockdown.clDatabase.clDatabase
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports libDebitCards
Imports System.Text.RegularExpressions
Imports libLockdown.Forms
Imports libLockdown.modMisc
Imports Microsoft.PointOfService

Imports CultureInfo = System.Globalization.CultureInfo

Partial Public Class UnitTest : Implements IDisposable

    ''' <summary>
    ''' The first failed check throws, so later checks do not run. Success is logged when every
    ''' check passes, and failure is logged otherwise.
    ''' </summary>
    Private Sub TestSdcValidations()
        Try
            ' The SSN cases require exactly nine digits. "123121234" passes, while a letter
            ' ("a12121234"), four digits or ten digits fail. The hyphenated form "123-12-1234"
            ' must also pass.
            If SDCIO.SsnValid("123121234") = False Then
                Throw New Exception("SDC validation did not allow a valid ssn")
            End If

            If SDCIO.SsnValid("a12121234") = True Then
                Throw New Exception("SDC Validation thought the SSN a12121234 was valid")
            End If

            If SDCIO.SsnValid("1234") = True Then
                Throw New Exception("SDC Validation thought the SSN 1234 was valid")
            End If

            If SDCIO.SsnValid("1234567890") = True Then
                Throw New Exception("SDC Validation thought the SSN 1234567890 was valid")
            End If

            If SDCIO.SsnValid("123-12-1234") = False Then
                Throw New Exception("SDC validation thought a correct SSN was incorrect")
            End If

            Dim strInputSsn As String = "123-12-1234"

            ' GetSsnString must reduce the hyphenated form to the bare nine digits, so
            ' "123-12-1234" becomes "123121234".
            Dim strSdcSsn As String = SDCIO.GetSsnString(strInputSsn)

            If strSdcSsn <> "123121234" Then
                Throw New Exception("GetSsnString did not remove -'s")
            End If

            ' SsnValid must trim surrounding spaces before checking, and GetSsnString must both
            ' trim and strip hyphens: " 123-12-1234 " becomes "123121234".
            If SDCIO.SsnValid(" 123-12-1234 ") = False Then
                Throw New Exception("SDC validation thought a correct SSN was incorrect; did not automatically remove leading/trailing space")
            End If

            strInputSsn = " 123-12-1234 "

            strSdcSsn = SDCIO.GetSsnString(strInputSsn)

            If strSdcSsn <> "123121234" Then
                Throw New Exception("GetSsnString did not remove leading/trailing spaces")
            End If

            ' A valid DLN is 14 characters: one letter followed by 13 digits. The letter must
            ' match the first letter of the last name, so "T" fits "Test" but not "Foo".
            If SDCIO.DlnValid("T1234567890123", "Test") = False Then
                Throw New Exception("SDC Validation thought a valid DLN was invalid")
            End If

            If SDCIO.DlnValid("T1234567890123", "Foo") = True Then
                Throw New Exception("SDC validation accepted a DLN where the first letter is not the last name's first letter")
            End If

            ' The last-name argument is numeric in these two calls, so only the length rule (9
            ' characters) and the leading-letter rule decide the rejection.
            If SDCIO.DlnValid("123456789", "123456789") = True Then
                Throw New Exception("SDC validation accepted a too-short DLN")
            End If

            If SDCIO.DlnValid("12345678901234", "12345678901234") = True Then
                Throw New Exception("SDC validation accepted a DLN without a leading letter")
            End If

            ' The DLN letter check is case-insensitive, and GetDLNString uppercases the letter, so
            ' "t1234567890123" becomes "T1234567890123".
            If SDCIO.DlnValid("t1234567890123", "Test") = False Then
                Throw New Exception("SDC validation failed to auto-capitalize the DLN")
            End If

            Dim strDlnInput As String = "t1234567890123"

            Dim strSdcDln As String = SDCIO.GetDLNString(strDlnInput)

            If strSdcDln <> "T1234567890123" Then
                Throw New Exception("SDC GetDlnString did not automatically capitalize the first letter")
            End If

            ' Fifteen characters ("T" plus 14 digits) must be rejected, so 14 is the upper bound
            ' as well as the lower bound tested above.
            If SDCIO.DlnValid("T12345678901234", "Test") = True Then
                Throw New Exception("SDC validation allowed a DLN longer than 14 characters")
            End If

            ' A first name is required even when a middle name is present.
            If SDCIO.NameValid("", "", "LastName") = True OrElse SDCIO.NameValid("", "Middle", "LastName") = True Then
                Throw New Exception("SDC validation allowed not having a first name")
            End If

            ' First names are capped at 20 characters by truncation rather than rejection. The
            ' 21-character input keeps its first 20 characters, and NameValid still accepts the
            ' over-long input.
            Dim strExpected As String = "12345678901234567890"
            Dim strInput As String = "123456789012345678901"

            Dim strActual As String = SDCIO.GetFirstNameString(strInput)

            If Not (strActual.Length = 20 AndAlso strActual = strExpected) OrElse SDCIO.NameValid(strInput, "Middle", "Last") = False Then
                Throw New Exception("SDC validation did not trim a too-long first name")
            End If

            strActual = SDCIO.GetFirstNameString(strExpected)

            If strActual <> strExpected OrElse SDCIO.NameValid(strExpected, "Middle", "Last") = False Then
                Throw New Exception("SDC validation trimmed a 20 character first name")
            End If

            ' A 19-character first name must come back unchanged.
            strExpected = "1234567890123456789"

            strActual = SDCIO.GetFirstNameString(strExpected)

            If strActual <> strExpected OrElse SDCIO.NameValid(strExpected, "Middle", "Last") = False Then
                Throw New Exception("SDC validation trimmed a 20 character first name")
            End If

            ' The middle name is optional, and GetMiddleInitialString keeps only the first letter,
            ' so "Middle" becomes "M".
            If SDCIO.NameValid("First", "", "Last") = False Then
                Throw New Exception("SDC validation required a middle name")
            End If

            strInput = "Middle"
            strExpected = "M"

            strActual = SDCIO.GetMiddleInitialString(strInput)

            If strActual <> strExpected OrElse SDCIO.NameValid("First", strInput, "Last") = False Then
                Throw New Exception("SDC validation did not trim the middle name to an initial")
            End If

            ' A last name is required.
            If SDCIO.NameValid("First", "Middle", "") = True Then
                Throw New Exception("SDC validation did not require a last name")
            End If

            ' Last names are capped at 32 characters. The 33-character input loses its final "3",
            ' and NameValid still accepts the long input, as with first names.
            strInput = "123456789012345678901324567890123"
            strExpected = "12345678901234567890132456789012"

            strActual = SDCIO.GetLastNameString(strInput)

            If strActual <> strExpected OrElse SDCIO.NameValid("First", "Middle", strInput) = False Then
                Throw New Exception("SDC validation did not trim a too-long last name")
            End If

            strExpected = "12345678901234567890132456789012"

            strActual = SDCIO.GetLastNameString(strExpected)

            If strActual <> strExpected OrElse SDCIO.NameValid("first", "middle", strExpected) = False Then
                Throw New Exception("SDC validation did not allow a 32 character last name")
            End If

            ' A 31-character last name must pass through untouched.
            strExpected = "1234567890123456789013245678901"

            strActual = SDCIO.GetLastNameString(strExpected)

            If strActual <> strExpected OrElse SDCIO.NameValid("first", "middle", strExpected) = False Then
                Throw New Exception("SDC validation did not allow a 31 character last name")
            End If

            ' Address lines may contain digits, letters, single spaces, hyphens and slashes. An
            ' asterisk is rejected.
            strExpected = "1234 Street-Rd/ St"

            If SDCIO.AddressLineValid(strExpected) = False Then
                Throw New Exception("SDC validation didn't accept a valid address")
            End If

            strInput = "123 * Street St"

            If SDCIO.AddressLineValid(strInput) = True Then
                Throw New Exception("SDC validation accepted an invalid address character")
            End If

            ' Leading and trailing spaces are tolerated, so validation trims before checking, but
            ' two adjacent inner spaces are rejected.
            strExpected = " 1234 Street st "

            If SDCIO.AddressLineValid(strExpected) = False Then
                Throw New Exception("SDC validation did not trim leading/trailing spaces from address")
            End If

            strInput = "1234  Street st"

            If SDCIO.AddressLineValid(strInput) = True Then
                Throw New Exception("SDC validation allowed an address with adjacent spaces")
            End If

            ' Address lines are limited to 35 characters: 36 fails and 35 passes.
            strInput = "123456789012345678901234567890123456"

            If SDCIO.AddressLineValid(strInput) = True Then
                Throw New Exception("SDC validation allowed an address with 36 characters")
            End If

            strExpected = "12345678901234567890123456789012345"

            If SDCIO.AddressLineValid(strExpected) = False Then
                Throw New Exception("SDC validation did not allow an address with 35 characters")
            End If

            ' The city rules mirror the address rules: illegal characters and adjacent spaces are
            ' rejected, outer spaces are trimmed, and the maximum is 22 characters.
            If SDCIO.CityIsValid("Jonesboro") = False Then
                Throw New Exception("SDC validation did not allow a valid city")
            End If

            strInput = "Jonesboro * The City"

            If SDCIO.CityIsValid(strInput) = True Then
                Throw New Exception("SDC validation allowed a city with an illegal character")
            End If

            strExpected = " Jonesboro "

            If SDCIO.CityIsValid(strExpected) = False Then
                Throw New Exception("SDC validation didn't allow a city with leading/trailing spaces; should be trimmed")
            End If

            strInput = "Cape  Girardeau"

            If SDCIO.CityIsValid(strInput) = True Then
                Throw New Exception("SDC validation allowed a city with adjacent spaces")
            End If

            ' Ten plus ten plus three letters gives 23 characters, one past the limit. The next
            ' case drops to 22, which must pass.
            strInput = "abcdefghij" & "abcdefghij" & "klm"

            If SDCIO.CityIsValid(strInput) = True Then
                Throw New Exception("SDC validation allowed a city with 23 characters")
            End If

            strExpected = "abcdefghij" & "abcdefghij" & "kl"

            If SDCIO.CityIsValid(strExpected) = False Then
                Throw New Exception("SDC validation did not allow a city with 22 characters")
            End If

            ' Unlike address lines, cities may not contain digits.
            strInput = "Jonesboro2"

            If SDCIO.CityIsValid(strInput) = True Then
                Throw New Exception("SDC validation allowed a city with numbers")
            End If

            ' StateIsValid checks against a set of real state codes, so the well-formed "AB" still
            ' fails. The check is case-insensitive, and GetStateString uppercases "ar" to "AR".
            If SDCIO.StateIsValid("AB") = True Then
                Throw New Exception("SDC validation allowed for an invalid state")
            End If

            If SDCIO.StateIsValid("ar") = False Then
                Throw New Exception("SDC validation did not allow a lower case state")
            End If

            If SDCIO.GetStateString("ar") <> "AR" Then
                Throw New Exception("SDC validation didn't capitalize the state string")
            End If

            If SDCIO.StateIsValid("AR") = False Then
                Throw New Exception("SDC validation did not allow for a valid state")
            End If

            ' ZIP codes must be 5 or 9 digits, with an optional hyphen in the 9-digit form. Every
            ' other length tested (4, 6, 8, 10, 11, 13) and any letter must fail.
            If SDCIO.ZipIsValid("12345") = False Then
                Throw New Exception("SDC validation did not allow a 5 digit zip")
            End If

            If SDCIO.ZipIsValid("123451234") = False OrElse SDCIO.ZipIsValid("12345-1234") = False Then
                Throw New Exception("SDC validation did not allow a 9 digit zip")
            End If

            If SDCIO.ZipIsValid("a1234") = True Then
                Throw New Exception("SDC validation allowed letter in the zip")
            End If

            If SDCIO.ZipIsValid("1234") = True Then
                Throw New Exception("SDC validation allowed a 4 digit zip")
            End If

            If SDCIO.ZipIsValid("123456") = True Then
                Throw New Exception("SDC validation allowed a 6 digit zip")
            End If

            If SDCIO.ZipIsValid("12345678") = True Then
                Throw New Exception("SDC validation allowed a 8 digit zip")
            End If

            If SDCIO.ZipIsValid("1234567890") = True Then
                Throw New Exception("SDC validation allowed a 10 digit zip")
            End If

            If SDCIO.ZipIsValid("12345678901") = True Then
                Throw New Exception("SDC validation allowed a 11 digit zip")
            End If

            If SDCIO.ZipIsValid("1234567890123") = True Then
                Throw New Exception("SDC validation allowed a 13 digit zip")
            End If

            ' GetZipString only removes hyphens and does no length checking. "12345-" becomes
            ' "12345", and "12345-1234567" becomes the 12-digit "123451234567".
            If SDCIO.GetZipString("12345-") <> "12345" OrElse SDCIO.GetZipString("12345-1234") <> "123451234" OrElse SDCIO.GetZipString("12345-1234567") <> "123451234567" Then
                Throw New Exception("SDC validation did not remove - from zip strings")
            End If

            ' FormatNumber uses the current culture, so these comparisons expect a period as the
            ' decimal separator and two fixed decimals: 0.1 becomes "0.10" and 1.0 becomes "1.00".
            If FormatNumber(0.01, 2) <> "0.01" Then
                Throw New Exception("FormatNumber did not output 0.01")
            End If

            If FormatNumber(0.1, 2) <> "0.10" Then
                Throw New Exception("FormatNumber did not output 0.10")
            End If

            If FormatNumber(1.0, 2) <> "1.00" Then
                Throw New Exception("FormatNumber did not output 1.00")
            End If

            If FormatNumber(1.23, 2) <> "1.23" Then
                Throw New Exception("FormatNumber did not output 1.23")
            End If

            ' Reached only when no check above threw.
            LogSuccess(True, "")

        Catch ex As Exception
            ' The logged message is that of the first failing check; no later checks ran.
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Finds a transaction by comment text (sTokens(1)) and bills the secondary entity for its
    ''' write amount against the cash drawer's bank account. It then voids the found transaction,
    ''' zeroes its clear amount and saves it. Finally it posts an ACH receipt for the same amount.
    ''' The three comments used here are what DebitCardMisLoadVerify searches for afterwards.
    ''' </summary>
    Private Sub DebitCardMisLoad(ByVal sTokens() As String)
        Dim tran As Transaction

        Try
            Dim TranList As New TransactionList
            TranList.DBFind(True, TransactionList.DBFindEnum.LikeCommentWithoutPaidInFull, sTokens(1))
            ' Only the first match is used. An empty result makes Item(0) throw, which is logged
            ' as a failure before anything is billed.
            tran = TranList.Item(0)

            tran.SecondaryEntity.BillInternal(Nothing, tran.PrimaryEntity, tran.WriteAmount, "Debit Card Mis-Load Test",
            Transaction.BillTypeEnum.SalesFees, Globals.GlobalSettings.CashDrawer.BankAccountID, 0, Date.Now, Date.Now, "", 0, 0, 0, True, 0, False, False, Nothing, 0, 0)
            tran.IsVoided = True
            tran.ClrAmount = 0
            tran.DBUpdate(Nothing)
            tran.SecondaryEntity.ACHReceipt(Globals.GlobalSettings.Database, Nothing, Globals.GlobalSettings.CashDrawer.BankAccountID, tran.WriteAmount, "ACH of Debit Card Mis-Load Test", Date.Now, Date.Now, Nothing, "", "REFerence", True)

            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Looks up three transactions by comment text, one per token (sTokens(1) to sTokens(3)). The
    ''' step passes only when the first is voided with a zero clear amount and the other two exist.
    ''' </summary>
    Private Sub DebitCardMisLoadVerify(ByVal sTokens() As String)
        Dim blnPass As Boolean
        Dim tVoidedBill As Transaction
        Dim tAchReceipt As Transaction
        Dim tRevesal As Transaction

        Try
            Dim VoidBillList As New TransactionList
            VoidBillList.DBFind(True, TransactionList.DBFindEnum.LikeCommentWithoutPaidInFull, sTokens(1))
            ' A search with no match leaves the variable as Nothing, which fails the checks below.
            ' The step then logs a failure with an empty message rather than throwing.
            If VoidBillList.Count > 0 Then tVoidedBill = VoidBillList.Item(0)

            Dim ACHReceiptList As New TransactionList
            ACHReceiptList.DBFind(True, TransactionList.DBFindEnum.LikeCommentWithoutPaidInFull, sTokens(2))
            If ACHReceiptList.Count > 0 Then tAchReceipt = ACHReceiptList.Item(0)

            Dim RevesalList As New TransactionList
            RevesalList.DBFind(True, TransactionList.DBFindEnum.LikeCommentWithoutPaidInFull, sTokens(3))
            If RevesalList.Count > 0 Then tRevesal = RevesalList.Item(0)

            If Not tVoidedBill Is Nothing AndAlso tVoidedBill.IsVoided AndAlso tVoidedBill.ClrAmount = 0 Then
                If Not tAchReceipt Is Nothing Then
                    If Not tRevesal Is Nothing Then
                        blnPass = True
                    End If
                End If
            End If

            LogSuccess(blnPass, "")
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Stores sTokens(2) as the resident's PIN after converting it with CInt. A leading zero is
    ''' therefore lost ("0123" is stored as 123), and non-numeric input throws and logs the full
    ''' exception text.
    ''' </summary>
    Private Sub ParseSetPIN(ByVal sTokens() As String)
        Try
            Dim ent As FinancialEntity = FindEntity(sTokens(1), False)

            If ent IsNot Nothing Then
                ent.PhonePassword = CInt(sTokens(2))
                ent.DBUpdate(Nothing)
                LogSuccess(True, "")
            Else
                LogSuccess(False, "Resident not found with Resident ID " & sTokens(1))
            End If
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Tokens 2 (expected PIN) and 3 (expected digit count) are each optional. An empty token skips
    ''' that check, and each non-empty one logs its own result. A call with both filled logs twice,
    ''' and a call with both empty logs nothing for a found resident.
    ''' </summary>
    Private Sub ParseVerifyPIN(ByVal sTokens() As String)
        Try
            Dim ent As FinancialEntity = FindEntity(sTokens(1), False)

            If ent IsNot Nothing Then
                If Not sTokens(2) = String.Empty Then
                    ' The comparison is numeric, so an expected "0123" matches a stored 123.
                    If ent.PhonePassword = CDbl(sTokens(2)) Then
                        LogSuccess(True, "")
                    Else
                        LogSuccess(False, "PIN was " & ent.PhonePassword & " expected " & sTokens(2))
                    End If
                End If

                If Not sTokens(3) = String.Empty Then
                    ' Length is measured on the stored number's text, so a PIN stored from "0123"
                    ' has length 3, not 4.
                    If ent.PhonePassword.ToString.Length = CInt(sTokens(3)) Then
                        LogSuccess(True, "")
                    Else
                        LogSuccess(False, "PIN was " & ent.PhonePassword & " expected length: " & sTokens(3))
                    End If
                End If
            Else
                LogSuccess(False, "Resident not found with Resident ID " & sTokens(1))
            End If
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    Private Sub ParseResetPINs(ByVal sTokens() As String)
        Try
            ' The reset type is matched case-insensitively. Each case reads its own boolean
            ' tokens, and CBool accepts "True"/"False" or numbers, throwing on anything else.
            Select Case sTokens(1).ToUpper
                Case "STANDARD"
                    Dim blnResetAges As Boolean = CBool(sTokens(2))
                    Dim blnResetGenders As Boolean = CBool(sTokens(3))
                    Dim blnResetLastNames As Boolean = CBool(sTokens(4))
                    Dim blnResetDOB As Boolean = CBool(sTokens(5))

                    ' STANDARD takes its four flags from tokens 2 to 5, in the order ages,
                    ' genders, last names, date of birth.
                    ResetAllResidentPasscodes(blnResetAges, blnResetGenders, blnResetLastNames, blnResetDOB, Nothing)
                    LogSuccess(True, "")

                Case "LASTUSED"
                    ' LASTUSED reads tokens 6 and 7 for the cell and phone flags and token 4 for
                    ' the third flag.
                    Dim blnResetLast6DigitsOfCell As Boolean = CBool(sTokens(6))
                    Dim blnResetLast6DigitsOfPhone As Boolean = CBool(sTokens(7))
                    Dim blnlResetLast6OfSociety As Boolean = CBool(sTokens(4))

                    ResetPINsToLastUsed(blnResetLast6DigitsOfCell, blnResetLast6DigitsOfPhone, blnlResetLast6OfSociety, Nothing)
                    LogSuccess(True, "")

                Case Else
                    LogSuccess(False, "Invalid Reset Type used: " & sTokens(1))
            End Select
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one pending cash load from positional tokens and inserts it. The layout is not in
    ''' denomination order: tokens 2 to 12 hold 1, 5, 10, 20, 50 and 100 notes, then 1, 5, 10 and 25
    ''' cent and 100 cent coins. Tokens 13 and 14 are station and drawer, token 15 is 50 cent, 16 is
    ''' the 2 note, 17 the add date, 18 processed and 19 the item GUID.
    ''' </summary>
    Private Sub ParsePendingCashLoad(ByVal sTokens() As String)
        Try
            Dim pcl As New PendingCashLoad

            pcl.EntityID = CInt(sTokens(1))
            pcl.Qty1 = CInt(sTokens(2))
            pcl.Qty2 = CInt(sTokens(16))
            pcl.Qty5 = CInt(sTokens(3))
            pcl.Qty10 = CInt(sTokens(4))
            pcl.Qty20 = CInt(sTokens(5))
            pcl.Qty50 = CInt(sTokens(6))
            pcl.Qty100 = CInt(sTokens(7))
            pcl.Qty1Cent = CInt(sTokens(8))
            pcl.Qty5Cent = CInt(sTokens(9))
            pcl.Qty10Cent = CInt(sTokens(10))
            pcl.Qty25Cent = CInt(sTokens(11))
            pcl.Qty50Cent = CInt(sTokens(15))
            pcl.Qty100Cent = CInt(sTokens(12))
            pcl.StationID = CInt(sTokens(13))
            pcl.CashDrawerID = CInt(sTokens(14))
            pcl.AddDate = CDate(sTokens(17))
            pcl.Processed = CBool(sTokens(18))
            pcl.ItemGuid = sTokens(19)

            pcl.DBNew(Nothing)

            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Marks every unprocessed pending cash load as processed, saving each row individually. An
    ''' empty list still logs success. A failure part way leaves the earlier rows already updated.
    ''' </summary>
    Private Sub ParseClearPendingCashLoad()
        Try
            Dim pcll As New PendingCashLoadList
            pcll.DBFind(PendingCashLoadList.DBFindEnum.Unprocessed, "")

            For Each pcl As PendingCashLoad In pcll
                pcl.Processed = True
                pcl.DBUpdate(Nothing)
            Next

            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Follows a debt transfer chain from a GUID reference. The path runs from the original
    ''' transaction, to the transfer whose original-transaction ID points at it, to the bill whose
    ''' parent is that transfer. The bill's write and clear amounts are then compared with tokens 2
    ''' and 3.
    ''' </summary>
    Private Sub ParseConfirmTransferredDebt(ByVal sTokens() As String)
        Try

            ' CInt makes the expected amounts whole numbers, and they are compared directly with
            ' the stored amounts, so tokens must be in the same units that MoneyFormat receives.
            Dim expectedWriteAmount As Integer = CInt(sTokens(2))
            Dim expectedClearAmount As Integer = CInt(sTokens(3))
            Dim guidTransaction As String = sTokens(1)

            Dim originalTransactionList As New TransactionList
            originalTransactionList.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, guidTransaction)

            If originalTransactionList.Count = 0 Then

                LogSuccess(False, "Could not find transaction with GuidRef " & guidTransaction)

            Else

                'These are getting confusing. There are three transactions in play.

                'transaction -- this is the original transaction was the basis of the debt transfer. It has the expected clear amount.
                'parent -- this the transaction that was parent to billing out the transferred debt. Its write amount should match the expected write amount. ITs clear amount will match the expected clear amount.
                'child -- this is the new transaction that was used to bill out the debt transfer. It is now the subject of debt transfer processing during other nightly jobs.

                'There are probably new/better terms for these three transactions, but this is the convention for variable names in this function.

                'Find the transfer pricess with the found transaction as its original transaction
                Dim transactionTransferList As New TransactionList
                ' Only the first row of each lookup is followed, so when several transfers or
                ' bills match, the others are ignored.
                transactionTransferList.DBFind(True, TransactionList.DBFindEnum.TransactionsByOrigTransactionID, originalTransactionList(0).TransactionID)
                If transactionTransferList.Count = 0 Then
                    LogSuccess(False, "Could not find debt transfer for transaction " & guidTransaction)
                    Exit Sub
                End If

                'Find the new debt transfer with the transfer process found above as its parent
                Dim billList As New TransactionList
                billList.DBFind(True, TransactionList.DBFindEnum.BillByParentTransactionID, transactionTransferList(0).TransactionID)
                If billList.Count = 0 Then
                    LogSuccess(False, "Could not find new debt transfer for transaction " & guidTransaction)
                    Exit Sub
                End If

                ' A write mismatch is reported before a clear mismatch, so only one difference is
                ' logged even when both differ.
                If billList(0).WriteAmount <> expectedWriteAmount Then
                    LogSuccess(False, String.Format("Transaction {0} write amount mismatch. Expected value: {1}, Actual value: {2}", guidTransaction, modMisc.MoneyFormat(expectedWriteAmount), modMisc.MoneyFormat(billList(0).WriteAmount)))
                ElseIf billList(0).ClrAmount <> expectedClearAmount Then
                    LogSuccess(False, String.Format("Transaction {0} clear amount mismatch. Expected value: {1}, Actual value: {2}", guidTransaction, modMisc.MoneyFormat(expectedClearAmount), modMisc.MoneyFormat(billList(0).ClrAmount)))
                Else
                    LogSuccess(True, "")
                End If

            End If

        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Enrolls a resident for both work-release cards. The guards run in order: positive entity ID,
    ''' both proxy numbers present, both property groups configured, resident found. The first guard
    ''' that fails determines the logged message.
    ''' </summary>
    Private Sub ParseCaldenexWREnroll(ByVal sTokens() As String)
        Try
            ' CLng throws on a non-numeric ID, which is logged as an exception rather than the
            ' "greater than 0" message.
            Dim iEntityId As Long = CLng(sTokens(1))
            Dim sPerDiemProxyNumber As String = sTokens(2)
            Dim sDirectDepositProxyNumber As String = sTokens(3)

            If iEntityId > 0 Then
                If Not String.IsNullOrWhiteSpace(sPerDiemProxyNumber) Then
                    If Not String.IsNullOrWhiteSpace(sDirectDepositProxyNumber) Then
                        If Globals.GlobalSettings.UserOptions.WorkReleaseDebitCardPropertyGroupID("") > 0 Then
                            If Globals.GlobalSettings.UserOptions.WorkReleaseDirectDepositCardPropertyGroupID("") > 0 Then
                                Dim ent As FinancialEntity = FindEntity(CStr(iEntityId), False)

                                If Not ent Is Nothing Then
                                    Dim plPerDiemCards As ResidentPropertyList = ent.GetActivePropertyByGroup(Globals.GlobalSettings.UserOptions.WorkReleaseDebitCardPropertyGroupID(""))
                                    Dim plDirectDepositCards As ResidentPropertyList = ent.GetActivePropertyByGroup(Globals.GlobalSettings.UserOptions.WorkReleaseDirectDepositCardPropertyGroupID(""))

                                    ' A card is registered only when the resident has no active
                                    ' property in that card's group. A second run therefore
                                    ' registers nothing yet still logs success.
                                    If plPerDiemCards.Count < 1 Then DebitCardsTokenized.RegisterPerDiemCard(sPerDiemProxyNumber, ent, Nothing, "")
                                    If plDirectDepositCards.Count < 1 Then DebitCardsTokenized.RegisterDirectDepositCard(sDirectDepositProxyNumber, ent, Nothing, "")

                                    LogSuccess(True, "")
                                Else
                                    LogSuccess(False, "Resident Not Found")
                                End If
                            Else
                                LogSuccess(False, "Direct Deposit card property group not set")
                            End If
                        Else
                            LogSuccess(False, "Per diem card property group not set")
                        End If
                    Else
                        LogSuccess(False, "Direct Deposit Card Proxy not specified")
                    End If
                Else
                    LogSuccess(False, "Per Diem Card Proxy not specified")
                End If
            Else
                LogSuccess(False, "EntityID must be greater than 0")
            End If
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Moves a positive amount (sTokens(2)) to the resident's work-release card. It requires only
    ''' the per diem group to be configured, and passes zero for the other two arguments.
    ''' </summary>
    Private Sub ParseCaldenexWRMoveMoney(ByVal sTokens() As String)
        Try
            If Globals.GlobalSettings.UserOptions.WorkReleaseDebitCardPropertyGroupID("") > 0 Then
                Dim lAmount As Long = CLng(sTokens(2))

                If lAmount > 0 Then
                    Dim sId As String = sTokens(1)
                    Dim ent As FinancialEntity = FindEntity(sId, False)

                    If ent IsNot Nothing Then
                        ent.MoveMoneyToWorkReleaseCardCaldenex(0, lAmount, 0)
                        LogSuccess(True, "")
                    Else
                        LogSuccess(False, String.Format("Resident with EntityID {0} not found", sId))
                    End If
                Else
                    LogSuccess(False, "Amount must be greater than 0")
                End If
            Else
                LogSuccess(False, "Per diem card property group not set")
            End If
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Graduates a resident: it first unloads the work-release card, then passes the first active
    ''' direct deposit card's item number to WorkReleaseGraduate.
    ''' </summary>
    Private Sub ParseCaldenexWRGraduate(ByVal sTokens() As String)
        Try
            If Globals.GlobalSettings.UserOptions.WorkReleaseDebitCardPropertyGroupID("") > 0 Then
                If Globals.GlobalSettings.UserOptions.WorkReleaseDirectDepositCardPropertyGroupID("") > 0 Then
                    Dim sId As String = sTokens(1)
                    Dim ent As FinancialEntity = FindEntity(sId, False)

                    If ent IsNot Nothing Then
                        ' The unload happens before the direct deposit card is checked, so a
                        ' resident without that card is still unloaded even though the step logs a
                        ' failure.
                        ent.UnloadWorkReleaseCardCaldenex(Nothing)

                        'Get DDS proxy number
                        Dim plDirectDepositCards As ResidentPropertyList = ent.GetActivePropertyByGroup(Globals.GlobalSettings.UserOptions.WorkReleaseDirectDepositCardPropertyGroupID(""))

                        If plDirectDepositCards IsNot Nothing AndAlso plDirectDepositCards.Count > 0 Then
                            'Graduate Resident
                            DebitCardsTokenized.WorkReleaseGraduate(plDirectDepositCards(0).ItemNumber)

                            LogSuccess(True, "")
                        Else
                            LogSuccess(False, String.Format("Resident {0} does not have a direct deposit card", sId))
                        End If
                    Else
                        LogSuccess(False, String.Format("Resident with EntityID {0} not found", sId))
                    End If
                Else
                    LogSuccess(False, "Direct deposit card property group not set")
                End If
            Else
                LogSuccess(False, "Per diem card property group not set")
            End If
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Unloads the resident's work-release card without checking either property group setting.
    ''' </summary>
    Private Sub ParseCaldenexWRVoidPerDiem(ByVal sTokens() As String)
        Try
            Dim sId As String = sTokens(1)
            Dim ent As FinancialEntity = FindEntity(sId, False)

            If ent IsNot Nothing Then
                ent.UnloadWorkReleaseCardCaldenex(Nothing)
                LogSuccess(True, "")
            Else
                LogSuccess(False, String.Format("Resident with EntityID {0} not found", sId))
            End If
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Imports every .csv file in the test folder, using a fresh importer per file. An empty folder
    ''' or a missing folder is logged as a failure.
    ''' </summary>
    Public Sub ParseCaldenexWRTFileImport(sTokens() As String)
        Try

            Dim WorkReleaseDir As DirectoryInfo
            WorkReleaseDir = New DirectoryInfo(_TestFilesPath & "\UnitTests\DebitRelease\CALDENEX\WorkRelease")
            If (WorkReleaseDir.Exists) Then
                Dim csvFiles As FileInfo() = WorkReleaseDir.GetFiles("*.csv")
                If csvFiles.Length < 1 Then
                    Throw New Exception("No .csv files found.")
                End If
                For Each fileInfo As FileInfo In csvFiles
                    'create new instance for every file
                    Dim caldenexActivityImport As New CaldenexActivityImport()
                    caldenexActivityImport.FileName = fileInfo.FullName
                    caldenexActivityImport.Import()
                Next
                LogSuccess(True, "")
            Else
                Throw New Exception(_TestFilesPath & "\UnitTests\DebitRelease\CALDENEX\WorkRelease not found")
            End If
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

End Class
