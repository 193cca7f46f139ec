' Fetches active residents from the TelteDor service through the proxy and turns each one into an
' UnparsedRecord. The proxy token and site code are read once per instance from global options.
' Username, password, site code and the real EndPoint are passed as call arguments. Records are
' built only when the reply has inmates and reports itself valid; otherwise the reply's error
' codes and messages, or a no-records note, are logged. Every exception is caught and logged, so
' the caller always gets a list, possibly empty.
Imports libLockdown
Imports libLockdown.TelteDorProxy
Namespace Global.libLockdown
    ''' <summary>
    ''' Calls the TelteDor service through the proxy and maps each inmate to a nineteen-field
    ''' record.
    ''' </summary>
    Public Class TelteDorWSRecordSource
        Inherits libLockdown.GenericImport.WSRecordSource

        ''' <summary>
        ''' These values are read from global user options when the instance is created, so later
        ''' changes to the settings do not reach this source.
        ''' </summary>
        Private Property _LockdownTransferAccessToken As String = Globals.GlobalSettings.UserOptions.LockdownTransferAccessToken
        Private Property _EmailSiteCode As Integer = Globals.GlobalSettings.UserOptions.EmailSiteCode

        Public Sub New(ByVal TimerIntervalMinutes As Integer, ByVal EndPoint As String, ByVal ProxyEndPoint As String, ByVal Username As String, ByVal Password As String, ByVal Domain As String, ByVal SiteCode As String)
            MyBase.New(TimerIntervalMinutes, EndPoint, ProxyEndPoint, Username, Password, Domain, SiteCode)
        End Sub

        Public Overrides Function FetchRecords() As System.Collections.ArrayList
            Dim outList As New ArrayList()

            Try
                Dim service As ITelteDorService = ServiceWrappers.GetTelteDorService(ProxyEndPoint, _LockdownTransferAccessToken, _EmailSiteCode)
                Dim resp As New TelteDorGetInmatesResponse

                ' This replaces the placeholder response built above. If its Response is Nothing,
                ' the IsValid check below throws and only the outer Catch logs it.
                resp = service.GetActiveResidents(Username, Password, SiteCode, EndPoint)

                ' Both tests are needed. A valid reply with a Nothing inmate list falls through to
                ' the no-records message. An invalid reply is logged as an error even when inmates
                ' were sent.
                If resp.Inmates IsNot Nothing AndAlso resp.Response.IsValid Then

                    For Each resi As WSInmate In resp.Inmates
                        ' A Nothing field becomes an empty string. If building the record throws,
                        ' that inmate is logged by account id and skipped, and the rest still import.
                        Try
                            ' Positions are fixed across the nineteen fields: AccountId at index
                            ' 0, DOB at 8, PIN at 16 and InmateId at 18.
                            Dim currentResi As New ArrayList()
                            currentResi.Add(Convert.ToString(resi.AccountId))
                            currentResi.Add(Convert.ToString(resi.BookingId))
                            currentResi.Add(Convert.ToString(resi.IsActive))
                            currentResi.Add(Convert.ToString(resi.Balance))
                            currentResi.Add(Convert.ToString(resi.FirstName))
                            currentResi.Add(Convert.ToString(resi.MiddleName))
                            currentResi.Add(Convert.ToString(resi.LastName))
                            currentResi.Add(Convert.ToString(resi.Location))
                            currentResi.Add(Convert.ToString(resi.DOB))
                            currentResi.Add(Convert.ToString(resi.Race))
                            currentResi.Add(Convert.ToString(resi.Gender))
                            currentResi.Add(Convert.ToString(resi.Address1))
                            currentResi.Add(Convert.ToString(resi.City))
                            currentResi.Add(Convert.ToString(resi.State))
                            currentResi.Add(Convert.ToString(resi.Zip))
                            currentResi.Add(Convert.ToString(resi.Phone))
                            currentResi.Add(Convert.ToString(resi.PIN))
                            currentResi.Add(Convert.ToString(resi.DateArrived))
                            currentResi.Add(Convert.ToString(resi.InmateId))

                            outList.Add(New libLockdown.GenericImport.UnparsedRecord(currentResi.ToArray(GetType(String))))
                        Catch ex As Exception
                            EventLogEntry(Me.GetType, "TelteDor Resident Import: Could not import resident with ID: " & resi.AccountId & " error: " & ex.ToString, EventLogType.Error)
                        End Try
                    Next
                Else

                    If Not resp.Response.IsValid Then
                        ' Codes and messages are each joined with a comma after every item, so
                        ' codes X and Y give "X,Y,". An empty collection leaves a blank line in
                        ' the log, while a Nothing collection throws to the outer Catch.
                        Dim errCodes As String = ""

                        For Each errCode As WSErrorCode In resp.Response.ErrorCodes
                            errCodes &= errCode.ToString & ","
                        Next

                        Dim messages As String = ""

                        For Each msg As String In resp.Response.Messages
                            messages &= msg & ","
                        Next

                        EventLogEntry(Me.GetType, "TelteDor Resident Import Web Service Error: " & vbNewLine & vbTab & "Codes:" & vbNewLine & errCodes & vbNewLine & vbNewLine & vbTab & "Messages:" & vbNewLine & messages, EventLogType.Error)
                    Else
                        EventLogEntry(Me.GetType, "TelteDor Resident Import: Web service call did not return any inmate records.", EventLogType.Error)
                    End If
                End If
            Catch ex As Exception
                ' This catches failures outside the per-inmate Try, such as creating the service
                ' or making the call.
                Call modMisc.EventLogEntry(Me.GetType, "TelteDor Resident Import: " & ex.ToString, EventLogType.Error)
            End Try
            Return outList
        End Function

    End Class

End Namespace
