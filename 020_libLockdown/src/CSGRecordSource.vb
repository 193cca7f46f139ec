' Pulls resident records from a CSG web API as JSON and turns each entry of its inmates array into
' an UnparsedRecord of eight strings for the generic import. The constructor passes the usual
' web-service settings to the base class and keeps the token, platform, site id and app version,
' which FetchRecords adds to its GetCSGAPIResponse call against EndPoint. Any failure, including a
' status other than success, is written to the event log, and the records gathered up to that
' point are returned.
Imports System.Xml
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class CSGRecordSource
    Inherits GenericImport.WSRecordSource

    Private _Token As String
    Private _Platform As String
    Private _SiteID As String
    Private _AppVersion As String

    Public Sub New(ByVal TimerIntervalMinutes As Integer, ByVal EndPoint As String, ByVal ProxyEndPoint As String, ByVal Username As String, ByVal Password As String, ByVal Domain As String, ByVal SiteCode As String, ByVal Token As String, ByVal Platform As String, ByVal SiteID As String, ByVal AppVersion As String)
        MyBase.New(TimerIntervalMinutes, EndPoint, ProxyEndPoint, Username, Password, Domain, SiteCode)
        _Token = Token
        _Platform = Platform
        _SiteID = SiteID
        _AppVersion = AppVersion
    End Sub

    Public Overrides Function FetchRecords() As ArrayList
        Dim results As New ArrayList
        Dim JSONResult As String = String.Empty
        Dim xDoc As New XmlDocument
        Try
            JSONResult = ServiceWrappers.GetCSGAPIResponse(EndPoint, _Token, _Platform, _SiteID, _AppVersion)
            ' JA is typed Object, so every Item call below is late bound and resolved at run time.
            Dim JA As Object = JObject.Parse(JSONResult)
            ' Only the exact text success continues; anything else throws to the catch below.
            If JA.Item("status").ToString = "success" Then
                For Each item As Object In JA.Item("inmates")
                    Dim FacilityID As String = String.Empty
                    Dim FirstName As String = String.Empty
                    Dim LastName As String = String.Empty
                    Dim DOB As String = String.Empty
                    Dim SiteID As String = String.Empty
                    Dim APIN As String = String.Empty
                    Dim PIN As String = String.Empty
                    Dim FacilityName As String = String.Empty

                    ' A JSON null gives an empty string and leaves the default, while a key absent
                    ' from an entry yields Nothing, whose ToString fails and ends the whole fetch.
                    If item.item("id").ToString() <> String.Empty Then FacilityID = item.item("id").ToString()
                    If item.item("first_name").ToString() <> String.Empty Then FirstName = item.item("first_name").ToString()
                    If item.item("last_name").ToString() <> String.Empty Then LastName = item.item("last_name").ToString()
                    If item.item("dob").ToString() <> String.Empty Then DOB = item.item("dob").ToString()
                    If item.item("siteid").ToString() <> String.Empty Then SiteID = item.item("siteid").ToString()
                    If item.item("apin").ToString() <> String.Empty Then APIN = item.item("apin").ToString()
                    If item.item("pin").ToString() <> String.Empty Then PIN = item.item("pin").ToString()
                    If item.item("facility_name").ToString() <> String.Empty Then FacilityName = item.item("facility_name").ToString()

                    ' Position carries the meaning: 0 id, 1 first name, 2 last name, 3 dob, 4
                    ' siteid, 5 apin, 6 pin, 7 facility name.
                    Dim list As New ArrayList
                    list.Add(FacilityID)
                    list.Add(FirstName)
                    list.Add(LastName)
                    list.Add(DOB)
                    list.Add(SiteID)
                    list.Add(APIN)
                    list.Add(PIN)
                    list.Add(FacilityName)

                    ' ToArray with GetType(String) yields a typed String array rather than Object.
                    results.Add(New GenericImport.UnparsedRecord(list.ToArray(GetType(String))))
                Next
            Else
                ' Caught at once by the handler below, so it only reaches the event log.
                Throw New Exception("Error parsing JSON for CSG import")
            End If
        Catch ex As Exception
            EventLogEntry(Me.GetType, "CSG Resident Import error: " & ex.ToString, EventLogType.Error)
        End Try

        ' Errors never propagate; callers get an empty or partial list.
        Return results
    End Function
End Class
