' Exports active residents as semicolon-delimited lines and imports JPay deposit lines, crediting
' each deposit to a resident from the configured JPay fund. Export loads the active resident
' group, writes one line per resident through ExportResidentRecord, writes the file once and logs
' the elapsed time. On import, each line is split by ParseDepositLine and checked against stored
' interface records so a transaction ID already credited is skipped. The line is then matched to a
' resident. A closed resident can divert the deposit to SendErrorEmail; otherwise the bill and its
' interface record are written in one database transaction. _JPayFund is set only in BeforeImport
' and must be loaded before any line is credited.
Imports System.Text
Imports System.Globalization

Partial Public Class JPayIO
    Inherits TFFileFromString


#Region "Enums"
    ''' <summary>
    ''' Fields of one exported resident line, in the order ExportResidentRecord writes them:
    ''' ResidentID first, DOB ninth.
    ''' </summary>
    Public Enum JayPayResidentFormat
        ResidentID
        LastNameandSuffix
        FirstName
        MiddleName
        Location1
        Location2
        Location3
        Location4
        DOB
    End Enum

    ''' <summary>
    ''' Zero-based positions in a semicolon-split deposit line; ParseDepositLine indexes the split
    ''' parts with these values, so reordering them changes which column each field is read from.
    ''' </summary>
    Public Enum JayPayDepositFormat
        TransactionID
        TransactionType
        DepositDate
        ResidentID
        DepositAmount
        DepositorName
    End Enum
#End Region

#Region "Structures"

    ''' <summary>
    ''' One parsed deposit line; DepositAmount is filled from the line's text by implicit conversion
    ''' to Long.
    ''' </summary>
    Private Structure ImportLine
        Public TransactionID As String
        Public TransactionType As String
        Public DepositDate As DateTime
        Public ResidentID As String
        Public DepositAmount As Long
        Public DepositorName As String
    End Structure

#End Region

    ''' <summary>
    ''' Reused for every line; each lookup by resident ID string refills it with the residents
    ''' matching the current deposit.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _Transactions As TransactionList
    Private _GiftCardFund As FinancialEntity
    ''' <summary>
    ''' Holds the interface records found for the current line's transaction ID, and creates the new
    ''' record written after a successful bill.
    ''' </summary>
    Private _InterfaceTransactionDetails As New InterfaceTransactionDetailList
    Private _InterfaceTransactionDetail As InterfaceTransactionDetail
    ''' <summary>
    ''' Fund that deposits are billed from; set in BeforeImport from the configured JPay fund ID.
    ''' </summary>
    Private _JPayFund As FinancialEntity
    Private _Version As Integer

    Public Sub BeforeExport()

    End Sub

    Public Sub AfterExport()

    End Sub

    ''' <summary>
    ''' Spaces in the last name become hyphens so the name field holds exactly one space between
    ''' last name and suffix: "Van Dyke" with "Jr" gives "Van-Dyke Jr", and with an empty suffix
    ''' Trim drops the trailing space, giving "Van-Dyke".
    ''' </summary>
    Private Sub ExportResidentRecord(Resident As FinancialEntity)

        Delimiter = ";"

        AddExportField(Resident.ResidentIDString)
        AddExportField((Resident.LastName.Replace(" ", "-") & " " & Resident.SurName).Trim)
        AddExportField(Resident.FirstName)
        AddExportField(Resident.MiddleName)
        AddExportField(Resident.Location1)
        AddExportField(Resident.Location2)
        AddExportField(Resident.Location3)
        AddExportField(Resident.Location4)
        ' Month and day are zero-padded, e.g. 7 March 1985 is written as 03/07/1985.
        AddExportField(Resident.Birthday.ToString("MM/dd/yyyy"))
        AddNewLine(False)

    End Sub

    ''' <summary>
    ''' All records are added first and the file is written by a single ExportFile call after the
    ''' loop.
    ''' </summary>
    Public Sub Export()
        Dim Start As DateTime = DateTime.Now
        Dim ElapsedSeconds As Double

        Call Me.BeforeExport()

        Dim ResidentList As New FinancialEntityList

        ResidentList.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident, Nothing, False)

        For Each resident As FinancialEntity In ResidentList
            Call Me.ExportResidentRecord(resident)
        Next

        Call Me.ExportFile(Nothing)

        ' Call the after export

        Call Me.AfterExport()

        ' TotalMilliseconds divided by 1000 gives seconds with fractions: 2500 ms is logged as 2.5
        ' seconds.
        ElapsedSeconds = DateTime.Now.Subtract(Start).TotalMilliseconds
        ElapsedSeconds = ElapsedSeconds / 1000

        modMisc.EventLogEntry(Me.GetType(),
                              "JPay Resident Export Completed in " & ElapsedSeconds.ToString & " seconds.",
                              EventLogType.Information)

    End Sub

    ''' <summary>
    ''' ProcessImportLine bills each deposit from _JPayFund, so this lookup must happen before any
    ''' line is credited.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        ' Find the JPay fund
        Me._JPayFund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.JPayFundID)
    End Function

    ''' <summary>
    ''' A repeated transaction ID is logged and skipped without an exception, an unknown resident ID
    ''' throws, and a closed resident (when configured) triggers a notification instead of a credit.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim Line2 As String
        Dim ImportLine As ImportLine
        Dim Comment As String
        Dim ResidentEntity As FinancialEntity
        Dim ans As Boolean = True
        Dim errors As New System.Text.StringBuilder
        Dim BillID As Integer

        Line2 = Line
        ImportLine = ParseDepositLine(Line2, LineNumber)

        ' Before importing the transaction, determine if the interface
        ' transaction has already been imported. This is important
        ' as the JPay feed can return transactions more than once. We
        ' don't want to credit the inmate the same transaction multiple
        ' times

        Me._InterfaceTransactionDetails.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceTransIDAndCode, ImportLine.TransactionID, InterfaceTransactionDetail.InterfaceCodes.JPayDeposits)

        ' Any stored record with this ID and the JPay deposit code means the deposit was already
        ' credited, so nothing is billed again.
        If Me._InterfaceTransactionDetails.Count > 0 Then
            modMisc.EventLogEntry(Me.GetType(), "JPay Transaction Already Imported : " & ImportLine.TransactionID & ".", EventLogType.Error)

            Exit Function
        End If

        Me._Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ImportLine.ResidentID)

        ' The exception carries the line number so the failing input line can be located.
        If Me._Residents.Count < 1 Then
            ' Exit the deposit if the resident ID cannot be found

            Throw New Exception("Line " & LineNumber.ToString & " missing resident.")
        End If

        ' When several residents share the ID string, the first one returned is credited.
        ResidentEntity = Me._Residents.Item(0)

        ' The date in the comment comes from modMisc.DateNow, the day of import, not from the
        ' deposit line.
        Comment = "JPay " & ImportLine.TransactionType & " Deposit " & ImportLine.TransactionID & " on " & modMisc.DateNow.ToShortDateString & ". From " & ImportLine.DepositorName

        ' Do not deposit funds in a closed inmate's account if config var is set.

        If GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents AndAlso Not ResidentEntity.IsActive Then
            modMisc.EventLogEntry(Me.GetType(), "Inmate " & ResidentEntity.DisplayNameID & " is closed and received a deposit " & ImportLine.TransactionID, EventLogType.Error)
            errors.Append("Inmate " & ResidentEntity.DisplayNameID & " is closed and received a deposit " & ImportLine.TransactionID & "." & vbNewLine)
            ans = False
        End If

        ' ans is only set False by the closed-resident check; then nothing is billed or recorded,
        ' so the ID is not marked imported and a later feed carrying it is checked again.
        If ans = False Then
            Call Me.SendErrorEmail(errors.ToString)
        Else
            Try
                ' The bill and its interface record commit together. If either fails, both roll
                ' back and the ID stays unrecorded, so a later feed can still credit it. The
                ' failure is logged and rethrown to the caller.
                GlobalSettings.Database.JoinTransaction()
                ' The JPay fund bills the resident for DepositAmount as an external deposit into
                ' the cash drawer's bank account; the returned bill ID is linked below to the JPay
                ' transaction ID.
                BillID = Me._JPayFund.BillInternal(Nothing,
                                                   ResidentEntity,
                                                   ImportLine.DepositAmount,
                                                   Comment,
                                                   Transaction.BillTypeEnum.ExternalDeposit,
                                                   GlobalSettings.CashDrawer.BankAccountID,
                                                   0,
                                                   Date.Now,
                                                   Date.Now,
                                                   "",
                                                   0,
                                                   0,
                                                   0,
                                                   True,
                                                   0,
                                                   True,
                                                   True,
                                                   Nothing,
                                                   0)

                ' Record the transaction as imported

                Me._InterfaceTransactionDetail = Me._InterfaceTransactionDetails.NewInterfaceTransactionDetail

                Me._InterfaceTransactionDetail.InterfaceTransactionID = ImportLine.TransactionID
                Me._InterfaceTransactionDetail.TransactionID = BillID
                Me._InterfaceTransactionDetail.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.JPayDeposits
                Me._InterfaceTransactionDetail.DBNew(Nothing)
                GlobalSettings.Database.CommitTransaction()
            Catch ex As Exception
                GlobalSettings.Database.RollbackTransaction()
                modMisc.EventLogEntry(Me.GetType(), "JPay deposit " & ImportLine.TransactionID & " on line " & LineNumber.ToString & " was not credited: " & ex.ToString, EventLogType.Error)
                Throw
            End Try
        End If

    End Function

    ''' <summary>
    ''' The line is split on every semicolon with no quoting, so a semicolon inside the depositor
    ''' name shifts the fields after it, and a line with fewer than six parts throws when
    ''' DepositorName is read.
    ''' </summary>
    Private Function ParseDepositLine(Line As String, LineNumber As Integer) As ImportLine
        Dim Parts As String()
        Dim ImportLine As ImportLine
        Dim CI As CultureInfo

        CI = CultureInfo.InvariantCulture

        Parts = Line.Split(";"c)

        ImportLine.TransactionID = Parts(JPayIO.JayPayDepositFormat.TransactionID)
        ImportLine.TransactionType = Parts(JPayIO.JayPayDepositFormat.TransactionType)

        ImportLine.ResidentID = Parts(JPayIO.JayPayDepositFormat.ResidentID)

        ' Implicit conversion from text: "2500" gives 2500, while non-numeric text throws.
        ImportLine.DepositAmount = Parts(JPayIO.JayPayDepositFormat.DepositAmount)

        ImportLine.DepositorName = Parts(JPayIO.JayPayDepositFormat.DepositorName)

        Return ImportLine
    End Function

    ''' <summary>
    ''' Notification goes through the kiosk service first and falls back to SendMailTF only when
    ''' that call returns False; any exception is logged and swallowed, so a failed notification
    ''' never stops the import.
    ''' </summary>
    Private Sub SendErrorEmail(Message As String)
        Try

            Dim AlvoZa As IAlvoZaKioskService = ServiceWrappers.GetAlvoZaKioskService
            Dim Subject As String = "Problem Importing Money Order Transaction"
            ' The body starts with the site name, facility card code and today's date, followed by
            ' a blank line and the collected error text.
            Dim Message2 As String = "Site: " & GlobalSettings.Site.Name & ", Facility Card Code: " & GlobalSettings.UserOptions.CreditCardSiteCode & ", Deposit Received " & modMisc.DateToday.ToShortDateString & vbNewLine & vbNewLine & Message

            Dim success As Boolean = AlvoZa.TFNotification(GlobalSettings.UserOptions.AlvoZaKioskServiceToken,
                                                            GlobalSettings.UserOptions.TFSupportEmail,
                                                            Subject,
                                                            Message2)

            If success Then
                modMisc.EventLogEntry(Me.GetType(), "Notified Lanlalin of the transaction, no further action needs to be taken.", EventLogType.Information)
            Else
                ' Fallback mail to the same support address with the same subject and body.
                EMail.SendMailTF(GlobalSettings.UserOptions.TFSupportEmail,
                                 Subject,
                                 Message2,
                                 False,
                                 "")
                modMisc.EventLogEntry(Me.GetType(), "Notified Lanlalin of the transaction, no further action needs to be taken.", EventLogType.Information)
            End If

        Catch ex As Exception
            modMisc.EventLogEntry(Me.GetType(), "Failed to send Money Order Deposit error notification: " & ex.ToString, EventLogType.Error)
        End Try

    End Sub

End Class
