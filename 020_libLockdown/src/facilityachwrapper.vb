' Adapts the FacilityAch1 client to IFacilityAchService. Both calls prepend the fixed
' ServicePassword, append answer components built from the WSTokenManager base's Creds, and return
' the client's result unchanged.
Imports libLockdown.FacilityAch

Public Class FacilityAchWrapper
    Inherits WSTokenManager
    Implements IFacilityAchService

    ''' <summary>
    ''' Compiled in as a constant and sent as the first argument of both service calls, so changing
    ''' it requires a rebuild.
    ''' </summary>
    Private Const ServicePassword As String = "<service-password>"

    Private _WS As FacilityAch1

    Public Sub New(Client As FacilityAch1, LockdownTransferAccessToken As String, EmailSiteCode As Integer)
        MyBase.New(LockdownTransferAccessToken, EmailSiteCode)
        _WS = Client
    End Sub

    Public Function UploadSettlement(SourceAccount As String,
                                     SourceRouting As String,
                                     DestinationAccount As String,
                                     DestinationRouting As String,
                                     Amount As Integer,
                                     DatePosted As Date,
                                     Type As TransTypes,
                                     SettlementGuid As Guid,
                                     TransactionID As Integer) As UploadSettlementResponse Implements IFacilityAchService.UploadSettlement
        ' Arguments keep the interface order between ServicePassword and the answer components;
        ' FacilityAch.AnswerComponents is the same type that BatchImported reaches through the
        ' imported namespace.
        Return _WS.UploadSettlement(ServicePassword, SourceAccount, SourceRouting, DestinationAccount, DestinationRouting, Amount, DatePosted, Type, SettlementGuid, TransactionID, GetServiceAnswerComponents(Of FacilityAch.AnswerComponents)(Creds))
    End Function

    Public Function BatchImported(BatchGuid As Guid) As Boolean Implements IFacilityAchService.BatchImported
        Return _WS.BatchImported(ServicePassword, BatchGuid, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function

End Class
