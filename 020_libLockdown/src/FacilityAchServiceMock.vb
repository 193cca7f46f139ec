''' <summary>
''' Implements IFacilityAchService by returning fixed results: every settlement upload reports
''' success and every batch reports as imported, whatever arguments are passed.
''' </summary>
Public Class FacilityAchServiceMock
    Implements IFacilityAchService

    Public Function UploadSettlement(SourceAccount As String, SourceRouting As String, DestinationAccount As String, DestinationRouting As String, Amount As Integer, DatePosted As Date, Type As FacilityAch.TransTypes, SettlementGuid As Guid, TransactionID As Integer) As FacilityAch.UploadSettlementResponse Implements IFacilityAchService.UploadSettlement
        ' None of the arguments are read; the response sets only Response, leaving other fields at
        ' their defaults.
        Dim result As New FacilityAch.UploadSettlementResponse With {.Response = FacilityAch.Responses.Success}

        Return result
    End Function

    Public Function BatchImported(BatchGuid As Guid) As Boolean Implements IFacilityAchService.BatchImported
        ' True even for Guid.Empty or a batch never uploaded.
        Return True
    End Function
End Class
