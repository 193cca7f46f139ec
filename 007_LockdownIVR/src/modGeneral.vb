''' <summary>
''' Shared helpers for logging, money display and a service check. LogEntry writes to the port's
''' CTI32 line log and, if that fails, falls back to the Windows Application event log through
''' EventLogEntry. Both rethrow HangupException so a hangup still propagates, and swallow every
''' other error.
''' </summary>
Module modGeneral

	Function LogEntry(ByVal Message As String, ByVal lineData As CTI32Engine.ChannelData)
		Try
            lineData.log.writeWithStatus(lineData.port, Message, lineData.port)
		Catch ex As CTI32NetLib.HangupException
			' Rethrown rather than logged so the hangup reaches the caller.
			Throw
		Catch ex As Exception
			EventLogEntry("Error writing to CTI32 engine log: " & ex.Message & vbCrLf & _
						  "Failed message was: " & Message & " on port " & lineData.port, EventLogEntryType.Error)
		End Try
	End Function

	Sub EventLogEntry(ByVal Message As String, ByVal Type As EventLogEntryType)
		Try
			Dim source As String = "LockdownIVR"
			' Any failure here, including creating the source, falls to the empty catch below.
			If Not EventLog.SourceExists(source) Then
				EventLog.CreateEventSource(source, "Application")
			End If
			EventLog.WriteEntry(source, Message, Type)

		Catch ex As CTI32NetLib.HangupException
			Throw
		Catch ex As Exception

		End Try
    End Sub

    Function MoneyFormat(ByVal Amount As Long) As String
        ' Amount is in cents: 123456 becomes 1234.56 with a currency symbol, two decimals, a
        ' leading zero, a minus sign for negatives and no digit grouping.
        Return FormatCurrency(Amount / 100, 2, TriState.True, TriState.False, TriState.False)
    End Function

    Function IsPhoneConnectorInstalledLocally() As Boolean
        Dim installed As Boolean = False
        Dim sc As System.ServiceProcess.ServiceController
        Dim services() As System.ServiceProcess.ServiceController = {}
        Try
            services = System.ServiceProcess.ServiceController.GetServices()
        Catch ex As NotImplementedException
            ' Mono lists no services on Unix: no local connector is found there.
        End Try
        For Each sc In services
            ' Only a running service with this exact name counts, so a stopped one reads as not
            ' installed.
            If sc.ServiceName = "Lockdown Phone Connector" And (sc.Status = ServiceProcess.ServiceControllerStatus.Running) Then
                installed = True
                Exit For
            End If
        Next
        Return installed
    End Function
End Module
