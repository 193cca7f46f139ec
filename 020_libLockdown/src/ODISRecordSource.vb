' Imports inmates from the ODIS service as records whose columns are chosen at construction. The
' comma-separated field names are looked up, in order, on each inmate returned for the configured
' module. There is no Try, so any failure of the service call or a lookup reaches the caller.
Imports libLockdown
Namespace Global.libLockdown
    Public Class ODISRecordSource
        Inherits libLockdown.GenericImport.WSRecordSource
        Public Sub New(ByVal TimerIntervalMinutes As Integer, ByVal EndPoint As String, ByVal ProxyEndPoint As String, ByVal Username As String, ByVal Password As String, ByVal Domain As String, ByVal SiteCode As String, ByVal fromFields As String, ByVal ModuleName As String)
            MyBase.New(TimerIntervalMinutes, EndPoint, ProxyEndPoint, Username, Password, Domain, SiteCode)
            ' Split keeps spaces and empty entries, so "Id, Name" asks for " Name". Each record
            ' has exactly one column per entry.
            _FromFields = fromFields.Split(","c)
            _ModuleName = ModuleName
        End Sub
        Private _FromFields() As String
        Private _ModuleName As String
        Public Overrides Function FetchRecords() As System.Collections.ArrayList
            Dim outList As New ArrayList()

            Dim service As IODIS = ServiceWrappers.GetODISWebService(EndPoint)
            Dim inmates() As ODISGetInmateResult = service.GetCurrentInmate(Username, Password, _ModuleName)
            For Each inm As ODISGetInmateResult In inmates
                Dim resArr As New System.Collections.ArrayList
                For Each f As String In _FromFields
                    resArr.Add(inm.GetValueField(f))
                Next
                outList.Add(New libLockdown.GenericImport.UnparsedRecord(resArr.ToArray(GetType(String))))
            Next
            Return outList
        End Function

    End Class
End Namespace
