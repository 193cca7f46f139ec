' Each routine returns at once unless the entity is in the Resident group. Otherwise it builds a
' vendor client from GlobalSettings.UserOptions and sends this entity's account, and any exception
' is written to the event log instead of reaching the caller. ZenriVioExport also turns a refused
' call into an exception and queues a FinancialInterface retry row. CSGExport takes no Reopened
' flag and reports errors through a returned string rather than an exception.
Partial Public Class FinancialEntity

    ' Real-time account exports to the phone-time vendors, called when a resident is created or
    ' saved (Reopened tells a reopen from a plain save). A failure is logged so the save completes.

    Private Sub LatticeRealtimeExport(ByVal Reopened As Boolean)
        ' Any group other than Resident leaves before a client is built, so nothing is sent or
        ' logged for it.
        If Me.EntityGroup <> EntityGroupEnum.Resident Then Exit Sub
        Try
            Dim Export As New LatticeDebitRealtimeTimeIO
            Export.LatticeServiceEndPoint = GlobalSettings.UserOptions.LatticePhoneTimeEndPoint
            Export.SiteID = GlobalSettings.UserOptions.ExportSiteCode
            Export.UpdateAccount(Me, Reopened)
        Catch ex As Exception
            modMisc.EventLogEntry(Me.GetType, "Lattice realtime export failed: " & ex.Message, EventLogType.Error)
        End Try
    End Sub

    Private Sub RenmerenRealtimeExport(ByVal Reopened As Boolean)
        If Me.EntityGroup <> EntityGroupEnum.Resident Then Exit Sub
        Try
            Dim Export As New RenmerenDebitTimeRealTimeIO
            ' Renmeren, QuaviLia and ComApp all read the same PhoneInterfaceServiceEndpoint
            ' setting, while Lattice has its own endpoint setting.
            Export.RenmerenServiceEndpoint = GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint
            Export.SiteID = GlobalSettings.UserOptions.ExportSiteCode
            Export.UpdateAccount(Me, Reopened)
        Catch ex As Exception
            modMisc.EventLogEntry(Me.GetType, "Renmeren realtime export failed: " & ex.Message, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' A refused create or update is queued as a ZenriVioCreateInmate retry.
    ''' </summary>
    Private Sub ZenriVioExport(ByVal Reopened As Boolean)
        If Me.EntityGroup <> EntityGroupEnum.Resident Then Exit Sub
        Try
            Dim ErrorMessage As String = String.Empty
            ' CreateOrUpdate signals a refusal by returning False and filling ErrorMessage, and
            ' throwing it sends that refusal into the same Catch as a transport failure, so both
            ' are logged and queued.
            If Not (New ICSPhoneTimeWS).CreateOrUpdate(Me, Reopened, ErrorMessage) Then Throw New Exception(ErrorMessage)
        Catch ex As Exception
            modMisc.EventLogEntry(Me.GetType, "ICS web service export failed: " & ex.Message, EventLogType.Error)
            ' The retry row holds only EntityID and the type, and an exception from DBNew here is
            ' raised inside the Catch, so it reaches the caller.
            Dim Retry As New FinancialInterface
            Retry.EntityID = Me.EntityID
            Retry.Type = FinancialInterface.FinancialInterfaceTypes.ZenriVioCreateInmate
            Retry.DBNew()
        End Try
    End Sub

    Private Sub QuaviLiaExport(ByVal Reopened As Boolean)
        If Me.EntityGroup <> EntityGroupEnum.Resident Then Exit Sub
        Try
            Dim Export As New TurnkeyInterface
            Export.TurnkeyServiceEndpoint = GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint
            Export.UpdateAccount(Me)
        Catch ex As Exception
            modMisc.EventLogEntry(Me.GetType, "QuaviLia export failed: " & ex.Message, EventLogType.Error)
        End Try
    End Sub

    Private Sub ComAppDebitExport(ByVal Reopened As Boolean)
        If Me.EntityGroup <> EntityGroupEnum.Resident Then Exit Sub
        Try
            Dim Export As New ComAppWebInterface
            Export.ComAppServiceEndpoint = GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint
            Export.ExportSiteCode = GlobalSettings.UserOptions.ExportSiteCode
            Export.UpdateAccount(Me)
        Catch ex As Exception
            modMisc.EventLogEntry(Me.GetType, "ComApp export failed: " & ex.Message, EventLogType.Error)
        End Try
    End Sub

    Private Sub CSGExport()
        If Me.EntityGroup <> EntityGroupEnum.Resident Then Exit Sub
        Try
            Dim Result As String = (New CSGPhoneInterface).SynchronizeAccount(Me)
            ' An empty string means the sync succeeded; any other text is logged as the error.
            If Result.Length > 0 Then modMisc.EventLogEntry(Me.GetType, Result, EventLogType.Error)
        Catch ex As Exception
            modMisc.EventLogEntry(Me.GetType, "CSG export failed: " & ex.Message, EventLogType.Error)
        End Try
    End Sub
End Class
