' Implements ICollectCommissaryService over a CollectCommissary SOAP client, appending an
' answer-components object to every request. The WSTokenManager base is built from the transfer
' access token and email site code; each method calls GetServiceAnswerComponents(Of
' CollectCommissaryWS.AnswerComponents) on Creds and passes the result as the last argument, while
' ApiKey and the facility and invoice values come from the caller. Most methods work on a
' FacilityCode and an InvoiceRef Guid; the invoice-reference methods take a LockdownReference Guid
' instead.
Imports log4net
Imports libLockdown.CollectCommissaryWS
Public Class CollectCommissaryServiceWrapper
    Inherits WSTokenManager
    Implements ICollectCommissaryService
    ''' <summary>
    ''' Set once by the constructor and shared by every call.
    ''' </summary>
    Private _WS As CollectCommissaryWS.CollectCommissary

    Public Sub New(Client As CollectCommissaryWS.CollectCommissary, LockdownTransferAccessToken As String, EmailSiteCode As Integer)
        MyBase.New(LockdownTransferAccessToken, EmailSiteCode)
        Me._WS = Client
    End Sub
    Public Function GetBatchStatus(ApiKey As String, FacilityCode As String, InvoiceRef As Guid) As CollectCommissaryWS.GetBatchStatusResponse Implements ICollectCommissaryService.GetBatchStatus
        ' GetServiceAnswerComponents is called again on every request; nothing from it is kept in
        ' this class.
        Return _WS.GetBatchStatus(ApiKey, FacilityCode, InvoiceRef, GetServiceAnswerComponents(Of CollectCommissaryWS.AnswerComponents)(Creds))
    End Function

    Public Function GetHoldBalances(ApiKey As String, FacilityCode As String, InvoiceRef As Guid) As CollectCommissaryWS.GetHoldBalancesResponse Implements ICollectCommissaryService.GetHoldBalances
        Return _WS.GetHoldBalances(ApiKey, FacilityCode, InvoiceRef, GetServiceAnswerComponents(Of CollectCommissaryWS.AnswerComponents)(Creds))
    End Function

    Public Function SettleHolds(ApiKey As String, Request As CollectCommissaryWS.SettleHoldsRequest) As CollectCommissaryWS.SettleHoldsResponse Implements ICollectCommissaryService.SettleHolds
        Return _WS.SettleHolds(ApiKey, Request, GetServiceAnswerComponents(Of CollectCommissaryWS.AnswerComponents)(Creds))
    End Function

    Public Function TriggerHolds(ApiKey As String, FacilityCode As String, InvoiceRef As Guid, GuidsToPost() As Guid, AllEligibleResidentsForWebCommissary() As Guid, FacilityProductList() As CollectCommissaryProduct) As TriggerHoldsResponse Implements ICollectCommissaryService.TriggerHolds
        ' GuidsToPost, AllEligibleResidentsForWebCommissary and FacilityProductList go to the
        ' service as given; the wrapper neither checks nor merges them.
        Return _WS.TriggerHolds(ApiKey, FacilityCode, InvoiceRef, GuidsToPost, AllEligibleResidentsForWebCommissary, FacilityProductList, GetServiceAnswerComponents(Of CollectCommissaryWS.AnswerComponents)(Creds))
    End Function

    Public Function UploadReceiptData(ApiKey As String, FacilityCode As String, InvoiceRef As Guid, ReceiptData() As ReceiptData, CurrentProducts() As String) As UploadReceiptDataResponse Implements ICollectCommissaryService.UploadReceiptData
        ' CurrentProducts goes as plain strings alongside the receipts; UploadCreditData below
        ' takes the same ReceiptData type with no product list.
        Return _WS.UploadReceiptData(ApiKey, FacilityCode, InvoiceRef, ReceiptData, CurrentProducts, GetServiceAnswerComponents(Of CollectCommissaryWS.AnswerComponents)(Creds))
    End Function

    Public Function UploadCreditData(ApiKey As String, FacilityCode As String, InvoiceRef As Guid, ReceiptData() As ReceiptData) As UploadCreditDataResponse Implements ICollectCommissaryService.UploadCreditData
        Return _WS.UploadCreditData(ApiKey, FacilityCode, InvoiceRef, ReceiptData, GetServiceAnswerComponents(Of CollectCommissaryWS.AnswerComponents)(Creds))
    End Function

    Public Function GetSettleHoldFailures(ApiKey As String, FacilityCode As String, InvoiceRef As Guid) As GetSettleHoldFailuresResponse Implements ICollectCommissaryService.GetSettleHoldFailures
        Return _WS.GetSettleHoldFailures(ApiKey, FacilityCode, InvoiceRef, GetServiceAnswerComponents(Of CollectCommissaryWS.AnswerComponents)(Creds))
    End Function

    Public Function UploadOnsiteInvoiceReference(ApiKey As String, LockdownReference As Guid, OnsiteReference As String) As UploadInvoiceReferenceResponse Implements ICollectCommissaryService.UploadOnsiteInvoiceReference
        Return _WS.UploadOnsiteInvoiceReference(ApiKey, LockdownReference, OnsiteReference, GetServiceAnswerComponents(Of CollectCommissaryWS.AnswerComponents)(Creds))
    End Function

    Public Function UploadOffsiteInvoiceReference(ApiKey As String, LockdownReference As Guid, OnsiteReference As String) As UploadInvoiceReferenceResponse Implements ICollectCommissaryService.UploadOffsiteInvoiceReference
        ' Same parameters and response type as the onsite upload; only the service operation
        ' differs, so the two are easy to swap unnoticed.
        Return _WS.UploadOffsiteInvoiceReference(ApiKey, LockdownReference, OnsiteReference, GetServiceAnswerComponents(Of CollectCommissaryWS.AnswerComponents)(Creds))
    End Function

    Public Function ClearInvoiceReference(ApiKey As String, LockdownReference As Guid) As UploadInvoiceReferenceResponse Implements ICollectCommissaryService.ClearInvoiceReference
        ' Takes only the LockdownReference, with no onsite or offsite value, and returns the same
        ' response type as the uploads.
        Return _WS.ClearInvoiceReference(ApiKey, LockdownReference, GetServiceAnswerComponents(Of CollectCommissaryWS.AnswerComponents)(Creds))
    End Function
End Class
