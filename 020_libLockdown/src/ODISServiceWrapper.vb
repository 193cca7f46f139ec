' Wraps the ODIS SOAP client behind IODIS, turning the inmate DataTable it returns into
' ODISGetInmateResult objects and shutting the client down after the request.
Imports libLockdown.ServiceReference1

Public Class ODISServiceWrapper
    Implements IODIS

    Private _WS As libLockdown.ServiceReference1.ODISWebServicesSoapClient

    Public Sub New(ByVal ws As libLockdown.ServiceReference1.ODISWebServicesSoapClient, ByVal endpoint As String)
        _WS = ws
        ' An empty or Nothing endpoint keeps the configured address.
        If Not String.IsNullOrEmpty(endpoint) Then _WS.Endpoint.Address = New System.ServiceModel.EndpointAddress(endpoint)
    End Sub

    Public Function GetCurrentInmate(ByVal username As String, ByVal password As String, ByVal moduleName As String) As ODISGetInmateResult() Implements IODIS.GetCurrentInmate
        Dim returnData As New DataTable()
        Try
        _WS.ODISCredentials(username, password, moduleName)
        returnData = _WS.GetCurrentInmate()
        Dim results As New List(Of ODISGetInmateResult)
        ' A Nothing table yields an empty array.
        If Not returnData Is Nothing Then
            For Each item As DataRow In returnData.Rows
                Dim res As New ODISGetInmateResult(item)
                results.Add(res)
            Next
        End If
        Return results.ToArray
        Finally
            ' Close would throw on a faulted channel, so it is aborted instead; either way the
            ' client ends here, so each instance serves one call.
            If _WS.State = System.ServiceModel.CommunicationState.Faulted Then
                _WS.Abort()
            Else
                _WS.Close()
            End If
        End Try
    End Function

End Class
