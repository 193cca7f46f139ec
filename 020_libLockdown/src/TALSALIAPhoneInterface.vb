' Wraps REST calls to the phone debit-time service: refunds, purchases, releases and roster
' synchronisation. Each method builds its own service client and reads the settings it needs from
' GlobalSettings.UserOptions. The refund methods write local records inside a database
' transaction. That transaction is committed only on the paths where the remote call reports
' success. Results go back to callers as numeric response codes, and the refund methods log
' failures instead of throwing.
Imports System.ServiceModel

Public Class TALSALIAPhoneInterface

    ''' <summary>
    ''' A FinancialInterface record is created inside the joined transaction first, because its Guid
    ''' is sent as the refund identifier. On Success the record is processed and committed;
    ''' otherwise it is rolled back. If an exception occurs before the status is read, rc keeps its
    ''' default value of zero.
    ''' </summary>
    Public Shared Function InmateRefund(ByVal Inmate As FinancialEntity) As Integer

        Dim restful As New ImportExport.TALSALIARestService
        Dim npt As New FinancialInterface
        Dim rc As libLockdown.TALSALIADebitTimeProxy.TALSALIAResponseCodes

        Try
            ' Begin the Transaction against the Database
            GlobalSettings.Database.JoinTransaction()

            npt.Type = FinancialInterface.FinancialInterfaceTypes.TALSALIADebitRefund
            npt.EntityID = Inmate.EntityID
            npt.DBNew()

            Dim response As TALSALIADebitTimeProxy.TALSALIARefundResponse = restful.RefundInmate(GlobalSettings.UserOptions.ExportSiteCode,
                                                                                       TALSALIADebitTimeProxy.TALSALIAProducts.PIN_DEBIT_PHONE_TIME,
                                                                                       npt.Guid, Inmate.ResidentIDString)

            rc = CType(response.statusCode, libLockdown.TALSALIADebitTimeProxy.TALSALIAResponseCodes)

            If response.statusCode = TALSALIADebitTimeProxy.TALSALIAResponseCodes6.Success Then
                npt.ProcessTransaction(False, False)

                ' Commit the Transaction
                GlobalSettings.Database.CommitTransaction()
            Else
                EventLogEntry(GetType(TALSALIAPhoneInterface), String.Format("TALSALIA Debit Refund failed with Status Code: {0}, and Error: {1}", response.statusCode, response.message), EventLogType.Error)
                GlobalSettings.Database.RollbackTransaction()
            End If
        Catch ex As Exception
            EventLogEntry(GetType(TALSALIAPhoneInterface), "TALSALIA Debit Refund failed with the following exception: " & ex.Message, EventLogType.Error)
            GlobalSettings.Database.RollbackTransaction()
        End Try

        Return rc

    End Function

    ''' <summary>
    ''' Uses the phone order ID or the resident ID string, depending on the UsePhoneOrderID option.
    ''' The code comes from FailureResponse when one is present, and from the response otherwise.
    ''' Local bookkeeping happens only when the refund succeeds with a positive refundAmount. Any
    ''' exception, including one rethrown from the database block, returns Failure.
    ''' </summary>
    Public Shared Function RefundPhoneDebitTime(ByVal Entity As FinancialEntity) As Integer

        Dim restful As New ImportExport.TALSALIARestService
        Dim rc As libLockdown.TALSALIADebitTimeProxy.TALSALIAResponseCodes = libLockdown.TALSALIADebitTimeProxy.TALSALIAResponseCodes.Failure

        Dim residentId As String = ""
        If GlobalSettings.UserOptions.UsePhoneOrderID Then
            residentId = Entity.PhoneOrderID
        Else
            residentId = Entity.ResidentIDString
        End If

        Try
            '...this refunds all debit to inmate call account
            '...credit refund for inmate's debit balance still needs to be done, in case customer service has left a balance

            Dim refundGuid As Guid = Guid.NewGuid()

            Dim talsaliaRefundResponse As TALSALIADebitTimeProxy.TALSALIARefundResponse = restful.RefundInmate(GlobalSettings.UserOptions.ExportSiteCode,
                                                                                                libLockdown.TALSALIADebitTimeProxy.TALSALIAProducts.PIN_DEBIT_PHONE_TIME,
                                                                                                refundGuid, residentId)
            rc = If(IsNothing(talsaliaRefundResponse.FailureResponse), talsaliaRefundResponse.statusCode, talsaliaRefundResponse.FailureResponse.statusCode)

            If talsaliaRefundResponse.statusCode = TALSALIADebitTimeProxy.TALSALIAResponseCodes6.Success AndAlso (talsaliaRefundResponse.refundAmount > 0) Then
                'complete a transfer back to the facility bank from debit bank, for the refund amount

                Try
                    GlobalSettings.Database.JoinTransaction()
                    ' The money moves from the site fund named by the PhoneCardFund option to the
                    ' resident; refundAmount is multiplied by 100, so a refund of 12 is billed as
                    ' 1200.
                    Dim fromfund As FinancialEntity = GlobalSettings.SiteFunds.Find(CType(GlobalSettings.UserOptions.PhoneCardFund, Long))
                    Dim transid As Long = fromfund.BillInternal(Nothing, Entity, talsaliaRefundResponse.refundAmount * 100, "Phone Time Refund", Transaction.BillTypeEnum.PhoneTimeRefund, 0)

                    ' A transaction ID above zero means BillInternal succeeded; the refund Guid is
                    ' then stored in "D" format (hyphenated) next to the transaction ID, and a
                    ' FinancialInterface record links that transaction.
                    If transid > 0 Then
                        'finally, insert a InterfaceTransaction record to track refund

                        Dim interfacetrans As New InterfaceTransactionDetail
                        interfacetrans.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.TALSALIAPhoneInterface
                        interfacetrans.InterfaceTransactionID = refundGuid.ToString("D")
                        interfacetrans.TransactionID = transid
                        interfacetrans.DBNew()

                        Dim finint As New FinancialInterface With {
                            .TransactionID = transid,
                            .Type = FinancialInterface.FinancialInterfaceTypes.TALSALIADebitRefund
                        }
                        finint.DBNew()
                    Else
                        'transaction failed
                        rc = TALSALIADebitTimeProxy.TALSALIAResponseCodes.Failure
                    End If
                    ' The commit runs even when transid is zero or less; in that case nothing was
                    ' inserted and rc has already been set to Failure.
                    GlobalSettings.Database.CommitTransaction()

                Catch ex As Exception
                    GlobalSettings.Database.RollbackTransaction()
                    Throw
                End Try
            End If
        Catch ex As Exception
            rc = TALSALIADebitTimeProxy.TALSALIAResponseCodes.Failure
            EventLogEntry(GetType(TALSALIAPhoneInterface), "TALSALIA Debit Refund Error: " & ex.Message, EventLogType.Error)
        End Try

        Return rc

    End Function

    ''' <summary>
    ''' TransactionGuid must be a valid Guid string, or New Guid throws FormatException, which is
    ''' not caught here. The purchase is always dated today and marked as a credit card payment,
    ''' with Amount passed through unchanged.
    ''' </summary>
    Public Shared Function PurchasePhoneTime(Inmate As FinancialEntity, Amount As Long, TransactionGuid As String) As Integer

        Dim refund As New libLockdown.ImportExport.TALSALIARestService
        Return CType(refund.PurchasePINDebit(GlobalSettings.UserOptions.ExportSiteCode, TALSALIADebitTimeProxy.TALSALIAProducts.PIN_DEBIT_PHONE_TIME,
                                             New Guid(TransactionGuid),
                                              DateTime.Today, Inmate.ResidentIDString, Amount, TALSALIADebitTimeProxy.PaymentMethod.CREDIT_CARD).statusCode, libLockdown.TALSALIADebitTimeProxy.TALSALIAResponseCodes)

    End Function

    ''' <summary>
    ''' Sends a one-item list. The status is read from the nested failure payload when
    ''' FailureResponse is present, and from the normal response otherwise.
    ''' </summary>
    Public Shared Function ReleaseInmate(Inmate As FinancialEntity, transactionId As Long) As libLockdown.TALSALIADebitTimeProxy.TALSALIAResponseCodes

        Dim refund As New libLockdown.ImportExport.TALSALIARestService

        Dim releaseInmatesResponse As TALSALIADebitTimeProxy.TALSALIAReleaseInmatesResponse = refund.ReleaseInmates(GlobalSettings.UserOptions.ExportSiteCode, New List(Of FinancialEntity) From {Inmate}, transactionId)

        If IsNothing(releaseInmatesResponse.FailureResponse) Then
            Return CType(releaseInmatesResponse.response.statusCode, TALSALIADebitTimeProxy.TALSALIAResponseCodes)
        Else
            Return CType(releaseInmatesResponse.FailureResponse.response.output.payload.statusCode, TALSALIADebitTimeProxy.TALSALIAResponseCodes)
        End If
    End Function

    ''' <summary>
    ''' Sends every active resident in a single roster call and returns the service response
    ''' unchanged.
    ''' </summary>
    Public Shared Function SynchronizeAccounts() As TALSALIADebitTimeProxy.TALSALIARosterSyncResponse

        Dim al As New FinancialEntityList
        al.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

        Dim refund As New libLockdown.ImportExport.TALSALIARestService
        Return refund.RosterSync(GlobalSettings.UserOptions.ExportSiteCode, al.ToList)

    End Function

End Class
