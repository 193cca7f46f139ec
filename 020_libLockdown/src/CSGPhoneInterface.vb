' Connects resident accounts to a remote debit-time phone service for phone-time purchases and
' refunds, balance-driven refunds and resident synchronisation. Each operation creates a
' CSGRestService and calls it with the resident's PhoneInterfaceResidentID. Remote replies are
' turned into a WSCallResponse, whose Response value and Message callers act on. Refund paths post
' money locally, either through the phone card fund or through a FinancialInterface record. That
' posting is wrapped in GlobalSettings.Database JoinTransaction, CommitTransaction and
' RollbackTransaction, so a thrown exception rolls the local work back.
Imports libLockdown.ImportExport
Imports libLockdown.Transaction

Public Class CSGPhoneInterface

    ''' <summary>
    ''' Result of a remote call: Response classifies the outcome and Message carries the service
    ''' text or a locally built explanation.
    ''' </summary>
    Public Class WSCallResponse
        Public Enum Responses
            Success
            Failure
            Duplicate
            Overage
        End Enum

        Public Response As Responses
        Public Message As String
    End Class
    ''' <summary>
    ''' TransAmount is in cents and is sent as dollars, e.g. 1250 becomes 12.50. PurchaseDebittime
    ''' throws only when the reply or its status is missing, so every other status is classified
    ''' here and nothing is posted locally.
    ''' </summary>
    Public Function PurchaseDebitTime(ByVal Resident As FinancialEntity, ByVal TransAmount As Integer, ByVal TransID As Long, ByVal TransDate As Date) As WSCallResponse
        Dim Result As New WSCallResponse
        'Call CSG Debit Time Auth Purchase Method
        Dim CSGRestRequester As New CSGRestService
        Dim ResidentId As String = Resident.PhoneInterfaceResidentID
        Dim response = CSGRestRequester.PurchaseDebittime(ResidentId, TransID, Decimal.Parse(TransAmount) / Decimal.Parse(100), TransDate)

        ' Status is compared case-insensitively. Error replies are sorted by keywords in the
        ' message, with "duplicate" checked before "maximum". Anything else, including an error
        ' with no message, becomes Failure.
        If (response.status.ToLower() = "success") Then
            Result.Response = WSCallResponse.Responses.Success
            Result.Message = response.message
        ElseIf (response.status.ToLower() = "error" AndAlso response.message IsNot Nothing AndAlso response.message.ToLower().Contains("duplicate")) Then
            Result.Response = WSCallResponse.Responses.Duplicate
            Result.Message = response.message
        ElseIf (response.status.ToLower() = "error" AndAlso response.message IsNot Nothing AndAlso response.message.ToLower().Contains("maximum")) Then
            Result.Response = WSCallResponse.Responses.Overage
            Result.Message = response.message
        Else
            Result.Response = WSCallResponse.Responses.Failure
            Result.Message = response.status & If(response.message IsNot Nothing, " : " & response.message, "")
        End If

        Return Result
    End Function

    ''' <summary>
    ''' TransactionID is ByRef. It receives the local refund transaction ID on success, is set to 0
    ''' on any exception, and is left untouched when nothing is posted.
    ''' </summary>
    Public Function RefundDebitTime(ByVal Resident As FinancialEntity, ByVal InterfaceTransID As Integer, ByVal FinancialTransactionID As Integer, ByRef TransactionID As Integer, ByVal TransDate As Date) As WSCallResponse

        Dim Result As New WSCallResponse
        Dim RefundDebittimeResponse As New libLockdown.CSGDebitTimeProxy.CSGRefundDebittimeAPIResponse
        'Call CSG Debit Time Auth Refund Method

        Try


            Dim CSGRestRequester As New CSGRestService
            Dim ResidentId As String = Resident.PhoneInterfaceResidentID
            ' The refund is posted from the fund named by the PhoneCardFund option. Without that
            ' fund no remote call is made and Failure is returned.
            Dim PhoneFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund)
            If PhoneFund IsNot Nothing Then


                ResidentId = Resident.PhoneInterfaceResidentID
                Try
                    GlobalSettings.Database.JoinTransaction()
                    ' RefundDebittime throws for any status other than success, so such replies
                    ' land in the Catch below, which rolls back and reports Failure.
                    RefundDebittimeResponse = CSGRestRequester.RefundDebittime(ResidentId, FinancialTransactionID, TransDate)


                    ' amount_refunded is in dollars and is posted in cents, e.g. 3.25 becomes 325,
                    ' through PhoneFund.BillInternal with the resident as the other party.
                    If (RefundDebittimeResponse.status.ToLower() = "success" AndAlso RefundDebittimeResponse.amount_refunded > 0) Then
                        'Create Financial Transaction and return ID value to import mechanism.
                        TransactionID = PhoneFund.BillInternal(Nothing, Resident, Long.Parse(CDbl(RefundDebittimeResponse.amount_refunded) * 100), "Phone Time Refund", Transaction.BillTypeEnum.PhoneTimeRefund,
                                                               0, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0)

                        If TransactionID > 0 Then
                            Result.Response = WSCallResponse.Responses.Success
                            Result.Message = RefundDebittimeResponse.message
                        Else
                            Result.Response = WSCallResponse.Responses.Failure
                            Result.Message = "Failed to create Phone Time Refund in Lockdown"
                        End If

                    ElseIf RefundDebittimeResponse.status.ToLower() = "success" AndAlso Not Long.Parse(CDbl(RefundDebittimeResponse.amount_refunded) * 100) > 0 Then
                        Result.Response = WSCallResponse.Responses.Success
                        Result.Message = "Interface completed because refund amount was $0."
                    ElseIf (RefundDebittimeResponse.message.ToLower() = "error" And RefundDebittimeResponse.message.ToLower().Contains("duplicate")) Then
                        Result.Response = WSCallResponse.Responses.Duplicate
                        Result.Message = RefundDebittimeResponse.message
                    Else
                        Result.Response = WSCallResponse.Responses.Failure
                        Result.Message = RefundDebittimeResponse.message
                    End If

                    ' The commit runs for every classified outcome, not only success.
                    GlobalSettings.Database.CommitTransaction()
                Catch ex As Exception
                    GlobalSettings.Database.RollbackTransaction()
                    Result.Response = WSCallResponse.Responses.Failure
                    If RefundDebittimeResponse IsNot Nothing Then
                        Result.Message = "Exception thown in CSG Refund Debit Time WS call" & RefundDebittimeResponse.message
                    Else
                        Result.Message = "Exception thown in CSG Refund Debit Time WS call"
                    End If
                    TransactionID = 0
                    EventLogEntry(Me.GetType, "CSG Debit Refund Error: " & ex.Message, EventLogType.Error)
                End Try
            Else
                Result.Response = WSCallResponse.Responses.Failure
                Result.Message = "CSG Debit Refund Error: Phone Card Fund not set."
                EventLogEntry(Me.GetType, "CSG Debit Refund Error: Phone Card Fund not set.", EventLogType.Error)
            End If
        Catch ex As Exception
            Result.Response = WSCallResponse.Responses.Failure
            Result.Message = "Exception thown in CSG Refund Debit Time."
            EventLogEntry(Me.GetType, "CSG Debit Refund Error: " & ex.Message, EventLogType.Error)
            TransactionID = 0
        End Try


        Return Result
    End Function

    ''' <summary>
    ''' Reads the resident's remaining phone balance and, when it is positive, saves a debit-refund
    ''' FinancialInterface record and processes it at once. Returns True for a completed refund or a
    ''' zero balance and False for a negative balance or an incomplete record. Throws when the
    ''' balance call fails or processing throws.
    ''' </summary>
    Public Function GetRefund(ByVal Resident As FinancialEntity) As Boolean

        Dim CSGRestRequester As New CSGRestService
        Dim ResidentId As String = Resident.PhoneInterfaceResidentID
        Dim response = CSGRestRequester.ResidentBalance(ResidentId)

        If (response.status.ToLower() <> "success") Then
            Throw New Exception("CSG get resident balance failed")
        End If

        ' The balance arrives as a dollar string and is rounded to cents, e.g. "4.56" becomes 456.
        ' Math.Round on a Decimal rounds halves to even.
        Dim RefundAmount As Integer = CInt(Math.Round(Decimal.Parse(response.balance) * 100D))

        If RefundAmount > 0 Then


            Dim FinancialInt As FinancialInterface = New FinancialInterface

            Try
                GlobalSettings.Database.JoinTransaction()
                ' Type and EntityID are set before DBNew saves the record. ProcessTransaction runs
                ' in the same database transaction, which is rolled back and rethrown on any
                ' exception.
                FinancialInt.DoImmediateTFUpload = False
                FinancialInt.Type = FinancialInterface.FinancialInterfaceTypes.CSGDebitRefund
                FinancialInt.EntityID = CInt(Resident.EntityID)
                FinancialInt.DBNew(Nothing)
                FinancialInt.ProcessTransaction(True, True)
                GlobalSettings.Database.CommitTransaction()
            Catch ex As Exception
                GlobalSettings.Database.RollbackTransaction()
                Throw
            End Try

            If Not FinancialInt.IsComplete Then
                Return False
            End If

            Return True
        ElseIf RefundAmount = 0 Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Pushes every active resident to the service. Returns an empty string when the option is off
    ''' or every sync succeeds, otherwise one error line per failed resident.
    ''' </summary>
    Public Function SynchronizeAccounts() As String
        Dim result As String = String.Empty
        If GlobalSettings.UserOptions.CSGDebitInterfaceSyncResidentsEnabled Then
            'Get active resident financial entity list
            Dim FinancialEntityList As New FinancialEntityList()
            FinancialEntityList.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

            Dim CSGRestRequester As New CSGRestService()
            result = CSGRestRequester.SyncResidents(FinancialEntityList.ToList())
        End If
        Return result
    End Function
    ''' <summary>
    ''' Single-resident form of SynchronizeAccounts under the same option, returning that resident's
    ''' error text or an empty string.
    ''' </summary>
    Public Function SynchronizeAccount(Resident As FinancialEntity) As String
        Dim result As String = String.Empty

        If GlobalSettings.UserOptions.CSGDebitInterfaceSyncResidentsEnabled Then
            Dim CSGRestRequester As New CSGRestService()
            result = CSGRestRequester.SyncResident(Resident)
        End If

        Return result
    End Function
End Class
