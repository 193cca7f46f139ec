' Imports money-order deposits from semicolon-separated lines holding a remote transaction ID, a
' resident ID, a money-order number and an amount. Each line is parsed, its amount is checked, and
' its resident is looked up. The line is then checked against three rules: it must not already be
' imported, the resident must not be closed when the site option forbids that, and the resident
' must have no money-receipt restriction. A failing line is reported through the kiosk
' notification service, with mail as a fallback. A passing line posts a cash receipt, queues it
' for export and writes an interface-detail row, all in one database transaction.
Imports libLockdown.modMisc
Imports System.Text

Public Class AlvoZaMoneyOrderDepositIO
    Inherits TFFileFromString

    Private _Residents As New FinancialEntityList

    Private _Line As ImportLine

    Private _InterfaceTransactions As New InterfaceTransactionDetailList
    Private _InterfaceTransaction As InterfaceTransactionDetail

    Public Event ImportComplete()

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim Resident As FinancialEntity
        Dim strLine() As String

        ' When a line has fewer than four fields the parser returns Nothing, which for this
        ' structure means every field is Nothing. IsNumeric(Nothing) is False, so such a line
        ' fails on the amount check below.
        Dim tfl As ImportLine = ParseTFKioskTransLine(Line, LineNumber)

        If Not IsNumeric(tfl.Amount) Then
            Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric transaction amount.")
        End If

        ' The resident ID string is not trimmed. If several residents match, only the first is
        ' used.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, tfl.InmateID)
        If _Residents.Count < 1 Then
            Throw New Exception("Line " & LineNumber.ToString & " missing resident.")
        Else
            Resident = _Residents(0)
        End If

        ' The reason carries the import date, not a date read from the file.
        Dim Reason As String = "Money Order Deposit " & tfl.MoneyOrderNumber & " on " & DateNow.ToShortDateString

        'check if it has already been imported
        Dim proceed As Boolean = True
        Dim errmsg As New StringBuilder
        ' The interface-detail row written further down is the marker this check looks for. Rows
        ' are first matched by remote ID and then kept only when they carry the money-order
        ' interface code, so the same remote ID from another interface does not block the deposit.
        _InterfaceTransactions.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceTransactionID, tfl.RemoteTransID)
        _InterfaceTransactions.ActivateFilter("InterfaceCode = " & CInt(InterfaceTransactionDetail.InterfaceCodes.LockdownMoneyOrders), "", DataViewRowState.CurrentRows)
        If _InterfaceTransactions.Count > 0 Then
            proceed = False
            errmsg.Append("The money order " & tfl.MoneyOrderNumber & " has already been imported." & vbCrLf)
        End If

        ' This check applies only when the site option is on. It also writes an event-log error,
        ' which the restriction check below does not do.
        If GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents AndAlso Not Resident.IsActive Then
            EventLogEntry(Me.GetType, "Inmate " & Resident.DisplayNameID & " is closed and received a Money Order deposit " & tfl.MoneyOrderNumber, EventLogType.Error)
            errmsg.Append("Inmate " & Resident.DisplayNameID & " is closed and received a Money Order deposit " & tfl.MoneyOrderNumber & "." + vbCrLf)
            proceed = False
        End If
        If Not Resident.IsAllowed(FinancialEntity.RestrictableTasks.MoneyReceipts) Then
            proceed = False
            errmsg.Append("Inmate " & Resident.DisplayNameID & " has a no money receipts restriction and received a Money Order deposit " & tfl.MoneyOrderNumber & "." + vbCrLf)
        End If

        ' All failed checks are gathered into one message. A closed and restricted resident with
        ' an already-imported money order yields three lines in a single notification.
        If Not proceed Then
            SendErrorEmail(errmsg.ToString)
        Else
            ' The receipt, the export record and the interface marker commit or roll back
            ' together. A failure is reported rather than rethrown, so this method still returns
            ' normally.
            Try
                GlobalSettings.Database.JoinTransaction()
                Dim TransStartTime As DateTime = DateNow()
                Dim TransEndTime As DateTime = DateNow()
                Dim PostToPrinter As Boolean = True
                Dim PrinterName As String = String.Empty
                Dim ReceiptImage As String = String.Empty
                Dim TransactionID As Integer

                TransactionID = Resident.CashReceipt(GlobalSettings.Database, Nothing, tfl.Amount, Reason, Transaction.AddTypeEnum.MoneyOrder, TransStartTime, TransEndTime, "", 0, 0, False, Nothing, "", GlobalSettings.CashDrawer.CashDrawerID, Nothing, 0)
                CactasExport.IfEnabled_StoreForProcessing(TransactionID, Resident, FinancialInterface.FinancialInterfaceTypes.CACTASExport_Cash_MO)

                _InterfaceTransaction = _InterfaceTransactions.NewInterfaceTransactionDetail
                _InterfaceTransaction.InterfaceTransactionID = tfl.RemoteTransID
                _InterfaceTransaction.TransactionID = TransactionID
                _InterfaceTransaction.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.LockdownMoneyOrders
                _InterfaceTransaction.DBNew(Nothing)

                GlobalSettings.Database.CommitTransaction()
            Catch ex As Exception
                GlobalSettings.Database.RollbackTransaction()
                Me.SendErrorEmail("Problem processing the money order deposit for " & tfl.MoneyOrderNumber & vbCrLf & vbCrLf & ex.ToString)
            End Try
        End If
    End Function

    Protected Overrides Function BeforeImport() As String
        Return Nothing
    End Function
    ''' <summary>
    ''' The function only raises ImportComplete and returns no value.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function

    Private Function ParseTFKioskTransLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim strLine() As String = Line.Split(";")

        ' An upper bound below 3 means fewer than four fields. Extra fields are ignored.
        If strLine.GetUpperBound(0) < 3 Then
            Return Nothing
        End If

        Dim il As New ImportLine
        ' Only the remote ID is trimmed, so spaces in the other fields are kept.
        il.RemoteTransID = strLine(0).Trim
        il.InmateID = strLine(1)
        il.MoneyOrderNumber = strLine(2)
        il.Amount = strLine(3)

        Return il
    End Function

    Private Structure ImportLine
        Dim RemoteTransID As String
        Dim InmateID As String
        Dim MoneyOrderNumber As String
        Dim Amount As String
    End Structure

    ''' <summary>
    ''' Documents the field positions; the parser uses literal indexes and does not read this enum.
    ''' </summary>
    Public Enum TFMoneyOrderLineFormat
        RemoteTransID = 0
        InmateID = 1
        MoneyOrderNumber = 2
        Amount = 3
    End Enum

    ''' <summary>
    ''' Tries the kiosk service first. When its call returns False, the message is sent by mail
    ''' instead. Any exception, including one from building the service, is written to the event log
    ''' and is not rethrown, so a notification failure never stops the import.
    ''' </summary>
    Private Sub SendErrorEmail(ByVal Message As String)
        Try
            Dim webSvc As IAlvoZaKioskService = ServiceWrappers.GetAlvoZaKioskService()

            Dim _mailto As String
            Dim _subject As String
            Dim _message As String

            _mailto = GlobalSettings.UserOptions.TFSupportEmail
            _subject = "Problem Importing Money Order Transaction"
            _message = "Site: " & GlobalSettings.Site.Name & ", Facility Card Code: " & GlobalSettings.UserOptions.CreditCardSiteCode & ", " &
                "Deposit Received " & DateToday().ToShortDateString() & vbNewLine & vbNewLine &
                Message

            If webSvc.TFNotification(GlobalSettings.UserOptions.AlvoZaKioskServiceToken, _mailto, _subject, _message) Then
                EventLogEntry(Me.GetType, "Notified Lanlalin of the transaction, no further action needs to be taken.", EventLogType.Information)
            Else
                'Send Error Notifications through email.
                EMail.SendMailTF(GlobalSettings.UserOptions.TFSupportEmail, _subject, _message, False, "")
                EventLogEntry(Me.GetType, "Notified Lanlalin of the transaction, no further action needs to be taken.", EventLogType.Information)
            End If
        Catch ex As Exception
            EventLogEntry(Me.GetType, "Failed to send Money Order Deposit error notification: " & ex.ToString, EventLogType.Error)
        End Try
    End Sub

End Class
