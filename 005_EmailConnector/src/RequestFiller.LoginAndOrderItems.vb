' Answers phone and kiosk requests by reading positional fields from a tokenized command array,
' looking up residents, preorders and site options, and returning a plain response string. Index 4
' is always the primary argument (resident number or a comma-separated data record); later indexes
' carry PIN, card or quantity values depending on the request. Resident lookups go through
' FindEntityList/FindEntity and take only the first match. The two prefix builders make the
' leading "result;id;site;command;" header that callers put before these payloads.
Option Explicit On
Option Strict On

Imports System.ServiceProcess
Imports libLockdown
Imports clDatabase

Partial Public Class RequestFiller

#Region "Main Functions"

    ''' <summary>
    ''' Handles Cash Load Request
    ''' </summary>
    ''' <returns>Response or pending response code - DO NOT RETURN AN EMPTY STRING</returns>
    Private Function ProccessRemoteBookingDeposit(ByVal sTokens() As String) As String

        ' Stays "False" for both a duplicate item GUID and a parse or database failure, so the
        ' caller cannot tell those cases apart.
        Dim l_strResponse As String = "False"        'DO NOT LEAVE RESPONSE AS EMPTY STRING

        Dim l_Deposit As New PendingCashLoad
        Dim l_PendingCashLoads As New PendingCashLoadList

        ' Field 4 is one comma-separated record of exactly 19 values (indexes 0 to 18), read by
        ' position; the split and lookup run before the Try, so a short record throws to the
        ' caller instead of returning "False".
        Dim l_Data As String = sTokens(4)
        Dim l_DataArray() As String = l_Data.Split(","c)

        ' Only unprocessed pending loads with the same item GUID count as duplicates, so a GUID
        ' whose earlier load has been processed can be inserted again.
        l_PendingCashLoads.DBFind(PendingCashLoadList.DBFindEnum.UnprocessedByItemGuid, l_DataArray(18))

        Try

            ' The all-"a" GUID skips the duplicate check, so every request carrying it inserts a
            ' new row even when matching rows already exist.
            If l_PendingCashLoads.Count = 0 OrElse l_DataArray(18) = "aaaaaaaa-aaaa-aaaa-aaaa-aaaaaaaaaaaa" Then

                l_Deposit.EntityID = CType(CInt(l_DataArray(0)), Integer)
                l_Deposit.StationID = CInt(l_DataArray(1))
                l_Deposit.Qty1 = CInt(l_DataArray(2))
                l_Deposit.Qty2 = CInt(l_DataArray(3))
                l_Deposit.Qty5 = CInt(l_DataArray(4))
                l_Deposit.Qty10 = CInt(l_DataArray(5))
                l_Deposit.Qty20 = CInt(l_DataArray(6))
                l_Deposit.Qty50 = CInt(l_DataArray(7))
                l_Deposit.Qty100 = CInt(l_DataArray(8))
                l_Deposit.Qty1Cent = CInt(l_DataArray(9))
                l_Deposit.Qty5Cent = CInt(l_DataArray(10))
                l_Deposit.Qty10Cent = CInt(l_DataArray(11))
                l_Deposit.Qty25Cent = CInt(l_DataArray(12))
                l_Deposit.Qty100Cent = CInt(l_DataArray(13))
                ' The layout is not grouped by denomination: the cash drawer is at index 14 and
                ' fifty-cent coins at 15, between the coin counts and the date.
                l_Deposit.CashDrawerID = CInt(l_DataArray(14))
                l_Deposit.Qty50Cent = CInt(l_DataArray(15))
                l_Deposit.AddDate = CDate(l_DataArray(16))
                l_Deposit.Processed = CBool(l_DataArray(17))
                l_Deposit.ItemGuid = l_DataArray(18)

                ' The row is inserted only after every field converts; any CInt, CDate or CBool
                ' failure above jumps to the Catch, so no partial row is written.
                l_Deposit.DBNew()

                l_strResponse = "True"

            End If

        Catch ex As Exception

            l_strResponse = "False"

        End Try

        Return l_strResponse

    End Function

    Private Function ProcessGetAcceptorSettings(ByVal sTokens() As String) As String
        Return ConvertBookingKioskSettingsToString()
    End Function

    ''' <summary>
    ''' Produces eleven comma-separated values in a fixed order: seven bill acceptance flags (1, 2,
    ''' 5, 10, 20, 50, 100), then the kiosk cash drawer, coin enable, ATM bill acceptor enable and
    ''' coin type. Boolean options are written as "True"/"False", giving for example
    ''' "True,True,False,True,True,False,False,3,True,False,1", which the reader must split in the
    ''' same order.
    ''' </summary>
    Private Function ConvertBookingKioskSettingsToString() As String
        Dim _settings As String
        Dim l_sb As New Text.StringBuilder()
        l_sb.Append(Globals.GlobalSettings.UserOptions.Accept1)
        l_sb.Append(",")
        l_sb.Append(Globals.GlobalSettings.UserOptions.Accept2)
        l_sb.Append(",")
        l_sb.Append(Globals.GlobalSettings.UserOptions.Accept5)
        l_sb.Append(",")
        l_sb.Append(Globals.GlobalSettings.UserOptions.Accept10)
        l_sb.Append(",")
        l_sb.Append(Globals.GlobalSettings.UserOptions.Accept20)
        l_sb.Append(",")
        l_sb.Append(Globals.GlobalSettings.UserOptions.Accept50)
        l_sb.Append(",")
        l_sb.Append(Globals.GlobalSettings.UserOptions.Accept100)
        l_sb.Append(",")
        l_sb.Append(Globals.GlobalSettings.UserOptions.KioskCashDrawer)
        l_sb.Append(",")
        l_sb.Append(Globals.GlobalSettings.UserOptions.CoinEnable)
        l_sb.Append(",")
        l_sb.Append(Globals.GlobalSettings.UserOptions.ATMBillAcceptorEnable)
        l_sb.Append(",")
        l_sb.Append(Globals.GlobalSettings.UserOptions.KioskCoinType)
        _settings = l_sb.ToString
        Return _settings
    End Function

    ''' <summary>
    ''' Returns "True" only when field 4 exactly equals the configured check token, otherwise
    ''' "False"; the request cannot read the token itself.
    ''' </summary>
    Private Function ProcessEmailConnectorCheck(ByVal sTokens() As String) As String
        Dim l_bool As Boolean = False
        Dim l_ForCheck As String = sTokens(4)
        Dim l_Check As String = Globals.GlobalSettings.UserOptions.EmailConnectorCheckToken
        If Globals.GlobalSettings.UserOptions.EmailConnectorCheckToken = sTokens(4) Then
            l_bool = True
        Else
            l_bool = False
        End If
        Return l_bool.ToString
    End Function

    ''' <summary>
    ''' Builds the prefix for the phone code http result commands
    ''' </summary>
    ''' <returns>Constructed message prefix</returns>
    Private Function BuildCommandPrefix(ByVal sTokens() As String) As String

        Dim l_sb As New Text.StringBuilder

        l_sb.Append(ResultToken)
        l_sb.Append(";")
        l_sb.Append(sTokens(2))
        l_sb.Append(";")
        l_sb.Append(Globals.GlobalSettings.UserOptions.PhoneSiteCode)
        l_sb.Append(";")
        l_sb.Append(sTokens(3))
        l_sb.Append(";")

        Return l_sb.ToString

    End Function

    ''' <summary>
    ''' Same header layout as BuildCommandPrefix, but ResultError takes the place of field 3.
    ''' </summary>
    Private Function BuildErrorPrefix(ByVal stokens() As String) As String

        Dim l_sb As New Text.StringBuilder
        ' Exceptions are swallowed so an error header can always be built: if the token array has
        ' fewer than three entries, the read of index 2 throws and the partial text "ResultToken;"
        ' is returned.
        Try
            l_sb.Append(ResultToken)
            l_sb.Append(";")
            l_sb.Append(stokens(2))
            l_sb.Append(";")
            l_sb.Append(Globals.GlobalSettings.UserOptions.PhoneSiteCode)
            l_sb.Append(";")
            l_sb.Append(ResultError)
            l_sb.Append(";")

        Catch ex As Exception
            'do nothing
        End Try
        Return l_sb.ToString

    End Function

    ''' <summary>
    ''' Selects the configured phone start and stop times for the server's current weekday and
    ''' returns them as "start;stop", each formatted by Date.ToString in the current culture; the
    ''' seven cases cover every DayOfWeek value.
    ''' </summary>
    Private Function ProcessGetTodaysAccess(ByVal sTokens As String()) As String
        Dim l_Today As DayOfWeek = Date.Today.DayOfWeek
        Dim l_StartTime As Date
        Dim l_StopTime As Date

        Select Case l_Today
            Case DayOfWeek.Sunday
                l_StartTime = Globals.GlobalSettings.UserOptions.SunPhoneStart
                l_StopTime = Globals.GlobalSettings.UserOptions.SunPhoneStop
            Case DayOfWeek.Monday
                l_StartTime = Globals.GlobalSettings.UserOptions.MonPhoneStart
                l_StopTime = Globals.GlobalSettings.UserOptions.MonPhoneStop
            Case DayOfWeek.Tuesday
                l_StartTime = Globals.GlobalSettings.UserOptions.TuePhoneStart
                l_StopTime = Globals.GlobalSettings.UserOptions.TuePhoneStop
            Case DayOfWeek.Wednesday
                l_StartTime = Globals.GlobalSettings.UserOptions.WedPhoneStart
                l_StopTime = Globals.GlobalSettings.UserOptions.WedPhoneStop
            Case DayOfWeek.Thursday
                l_StartTime = Globals.GlobalSettings.UserOptions.ThuPhoneStart
                l_StopTime = Globals.GlobalSettings.UserOptions.ThuPhoneStop
            Case DayOfWeek.Friday
                l_StartTime = Globals.GlobalSettings.UserOptions.FriPhoneStart
                l_StopTime = Globals.GlobalSettings.UserOptions.FriPhoneStop
            Case DayOfWeek.Saturday
                l_StartTime = Globals.GlobalSettings.UserOptions.SatPhoneStart
                l_StopTime = Globals.GlobalSettings.UserOptions.SatPhoneStop
        End Select

        Dim l_sb As New Text.StringBuilder
        l_sb.Append(l_StartTime.ToString)
        l_sb.Append(";")
        l_sb.Append(l_StopTime.ToString)

        Return l_sb.ToString
    End Function

    ''' <summary>
    ''' Returns the integer value of a VerifyResidentTypes result for the resident in field 4; an
    ''' optional smart card ID in field 5 and a balance amount in field 6 change which checks are
    ''' run.
    ''' </summary>
    Private Function ProcessVerifyResident(ByVal sTokens() As String) As String


        Dim l_LoginResults As VerifyResidentTypes
        Dim l_RestrictionList As New RestrictionList
        Dim l_Restriction As Restriction
        Dim l_BlockedByFacilityRestriction As Boolean = False
        Dim l_ActiveFacilityRestriction As Boolean = False

        Dim l_ResidentList As New FinancialEntityList
        l_ResidentList = FindEntityList(sTokens(4))

        Dim l_Resident As FinancialEntity = Nothing
        If l_ResidentList.Count > 0 Then
            l_Resident = l_ResidentList.Item(0)
        End If

        ' The facility restriction check runs only when an option is set and the resident exists.
        ' If no option is set, or no resident was found, the flag is True so it does not block,
        ' and a missing resident is still caught by the Count = 0 test below.
        If Globals.GlobalSettings.UserOptions.PrimaryResidentRestriction > 0 AndAlso l_Resident IsNot Nothing Then
            l_BlockedByFacilityRestriction = True

            Try
                Dim RestrictionCheck As New RestrictionCheck(Globals.GlobalSettings.UserOptions.PrimaryResidentRestriction)
                ' The resident passes only if the first matching restriction is active today; a
                ' Nothing result or any exception leaves the flag False, and the resident is then
                ' reported as DoesNotExist.
                l_RestrictionList = RestrictionCheck.RestrictionMatches(l_Resident, False)
                If l_RestrictionList IsNot Nothing Then
                    l_Restriction = l_RestrictionList(0)
                    If l_Restriction.IsActiveToday Then
                        l_ActiveFacilityRestriction = True
                    End If
                Else
                    l_ActiveFacilityRestriction = False
                    modMisc.EventLogEntry(Me.GetType, "InmateLoginError: No could not find the facility restriction specified in the options.")
                End If

            Catch ex As Exception
                l_ActiveFacilityRestriction = False
                modMisc.EventLogEntry(Me.GetType, ex.ToString)
            End Try
        Else
            l_ActiveFacilityRestriction = True
        End If

        Dim l_hassmartcard As Boolean = False
        ' A card is in play only when field 5 exists and is non-empty; otherwise the password
        ' check decides between NeedsPassword and Exists.
        If sTokens.Length > 5 AndAlso sTokens(5).Length > 0 Then
            l_hassmartcard = True
        End If

        'see if resident is valid
        If (l_ResidentList.Count = 0 OrElse Not l_ActiveFacilityRestriction) Then
            l_LoginResults = VerifyResidentTypes.DoesNotExist
        Else
            ' Order of checks: not found or restricted, then closed account, then card or password
            ' state; each earlier failure hides the later ones.
            If Not l_ResidentList.Item(0).IsActive Then
                l_LoginResults = VerifyResidentTypes.AccountClosed
            Else
                If Not l_hassmartcard Then
                    If l_ResidentList.Item(0).PhonePassword = 0 Then
                        l_LoginResults = VerifyResidentTypes.NeedsPassword
                    Else
                        l_LoginResults = VerifyResidentTypes.Exists
                    End If
                Else
                    Dim l_Res As ISmartCard.SmartCardLoginResults
                    ' Any card result other than the three handled cases leaves l_LoginResults at
                    ' the enum's default zero value.
                    l_Res = modSmartCards.SmartCardValidForLogin(l_ResidentList.Item(0), sTokens(5))
                    Select Case l_Res
                        Case ISmartCard.SmartCardLoginResults.Valid
                            l_LoginResults = VerifyResidentTypes.ExistsWithCard
                            Dim l_SmartCardErrors As String = ""
                            ' The card balance sent with the request (field 6) is written to the
                            ' resident's card on a valid login; a failed update is only logged,
                            ' and the login result stays ExistsWithCard.
                            Dim l_amt As Integer = CInt(sTokens(6))
                            If Not l_ResidentList.Item(0).UpdateSmartCardBalance(sTokens(5), l_amt, l_SmartCardErrors) Then
                                modMisc.EventLogEntry(Me.GetType, "There was a problem updating the balance of the card " + sTokens(5) + " on resident " + l_ResidentList.Item(0).DisplayNameID + vbCrLf + vbCrLf + l_SmartCardErrors)
                            End If

                        Case ISmartCard.SmartCardLoginResults.CardMisMatch
                            l_LoginResults = VerifyResidentTypes.CardMisMatch
                        Case ISmartCard.SmartCardLoginResults.CardNotFound
                            l_LoginResults = VerifyResidentTypes.CardNotAssigned
                    End Select
                End If
            End If
        End If

        Return CInt(l_LoginResults).ToString
    End Function

    ''' <summary>
    ''' Handles login request from phone - new code with smart card
    ''' </summary>
    ''' <returns>Response</returns>
    Private Function ProcessLoginRequestNew(ByVal sTokens() As String) As String
        Dim l_InmateNumber As String = sTokens(4)
        Dim l_Pin As String = sTokens(5)

        Dim l_LoginResults As VerifyResidentTypes
        Dim l_CorrectPIN As Boolean = False


        Dim l_RestrictionList As New RestrictionList
        Dim l_Restriction As Restriction
        Dim l_BlockedByFacilityRestriction As Boolean = False
        Dim l_ActiveFacilityRestriction As Boolean = False

        Dim l_ResidentList As New FinancialEntityList
        Dim l_entityID As Integer = 0
        l_ResidentList = FindEntityList(l_InmateNumber)

        Dim l_Resident As FinancialEntity = Nothing

        If l_ResidentList.Count > 0 Then
            l_Resident = l_ResidentList.Item(0)
            ' The entity ID is taken as soon as a match is found, so it is returned even when a
            ' later check rejects the login.
            l_entityID = CInt(l_Resident.EntityID)
        End If

        If Globals.GlobalSettings.UserOptions.PrimaryResidentRestriction > 0 AndAlso l_Resident IsNot Nothing Then
            l_BlockedByFacilityRestriction = True

            Try
                Dim RestrictionCheck As New RestrictionCheck(Globals.GlobalSettings.UserOptions.PrimaryResidentRestriction)
                l_RestrictionList = RestrictionCheck.RestrictionMatches(l_Resident, False)
                If l_RestrictionList IsNot Nothing Then
                    l_Restriction = l_RestrictionList(0)
                    If l_Restriction.IsActiveToday Then
                        l_ActiveFacilityRestriction = True
                    End If
                Else
                    l_ActiveFacilityRestriction = False
                    modMisc.EventLogEntry(Me.GetType, "InmateLoginError: No could not find the facility restriction specified in the options.")
                End If

            Catch ex As Exception
                l_ActiveFacilityRestriction = False
                modMisc.EventLogEntry(Me.GetType, ex.ToString)
            End Try
        Else
            l_ActiveFacilityRestriction = True
        End If

        Dim l_hassmartcard As Boolean = False
        If sTokens.Length > 6 AndAlso sTokens(6).Length > 0 Then
            l_hassmartcard = True
        End If

        'see if resident is valid
        If (l_ResidentList.Count = 0 OrElse Not l_ActiveFacilityRestriction) Then
            l_LoginResults = VerifyResidentTypes.DoesNotExist
        Else
            If Not l_Resident.IsActive Then
                l_LoginResults = VerifyResidentTypes.AccountClosed
            Else
                If Not l_hassmartcard Then
                    If l_Resident.PhonePassword = 0 Then
                        l_LoginResults = VerifyResidentTypes.NeedsPassword
                    Else
                        l_LoginResults = VerifyResidentTypes.Exists
                    End If
                Else
                    Dim l_Res As ISmartCard.SmartCardLoginResults
                    l_Res = modSmartCards.SmartCardValidForLogin(l_ResidentList.Item(0), sTokens(6))
                    Select Case l_Res
                        Case ISmartCard.SmartCardLoginResults.Valid
                            l_LoginResults = VerifyResidentTypes.ExistsWithCard
                            Dim l_SmartCardErrors As String = ""
                            Dim l_amt As Integer = CInt(sTokens(7))
                            If Not l_Resident.UpdateSmartCardBalance(sTokens(6), l_amt, l_SmartCardErrors) Then
                                modMisc.EventLogEntry(Me.GetType, "There was a problem updating the balance of the card " + sTokens(6) + " on resident " + l_Resident.DisplayNameID + vbCrLf + vbCrLf + l_SmartCardErrors)
                            End If

                        Case ISmartCard.SmartCardLoginResults.CardMisMatch
                            l_LoginResults = VerifyResidentTypes.CardMisMatch
                        Case ISmartCard.SmartCardLoginResults.CardNotFound
                            l_LoginResults = VerifyResidentTypes.CardNotAssigned
                    End Select
                End If

            End If
        End If

        'check the pin number - only check after the resident has been validated against their smartcard
        If l_LoginResults = VerifyResidentTypes.Exists OrElse l_LoginResults = VerifyResidentTypes.ExistsWithCard Then
            ' When both GTLVACI options are on, the PIN comes from the remote inmate info service
            ' rather than the locally stored phone password.
            If Globals.GlobalSettings.UserOptions.GTLVACIDebitInterfaceEnabled AndAlso Globals.GlobalSettings.UserOptions.GTLVACIGetPinsFromDRABEVO Then

                Dim _service As GTLVACI.WEBIAMPService = Globals.GlobalSettings.GetGTLVACIService

                Try
                    Dim Response As GTLVACIPhoneTime.GetInmateInfoResponse = GTLVACIPhoneTime.GetInmateInfo(l_Resident)

                    ' A result of 0 is success here; ProcessLoginRequest tests the same condition
                    ' with the named Success completion code.
                    If Response.GetInmateInfoResult = 0 Then
                        'check the pin on the phone with the pin on the inmate account

                        Dim l_PinSubstring As String = Response.Pin.Substring(Response.Pin.Length - 4)
                        ' Only the last four characters of the remote PIN are compared: a remote
                        ' PIN "0012345" gives "2345" and then 2345. A remote PIN shorter than four
                        ' characters makes Substring throw, and the Catch below sets the PIN to
                        ' wrong and logs the error.
                        Dim l_pinAsInteger As Integer = CInt(l_PinSubstring)
                        Select Case l_pinAsInteger
                            Case l_Resident.PhonePassword
                                'everything is good, right PIN, right account
                            Case Else

                                ' When the remote PIN differs from the stored phone password, a
                                ' GTLVACIUpdatePin interface record is inserted for the resident;
                                ' this does not affect the PIN result computed below.
                                Dim rewriteinterface As New FinancialInterface

                                'open a new interface to the DB
                                rewriteinterface.EntityID = CInt(l_Resident.EntityID)
                                rewriteinterface.Type = FinancialInterface.FinancialInterfaceTypes.GTLVACIUpdatePin
                                rewriteinterface.DBNew()
                        End Select

                        Select Case l_pinAsInteger
                            ' The entered PIN is compared with the remote value, not the stored
                            ' one, so "2345" is accepted above even while the local password is
                            ' still different.
                            Case CInt(l_Pin)
                                l_CorrectPIN = True
                        End Select
                    Else
                        l_CorrectPIN = False
                    End If
                Catch ex As Exception
                    l_CorrectPIN = False
                    modMisc.EventLogEntry(Me.GetType, ex.ToString)
                End Try
            Else
                ' Without the remote service the PIN is compared as a number, so an entered "0123"
                ' matches a stored 123.
                If l_Resident.PhonePassword = CDbl(l_Pin) Then
                    l_CorrectPIN = True
                End If
            End If
        End If

        Return CStr(CInt(l_LoginResults)) + ";" + l_CorrectPIN.ToString + ";" + CStr(l_entityID)
    End Function


    ''' <summary>
    ''' Handles login request from phone - end function when RE1 is implimented.
    ''' </summary>
    ''' <returns>Response</returns>
    Private Function ProcessLoginRequest(ByVal sTokens() As String) As String
        Dim l_InmateNumber As String = sTokens(4)
        Dim l_Pin As String = sTokens(5)

        Dim l_CorrectPIN As Boolean = False

        Dim l_ResidentList As New FinancialEntityList
        l_ResidentList = FindEntityList(l_InmateNumber)

        Dim l_resident As FinancialEntity
        If l_ResidentList.Count > 0 Then
            l_resident = l_ResidentList.Item(0)
        End If

        ' Same PIN source choice, last-four-character comparison and update-record behaviour as in
        ' ProcessLoginRequestNew.
        If l_ResidentList.Count > 0 Then
            'authenticate resident against the DRABEVO SYMERIA service if required
            If Globals.GlobalSettings.UserOptions.GTLVACIDebitInterfaceEnabled AndAlso Globals.GlobalSettings.UserOptions.GTLVACIGetPinsFromDRABEVO Then

                Dim _service As GTLVACI.WEBIAMPService = Globals.GlobalSettings.GetGTLVACIService

                Try
                    Dim Response As GTLVACIPhoneTime.GetInmateInfoResponse = GTLVACIPhoneTime.GetInmateInfo(l_ResidentList(0))

                    If Response.GetInmateInfoResult = GTLVACIPhoneTime.GTLVACICompletionCodes.Success Then
                        'check the pin on the phone with the pin on the inmate account

                        Dim l_PinSubstring As String = Response.Pin.Substring(Response.Pin.Length - 4)
                        Dim l_pinAsInteger As Integer = CInt(l_PinSubstring)
                        Select Case l_pinAsInteger
                            Case l_ResidentList(0).PhonePassword
                                'everything is good, right PIN, right account
                            Case Else

                                Dim rewriteinterface As New FinancialInterface

                                'open a new interface to the DB
                                rewriteinterface.EntityID = CInt(l_ResidentList(0).EntityID)
                                rewriteinterface.Type = FinancialInterface.FinancialInterfaceTypes.GTLVACIUpdatePin
                                rewriteinterface.DBNew()
                        End Select

                        Select Case l_pinAsInteger
                            Case CInt(l_Pin)
                                l_CorrectPIN = True
                        End Select
                    Else
                        l_CorrectPIN = False
                    End If
                Catch ex As Exception
                    l_CorrectPIN = False
                    modMisc.EventLogEntry(Me.GetType, ex.ToString)
                End Try
            Else
                If l_ResidentList(0).PhonePassword = CDbl(l_Pin) Then
                    l_CorrectPIN = True
                End If
            End If

        End If

        ' The GUID is returned whenever a resident matches, even when the PIN was wrong.
        Return l_CorrectPIN.ToString + ";" + If(l_ResidentList.Count > 0, l_ResidentList(0).GUIDRef.ToString, "")
    End Function

    ''' <summary>
    ''' Sets the phone passcode from field 5 for the resident in field 4 without checking the old
    ''' one, and returns "True|False;passcode;".
    ''' </summary>
    Private Function ProcessCreatePassword(ByVal sTokens() As String) As String
        Dim l_NewPasscdoe As Integer

        Dim l_ISS As New FinancialEntityList

        Dim l_Result As Boolean
        Dim l_sb As Text.StringBuilder

        Try
            l_NewPasscdoe = CInt(sTokens(5))

            ' The check uses the integer's text, so leading zeros are lost: "0123" becomes 123
            ' with length 3 and is rejected when PasscodeLength is 4. Values below MinimumPasscode
            ' are also rejected, and the exception is logged as a create-password error.
            If l_NewPasscdoe.ToString.Length <> Globals.GlobalSettings.UserOptions.PasscodeLength OrElse l_NewPasscdoe < Globals.GlobalSettings.UserOptions.MinimumPasscode Then
                Throw New ArgumentException("Passcode does not meet basic security options (length and minimum).")
            End If

            l_ISS = FindEntityList(sTokens(4))

            ' The passcode is saved only if the Calbemex debit interface is off or
            ' CalbemexSCPAppendPhoneOrderID is on; otherwise l_Result stays False and nothing is
            ' written.
            If l_ISS.Count > 0 AndAlso (Not Globals.GlobalSettings.UserOptions.CalbemexDebitInterfaceEnabled OrElse Globals.GlobalSettings.UserOptions.CalbemexSCPAppendPhoneOrderID) Then
                'update PTI
                l_ISS(0).PhonePassword = l_NewPasscdoe

                'update db
                l_ISS.DBUpdate()
                l_Result = True
            End If

        Catch ex As Exception
            modMisc.EventLogEntry(Me.GetType, "Create Password Error:", , ex)
            l_Result = False
        End Try

        l_sb = New Text.StringBuilder

        l_sb.Append(l_Result)
        l_sb.Append(";")
        ' When the resident was found but nothing was saved, the stored passcode is still written
        ' into the reply; when validation failed before the lookup, the list is empty and 0 is
        ' sent.
        If l_ISS.Count > 0 Then
            l_sb.Append(l_ISS(0).PhonePassword)
        Else
            l_sb.Append(0)
        End If
        l_sb.Append(";")

        Return l_sb.ToString

    End Function


    ''' <summary>
    ''' Like ProcessCreatePassword but requires the current passcode in field 6, and returns the
    ''' integer value of CreatePasswordSecureResponse followed by ";passcode;".
    ''' </summary>
    Private Function ProcessCreatePasswordSecure(ByVal sTokens() As String) As String
        Dim l_NewPasscdoe As Integer

        Dim l_ISS As New FinancialEntityList

        Dim l_Result As CreatePasswordSecureResponse
        Dim l_sb As Text.StringBuilder

        Try
            l_NewPasscdoe = CInt(sTokens(5))

            If l_NewPasscdoe.ToString.Length <> Globals.GlobalSettings.UserOptions.PasscodeLength OrElse l_NewPasscdoe < Globals.GlobalSettings.UserOptions.MinimumPasscode Then
                Throw New ArgumentException("Passcode does not meet basic security options (length and minimum).")
            End If

            l_ISS = FindEntityList(sTokens(4))

            If l_ISS.Count > 0 Then
                ' The old passcode is compared numerically; on a mismatch nothing is saved and
                ' OldPasswordMismatch is returned.
                If l_ISS(0).PhonePassword = CDbl(sTokens(6)) Then
                    'update PTI
                    l_ISS(0).PhonePassword = l_NewPasscdoe

                    'update db
                    l_ISS.DBUpdate()
                    l_Result = CreatePasswordSecureResponse.Success
                Else
                    l_Result = CreatePasswordSecureResponse.OldPasswordMismatch
                End If

            Else
                l_Result = CreatePasswordSecureResponse.Failure
            End If

        Catch ex As Exception
            ' Any failure, including a bad passcode format or a passcode that breaks the length or
            ' minimum rule, gives Failure and is not logged.
            l_Result = CreatePasswordSecureResponse.Failure
        End Try

        l_sb = New Text.StringBuilder

        l_sb.Append(CInt(l_Result))
        l_sb.Append(";")
        ' The new passcode is echoed only on Success; every other result sends 0, so the stored
        ' value is never returned.
        If l_ISS.Count > 0 AndAlso l_Result = CreatePasswordSecureResponse.Success Then
            l_sb.Append(l_ISS(0).PhonePassword)
        Else
            l_sb.Append(0)
        End If
        l_sb.Append(";")

        Return l_sb.ToString

    End Function

    ''' <summary>
    ''' Adds an item to the resident's preorder and returns
    ''' "newQuantity;productName;responseType;orderTotal;remainingBalance". Field 4 is the resident,
    ''' field 5 the product order code and field 6 the quantity; the quantity is converted first, so
    ''' a non-numeric value throws before any lookup.
    ''' </summary>
    Private Function ProcessOrderItem(ByVal sTokens() As String) As String
        Dim l_Entity As libLockdown.FinancialEntity
        Dim l_Decoy As libLockdown.FinancialEntity
        Dim l_Quantity As Integer = CInt(sTokens(6))
        Dim l_NewProdQuantity As Integer
        Dim l_ManualEntryCost As Int64
        Dim l_ProductName As String = Nothing
        Dim l_ProductID As String = Nothing
        Dim l_prod As libLockdown.Product

        l_Entity = FindEntity(sTokens(4))

        ' The option decides whether any product with this order code matches or only one flagged
        ' as an onsite item.
        If Globals.GlobalSettings.UserOptions.SendOnsiteProductsToKiosk Then
            l_prod = FindProduct(sTokens(5))
        Else
            l_prod = FindProductByOrderCodeAndIsOnsiteItem(sTokens(5))
        End If

        ' With no matching product the name and ID stay Nothing, and the product name field of the
        ' reply is empty.
        If l_prod IsNot Nothing Then
            l_ProductName = l_prod.GetPhoneticDescription()
            l_ProductID = CStr(l_prod.OrderCode)
        End If

        ' Preorders are grouped under the default sale entity, so this site fund's ID selects
        ' which preorder list is read and updated.
        l_Decoy = Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.DefaultSaleEntityID)

        'check if commissary ordering is blocked due to phone balance
        Dim l_OrderingBlockedDueToPhoneBalance As Boolean = False
        Dim l_CommissaryOrderingEnabled As Boolean = True

        ' Ordering needs the phone commissary option, a found resident and no balance block; any
        ' missing condition gives a CommissaryBlocked reply instead of changing the preorder.
        If Globals.GlobalSettings.UserOptions.PhoneCommissaryOrderingEnabled AndAlso l_Entity IsNot Nothing Then
            l_OrderingBlockedDueToPhoneBalance = modMisc.IsOrderingBlocked(l_Entity.ResidentIDString)
            If l_OrderingBlockedDueToPhoneBalance Then
                l_CommissaryOrderingEnabled = False
            Else
                l_CommissaryOrderingEnabled = True
            End If
        Else
            l_CommissaryOrderingEnabled = False
        End If

        Dim l_ret As SetQuantityResponse = Nothing
        If l_CommissaryOrderingEnabled Then
            Dim l_Preorders As PreorderList = l_Entity.GetPreorders(CInt(l_Decoy.EntityID))

            If CObj(l_Entity) IsNot Nothing Then
                ' l_NewProdQuantity is passed into AddPreorder; on the blocked path it stays 0 and
                ' is sent as the new quantity.
                l_ret = l_Preorders.AddPreorder(l_prod, l_Entity, l_Decoy, l_ProductID, l_Quantity, l_ManualEntryCost, l_NewProdQuantity, False, l_Entity.GetResidentPrices, Globals.GlobalSettings.OnsiteCustomer, Globals.GlobalSettings.UserOptions.PhoneCheckRestrictionsDuringOrder, _InventoryProducts)
            End If

            l_Preorders.DBUpdate()
        Else
            l_ret = New SetQuantityResponse
            l_ret.Type = SetQuantityResponse.SetQuantityResponseType.CommissaryBlocked
            l_ret.ErrorMessage = "Commissary modification is not allowed at this time."
        End If

        Dim l_sb As New Text.StringBuilder
        ' The total is read again after the update, so it includes the item just added; 0 is used
        ' when no resident was found.
        Dim orderTotal As Integer = If(l_Entity IsNot Nothing, GetOrderTotal(l_Entity, l_Decoy), 0)


        l_sb.Append(l_NewProdQuantity)
        l_sb.Append(";")
        l_sb.Append(l_ProductName)
        l_sb.Append(";")
        l_sb.Append(CInt(l_ret.Type))
        l_sb.Append(";")
        l_sb.Append(orderTotal) 'insert order total
        l_sb.Append(";")
        ' Remaining balance is the primary account balance minus the open order total, e.g. 5000 -
        ' 1200 = 3800, in the units those members use.
        l_sb.Append(If(l_Entity IsNot Nothing, l_Entity.GetPrimaryAccountBalance - orderTotal, 0)) 'insert account balance

        Dim l_Response As String
        l_Response = l_sb.ToString

        Return l_Response
    End Function

    ''' <summary>
    ''' Removes every preorder line whose order code equals field 5, not just the first, and returns
    ''' "True" even when no line matched. "False" is returned only when ordering is blocked or an
    ''' exception is raised during the loop.
    ''' </summary>
    Private Function ProcessDeleteItem(ByVal sTokens() As String) As String
        Dim l_Result As Boolean = True

        Dim l_ISS As libLockdown.FinancialEntity

        l_ISS = FindEntity(sTokens(4))

        'check if commissary ordering is blocked due to phone balance
        Dim l_OrderingBlockedDueToPhoneBalance As Boolean = False
        Dim l_CommissaryOrderingEnabled As Boolean = True

        If Globals.GlobalSettings.UserOptions.PhoneCommissaryOrderingEnabled AndAlso l_ISS IsNot Nothing Then
            l_OrderingBlockedDueToPhoneBalance = modMisc.IsOrderingBlocked(l_ISS.ResidentIDString)
            If l_OrderingBlockedDueToPhoneBalance Then
                l_CommissaryOrderingEnabled = False
            Else
                l_CommissaryOrderingEnabled = True
            End If
        Else
            l_CommissaryOrderingEnabled = False
        End If

        If l_CommissaryOrderingEnabled Then
            Dim l_Preorders As PreorderList = l_ISS.GetPreorders(CInt(Globals.GlobalSettings.UserOptions.DefaultSaleEntityID))
            Try
                For Each l_Preorder As Preorder In l_Preorders
                    ' The order code in field 5 is compared numerically, so "007" matches order
                    ' code 7.
                    If l_Preorder.ProductOrderCode = CDbl(sTokens(5)) Then
                        l_Preorder.Delete()
                        ' Each deleted line is saved at once, so lines removed before an exception
                        ' stay removed even though the reply is "False".
                        l_Preorder.DBUpdate()
                    End If
                Next
            Catch ex As Exception
                l_Result = False
            End Try
        Else
            l_Result = False
        End If

        Return l_Result.ToString
    End Function

    ''' <summary>
    ''' Returns "True" when the resident has at least one preorder line under the default sale
    ''' entity; unlike ordering and deleting, it does not check the commissary or balance block.
    ''' </summary>
    Private Function ProcessGetOrderExists(ByVal sTokens() As String) As String
        Dim l_Result As Boolean = False
        Dim l_ISS As libLockdown.FinancialEntity
        Dim l_PreorderList As PreorderList = Nothing

        l_ISS = FindEntity(sTokens(4))
        If l_ISS IsNot Nothing Then
            l_PreorderList = l_ISS.GetPreorders(CInt(Globals.GlobalSettings.UserOptions.DefaultSaleEntityID))
        End If

        If l_PreorderList IsNot Nothing Then
            If l_PreorderList.Count > 0 Then
                l_Result = True
            End If
        End If

        Return l_Result.ToString
    End Function

    ''' <summary>
    ''' Returns the resident's GUID as text, or Nothing when field 4 matches no resident.
    ''' </summary>
    Private Function ProcessGetResidentGuid(ByVal sTokens() As String) As String
        Dim sGuid As String = Nothing

        Dim l_ISS As FinancialEntity
        l_ISS = FindEntity(sTokens(4))

        If l_ISS IsNot Nothing Then
            sGuid = l_ISS.GUIDRef.ToString
        End If

        Return sGuid
    End Function

#End Region

End Class
