' Pulls resident accounts from a CCAP proxy web service and turns each one into an UnparsedRecord
' for the generic import. The endpoint, credentials and domain inherited from WSRecordSource are
' packed into a credentials object. That object, the proxy endpoint and the proxy token from user
' options are used to build the service wrapper. FetchRecords makes a single SynchronizeAccounts2
' call per run.
Imports libLockdown.GenericImport
Imports libLockdown.CCAPProxy

Public Class CCAPRecordSource
    Inherits GenericImport.WSRecordSource

    Sub New(ByVal TimerIntervalMinutes As Integer, ByVal EndPoint As String, ByVal ProxyEndPoint As String, ByVal Username As String, ByVal Password As String, ByVal Domain As String, ByVal SiteCode As String)
        MyBase.New(TimerIntervalMinutes, EndPoint, ProxyEndPoint, Username, Password, Domain, SiteCode)
    End Sub

    Public Overrides Function FetchRecords() As System.Collections.ArrayList
        Dim records As New ArrayList
        ' Only EndPoint, Username, Password and Domain go into the credentials; ProxyEndPoint
        ' selects the proxy service itself.
        Dim creds As New WSCCAPPProxyCredentials
        creds.EndPoint = EndPoint
        creds.Username = Username
        creds.Password = Password
        creds.Domain = Domain

        Dim proxy As ICCAPProxy = ServiceWrappers.GetCCAPProxyService(ProxyEndPoint, GlobalSettings.UserOptions.CCAPProxyToken, creds)
        Dim data() As ResidentResult = proxy.SynchronizeAccounts2()

        ' Each result becomes one row of 22 strings, and the order of the Adds below fixes the
        ' column positions: for example, index 0 is ResidentID, index 5 is BookInDate and index 21
        ' is Zip. An empty result array gives an empty list.
        For Each account As ResidentResult In data
            Dim record As New ArrayList
            record.Add(account.ResidentID)
            record.Add(account.FirstName)
            record.Add(account.MiddleName)
            record.Add(account.LastName)
            record.Add(account.Suffix)
            ' BookInDate, Privilege and Race are converted with ToString so every element can go
            ' into the String array that ToArray(GetType(String)) builds; an element that can't be
            ' cast to String makes ToArray throw.
            record.Add(account.BookInDate.ToString)
            record.Add(account.BookingID)
            record.Add(account.Gender)
            record.Add(account.Location1)
            record.Add(account.Location2)
            record.Add(account.Location3)
            record.Add(account.Location4)
            record.Add(account.Location5)
            record.Add(account.Location6)
            record.Add(account.Privilege.ToString)
            record.Add(account.Race.ToString)
            record.Add(account.SSN)
            record.Add(account.StreetAddress1)
            record.Add(account.StreetAddress2)
            record.Add(account.City)
            record.Add(account.State)
            record.Add(account.Zip)
            records.Add(New UnparsedRecord(record.ToArray(GetType(System.String))))
        Next

        Return records
    End Function
End Class
