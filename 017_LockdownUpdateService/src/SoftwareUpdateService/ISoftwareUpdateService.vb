' Declares the client-side contract for a remote update service, covering update checks, fetching
' and acknowledging the current operation, verifying an update, reading tablet settings, recording
' the installed version, processing queued status and refurbishing a kiosk. Every operation
' appears twice: a blocking form and a Task-returning form that share one Action and ReplyAction,
' so both send the same message and differ only in how the caller waits. Every call carries a
' token string, and four operation pairs also pass an AccessTokenAnswerComponents object alongside
' it.
Option Strict On
Option Explicit On


Namespace SoftwareUpdateService
    
    ''' <summary>
    ''' WCF uses ConfigurationName to match this contract to endpoint entries in the application
    ''' configuration, so renaming it without updating that configuration leaves client channels
    ''' unable to find their endpoint settings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SoftwareUpdateService.ISoftwareUpdateService")>  _
    Public Interface ISoftwareUpdateService
        
        ''' <summary>
        ''' Sends the caller's numeric type, identifier and current version string together with the
        ''' token and credential object, and returns the service's verdict as a wsUpdateResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISoftwareUpdateService/CheckForUpdate", ReplyAction:="http://tempuri.org/ISoftwareUpdateService/CheckForUpdateResponse")>  _
        Function CheckForUpdate(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal Version As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As wsUpdateResponse
        
        ''' <summary>
        ''' Shares the exact Action and ReplyAction of CheckForUpdate, which lets WCF treat the two
        ''' as one operation, with this form returning a Task instead of blocking; changing one
        ''' string without the other breaks that pairing.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISoftwareUpdateService/CheckForUpdate", ReplyAction:="http://tempuri.org/ISoftwareUpdateService/CheckForUpdateResponse")>  _
        Function CheckForUpdateAsync(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal Version As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As System.Threading.Tasks.Task(Of wsUpdateResponse)
        
        ''' <summary>
        ''' Takes no version, only the token, type, identifier and credentials, and returns the
        ''' operation the service currently assigns to that identifier.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISoftwareUpdateService/GetCurrentOperation", ReplyAction:="http://tempuri.org/ISoftwareUpdateService/GetCurrentOperationResponse")>  _
        Function GetCurrentOperation(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As wsUpdateGetOperationResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISoftwareUpdateService/GetCurrentOperation", ReplyAction:="http://tempuri.org/ISoftwareUpdateService/GetCurrentOperationResponse")>  _
        Function GetCurrentOperationAsync(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As System.Threading.Tasks.Task(Of wsUpdateGetOperationResponse)
        
        ''' <summary>
        ''' Reports back an operation as an integer, the same numeric kind the caller works with
        ''' after GetCurrentOperation, so callers must pass values that the service recognises.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISoftwareUpdateService/OperationComplete", ReplyAction:="http://tempuri.org/ISoftwareUpdateService/OperationCompleteResponse")>  _
        Function OperationComplete(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal Operation As Integer, ByVal TokenCredentials As AccessTokenAnswerComponents) As wsUpdateOperationCompleteReponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISoftwareUpdateService/OperationComplete", ReplyAction:="http://tempuri.org/ISoftwareUpdateService/OperationCompleteResponse")>  _
        Function OperationCompleteAsync(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal Operation As Integer, ByVal TokenCredentials As AccessTokenAnswerComponents) As System.Threading.Tasks.Task(Of wsUpdateOperationCompleteReponse)
        
        ''' <summary>
        ''' Has the same parameter list as CheckForUpdate but a different action and response type,
        ''' so a version string can be sent separately for verification.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISoftwareUpdateService/VerifyUpdate", ReplyAction:="http://tempuri.org/ISoftwareUpdateService/VerifyUpdateResponse")>  _
        Function VerifyUpdate(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal Version As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As wsUpdateVerificationReponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISoftwareUpdateService/VerifyUpdate", ReplyAction:="http://tempuri.org/ISoftwareUpdateService/VerifyUpdateResponse")>  _
        Function VerifyUpdateAsync(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal Version As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As System.Threading.Tasks.Task(Of wsUpdateVerificationReponse)
        
        ''' <summary>
        ''' Unlike the operations above, this and UpdateCurrentVersion take only the token, type and
        ''' identifier (plus a version here for the latter), with no credential object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISoftwareUpdateService/GetTabletSettings", ReplyAction:="http://tempuri.org/ISoftwareUpdateService/GetTabletSettingsResponse")>  _
        Function GetTabletSettings(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String) As wsUpdateTabletSettings
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISoftwareUpdateService/GetTabletSettings", ReplyAction:="http://tempuri.org/ISoftwareUpdateService/GetTabletSettingsResponse")>  _
        Function GetTabletSettingsAsync(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String) As System.Threading.Tasks.Task(Of wsUpdateTabletSettings)
        
        ''' <summary>
        ''' Sends the version string the caller now reports as current and returns the service's
        ''' acknowledgement as a wsUpdateVersionResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISoftwareUpdateService/UpdateCurrentVersion", ReplyAction:="http://tempuri.org/ISoftwareUpdateService/UpdateCurrentVersionResponse")>  _
        Function UpdateCurrentVersion(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal Version As String) As wsUpdateVersionResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISoftwareUpdateService/UpdateCurrentVersion", ReplyAction:="http://tempuri.org/ISoftwareUpdateService/UpdateCurrentVersionResponse")>  _
        Function UpdateCurrentVersionAsync(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal Version As String) As System.Threading.Tasks.Task(Of wsUpdateVersionResponse)
        
        ''' <summary>
        ''' Declared as a Sub yet still given a ReplyAction and not marked one-way, so the blocking
        ''' call waits for the service's empty reply and surfaces any fault it returns.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISoftwareUpdateService/ProcessQueuedStatus", ReplyAction:="http://tempuri.org/ISoftwareUpdateService/ProcessQueuedStatusResponse")>  _
        Sub ProcessQueuedStatus(ByVal Token As String, ByVal Identifier As String)
        
        ''' <summary>
        ''' Returns a plain Task that completes when the empty reply arrives, matching the Sub above
        ''' since there is no result value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISoftwareUpdateService/ProcessQueuedStatus", ReplyAction:="http://tempuri.org/ISoftwareUpdateService/ProcessQueuedStatusResponse")>  _
        Function ProcessQueuedStatusAsync(ByVal Token As String, ByVal Identifier As String) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Takes neither a type nor an identifier; the kiosk is described by an old GUID string and
        ''' a computer name, and the outcome comes back as a wsRefurbishResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISoftwareUpdateService/RefurbishKiosk", ReplyAction:="http://tempuri.org/ISoftwareUpdateService/RefurbishKioskResponse")>  _
        Function RefurbishKiosk(ByVal Token As String, ByVal OldGuid As String, ByVal ComputerName As String) As wsRefurbishResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISoftwareUpdateService/RefurbishKiosk", ReplyAction:="http://tempuri.org/ISoftwareUpdateService/RefurbishKioskResponse")>  _
        Function RefurbishKioskAsync(ByVal Token As String, ByVal OldGuid As String, ByVal ComputerName As String) As System.Threading.Tasks.Task(Of wsRefurbishResponse)
        
    End Interface
    
End Namespace
