' Imports semicolon-separated web and IVR gift card deposit lines and books each one as a gift
' card deposit from the gift card fund to a resident. The first line is a header whose version
' must be 1; each later line is split into an ImportLine, validated, matched to a resident,
' checked against earlier imports by its transaction ID, and then written inside one database
' transaction. That write bills the deposit, records the interface link, queues export and
' confirmation records, and raises GiftCardTransaction before committing. BeforeImport must find
' the gift card fund or the whole import stops, and AfterImport raises ImportComplete.
Imports System.IO
Imports System.Security.Cryptography


Public Class AlvoZaWebDepositIO
    Inherits libLockdown.TFFileFromString

    Private _Transactions As TransactionList
    Private _Residents As New FinancialEntityList
    Private _GiftCardFund As FinancialEntity
    Private _KioskCashDrawer As CashDrawer

    Private _TransactionDetails As TransactionDetailList = New TransactionDetailList
    Private _TransactionDetail As TransactionDetail = _TransactionDetails.NewTransactionDetail

    Private _InterfaceTransactions As InterfaceTransactionDetailList = New InterfaceTransactionDetailList
    Private _InterfaceTransaction As InterfaceTransactionDetail
    Private _Version As Integer

    ''' <summary>
    ''' Holds one line of text per failed line when web exports are enabled, because those failures
    ''' are recorded here and the import carries on with the next line.
    ''' </summary>
    Public Errors As String = String.Empty

    Public Enum DepositSources
        NotSpecified
        WebDeposit
        IVR
    End Enum

    ''' <summary>
    ''' Each member's ordinal is its field position in a data line, so TransID is field 0,
    ''' DepositAmount is field 8 and GuidRef is field 23.
    ''' </summary>
    Public Enum TFKioskTransFormat
        TransID
        ReceiptNumber
        DepositDate
        InternalID
        FirstName
        MiddleName
        LastName
        SurName
        DepositAmount
        FeeAmount
        Comment
        DepositDateUTC
        DepositorEmail
        BondGUIDs
        DepositorFirstName
        DepositorMiddleName
        DepositorLastName
        DepositorSuffix
        DepositorAddress
        DepositorCity
        DepositorState
        DepositorZIP
        Source
        GuidRef
    End Enum

    ''' <summary>
    ''' Field positions in the header line: TYPE is 0, VERSION is 1 and SITECODE is 2.
    ''' </summary>
    Private Enum TFKioskTransHeader
        [TYPE]
        VERSION
        SITECODE
    End Enum

    ''' <summary>
    ''' Holds the parsed fields of one data line as text, apart from the UTC date, the bond list and
    ''' the source. The amounts are stored in hundredths.
    ''' </summary>
    Private Structure ImportLine
        Dim TransID As String
        Dim ReceiptNumber As String
        Dim DepositDate As String
        Dim InternalID As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim LastName As String
        Dim SurName As String
        Dim DepositAmount As String
        Dim FeeAmount As String
        Dim Comment As String
        Dim DepositDateUTC As DateTime
        Dim BondGUIDs As ArrayList
        Dim DepositorFirstName As String
        Dim DepositorMiddleName As String
        Dim DepositorLastName As String
        Dim DepositorSuffix As String
        Dim DepositorAddress As String
        Dim DepositorCity As String
        Dim DepositorState As String
        Dim DepositorZIP As String
        Dim Source As DepositSources
        Dim GuidRef As String
    End Structure
    Private _Line As ImportLine

    Public Sub New()

    End Sub
    Public Property KioskCashDrawer() As CashDrawer
        Get
            Return _KioskCashDrawer
        End Get
        Set(ByVal value As CashDrawer)
            Dim temp As New CashDrawerList
            temp.DBFind(CashDrawerList.DBFindEnum.ByID, value.CashDrawerID)
            _KioskCashDrawer = temp.Item(0)
        End Set
    End Property

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim _Line As ImportLine
        Try
            ' Line numbers below 2 are read as the header, which only sets _Version or rejects the
            ' file, and no deposit is booked for them.
            If LineNumber < 2 Then
                ParseTFKioskTransHeader(Line, LineNumber)
                Exit Function

            End If
            ' The local _Line shadows the class field. If the line has too few fields, the parser
            ' returns an empty ImportLine and the TransID check below rejects it.
            _Line = ParseTFKioskTransLine(Line, LineNumber)

            If Not IsNumeric(_Line.TransID) Then
                Throw New Exception("GC Validation: Line " & LineNumber.ToString & " has a non-numeric transaction ID.")
            End If
            If Not IsNumeric(_Line.ReceiptNumber) Then
                Throw New Exception("GC Validation: Line " & LineNumber.ToString & " has a non-numeric receipt number.")
            End If
            If Not IsDate(_Line.DepositDate) Then
                Throw New Exception("GC Validation: Line " & LineNumber.ToString & " has a bad deposit date.")
            End If
            If Not IsNumeric(_Line.InternalID) Then
                Throw New Exception("GC Validation: Line " & LineNumber.ToString & " has a non-numeric internal resident ID.")
            End If
            If Not IsNumeric(_Line.DepositAmount) Then
                Throw New Exception("GC Validation: Line " & LineNumber.ToString & " has a non-numeric deposit amount.")
            End If
            If Not IsNumeric(_Line.FeeAmount) Then
                Throw New Exception("GC Validation: Line " & LineNumber.ToString & " has a non-numeric fee amount.")
            End If

            ' The resident is looked up by the numeric internal ID, and only the first match is
            ' used.
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Line.InternalID)
            If _Residents.Count < 1 Then
                Throw New Exception("GC Validation: Line " & LineNumber.ToString & " missing resident")
            End If

            Dim FE As FinancialEntity = _Residents(0)
            ' The check runs only when the file supplies a GUID. The resident's GUID is formatted
            ' with "N" (32 hex digits, no hyphens) and both sides are upper-cased, so case and
            ' surrounding spaces do not matter.
            If _Line.GuidRef.Trim <> String.Empty AndAlso FE.GUIDRef.ToString("N").ToUpper <> _Line.GuidRef.Trim.ToUpper Then
                Throw New Exception("GC Validation:  " & LineNumber.ToString & vbCrLf & _Line.InternalID & " is a valid EntityID, but the resident guid reference " & _Line.GuidRef & " does not match.")
            End If

            Dim theComment As String = "ATM Deposit " & _Line.ReceiptNumber & " on " & CDate(_Line.DepositDate)
            If _Line.Comment.Trim.Length > 0 Then
                theComment &= " : " & _Line.Comment.Trim
            End If

            Dim facilityOnly As Boolean = False
            Dim cGiftCardFund As FinancialEntity = Nothing

            Dim efl As New FinancialEntityList
            ' The gift card fund is loaded again for every line. BeforeImport has already
            ' confirmed that it exists.
            efl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Globals.GlobalSettings.UserOptions.GiftCardEntityID)
            Dim GiftCardFund As FinancialEntity = efl(0)
            Dim TargetEntity As FinancialEntity


            Dim TransactionID As Integer

            If facilityOnly And Not cGiftCardFund Is Nothing Then
                TargetEntity = cGiftCardFund
                theComment = "Resident #" & FE.DisplayName & " DOC #" & FE.DOCNumber & " : " & theComment
            Else
                TargetEntity = FE
            End If

            Dim iCode As Integer = 0
            Dim TransAmount As Integer
            ' This is the duplicate guard. Any earlier link with this transaction ID under the
            ' LockdownWebDeposits code means the line is only logged as a warning and skipped
            ' without error, so re-running the same file books nothing twice.
            _InterfaceTransactions.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceTransactionID, _Line.TransID)
            _InterfaceTransactions.ActivateFilter("InterfaceCode = " & InterfaceTransactionDetail.InterfaceCodes.LockdownWebDeposits)
            If _InterfaceTransactions.Count > 0 Then
                modMisc.EventLogEntry(Me.GetType, "Transaction " & _Line.TransID & " has already been imported.", EventLogType.Warning)
            Else

                ' A closed resident blocks the deposit only when the option is on. Otherwise
                ' closed residents are credited like open ones.
                If Globals.GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents = True Then
                    If FE.IsActive = False Then
                        modMisc.EventLogEntry(Me.GetType(), "Inmate " & FE.DisplayNameID & " is closed and received a gift card deposit " & _Line.TransID, EventLogType.Error)
                        Throw New Exception("GC Validation: Inmate " & FE.DisplayNameID & " is closed and received a gift card deposit " & _Line.TransID)
                    End If
                End If

                Try
                    ' From here until the commit, the billing, the interface link and the queued
                    ' records succeed or roll back together.
                    Globals.GlobalSettings.Database.JoinTransaction()

                    Dim dtTrans As DateTime = DateNow()
                    Dim dtEntry As DateTime = DateNow()
                    Dim ManualBondCheck As Boolean = True
                    Dim bonds As ArrayList = New ArrayList
                    Dim transid As Long() = Nothing
                    ' The entry date normally equals the booking time. Within 30 minutes after
                    ' midnight the deposit's own UTC time, converted to local, is used instead.
                    ' For example, at 00:10 the value 30 minutes earlier is 23:40 of the previous
                    ' day, so dtEntry becomes the deposit time.
                    Dim iNow As DateTime = DateNow.AddMinutes(-30)
                    If iNow.Date < DateToday Then
                        dtEntry = _Line.DepositDateUTC.ToLocalTime
                    End If

                    ' Bond GUIDs turn off the manual bond check and tie the deposit to the listed
                    ' bonds. Without them, bonds stays empty and the manual check stays on.
                    If Not _Line.BondGUIDs Is Nothing Then
                        If _Line.BondGUIDs.Count > 0 Then
                            ManualBondCheck = False

                            Dim iTransList As New TransactionList
                            ' Builds a quoted, comma-separated list with single quotes doubled.
                            ' For example, GUIDs a and b become ('a','b').
                            Dim Filter As String = "("
                            For Each guid As String In _Line.BondGUIDs
                                If Filter.Length > 1 Then
                                    Filter &= ","
                                End If
                                Filter &= "'" & guid.Replace("'", "''") & "'"
                            Next
                            Filter &= ")"

                            iTransList.DBFind(True, TransactionList.DBFindEnum.TransactionsByGUIDList, Filter)
                            iTransList.LoadDetailList()
                            For x As Integer = 0 To iTransList.Count - 1
                                Dim iDet As TransactionDetail = iTransList.Details.Find(TransactionDetailList.FindEnum.ByTransactionID, iTransList(x).TransactionID)
                                ' Adds each bond's outstanding balance: the write amount less the
                                ' cleared amount, plus the unpaid part of both bond fees. For
                                ' example, 5000 written, 0 cleared and a 1000 fee with nothing
                                ' collected adds 6000. Only bonds still marked Unpaid are passed
                                ' on for payment.
                                TransAmount += iTransList(x).WriteAmount - iTransList(x).ClrAmount + (iDet.BondFeeAmount - iDet.BondFeeCollected) + (iDet.SecondBondFeeAmount - iDet.SecondBondFeeCollected)
                                If iDet.BondStatus = TransactionDetail.BondStatuses.Unpaid Then
                                    bonds.Add(iTransList(x).TransactionID)
                                End If
                            Next
                            ' A deposit larger than the total owed on the listed bonds only
                            ' triggers a warning email and a log entry. The deposit is still
                            ' booked in full.
                            If _Line.DepositAmount > TransAmount Then
                                EMail.SendMailTF(Globals.GlobalSettings.UserOptions.WebBondWarningEmail,
                                                 "Web Bond Deposit Warning for " & Globals.GlobalSettings.Site.Name,
                                                 "Gift Card Amount: " & modMisc.MoneyFormat(_Line.DepositAmount) & vbCrLf & "Total Bond Amount: " & TransAmount & vbCrLf & "GC Number: " & _Line.ReceiptNumber & vbCrLf & "Bonds: " & Filter,
                                                 False, "")
                                modMisc.EventLogEntry(Me.GetType, "Web Bond Payment warning: Gift Card Amount: " & modMisc.MoneyFormat(_Line.DepositAmount) & vbCrLf & "Total Bond Amount: " & TransAmount & vbCrLf & "GC Number: " & _Line.ReceiptNumber & vbCrLf & "Bonds: " & Filter, EventLogType.Warning)
                            End If
                        End If
                    End If

                    ' With no unpaid bonds this gives a zero-length array, not Nothing.
                    ReDim transid(bonds.Count - 1)
                    bonds.CopyTo(transid)

                    Dim name As String = _Line.DepositorFirstName & " " & _Line.DepositorMiddleName & " " & _Line.DepositorLastName & " " & _Line.DepositorSuffix


                    Dim address As String = _Line.DepositorAddress & vbCrLf & _Line.DepositorCity & ", " & _Line.DepositorState & "  " & _Line.DepositorZIP

                    ' Moves DepositAmount from the gift card fund to TargetEntity, which is the
                    ' resident here, as a GiftCardDeposit. The depositor's name and address are
                    ' attached, and the returned transaction ID is used by every record that
                    ' follows.
                    TransactionID = GiftCardFund.BillInternal(Nothing, TargetEntity, _Line.DepositAmount, _Line.Comment & " GC# " & _Line.ReceiptNumber & " by " & _Line.DepositorFirstName & " " & _Line.DepositorLastName, Transaction.BillTypeEnum.GiftCardDeposit, Globals.GlobalSettings.CashDrawer.BankAccountID, 0, dtTrans, dtEntry, "", 0, 0, 0, True, 0, True, True, 0, True, False, False, transid, "", ManualBondCheck, Nothing, name, address, 0, 0)

                    ' Records the link between the file's transaction ID and the new transaction.
                    ' The duplicate guard above looks for this link on later runs.
                    _InterfaceTransaction = _InterfaceTransactions.NewInterfaceTransactionDetail
                    _InterfaceTransaction.InterfaceTransactionID = _Line.TransID
                    _InterfaceTransaction.TransactionID = TransactionID
                    _InterfaceTransaction.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.LockdownWebDeposits
                    _InterfaceTransaction.DBNew()

                    ' Each interface call is passed the new transaction and the resident, and both
                    ' run inside the database transaction.
                    CactasExport.IfEnabled_StoreForProcessing(TransactionID, FE, FinancialInterface.FinancialInterfaceTypes.CACTASExport_Credit_Online)
                    OMSInterface.IfEnabled_StoreForProcessing(TransactionID, FE, FinancialInterface.FinancialInterfaceTypes.OMSWebDeposit)

                    ' Upload TXN Receipt
                    Try
                        ' The receipt record is queued only for web-source lines while sync is
                        ' on and the SELROLOR interface is off. A failure here is logged and
                        ' swallowed, so the deposit still commits.
                        If _Line.Source = DepositSources.WebDeposit AndAlso Globals.GlobalSettings.UserOptions.WebDepositsTransSyncEnabled AndAlso Not Globals.GlobalSettings.UserOptions.SELROLORInterfaceEnabled Then
                            Dim tReceiptFI As FinancialInterface = New FinancialInterface
                            tReceiptFI.TransactionID = TransactionID
                            tReceiptFI.Type = FinancialInterface.FinancialInterfaceTypes.WebDepositConfirmation
                            tReceiptFI.DBNew()
                        End If
                    Catch ex As Exception
                        modMisc.EventLogEntry(Me.GetType(), "Could not upload transaction receipt confirmation for gift card " & _Line.TransID, EventLogType.Error)
                    End Try

                    ' Bratevio Credit Deposit Interface
                    If Globals.GlobalSettings.UserOptions.SELROLORInterfaceEnabled Then
                        ' When the SELROLOR interface is on, this record is queued and the
                        ' receipt upload above is skipped.
                        Dim sFI As FinancialInterface = New FinancialInterface
                        sFI.TransactionID = TransactionID
                        sFI.Type = FinancialInterface.FinancialInterfaceTypes.BratevioCreditDeposit
                        sFI.DBNew()
                    End If

                    ' Handlers run before the commit, so an exception thrown by a handler rolls
                    ' back the whole deposit.
                    RaiseEvent GiftCardTransaction(TransactionID)

                    Globals.GlobalSettings.Database.CommitTransaction()


                Catch ex As Exception
                    ' Any failure inside the block undoes every write for this line. The rethrow
                    ' passes the error to the outer handler, which records or propagates it.
                    Globals.GlobalSettings.Database.RollbackTransaction()
                    Throw
                End Try
            End If

        Catch ex As Exception
            ' With web exports enabled, a bad line is added to Errors and the import goes on.
            ' Otherwise the exception propagates. TransID and ReceiptNumber come from the local
            ' _Line and are empty if parsing failed.
            If Globals.GlobalSettings.UserOptions.WebExportsEnabled Then
                Try
                    Errors &= String.Format("[Error] - Line: {0}, TransID: {1}, ReceiptNumber: {2} - ", LineNumber.ToString, _Line.TransID, _Line.ReceiptNumber) & ex.Message
                    Errors &= Environment.NewLine
                Catch exc As Exception
                    modMisc.EventLogEntry(Me.GetType(), "Error logging deposit import errors: " & ex.ToString(), EventLogType.Error)
                End Try
            Else
                Throw
            End If
        End Try
    End Function

    ''' <summary>
    ''' Runs before any line is processed. A missing gift card fund stops the import with an
    ''' exception.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        Dim EFL As New FinancialEntityList
        EFL.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Globals.GlobalSettings.UserOptions.GiftCardEntityID)
        If EFL.Count > 0 Then
            _GiftCardFund = EFL.Item(0)
        Else
            Throw New Exception("Missing Gift Card Fund!")
        End If


    End Function

    ''' <summary>
    ''' Raised once after the lines are processed, whether or not some of them landed in Errors.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function

    Public Event ImportComplete()

    ''' <summary>
    ''' Splits on semicolons and maps fields by TFKioskTransFormat position. Fields 0 to 11 are
    ''' required, and later fields are optional, read only when the line is long enough. Any
    ''' conversion or indexing failure is rethrown as a GC Parse Error.
    ''' </summary>
    Private Function ParseTFKioskTransLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim p() As String
        Dim ostr As ImportLine

        Try
            p = Line.Split(";")

            ' Fewer than 11 fields returns an empty ImportLine. A line with exactly 11 fields
            ' passes this check but fails when reading field 11, and is reported as a parse error.
            If p.GetUpperBound(0) < 10 Then
                Exit Function
            End If
            ostr.TransID = p(TFKioskTransFormat.TransID)
            ostr.ReceiptNumber = p(TFKioskTransFormat.ReceiptNumber)
            ostr.DepositDate = p(TFKioskTransFormat.DepositDate)
            ostr.InternalID = p(TFKioskTransFormat.InternalID)
            ostr.FirstName = p(TFKioskTransFormat.FirstName)
            ostr.MiddleName = p(TFKioskTransFormat.MiddleName)
            ostr.LastName = p(TFKioskTransFormat.LastName)
            ostr.SurName = p(TFKioskTransFormat.SurName)
            ' Converts the amounts to hundredths and stores them back as text. For example, 25.50
            ' becomes 2550, which is compared with the bond total and passed to billing.
            ostr.DepositAmount = p(TFKioskTransFormat.DepositAmount) * 100
            ostr.FeeAmount = p(TFKioskTransFormat.FeeAmount) * 100
            ostr.Comment = p(TFKioskTransFormat.Comment)
            ostr.DepositDateUTC = p(TFKioskTransFormat.DepositDateUTC)

            Dim bg As String() = Nothing
            ' The bond field holds GUIDs separated by pipes. An empty field yields a single empty
            ' entry, so BondGUIDs stays Nothing.
            If p.Length > 13 Then
                bg = p(TFKioskTransFormat.BondGUIDs).Split("|")
            End If

            If Not bg Is Nothing Then
                If bg.Length > 0 AndAlso bg(0).Length > 0 Then
                    ostr.BondGUIDs = New ArrayList(bg)
                End If
            End If

            ' Depositor fields sit at positions 14 to 21 and are read only when present, so
            ' shorter lines leave them as Nothing.
            If p.Length > 14 Then
                ostr.DepositorFirstName = p(14)
            End If
            If p.Length > 15 Then
                ostr.DepositorMiddleName = p(15)
            End If
            If p.Length > 16 Then
                ostr.DepositorLastName = p(16)
            End If
            If p.Length > 17 Then
                ostr.DepositorSuffix = p(17)
            End If
            If p.Length > 18 Then
                ostr.DepositorAddress = p(18)
            End If
            If p.Length > 19 Then
                ostr.DepositorCity = p(19)
            End If
            If p.Length > 20 Then
                ostr.DepositorState = p(20)
            End If
            If p.Length > 21 Then
                ostr.DepositorZIP = p(21)
            End If
            If p.Length > 22 Then
                ' A numeric code is mapped onto DepositSources, where 0 is NotSpecified, 1 is
                ' WebDeposit and 2 is IVR. A line without this field counts as NotSpecified, so
                ' its receipt is never queued.
                Dim source As Integer = CInt(p(TFKioskTransFormat.Source))
                ostr.Source = source
            Else
                ostr.Source = DepositSources.NotSpecified
            End If

            ' A missing GUID field becomes empty, and that skips the resident GUID check.
            If p.Length > 23 Then
                ostr.GuidRef = p(23)
            Else
                ostr.GuidRef = String.Empty
            End If

        Catch ex As Exception
            Throw New Exception("GC Validation: GC Parse Error", ex)
        End Try
        Return ostr
    End Function
    ''' <summary>
    ''' Only version 1 is accepted. A non-integer version or any other number fails, and the failure
    ''' is wrapped as a header parsing error. A version 1 header with fewer than three fields is
    ''' accepted without further checks.
    ''' </summary>
    Private Function ParseTFKioskTransHeader(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim p() As String

        Try
            p = Line.Split(";")

            Dim IDFile As String = CStr(p(TFKioskTransHeader.VERSION))

            _Version = Integer.Parse(IDFile)

            Select Case CLng(IDFile)
                Case 1
                    If p.GetUpperBound(0) < TFKioskTransHeader.SITECODE Then
                        Exit Function
                    End If
                Case Else
                    Throw New Exception("GC Validation: Invalid File Version")
            End Select

        Catch ex As Exception
            Throw New Exception("GC Validation: Header parsing error", ex)
        End Try
    End Function

    ''' <summary>
    ''' Raised once for each booked deposit, inside the database transaction and before the commit.
    ''' </summary>
    Public Event GiftCardTransaction(ByVal TransactionID As Integer)
End Class
