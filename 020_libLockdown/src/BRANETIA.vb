' Sends a fetch query to the inmate web service at the endpoint the caller gives and logs only how
' many inmates came back; the returned records are not otherwise used.
Imports libLockdown.BRANETIAWebReference


Public Class BRANETIA

#Region "test 1"
    Public Sub Import(ByVal FetchXML As String, ByVal Endpoint As String)
        Dim oOIS As New libLockdown.BRANETIAWebReference.OISInmateService
        Dim szEndpoint As String
        Dim szFetchXML As String
        Dim oResult() As InmateEntity

        szEndpoint = Endpoint
        oOIS.Url = szEndpoint
        szFetchXML = FetchXML
        oResult = oOIS.GetAllInmates(szFetchXML, szEndpoint)
        EventLogEntry(Me.GetType, "InmateCount: " & oResult.Length, EventLogType.Information)

    End Sub
#End Region

End Class
