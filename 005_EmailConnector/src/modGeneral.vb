''' <summary>
''' Shared helpers: a cents-to-currency formatter and a router that sends a message to log4net at
''' the level matching its event-log type.
''' </summary>
Module modGeneral
    Public Function MoneyFormat(ByVal Amount As Long) As String
        ' For example 123456 becomes 1234.56 in the local currency format, with no digit grouping
        ' and a minus sign instead of parentheses.
        Return FormatCurrency(Amount / 100, 2, TriState.True, TriState.False, TriState.False)
    End Function

    Public Sub LogToLog4Net(Message As String, Type As libLockdown.EventLogType, Log4NetLog As libLockdown.LogWrapper)

        ' Logs only once log4net is configured; audit failures map to Error, audit successes to
        ' Info.
        If Log4NetLog IsNot Nothing AndAlso log4net.LogManager.GetRepository().Configured Then
            Select Case Type
                Case libLockdown.EventLogType.Error
                    Log4NetLog.Error(Message)
                Case libLockdown.EventLogType.Warning
                    Log4NetLog.Warn(Message)
                Case libLockdown.EventLogType.Information
                    Log4NetLog.Info(Message)
                Case libLockdown.EventLogType.FailureAudit
                    Log4NetLog.Error(Message)
                Case libLockdown.EventLogType.SuccessAudit
                    Log4NetLog.Info(Message)
                Case libLockdown.EventLogType.Debug
                    Log4NetLog.Debug(Message)
            End Select
        End If
    End Sub
End Module
