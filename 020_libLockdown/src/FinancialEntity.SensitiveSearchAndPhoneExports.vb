' Pushes a resident's record out to phone, debit and kiosk vendors after a save, and builds a
' normalized search key from its identifying fields. DBUpdatePost runs after an update, refreshes
' the cached site, inventory or fund lists for those entity groups, and calls PhoneExports for
' residents. PhoneExports goes through each enabled vendor in a fixed order, and they share the
' _Reopened flag: most branches clear it once their vendor has used it, so only the first vendors
' to run see a reopen. A failed vendor call is logged, or queued as a FinancialInterface record
' for a later retry, so the save itself goes on.
#Region "Imports statements"

Imports libLockdown.DebitTimeRIDCheck.RequestTypes
Imports System.Net
Imports libLockdown.ZenriVioProxy
Imports System.Web.Services.Protocols
Imports System.DirectoryServices
Imports clDatabase.dsEntities
Imports clDatabase.dsEntitiesTableAdapters
Imports System.ServiceModel
Imports System.Security.Cryptography.X509Certificates
Imports System.IO
Imports System.Text
Imports Newtonsoft.Json
Imports libLockdown.TALSALIADebitTimeProxy
Imports Xceed.FileSystem
Imports libLockdown.DRABEVOPinServicePhoneTimeProxy

#End Region

Partial Public Class FinancialEntity
    Inherits TableBase
    Implements libLockdown.ISecurityItem

#Region "Sensitive search id functions"

    ''' <summary>
    ''' Builds the search key from the format that ParseSensitiveSearchFormat returns, so every
    ''' caller shares one layout.
    ''' </summary>
    Public Function SensitiveSearchID() As String

        Return SensitiveSearchID(ParseSensitiveSearchFormat())

    End Function

    ''' <summary>
    ''' Returns stripped, uppercased value based on the format passed in.  Easy to search against database entries
    ''' </summary>
    ''' <param name="FormatFields">The collection of format fields and length indicators to use for creating the id.   Usually taken from ParseSensitiveSearchFormat()</param>
    ''' <returns>A string used for searching to return buyer Name id</returns>
    Public Function SensitiveSearchID(ByVal FormatFields As List(Of SensitiveSearchFormatStruct)) As String
        ' Each format entry adds one segment to the key, in list order. The segment is stripped,
        ' uppercased and, when Length is above zero, cut to that many characters. For example, a
        ' value that strips to "ABCDEF" with Length 3 adds "ABC", and with Length 0 it adds all
        ' six characters.
        Dim SearchValue As String
        Dim sb As New System.Text.StringBuilder


        ' An empty format list gives an empty key, not a key built from defaults.
        If FormatFields.Count <= 0 Then Return String.Empty

        For Each s As SensitiveSearchFormatStruct In FormatFields

            ' Reset for each entry, so a FieldType with no matching Case adds nothing and does not
            ' repeat the previous field's value.
            SearchValue = String.Empty
            Select Case s.FieldType
                Case SensitiveSearchFieldEnum.Letter_or_Character
                    ' A literal entry adds its own Value, which lets separators or fixed letters
                    ' sit between the data fields.
                    SearchValue = s.Value
                Case SensitiveSearchFieldEnum.Resident_ID
                    SearchValue = ResidentIDString
                Case SensitiveSearchFieldEnum.Booking_ID
                    SearchValue = BookingID
                Case SensitiveSearchFieldEnum.DOC_Number
                    SearchValue = DOCNumber
                Case SensitiveSearchFieldEnum.Federal_ID
                    SearchValue = FederalID
                Case SensitiveSearchFieldEnum.Phone_Order_ID
                    SearchValue = PhoneOrderID
                Case SensitiveSearchFieldEnum.OPUS_ID
                    SearchValue = OPUSID
                Case SensitiveSearchFieldEnum.SSN
                    ' Hyphens are removed here, before the general stripping, so an SSN gives the
                    ' same digits whether or not it was saved with dashes.
                    SearchValue = Me.SocialSecurityID.Replace("-", "")
                Case SensitiveSearchFieldEnum.Drivers_License_Number
                    SearchValue = Me.DriversLicense
                Case SensitiveSearchFieldEnum.First_Name
                    SearchValue = Me.FirstName
                Case SensitiveSearchFieldEnum.Middle_Name
                    SearchValue = Me.MiddleName
                Case SensitiveSearchFieldEnum.Last_Name
                    SearchValue = Me.LastName
                Case SensitiveSearchFieldEnum.Suffix
                    SearchValue = Me.SurName
                Case SensitiveSearchFieldEnum.Gender
                    SearchValue = Me.Gender
                Case SensitiveSearchFieldEnum.Birthday
                    ' For date fields, Value holds a .NET date format string, not literal text.
                    ' With "yyyy" only the four-digit year is added.
                    SearchValue = Me.Birthday.ToString(s.Value)
                Case SensitiveSearchFieldEnum.Booking_Date
                    SearchValue = Me.BookInDate.ToString(s.Value)
                Case SensitiveSearchFieldEnum.Location_1
                    SearchValue = Me.Location1
                Case SensitiveSearchFieldEnum.Location_2
                    SearchValue = Me.Location2
                Case SensitiveSearchFieldEnum.Location_3
                    SearchValue = Me.Location3
                Case SensitiveSearchFieldEnum.Location_4
                    SearchValue = Me.Location4
            End Select

            ' Stripping and uppercasing come before truncation, so Length counts the kept
            ' characters and not the raw ones.
            SearchValue = SensitiveSearchStripCharacters(SearchValue).ToUpper

            If s.Length > 0 Then

                ' Shorter values are not padded, so a segment's width can vary between entities.
                If SearchValue.Length > s.Length Then SearchValue = SearchValue.Substring(0, s.Length)

            End If

            sb.Append(SearchValue)

        Next

        Return sb.ToString

    End Function

#End Region

    ''' <summary>
    ''' A detached row gives an empty string, so a row that has been removed or not yet attached
    ''' shows no DisplayName.
    ''' </summary>
    Public Overrides Function toString() As String
        If _row.RowState = DataRowState.Detached Then Return ""
        Return DisplayName.ToString
    End Function

    '#323 - adding this tag for debittime export

    Private Sub PhoneExports()

        ' This branch runs first and clears _Reopened with no condition, so when it is enabled
        ' none of the later vendors sees a reopen. GTLICMPinServiceExport reads the flag before it
        ' is cleared.
        If GlobalSettings.UserOptions.GTLICMPinServiceEnabled Then
            GTLICMPinServiceExport()
            _Reopened = False
        End If

        If GlobalSettings.UserOptions.LANVAVIODebitInterfaceEnabled Then
            ' This call does not clear _Reopened and runs on every save of a resident. The second
            ' argument tells it whether a PIN update is pending.
            ICMVPhoneTime.GetInmateAccount(Me, _ICMVPINUpdateRequired)
        End If

        If GlobalSettings.UserOptions.CysaRiaInterfaceEnabled Then

            ' CysaRia is sent only for new, released or reopened residents. Ordinary edits to
            ' an active resident are not sent.
            If Me.IsNew OrElse Me.IsActive = False OrElse _Reopened Then
                _Reopened = False
                Me.CysaRiaExport()
            End If

        End If

        If GlobalSettings.UserOptions.RALSAVIADebitInterfaceEnabled Then

            ' Sent only for a new, released or reopened resident. The flag is cleared before the
            ' call because RALSAVIAExport does not read it.
            If Me.IsNew OrElse Me.IsActive = False OrElse _Reopened Then
                _Reopened = False
                RALSAVIAExport()
            End If

        End If

        If GlobalSettings.UserOptions.SyvedexDebitInterfaceEnabled Then
            ' The flag is cleared before the call because SyvedexExport does not take it.
            ' Any later vendor then treats this save as a plain update.
            _Reopened = False
            SyvedexExport()
        End If

        ' Runs only when an export path is set as well as the option being on. An empty path skips
        ' the export even when it is enabled.
        If GlobalSettings.UserOptions.ICSEnforcerExportPath.Trim.Length > 0 AndAlso GlobalSettings.UserOptions.ICSEnforcerEnabled Then
            ICSEnforcerExport()
        End If

        If GlobalSettings.UserOptions.ICSKioskInterfaceEnabled Then
            ' The test holds for every state. An active resident passes the right-hand test, and
            ' an inactive one makes the inner AndAlso false, so the Not is true. This export does
            ' not change _Reopened.
            If Not (Me.IsNew = False AndAlso Me.IsActive = True AndAlso _Reopened = False) OrElse Me.IsActive = True Then
                ICSKioskExport()
            End If
        End If


        If GlobalSettings.UserOptions.CalbemexInterfaceEnabled Then
            ' Clearing the flag before CalbemexExport is fine, because that export picks book-in
            ' or release from IsActive alone.
            If Me.IsNew OrElse Me.IsActive = False OrElse _Reopened Then
                _Reopened = False
                CalbemexExport()
            End If
        End If

        ' Runs for a new, released or reopened resident. An active resident that is neither new
        ' nor reopened is skipped.
        If GlobalSettings.UserOptions.CalbemexDebitInterfaceEnabled AndAlso _
            (Not (Me.IsNew = False AndAlso Me.IsActive) OrElse _Reopened) Then
            _Reopened = False
            CalbemexDebitExport()
        End If

        ' On a reopen, both an Add and a Modify record are written. An active resident gets
        ' only a Modify, and only when _CysariaXMLExportRequired is set. Errors are logged, not
        ' rethrown.
        If GlobalSettings.UserOptions.CysaRiaXMLInterfaceEnabled Then
            Try
                Dim xml As New CysariaXML
                If _Reopened Then
                    xml.ExportResident(Me, CysariaXML.RecordType.Add)
                    xml.ExportResident(Me, CysariaXML.RecordType.Modify)
                ElseIf Me.IsActive Then
                    If _CysariaXMLExportRequired Then
                        xml.ExportResident(Me, CysariaXML.RecordType.Modify)
                    End If
                End If
            Catch ex As Exception
                modMisc.EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
            End Try
            ' Cleared after the Try, so the flag is reset even when the XML export throws.
            _Reopened = False

        End If

        If GlobalSettings.UserOptions.TALSALIADebitInterfaceEnabled Then
            If GlobalSettings.UserOptions.TALSALIADebitInterfaceInmateAPIEnabled Then
                ' Called with no argument, so IsNewResident is False and only the reopen or update
                ' paths are used from here. _Reopened is not cleared, so later vendors still see
                ' it.
                TALSALIAExport()
            End If
        End If

        If GlobalSettings.UserOptions.CTIDebitInterfaceEnabled Then
            ' Sent on every resident save, with no check on new, reopened or active state.
            CTIExport()
        End If

        If GlobalSettings.UserOptions.RentaNexInterfaceEnabled Then
            _Reopened = False
            RentanexExport()
        End If

        If GlobalSettings.UserOptions.CysaRiaWSInterfaceEnabled Then
            ' Both branches call the same export. The second lets an ordinary edit to an active
            ' resident through when _CysaRiaUpdateRequired is set.
            If Me.IsNew OrElse Me.IsActive = False OrElse _Reopened Then
                _Reopened = False
                Me.CysaRiaWSExport()
            ElseIf _CysaRiaUpdateRequired Then
                _Reopened = False
                CysaRiaWSExport()
            End If
        End If

        If GlobalSettings.UserOptions.DRABEVOPinServiceEnabled Then
            ' With DRABEVOAddSecurityPins on, the PIN export runs on every save, not only on new,
            ' released or reopened residents.
            If Me.IsNew OrElse Me.IsActive = False OrElse _Reopened OrElse GlobalSettings.UserOptions.DRABEVOAddSecurityPins Then
                _Reopened = False
                Me.DRABEVOPinServiceExport()
            End If
        End If

        If GlobalSettings.UserOptions.CalbemexWebDebitServiceEnabled Then
            If Me.IsNew OrElse _Reopened OrElse _CalbemexUpdateRequired Then
                ' The flag is cleared after the call because CalbemexServiceExport passes
                ' _Reopened on to CreateOrUpdate.
                CalbemexServiceExport()
                _Reopened = False
            End If
        End If

        If GlobalSettings.UserOptions.GTLVACIDebitInterfaceEnabled AndAlso
            GlobalSettings.UserOptions.GTLVACIExportInmate Then

            If Me.IsNew OrElse Me.IsActive = False OrElse _Reopened OrElse _VACIPINUpdateRequired Then
                ' The resident's site is looked up first. Only a Success result gives the
                ' SiteNumber that GTLVACIExport needs.
                Dim response As GTLVACIPhoneTime.GetInmateInfoResponse = GTLVACIPhoneTime.GetInmateInfo(Me)
                If response.GetInmateInfoResult = GTLVACIPhoneTime.GTLVACICompletionCodes.Success Then
                    GTLVACIExport(response.SiteNumber)
                Else
                    ' When the lookup does not succeed, a GTLVACIInmateCreate record is queued so
                    ' the create can be retried later.
                    Dim interfaceItem As FinancialInterface = New FinancialInterface With
                            {
                                .EntityID = Me.EntityID,
                                .Type = FinancialInterface.FinancialInterfaceTypes.GTLVACIInmateCreate
                            }
                    interfaceItem.DBNew()
                End If
                _Reopened = False
            End If

        End If

        If GlobalSettings.UserOptions.ReliancePhoneTimeEnabled Then
            ' The reopen state goes in as an argument, so the flag is cleared only after the call.
            ' The same pattern applies to the realtime vendors below.
            RelianceExport(_Reopened)
            _Reopened = False
        End If

        If GlobalSettings.UserOptions.LatticeUseRealtimeDebitService Then
            If _LatticeRealtimeExportRequired OrElse Me.IsNew OrElse _Reopened OrElse Not Me.IsActive Then
                ' Runs when the entity asks for a Lattice update, or when the resident is new,
                ' reopened or released.
                LatticeRealtimeExport(_Reopened)
                _Reopened = False
            End If
        End If

        If GlobalSettings.UserOptions.PhoneRenmerenDebitTimeEnabled Then
            If _RenmerenRealtimeExportRequired OrElse Me.IsNew OrElse _Reopened OrElse Not Me.IsActive Then
                RenmerenRealtimeExport(_Reopened)
                _Reopened = False
            End If
        End If

        If GlobalSettings.UserOptions.ICSWebServiceEnabled Then
            If _ICSUpdateRequired OrElse Me.IsNew OrElse _Reopened OrElse Not Me.IsActive Then
                ZenriVioExport(_Reopened)
                _Reopened = False
            End If
        End If

        If GlobalSettings.UserOptions.QuaviLiaWSInterfaceEnabled Then
            If _QuaviLiaExportRequired OrElse Me.IsNew OrElse _Reopened OrElse Not Me.IsActive Then
                QuaviLiaExport(_Reopened)
                _Reopened = False
            End If
        End If

        If GlobalSettings.UserOptions.ComAppDebitWSInterfaceEnabled Then
            If _ComAppDebitExportRequired OrElse Me.IsNew OrElse _Reopened OrElse Not Me.IsActive Then
                ComAppDebitExport(_Reopened)
                _Reopened = False
            End If
        End If

        If GlobalSettings.UserOptions.HomeWAVDebitTimeTransfersEnabled Then
            ' The flag is cleared before the call because HomeWAVExport does not take a reopen
            ' argument.
            If _HomeWAVDebitExportRequired OrElse Me.IsNew OrElse Not Me.IsActive OrElse _Reopened Then
                _Reopened = False
                HomeWAVExport()
            End If
        End If

        If GlobalSettings.UserOptions.CSGDebitInterfaceEnabled Then
            If _CSGDebitExportRequired OrElse Me.IsNew OrElse Not Me.IsActive OrElse _Reopened Then
                _Reopened = False
                ' Like HomeWAV, this export gets no reopen argument, so clearing the flag first
                ' does not change what it sends.
                CSGExport()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs after the database update. It refreshes the global cached lists that hold customer
    ''' sites, inventory locations and site funds, and then sends resident changes out. The function
    ''' sets no return value, so callers receive Nothing.
    ''' </summary>
    Protected Overrides Function DBUpdatePost() As Object

        If Me.EntityGroup = FinancialEntity.EntityGroupEnum.CustomerSite Then
            GlobalSettings.LoadCustomerSites()

        End If

        If Me.EntityGroup = FinancialEntity.EntityGroupEnum.Inventory Then
            GlobalSettings.LoadInventoryLocations()
        End If

        If Me.EntityGroup = EntityGroupEnum.SiteFund Then
            GlobalSettings.LoadSiteFunds()
        End If

        If Me.EntityGroup = EntityGroupEnum.Resident Then
            ' Vendor exports run only for residents, and only after the row has been saved.
            PhoneExports()

        End If

        ' CalrevelExport itself checks for residents, so this call does nothing for other entity
        ' groups.
        If GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.CalrevelDeposit Then
            CalrevelExport()
        End If

        ' Preorders are removed only when both the option and _LocationChangedDeletePreorders are
        ' set.
        If GlobalSettings.UserOptions.DeletePreorderOnCustomerChange AndAlso _LocationChangedDeletePreorders Then
            CleanUpPreorders()
        End If

    End Function

    Private Sub ICSEnforcerExport()


        If Me.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
            Dim fel As New FinancialEntityList
            fel.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Me.EntityID)
            Dim exp As New ICSEnforcerIO


            ' The export is keyed by this entity's EntityID, so only this resident is written.
            exp.Export(False, Me.EntityID)

        End If

    End Sub

    Private Sub CalbemexExport()

        If Me.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then

            Dim Export As New clCalbemexExport


            ' An active resident gives a Bookin file and an inactive one a Release file. The name
            ' is a 12-digit timestamp (two-digit month, day and year, then hours, minutes,
            ' seconds) plus ".csv".
            If Me.IsActive Then
                Export.Export(Nothing, Me, clCalbemexExport.ExportType.Bookin, Date.Now.ToString("MMddyyHHmmss") & ".csv")
            ElseIf Me.IsActive = False Then
                Export.Export(Nothing, Me, clCalbemexExport.ExportType.Release, Date.Now.ToString("MMddyyHHmmss") & ".csv")
            End If

        End If

    End Sub

    Private Sub CalbemexDebitExport()

        If Me.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then

            ' Both subfolders sit under ICSEnforcerExportPath, the same root the ICSEnforcer
            ' export uses, and are created when missing.
            If Not IO.Directory.Exists(IO.Path.Combine(GlobalSettings.UserOptions.ICSEnforcerExportPath, "booked")) Then
                IO.Directory.CreateDirectory(IO.Path.Combine(GlobalSettings.UserOptions.ICSEnforcerExportPath, "booked"))
            End If

            If Not IO.Directory.Exists(IO.Path.Combine(GlobalSettings.UserOptions.ICSEnforcerExportPath, "released")) Then
                IO.Directory.CreateDirectory(IO.Path.Combine(GlobalSettings.UserOptions.ICSEnforcerExportPath, "released"))
            End If

            Dim Export As New CalbemexDebitSCPInterface
            Dim baseDir As String

            ' Booked file names are "booked", then the resident ID, then a 14-digit timestamp with
            ' a four-digit year, then ".txt". Files made in the same second for the same resident
            ' get the same name.
            If Me.IsActive Then

                baseDir = IO.Path.Combine(GlobalSettings.UserOptions.ICSEnforcerExportPath, "booked")
                Export._NameOfFile = IO.Path.Combine(baseDir, "booked" & Me.ResidentIDString & Date.Now.ToString("MMddyyyyHHmmss") & ".txt")
                ' The first-call-free field is set only for booked files. Release files keep the
                ' exporter's default.
                Export.FirstCallFreeFieldPresent = GlobalSettings.UserOptions.CalbemexSCPFirstCallFree

            ElseIf Me.IsActive = False Then

                ' A Boolean is either True or False, so baseDir is assigned in one of the two
                ' branches before it is used below.
                baseDir = IO.Path.Combine(GlobalSettings.UserOptions.ICSEnforcerExportPath, "released")
                Export._NameOfFile = IO.Path.Combine(baseDir, "released" & Me.ResidentIDString & Date.Now.ToString("MMddyyyyHHmmss") & ".txt")

            End If

            If IO.Directory.Exists(baseDir) = False Then IO.Directory.CreateDirectory(baseDir)
            Export.Export(CType(Me, FinancialEntity), CType(Nothing, FinancialEntityList))

        End If

    End Sub

    ''' <summary>
    ''' Sends the resident to the CysaRia exporter. Other entity groups are ignored.
    ''' </summary>
    Private Sub CysaRiaExport()

        If Me.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
            Dim export As New CysaRiaExport
            export.Export(Me)
        End If

    End Sub

    ''' <summary>
    ''' Sends the resident to the RentaNex phone exporter. PhoneExports clears _Reopened before
    ''' calling, so this export gets no reopen state.
    ''' </summary>
    Private Sub RentanexExport()

        If Me.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
            Dim export As New RentaNexPhoneExport
            export.Export(Me)
        End If

    End Sub

    ''' <summary>
    ''' Updates the inmate's account in real time via web service.
    ''' </summary>
    Private Sub RALSAVIAExport()
        If Me.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
            Dim export As New RALSAVIADebitTime
            export.UpdateAccount(Me)
        End If
    End Sub

    ''' <summary>
    ''' Updates the inmate's account in real time via web service.
    ''' </summary>
    Private Sub SyvedexExport()
        If Me.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
            Dim export As New SyvedexDebitService
            export.UpdateAccount(Me)
        End If
    End Sub

    ''' <summary>
    ''' Pushes the resident's account through HomeWAVInterface.UpdateAccount. Exceptions are not
    ''' caught here, so they reach the caller.
    ''' </summary>
    Private Sub HomeWAVExport()

        If Me.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
            Dim export As New HomeWAVInterface
            export.UpdateAccount(Me)
        End If

    End Sub

    ''' <summary>
    ''' Pushes the resident's account through CTIPhoneInterface.UpdateAccount on every resident
    ''' save, with no new, reopen or retry handling.
    ''' </summary>
    Private Sub CTIExport()

        If Me.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
            Dim export As New CTIPhoneInterface
            export.UpdateAccount(Me)
        End If

    End Sub

    ''' <summary>
    ''' Picks one of three TALSALIA calls. A new resident is booked. A reopened active resident is
    ''' enabled. Any other case is updated. When an enable or update fails with a not-found code,
    ''' the resident is booked instead. Failure codes other than the ones tested here end the method
    ''' without logging.
    ''' </summary>
    Private Sub TALSALIAExport(Optional ByVal IsNewResident As Boolean = False)

        If Me.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
            Dim export As New ImportExport.TALSALIARestService
            Dim entities As New List(Of FinancialEntity)
            Dim response As TALSALIAUpdateInmatesResponse

            entities.Add(Me)

            Try
                If IsNewResident Then

                    Dim bookResponse As TALSALIABookInmatesResponse = export.BookInmates(GlobalSettings.UserOptions.ExportSiteCode, entities, Transaction.TransactionID)

                    If bookResponse.FailureResponse IsNot Nothing Then
                        ' When the booking fails with InmateUniqueAPIN, the resident is enabled
                        ' instead. Any other booking failure throws to the catch below.
                        If bookResponse.FailureResponse.response.output.payload.statusCode = TALSALIAResponseCodes1.InmateUniqueAPIN Then
                            Dim enableResponse As TALSALIAEnableInmatesResponse = export.EnableInmate(GlobalSettings.UserOptions.ExportSiteCode, entities)

                            If enableResponse.FailureResponse IsNot Nothing Then
                                Throw New Exception("TALSALIA export was not successful.")
                            End If
                        Else
                            Throw New Exception("TALSALIA export was not successful.")
                        End If
                    End If

                ElseIf _Reopened AndAlso IsActive Then

                    'Always enable if their reactivated
                    Dim enableResponse As TALSALIAEnableInmatesResponse = export.EnableInmate(GlobalSettings.UserOptions.ExportSiteCode, entities)

                    If enableResponse.FailureResponse IsNot Nothing Then
                        If enableResponse.FailureResponse.response.output.payload.statusCode = TALSALIAResponseCodes7.InmateNotFound OrElse
                            enableResponse.FailureResponse.response.output.payload.statusCode = TALSALIAResponseCodes7.InmateNotFound2 Then

                            'Book inmate because they weren't found but were deposited into       
                            Dim bookResponse As TALSALIABookInmatesResponse

                            ' With no Transaction, -1 is sent as the transaction ID.
                            If IsNothing(Transaction) Then
                                bookResponse = export.BookInmates(GlobalSettings.UserOptions.ExportSiteCode, entities, -1)
                            Else
                                bookResponse = export.BookInmates(GlobalSettings.UserOptions.ExportSiteCode, entities, Transaction.TransactionID)
                            End If

                            If bookResponse.FailureResponse IsNot Nothing Then
                                Throw New Exception("TALSALIA export was not successful.")
                            End If
                        End If
                    End If
                Else
                    ' Ordinary saves send an update. A not-found reply falls back to booking with
                    ' a transaction ID of -1.
                    response = export.UpdateInmates(GlobalSettings.UserOptions.ExportSiteCode, entities)

                    If response.FailureResponse IsNot Nothing Then
                        If response.FailureResponse.response.output.payload.statusCode = TALSALIAResponseCodes3.InmateNotFound OrElse
                            response.FailureResponse.response.output.payload.statusCode = TALSALIAResponseCodes3.InmateNotFound2 Then

                            'Book inmate because they weren't found but were deposited into

                            Dim bookResponse As TALSALIABookInmatesResponse = export.BookInmates(GlobalSettings.UserOptions.ExportSiteCode, entities, -1)

                            If bookResponse.FailureResponse IsNot Nothing Then
                                Throw New Exception("TALSALIA export was not successful.")
                            End If
                        End If
                    End If
                End If
            Catch ex As Exception
                ' Every TALSALIA failure ends here and is only logged with the resident ID. Unlike
                ' the other vendors, no FinancialInterface retry record is queued.
                modMisc.EventLogEntry(Me.GetType, "TALSALIA export was not successful for " & Me.ResidentIDString, EventLogType.Error)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Any exception from the CysaRia web service is logged with its full text and not rethrown, so
    ''' PhoneExports goes on to the next vendor. No retry record is queued.
    ''' </summary>
    Private Sub CysaRiaWSExport()

        Try
            If Me.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                Dim export As New CysaRiaWSInterface
                export.Export(Me)
            End If

        Catch ex As Exception
            modMisc.EventLogEntry(Me.GetType, ex.ToString, EventLogType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Sends the resident to the deposit interface with the 'P' code. For other entity groups
    ''' nothing is written.
    ''' </summary>
    Private Sub CalrevelExport()

        If Me.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
            Dim export As New clDepositInterface
            export.Export(Me, "P"c)
        End If

    End Sub

    Public Sub DRABEVOPinServiceExport()

        Try
            If Me.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                Dim export As New DRABEVOPinServicePhoneTime
                Dim success As Boolean
                ' Any exception from the account call queues a DRABEVOPinInmateCreate retry
                ' record. Each call uses a fresh Guid.
                success = DRABEVOPinServicePhoneTime.AccountExistsForCreation(Me, Guid.NewGuid)
            End If

        Catch ex As Exception
            Dim newFinancialInterface As New FinancialInterface

            newFinancialInterface.EntityID = Me.EntityID
            newFinancialInterface.Type = FinancialInterface.FinancialInterfaceTypes.DRABEVOPinInmateCreate
            newFinancialInterface.DBNew()
        End Try

    End Sub

    ''' <summary>
    ''' Reads _Reopened before PhoneExports clears it. A failure is logged, then a Reopen or Create
    ''' retry record is queued to match that flag.
    ''' </summary>
    Private Sub GTLICMPinServiceExport()

        Try
            If Me.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                Dim export As New GTLICMPinServicePhoneTime
                Dim success As Boolean
                ' The result is not checked. Only an exception leads to the retry record.
                success = GTLICMPinServicePhoneTime.AccountExistsForCreation(Me, Guid.NewGuid, _Reopened)

            End If

        Catch ex As Exception
            modMisc.EventLogEntry(Me.GetType, ex.ToString, EventLogType.Error)
            Dim newFinancialInterface As New FinancialInterface
            newFinancialInterface.EntityID = Me.EntityID

            If _Reopened Then
                newFinancialInterface.Type = FinancialInterface.FinancialInterfaceTypes.GTLICMPinInmateReopen
            Else
                newFinancialInterface.Type = FinancialInterface.FinancialInterfaceTypes.GTLICMPinInmateCreate
            End If

            newFinancialInterface.DBNew()
        End Try

    End Sub

    Private Sub GTLVACIExport(SiteNumber As Integer)

        Try
            If Me.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                Dim export As New GTLVACIPhoneTime
                Dim result As Integer

                ' A new or reopened resident is created on the remote side, and any other resident
                ' is updated with the given SiteNumber.
                If IsNew OrElse _Reopened Then
                    result = GTLVACIPhoneTime.CreateInmate(Me, SiteNumber).AddInmateResult
                Else
                    result = GTLVACIPhoneTime.UpdateInmate(Me, SiteNumber).ChangeInmateResult
                End If

                ' A result above zero counts as failure, and the exception sends control to the
                ' catch.
                If result > 0 Then Throw New Exception

            End If

        Catch ex As Exception
            Dim newFinancialInterface As New FinancialInterface

            newFinancialInterface.EntityID = Me.EntityID
            ' The queued record is GTLVACIInmateCreate whether the failed call was a create or an
            ' update.
            newFinancialInterface.Type = FinancialInterface.FinancialInterfaceTypes.GTLVACIInmateCreate
            newFinancialInterface.DBNew()
        End Try

    End Sub

    Public Sub CalbemexServiceExport()

        Try
            'First Create the inmate if necessary
            If GlobalSettings.UserOptions.SendCreateUpdateToCalbemex Then

                If Me.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then

                    ' The credentials come from the CysariaWS user settings, and the site comes
                    ' from ExportSiteCode.
                    Dim Export As New CalbemexWebInterface
                    Export.SiteID = GlobalSettings.UserOptions.ExportSiteCode
                    Export.CustomerID = GlobalSettings.UserOptions.CysariaWSUserID
                    Export.UserName = GlobalSettings.UserOptions.CysariaWSUserKey
                    Export.EndPoint = GlobalSettings.UserOptions.CalbemexWebEndPoint
                    Export.ProxyEndPoint = GlobalSettings.UserOptions.CalbemexWebProxyEndPoint
                    ' A fresh Guid is made for each call. The reopen flag tells the service to
                    ' treat this as a reopen.
                    Dim response As CalbemexProxy.Response = Export.CreateOrUpdate(Me, Guid.NewGuid, _Reopened)

                    If Not CalbemexWebInterface.IsSuccessful(response) Then

                        ' The failing status code is logged here. The bare exception then sends
                        ' control to the catch, which queues a retry.
                        modMisc.EventLogEntry(Me.GetType, "Calbemex Web Interface: There was a problem creating the inmate.  Response code :" & response.StatusCode, EventLogType.Error)
                        Throw New Exception

                    End If
                End If
            End If

        Catch ex As Exception

            Dim newFinancialInterface As New FinancialInterface
            Dim interfaces As New FinancialInterfaceList
            Dim pendingRecordExists As Boolean = False

            ' Only one incomplete CalbemexServiceInmateCreate record per entity is kept, so
            ' repeated failed saves do not pile up duplicate retries.
            interfaces.DBFind(True, FinancialInterfaceList.DBFindEnum.IncompleteByType, FinancialInterface.FinancialInterfaceTypes.CalbemexServiceInmateCreate)

            For Each entry As FinancialInterface In interfaces
                If entry.EntityID = Me.EntityID Then pendingRecordExists = True
            Next

            ' Nothing is queued when SendCreateUpdateToCalbemex is off, or when this entity
            ' already has an incomplete create record.
            If GlobalSettings.UserOptions.SendCreateUpdateToCalbemex AndAlso Not pendingRecordExists Then
                newFinancialInterface.EntityID = Me.EntityID
                newFinancialInterface.Type = FinancialInterface.FinancialInterfaceTypes.CalbemexServiceInmateCreate
                newFinancialInterface.DBNew()
            End If
        End Try

    End Sub

    Private Sub ICSKioskExport()

        If Me.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
            Dim MyExporter As New ICSKioskResidentExport
            ' The file name is a timestamp to the second. It moves forward one second at a time
            ' until it names no existing file in the Residents folder.
            Dim SecondsAdd As Integer = 0

            MyExporter.Resident = Me
            If Directory.Exists(IO.Path.Combine(GlobalSettings.UserOptions.ICSKioskInterfacePath, "Residents")) = False Then
                Directory.CreateDirectory(IO.Path.Combine(GlobalSettings.UserOptions.ICSKioskInterfacePath, "Residents"))
            End If

            ' Date.Now is read again on each pass, so the chosen second is counted from the
            ' current time, not from one fixed start.
            Do While IO.File.Exists(IO.Path.Combine(GlobalSettings.UserOptions.ICSKioskInterfacePath, "Residents", GlobalSettings.UserOptions.ICSAgencyID & "_inmate_" & Date.Now.AddSeconds(SecondsAdd).ToString("yyyyMMddHHmmss") & ".xml"))
                SecondsAdd += 1
            Loop

            MyExporter.FileName = IO.Path.Combine(GlobalSettings.UserOptions.ICSKioskInterfacePath, "Residents", GlobalSettings.UserOptions.ICSAgencyID & "_inmate_" & Date.Now.AddSeconds(SecondsAdd).ToString("yyyyMMddHHmmss") & ".xml")
            ' The shared document name uses the literal "[ICSKioskInterfacePath]" token instead of
            ' the configured folder, with the same file name as FileName.
            MyExporter.SharedDocumentFileName = IO.Path.Combine("[ICSKioskInterfacePath]", "Residents", GlobalSettings.UserOptions.ICSAgencyID & "_inmate_" & Date.Now.AddSeconds(SecondsAdd).ToString("yyyyMMddHHmmss") & ".xml")

            ' Moves forward again until no PendingExport shared document has this name. This loop
            ' changes only SharedDocumentFileName, so it can end up a few seconds after FileName.
            Do While SharedDocument.GetDataByNameAndType(MyExporter.SharedDocumentFileName, SharedDocument.FileTypes.PendingExport) IsNot Nothing
                SecondsAdd += 1
                MyExporter.SharedDocumentFileName = IO.Path.Combine("[ICSKioskInterfacePath]", "Residents", GlobalSettings.UserOptions.ICSAgencyID & "_inmate_" & Date.Now.AddSeconds(SecondsAdd).ToString("yyyyMMddHHmmss") & ".xml")
            Loop
            ' Both names must be set before Export is called.
            MyExporter.Export()

        End If

    End Sub


    Private Sub RelianceExport(ByVal IsReopen As Boolean)

        Try
            If Me.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then

                ' The web service settings are copied from UserOptions on every call. Reliance
                ' uses the CysariaWS user ID and key as its login.
                Dim RelianceInterface As New RelianceDebitTime

                RelianceInterface.SiteID = GlobalSettings.UserOptions.ExportSiteCode
                RelianceInterface.VendorID = GlobalSettings.UserOptions.RelianceDebitTimeVendorID
                RelianceInterface.WsUserName = GlobalSettings.UserOptions.CysariaWSUserID
                RelianceInterface.WsPassword = GlobalSettings.UserOptions.CysariaWSUserKey
                RelianceInterface.WsEndpoint = GlobalSettings.UserOptions.RelianceDebitTimeEndpoint
                RelianceInterface.UsePhoneOrderID = GlobalSettings.UserOptions.UsePhoneOrderID
                RelianceInterface.WsCertificateName = GlobalSettings.UserOptions.RelianceCertificateName

                Dim ErrString As String = String.Empty

                If IsActive Then
                    ' On a failed create or update, the exception text carries the resident ID and
                    ' the service's error string.
                    If Not RelianceInterface.CreateOrUpdate(Me, IsReopen, ErrString) Then
                        Throw New Exception("Problem creating/updating resident ID: " & ResidentIDString & ". " & ErrString)
                    End If
                Else
                    Try
                        ' Errors from the delete are swallowed, so a failed removal of a released
                        ' resident is neither logged nor queued for retry.
                        RelianceInterface.DeleteInmate(Me, 0)
                    Catch ex As Exception

                    End Try
                End If
            End If


        Catch ex As Exception
            ' The full exception is logged. Then a Reopen or Create retry record is queued, chosen
            ' by IsReopen.
            modMisc.EventLogEntry(Me.GetType, ex.ToString, EventLogType.Error)
            Dim newFinancialInterface As New FinancialInterface
            newFinancialInterface.EntityID = Me.EntityID

            If IsReopen Then
                newFinancialInterface.Type = FinancialInterface.FinancialInterfaceTypes.RelianceDebitTimeInmateReopen
            Else
                newFinancialInterface.Type = FinancialInterface.FinancialInterfaceTypes.RelianceDebitTimeInmateCreate
            End If

            newFinancialInterface.DBNew()
        End Try

    End Sub

End Class
