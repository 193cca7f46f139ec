''' <summary>
''' Fakes the roster service with an in-memory list of InmateV3 records, which test code fills
''' through AddEditInmate, DeleteInmate and ClearData. Records are keyed by InmateID. Adding an
''' existing ID replaces the whole record rather than merging fields, and deleting removes only the
''' first match. GetInmateRoster ignores its token, credentials and endpoint and returns the current
''' list with a SUCCESS status, so the caller sees whatever the test loaded beforehand.
''' </summary>
Public Class TigerServiceMock
    Implements ITigerService

    Private _Inmates As New TigerServiceProxy.ArrayOfInmateV3

    Public Sub ClearData()
        _Inmates.Clear()
    End Sub
    Public Sub DeleteInmate(InmateID As String)
        Dim findIndex As Integer
        findIndex = -1
        ' Find returns the first inmate with that ID, or Nothing, and IndexOf turns it into a
        ' position. A negative index means no match, so deleting an unknown ID does nothing.
        findIndex = _Inmates.IndexOf(_Inmates.Find(Function(i As TigerServiceProxy.InmateV3) i.InmateID = InmateID))
        If findIndex >= 0 Then
            _Inmates.RemoveAt(findIndex)
        End If
    End Sub
    Public Sub AddEditInmate(InmateID As String, InmateSecondaryID As String, FirstName As String, MiddleName As String, LastName As String, Gender As String, DOB As Date, Location As String, Classification As String, SpendingBalance As Double, BillBalance As Double, Restrictions As String, Address As String, City As String, State As String, ZIP As String)
        Dim add As New TigerServiceProxy.InmateV3 With {
            .InmateID = InmateID,
            .InmateSecondaryID = InmateSecondaryID,
            .FirstName = FirstName,
            .MiddleName = MiddleName,
            .LastName = LastName,
            .Gender = Gender,
            .DOB = DOB,
            .Location = Location,
            .Classification = Classification,
            .SpendingBalance = SpendingBalance,
            .BillBalance = BillBalance,
            .Restrictions = Restrictions,
            .Address = Address,
            .City = City,
            .State = State,
            .ZIP = ZIP}
        Dim findIndex As Integer
        findIndex = -1
        ' Same lookup as DeleteInmate. A found ID is overwritten in place and keeps its position
        ' in the roster, and a new ID is appended at the end.
        findIndex = _Inmates.IndexOf(_Inmates.Find(Function(i As TigerServiceProxy.InmateV3) i.InmateID = add.InmateID))
        If findIndex >= 0 Then
            _Inmates(findIndex) = add
        Else
            _Inmates.Add(add)
        End If
    End Sub

    Public Function GetInmateRoster(Token As String, Credentials As TigerServiceProxy.WSTigerProxyCredentials, ProxyEndpoint As String) As TigerServiceProxy.GetInmateRosterV3Response Implements ITigerService.GetInmateRoster
        Dim answerback As New TigerServiceProxy.GetInmateRosterV3Response With {
            .GetInmateRosterV3Result = True,
            .inmates = _Inmates,
            .ReturnStatus = "SUCCESS"}
        Return answerback
    End Function
End Class
