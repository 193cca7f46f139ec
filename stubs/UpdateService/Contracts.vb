' Stand-in for the maker's software update server: the ISoftwareUpdateService contract and its data
' contracts, only the operations and members 017_LockdownUpdateService's client calls, with the
' names and namespaces its generated proxy sends.

<ServiceContract(Namespace:="http://tempuri.org/")>
Public Interface ISoftwareUpdateService

    <OperationContract>
    Function CheckForUpdate(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal Version As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As wsUpdateResponse

    <OperationContract>
    Function GetCurrentOperation(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As wsUpdateGetOperationResponse

    <OperationContract>
    Function OperationComplete(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal Operation As Integer, ByVal TokenCredentials As AccessTokenAnswerComponents) As wsUpdateOperationCompleteReponse

    <OperationContract>
    Function VerifyUpdate(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal Version As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As wsUpdateVerificationReponse

End Interface

<DataContract([Namespace]:="http://schemas.datacontract.org/2004/07/Services")>
Public Class AccessTokenAnswerComponents
    <DataMember> Public Property EmailCode As Integer
    <DataMember> Public Property EncryptedAnswer As String
End Class

<DataContract([Namespace]:="http://schemas.datacontract.org/2004/07/Services")>
Public Class wsUpdateGetOperationResponse
    <DataMember> Public Property Operation As Integer
End Class

<DataContract([Namespace]:="http://schemas.datacontract.org/2004/07/Services")>
Public Class wsUpdateResponse
    <DataMember> Public Property File As Byte()
    <DataMember> Public Property Message As String
    <DataMember> Public Property Success As Boolean
End Class

<DataContract([Namespace]:="http://schemas.datacontract.org/2004/07/Services")>
Public Class wsUpdateOperationCompleteReponse
    <DataMember> Public Property Success As Boolean
End Class

<DataContract([Namespace]:="http://schemas.datacontract.org/2004/07/Services")>
Public Class wsUpdateVerificationReponse
End Class
