' Declares an inmate-account contract over types from its imported service namespace, with a
' settable Timeout. Each call takes a security token and a wsRelianceCredentials object first.
' They are followed by an inmate identifier for the single-record calls or an array for
' SyncInmates. The calls cover add, read, update and delete, credit and debit with Decimal
' amounts, and an activity list.
Imports libLockdown.RelianceDebitTimeService

Public Interface IRelianceDebitTime

    Property Timeout() As Integer

    ' ** Synchronous Inmate Management Calls ** 

    ''' <summary>
    ''' This call is used as proxy for Reliance debit containing wsRelianceInmates
    ''' </summary>
    ''' <param name="SecToken"></param>
    ''' <param name="WsCredentials"></param>
    ''' <param name="LockdownInmates"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function SyncInmates(ByVal SecToken As String, ByVal WsCredentials As wsRelianceCredentials, ByVal LockdownInmates() As wsRelianceInmate) As wsRelianceSyncInmateResult

    ''' <summary>
    ''' AddInmate and UpdateInmate take identical identifier, PIN and name fields, but AddInmate
    ''' returns addInmateResult instead of the shared inmateOperationResult.
    ''' </summary>
    Function AddInmate(ByVal SecToken As String, ByVal WsCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal InmatePin As String, _
     ByVal FirstName As String, ByVal LastName As String) As addInmateResult

    Function DeleteInmate(ByVal SecToken As String, ByVal WsCredentials As wsRelianceCredentials, ByVal InmateID As String) As inmateOperationResult

    Function ReadInmate(ByVal SecToken As String, ByVal WsCredentials As wsRelianceCredentials, ByVal InmateID As String) As readInmateResult

    Function UpdateInmate(ByVal SecToken As String, ByVal WsCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal InmatePin As String, _
             ByVal FirstName As String, ByVal LastName As String) As inmateOperationResult

    ''' <summary>
    ''' Amount is Decimal here and in DebitInmateFunds, unlike the Integer amounts in the other
    ''' debit contracts.
    ''' </summary>
    Function CreditInmateFunds(ByVal SecToken As String, ByVal WsCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal Amount As Decimal) As inmateOperationResult

    Function DebitInmateFunds(ByVal SecToken As String, ByVal WsCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal Amount As Decimal) As inmateOperationResult

    Function ListActivity(ByVal SecToken As String, ByVal WsCredentials As wsRelianceCredentials, ByVal InmateID As String) As activityListResult

End Interface
