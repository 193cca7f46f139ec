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
        ''' The property initializers read global settings once, when the instance is constructed.
        ''' Later changes to the settings are not picked up by this instance.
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

                ' EndPoint is passed as an argument to the service reached at ProxyEndPoint.
                resp = service.GetActiveResidents(Username, Password, SiteCode, EndPoint)

                ' Records are built only when the inmate list is present and the response is
                ' valid.
                If resp.Inmates IsNot Nothing AndAlso resp.Response.IsValid Then

                    For Each resi As WSInmate In resp.Inmates
                        ' A Nothing field becomes an empty string. If building the record throws,
                        ' that inmate is logged by account id and skipped, and the rest still import.
                        Try
                            Dim currentResi As New ArrayList()
                            currentResi.Add(FieldText(resi.AccountId))
                            currentResi.Add(FieldText(resi.BookingId))
                            currentResi.Add(FieldText(resi.IsActive))
                            currentResi.Add(FieldText(resi.Balance))
                            currentResi.Add(FieldText(resi.FirstName))
                            currentResi.Add(FieldText(resi.MiddleName))
                            currentResi.Add(FieldText(resi.LastName))
                            currentResi.Add(FieldText(resi.Location))
                            currentResi.Add(FieldText(resi.DOB))
                            currentResi.Add(FieldText(resi.Race))
                            currentResi.Add(FieldText(resi.Gender))
                            currentResi.Add(FieldText(resi.Address1))
                            currentResi.Add(FieldText(resi.City))
                            currentResi.Add(FieldText(resi.State))
                            currentResi.Add(FieldText(resi.Zip))
                            currentResi.Add(FieldText(resi.Phone))
                            currentResi.Add(FieldText(resi.PIN))
                            currentResi.Add(FieldText(resi.DateArrived))
                            currentResi.Add(FieldText(resi.InmateId))

                            outList.Add(New libLockdown.GenericImport.UnparsedRecord(currentResi.ToArray(GetType(String))))
                        Catch ex As Exception
                            EventLogEntry(Me.GetType, "TelteDor Resident Import: Could not import resident with ID: " & resi.AccountId & " error: " & ex.ToString, EventLogType.Error)
                        End Try
                    Next
                Else

                    ' For an invalid response, all error codes and messages are logged, each
                    ' followed by a comma.
                    If Not resp.Response.IsValid Then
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
                        ' This is reached only for a valid response with no inmate list. A valid
                        ' but empty list logs nothing.
                        EventLogEntry(Me.GetType, "TelteDor Resident Import: Web service call did not return any inmate records.", EventLogType.Error)
                    End If
                End If
            Catch ex As Exception
                ' Failures in creating the proxy or in the call land here and are logged. The
                ' records built so far are still returned.
                Call modMisc.EventLogEntry(Me.GetType, "TelteDor Resident Import: " & ex.ToString, EventLogType.Error)
            End Try
            Return outList
        End Function

        Private Function FieldText(ByVal value As Object) As String
            If value Is Nothing Then
                Return ""
            End If
            Return value.ToString
        End Function

    End Class

End Namespace
