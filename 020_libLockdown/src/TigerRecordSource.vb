' Pulls the inmate roster for one facility from the Tiger service and builds one sixteen-field
' UnparsedRecord per inmate through InmateV3ToStringArray. The user, password and facility code go
' into a credentials object built on each fetch, and ProxyEndPoint is passed to the roster call.
' Nothing is caught here, so a failed call or a Nothing inmate list raises to the caller.
Imports libLockdown
Imports System.Data.SqlClient
Imports clDatabase
Imports libLockdown.GenericImport
Imports libLockdown.TigerServiceProxy
Namespace Global.libLockdown
    Public Class TigerRecordSource
        Inherits libLockdown.GenericImport.WSRecordSource
        Private _FacilityID As String
        Public Sub New(ByVal TimerIntervalMinutes As Integer, ByVal EndPoint As String, ByVal ProxyEndPoint As String, ByVal Username As String, ByVal Password As String, ByVal Domain As String, ByVal SiteCode As String, ByVal FacilityID As String)
            MyBase.New(TimerIntervalMinutes, EndPoint, ProxyEndPoint, Username, Password, Domain, SiteCode)
            ' Kept for every fetch, where it is sent as the credentials' FacilityCode.
            _FacilityID = FacilityID
        End Sub

        Public Overrides Function FetchRecords() As System.Collections.ArrayList
            Dim outList As New ArrayList

            ' For more information about the Tiger LANDAVEL message model and web services see:
            '   http://www.tigerjms.com/courtvision/

            Dim service As ITigerService = ServiceWrappers.GetTigerWebService()
            Dim response As GetInmateRosterV3Response = service.GetInmateRoster("00000000-0000-0000-0000-000000000000", _
                                        New WSTigerProxyCredentials With {.UserID = Username, .Password = Password, .FacilityCode = _FacilityID}, _
                                        ProxyEndPoint)
            For Each inmate As InmateV3 In response.inmates
                outList.Add(New libLockdown.GenericImport.UnparsedRecord(InmateV3ToStringArray(inmate)))
            Next

            Return outList
        End Function

        Private Function InmateV3ToStringArray(inmate As InmateV3) As String()
            ' The fields are in this order: two ids, three name parts, gender, DOB, location,
            ' classification, spending balance then bill balance, restrictions, then address,
            ' city, state and ZIP. Only DOB and the two balances go through ToString. The rest are
            ' placed as they are, so an unset string member stays Nothing in the array.
            Dim NewStringArray() As String = {inmate.InmateID, inmate.InmateSecondaryID, inmate.FirstName, _
                                              inmate.MiddleName, inmate.LastName, inmate.Gender, inmate.DOB.ToString, _
                                              inmate.Location, inmate.Classification, inmate.SpendingBalance.ToString, _
                                              inmate.BillBalance.ToString, inmate.Restrictions, inmate.Address, _
                                              inmate.City, inmate.State, inmate.ZIP}
            Return (NewStringArray)
        End Function

    End Class

End Namespace
