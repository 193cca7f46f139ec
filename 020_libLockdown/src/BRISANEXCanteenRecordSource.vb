' Builds import records for a timed web-service source. Each fetch calls the BRISANEX canteen
' service once through the proxy and flattens every returned inmate into an UnparsedRecord of
' strings. The proxy token and site code come from global user options. The user, password and
' real endpoint come from the base constructor and travel inside the request. Failures are logged
' and never leave FetchRecords: a bad inmate is skipped, and a failed call yields the list built
' so far, usually empty.
Imports libLockdown
Imports System.Data.SqlClient
Imports clDatabase
Imports libLockdown.GenericImport
Imports libLockdown.BRISANEXCanteenProxy

Namespace Global.libLockdown
    ''' <summary>
    ''' Reads weekly spending data from the BRISANEX canteen service and maps each inmate to a
    ''' seventeen-field record.
    ''' </summary>
    Public Class BRISANEXCanteenRecordSource
        Inherits libLockdown.GenericImport.WSRecordSource


        ''' <summary>
        ''' These initializers read the global options once, when the instance is built, so a later
        ''' change to the settings is not seen by an existing source. The token goes only to the
        ''' proxy factory, never into the request.
        ''' </summary>
        Private Property _LockdownTransferAccessToken As String = Globals.GlobalSettings.UserOptions.LockdownTransferAccessToken
        Private Property _EmailSiteCode As Integer = Globals.GlobalSettings.UserOptions.EmailSiteCode

        Public Sub New(ByVal TimerIntervalMinutes As Integer, ByVal EndPoint As String, ByVal ProxyEndPoint As String, ByVal Username As String, ByVal Password As String, ByVal Domain As String, ByVal SiteCode As String)
            MyBase.New(TimerIntervalMinutes, EndPoint, ProxyEndPoint, Username, Password, Domain, SiteCode)

        End Sub

        Public Overrides Function FetchRecords() As System.Collections.ArrayList
            Dim outList As New ArrayList

            Try
                ' The service is reached at ProxyEndPoint, while EndPoint is only carried as a
                ' field of the request below.
                Dim service As IWICSCanteenService = ServiceWrappers.GetBRISANEXCanteenService(ProxyEndPoint, _LockdownTransferAccessToken, _EmailSiteCode)
                Dim request As New WeeklySpendingRequest
                Dim response As New WeeklySpendingResponse

                request.inmateDOCNumber = String.Empty
                request.user = Username
                request.password = Password
                request.endpoint = EndPoint

                ' The New response created above is replaced by this result. If the call throws,
                ' control goes to the outer Catch and the empty list is returned.
                response = service.GetWeeklySpendingLimit(request)

                If response.Inmates IsNot Nothing Then

                    For Each currentInmate As libLockdown.BRISANEXCanteenProxy.Inmate In response.Inmates
                        Try
                            ' The order fixes each field's position in the record: admitDate is
                            ' index 0 and inmateDOCNumber is index 9. The name parts follow at 10
                            ' to 13 in the order first, last, middle, suffix, with last before
                            ' middle.
                            Dim currentResi As New ArrayList
                            ' Every value goes through ToString, so a field or InmateName that is
                            ' Nothing throws here. That sends this inmate to the Catch below and
                            ' discards the fields already added for it.
                            currentResi.Add(currentInmate.admitDate.ToString)
                            currentResi.Add(currentInmate.bedId.ToString)
                            currentResi.Add(currentInmate.canteenPurchases.ToString)
                            currentResi.Add(currentInmate.canteenSpendingLimit.ToString)
                            currentResi.Add(currentInmate.computedCanteenSpendingLimit.ToString)
                            currentResi.Add(currentInmate.dob.ToString)
                            currentResi.Add(currentInmate.facilityId.ToString)
                            currentResi.Add(currentInmate.frozenAmount.ToString)
                            currentResi.Add(currentInmate.housingArea.ToString)
                            currentResi.Add(currentInmate.inmateDOCNumber.ToString)
                            currentResi.Add(currentInmate.InmateName.first.ToString)
                            currentResi.Add(currentInmate.InmateName.last.ToString)
                            currentResi.Add(currentInmate.InmateName.middle.ToString)
                            currentResi.Add(currentInmate.InmateName.suffix.ToString)
                            currentResi.Add(currentInmate.releaseDate.ToString)
                            currentResi.Add(currentInmate.status.ToString)
                            currentResi.Add(currentInmate.trustFundAccountBalance.ToString)
                            outList.Add(New libLockdown.GenericImport.UnparsedRecord(currentResi.ToArray(GetType(String))))
                        Catch ex As Exception
                            ' Only this inmate is lost and the loop moves on to the next one. The
                            ' & operator turns a Nothing DOC number into empty text, so building
                            ' the log message does not throw.
                            Call modMisc.EventLogEntry(Me.GetType, "BRISANEX Canteen Resident Import: Could not import resident with ID: " & currentInmate.inmateDOCNumber & " error: " & ex.ToString, EventLogType.Error)
                        End Try

                    Next
                Else
                    ' A Nothing inmate list is logged as an error and gives an empty result. A
                    ' present but empty list also returns nothing, but without a log entry.
                    Call modMisc.EventLogEntry(Me.GetType, "BRISANEX Canteen Resident Import: Web service call did not return any inmate records.", EventLogType.Error)
                End If
            Catch ex As Exception
                Call modMisc.EventLogEntry(Me.GetType, "BRISANEX Canteen Resident Import error: " & ex.ToString, EventLogType.Error)
            End Try

            Return outList
        End Function

    End Class

End Namespace
