' Contract for the settlement upload and batch-import check that FacilityAchWrapper forwards to
' its service, adding the service password and answer components.
Imports libLockdown.FacilityAch

Public Interface IFacilityAchService : Inherits ITokenManager

    Function UploadSettlement(SourceAccount As String,
                        SourceRouting As String,
                        DestinationAccount As String,
                        DestinationRouting As String,
                        Amount As Integer,
                        DatePosted As Date,
                        Type As TransTypes,
                        SettlementGuid As Guid,
                        TransactionID As Integer) As UploadSettlementResponse

    ''' <summary>
    ''' Amount in UploadSettlement is an Integer, so the caller must convert any fractional value
    ''' before calling.
    ''' </summary>
    Function BatchImported(BatchGuid As Guid) As Boolean

End Interface
