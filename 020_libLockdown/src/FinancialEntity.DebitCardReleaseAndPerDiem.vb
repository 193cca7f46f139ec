' Resident-account operations on FinancialEntity for releasing money onto debit cards, charging
' per-diem fees, resolving a booking ID shared by several residents, and setting up restriction
' auto-billing. A debit release runs in a fixed order: create a DebitRelease record, bill this
' account against the configured debit agency fund inside a joined database transaction, send the
' load or the card holder details to the card service, then update the DebitRelease with the bill
' ID and card hash and commit. On the non-tokenized live path, the card is loaded in the Finally
' block after the commit. Flags in GlobalSettings.UserOptions decide which of these steps run:
' demo mode, barcode scanner and encrypted reader. The two per-diem methods share one rule: no fee
' is posted when the last charge to the same fund is under a day old.
Imports System.Data.SqlClient
Imports log4net
Imports libLockdown.Enums
Imports libDebitCards.ModGeneral
Imports System.Net.Http
Imports Newtonsoft.Json
Imports libLockdown.DebitCardsTokenized.SecureDebitCardReturns
Imports libLockdown.DebitCardsTokenized.WSSecureDebitCardsToken
Imports libLockdown.GlobalPrintouts
Imports System.Security.Cryptography

Partial Public Class FinancialEntity
    Inherits TableBase
    Implements ISecurityItem
    '-------------------------------------------------------------------------------
    ' Purpose: Release an amount from the resident's account onto a debit card
    ' Input  : 
    ' Outpout: whether the release succeeded
    '-------------------------------------------------------------------------------
    Public Function ReleaseDebitCard(ByVal oTrans As Transaction, ByVal Debitlibrary As libDebitCards.ModGeneral.DebitLibrary, _
                                     ByRef CardNumber As String, ByVal Address As String, ByVal Address2 As String, _
                                     ByVal City As String, ByVal State As String, ByVal ZipCode As String, _
                                     ByVal SocialSecurityNumber As String, ByVal PhoneNumber As String, ByVal Amount As Long, _
                                     ByVal Comment As String, ByVal BankAccountID As Long, ByVal UnitTestTrans As Boolean, _
                                     ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1 As Byte(), ByVal EncryptedTrack2 As Byte(), _
                                     ByVal KSN() As Byte, ByRef TransID As Long, ByVal ResidentContact As Contact, _
                                     ByVal ReleaseType As ResidentReleaseType) As Boolean
        ' Serves as the return value and as the gate for LoadCard in the Finally block. Only the
        ' Catch sets it False, and the Catch always rethrows.
        Dim ChangeAddress As Boolean = True
        Dim FundEntityList As New FinancialEntityList
        Dim CurrentFundEntity As FinancialEntity
        ' Creates the DebitRelease row and, later, supplies ComputeHashValue for the card hash.
        Dim DebitReleaseList As New DebitReleaseList
        Dim DebitRelease As DebitRelease
        Dim LoadError As String = ""
        Dim CardNumber4 As String = ""
        ' Cleared first so a value from an earlier call does not carry over; the bill posted below
        ' fills it.
        TransID = 0

        ' The configured debit agency fund is the other side of the release bill. If the ID
        ' matches no entity, the method throws before any release record or bill exists.
        FundEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.DebitAgencyFundID)
        If FundEntityList.Count > 0 Then
            CurrentFundEntity = FundEntityList(0)
        Else
            Throw New Exception("No debit agency fund set in the Options under the Entry tab.")
        End If

        ' The DebitRelease row is created before the Try, so an exception here skips the rollback
        ' and the Finally block. The barcode scanner option selects the tokenized call, which also
        ' records the release type.
        If GlobalSettings.UserOptions.DebitCardBarcodeScanner Then
            DebitRelease = DebitReleaseList.ReleaseCardTokenized(EntityID, TransID, CardNumber, Amount, libLockdown.DebitRelease.ReleaseTypes.Release)
        Else
            DebitRelease = DebitReleaseList.ReleaseCard(EntityID, TransID, CardNumber, Amount)
        End If

        Try

            ' Everything from here to CommitTransaction is one database transaction. The Catch
            ' rolls it back if billing, the card service or a DebitRelease update throws.
            GlobalSettings.Database.JoinTransaction()
            ' The bill comment gets a Released To note. It uses the resident's own Name when there
            ' is no contact or the contact is Primary, and otherwise the contact's LastName,
            ' FirstName MiddleName SurName.
            If Not IsNothing(ResidentContact) Then
                If ResidentContact.Type = Contact.ContactType.Primary Then
                    Comment = Comment & vbNewLine + "Released To:  " & Me.Name
                Else
                    'prepare a note
                    Comment &= vbNewLine + "Released To:  " & ResidentContact.LastName & ", " & ResidentContact.FirstName & " " & ResidentContact.MiddleName _
                        & " " & ResidentContact.SurName
                End If


            Else
                Comment = Comment & vbNewLine + "Released To:  " & Me.Name
            End If
            ' Both branches post the same DebitRelease bill from this account to the agency fund,
            ' dated now, with the card's ProxyName added to the comment. The returned ID ties the
            ' bill, the card load and the DebitRelease row together.
            If Not GlobalSettings.UserOptions.CreditCardReaderIsEncrypted Then
                TransID = BillInternal(oTrans, CurrentFundEntity, Amount, _
                                          $"{Comment}{vbNewLine}For Debit Card: {DebitRelease.ProxyName}", _
                                          libLockdown.Transaction.BillTypeEnum.DebitRelease, BankAccountID, 0, Date.Now, Date.Now, "", 0, 0, 0, True, 0, True, False, Nothing, 0)
            Else
                ''Important, if encrypted,  make sure you removed the last 4 from the masking they are needed for the below function
                TransID = BillInternal(oTrans, CurrentFundEntity, Amount, _
                                       $"{Comment}{vbNewLine}For Debit Card: {DebitRelease.ProxyName}", _
                                       libLockdown.Transaction.BillTypeEnum.DebitRelease, BankAccountID, 0, Date.Now, Date.Now, "", 0, 0, 0, True, 0, True, False, Nothing, 0)
            End If

            'now we want to sign up the SiteADdress to be used when forms are printed when that options is set
            Dim SiteAddress As Contact
            ' SiteAddress stays Nothing unless this option is set; it is the fallback holder
            ' address when no ResidentContact is given.
            If GlobalSettings.UserOptions.UseSiteAddressOnDebitReleases Then
                SiteAddress = GlobalSettings.Site.GetPrimaryContact
            End If

            ' Demo mode skips every card service call in this block, but the bill and DebitRelease
            ' row are still written and committed.
            If Not GlobalSettings.UserOptions.DebitDemoMode Then
                If GlobalSettings.UserOptions.DebitCardBarcodeScanner Then
                   ' Direct-deposit disbursements set a PIN and load, while other releases
                   ' activate and load. Either call may fill LoadError, which then rolls back
                   ' the bill before the commit.
                   If ReleaseType = ResidentReleaseType.DirectDepositDebitDisburse Then
                        DebitCardsTokenized.SetPINAndLoad(TransID, Me, CardNumber, Amount, LoadError)
                    Else
                        ' Without a contact, the tokenized activation receives SiteAddress, which
                        ' is Nothing when the site address option is off.
                        If Not ResidentContact Is Nothing Then
                            DebitCardsTokenized.ActivateAndLoadCard(TransID, CardNumber, Me,
                                                ResidentContact, Amount, LoadError)
                        Else
                            DebitCardsTokenized.ActivateAndLoadCard(TransID, CardNumber, Me,
                                                SiteAddress, Amount, LoadError)
                        End If
                    End If
                    ' The Catch turns this into a general Exception after rolling back, so a
                    ' failed load leaves no bill on the account.
                    If LoadError.Length > 0 Then Throw New DebitCardLoadException
                Else
                    ' On the non-tokenized path, ChangeReleaseCardInformation sends the holder
                    ' details. With no contact, a saved site contact (IsNew False) supplies its
                    ' business street, city, state and ZIP; otherwise the caller's address is
                    ' used. In both cases the names and Birthday come from the resident.
                    If IsNothing(ResidentContact) Then
                        If Not SiteAddress Is Nothing Then
                            If SiteAddress.IsNew = False Then
                                ChangeReleaseCardInformation(Debitlibrary, CardNumber, LastName, FirstName,
                                                         SiteAddress.BusinessStreet, "", SiteAddress.BusinessCity, SiteAddress.BusinessState,
                                                         SiteAddress.BusinessZIP, SocialSecurityNumber, PhoneNumber, 1, GlobalSettings.UserOptions.DebitCode,
                                                         IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN,
                                                         GlobalSettings.UserOptions.TransysaClientID, GlobalSettings.UserOptions.TransysaANI,
                                                         GlobalSettings.UserOptions.TransysaAgentNumber, GlobalSettings.UserOptions.CreditCardSiteCode,
                                                         Birthday, WSTokenManager.GetServiceAnswerComponents(Of libDebitCards.SecureDebitCards.AccessTokenAnswerComponents)(GetCreds))

                            Else
                                ChangeReleaseCardInformation(Debitlibrary, CardNumber, LastName, FirstName,
                                                         Address, Address2, City, State,
                                                         ZipCode, SocialSecurityNumber, PhoneNumber, 1, GlobalSettings.UserOptions.DebitCode,
                                                         IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN,
                                                         GlobalSettings.UserOptions.TransysaClientID, GlobalSettings.UserOptions.TransysaANI,
                                                         GlobalSettings.UserOptions.TransysaAgentNumber, GlobalSettings.UserOptions.CreditCardSiteCode,
                                                         Birthday, WSTokenManager.GetServiceAnswerComponents(Of libDebitCards.SecureDebitCards.AccessTokenAnswerComponents)(GetCreds))
                            End If
                        Else
                            ChangeReleaseCardInformation(Debitlibrary, CardNumber, LastName, FirstName,
                                                         Address, Address2, City, State,
                                                         ZipCode, SocialSecurityNumber, PhoneNumber, 1, GlobalSettings.UserOptions.DebitCode,
                                                         IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN,
                                                         GlobalSettings.UserOptions.TransysaClientID, GlobalSettings.UserOptions.TransysaANI,
                                                         GlobalSettings.UserOptions.TransysaAgentNumber, GlobalSettings.UserOptions.CreditCardSiteCode,
                                                         Birthday, WSTokenManager.GetServiceAnswerComponents(Of libDebitCards.SecureDebitCards.AccessTokenAnswerComponents)(GetCreds))

                        End If
                    Else
                        ' With a contact, the caller's address goes out with a blank second line
                        ' and the contact's Birthday. A Primary contact keeps the resident's
                        ' names, while any other contact sends its own LastName and FirstName.
                        If ResidentContact.Type = Contact.ContactType.Primary Then
                                ChangeReleaseCardInformation(Debitlibrary, CardNumber, LastName, FirstName,
                                                     Address, "", City, State,
                                                     ZipCode, SocialSecurityNumber, PhoneNumber, 1, GlobalSettings.UserOptions.DebitCode,
                                                     IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN,
                                                     GlobalSettings.UserOptions.TransysaClientID, GlobalSettings.UserOptions.TransysaANI,
                                                     GlobalSettings.UserOptions.TransysaAgentNumber, GlobalSettings.UserOptions.CreditCardSiteCode,
                                                     ResidentContact.Birthday, WSTokenManager.GetServiceAnswerComponents(Of libDebitCards.SecureDebitCards.AccessTokenAnswerComponents)(GetCreds))
                        Else
                                ChangeReleaseCardInformation(Debitlibrary, CardNumber, ResidentContact.LastName, ResidentContact.FirstName,
                                                     Address, "", City, State,
                                                     ZipCode, SocialSecurityNumber, PhoneNumber, 1, GlobalSettings.UserOptions.DebitCode,
                                                     IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN,
                                                     GlobalSettings.UserOptions.TransysaClientID, GlobalSettings.UserOptions.TransysaANI,
                                                     GlobalSettings.UserOptions.TransysaAgentNumber, GlobalSettings.UserOptions.CreditCardSiteCode,
                                                     ResidentContact.Birthday, WSTokenManager.GetServiceAnswerComponents(Of libDebitCards.SecureDebitCards.AccessTokenAnswerComponents)(GetCreds))
                        End If
                    End If

                End If
            End If

            ' Links the release record to the bill posted above and marks it loaded.
            ' ReleaseToContactID is written only when a contact was given.
            DebitRelease.TransactionID = TransID
            DebitRelease.IsLoaded = True
            If Not IsNothing(ResidentContact) Then
                DebitRelease.ReleaseToContactID = ResidentContact.ContactID
            End If
            DebitRelease.DBUpdate()

            ' The masking, card hash and comment update below apply only to the non-tokenized
            ' path.
            If GlobalSettings.UserOptions.DebitCardBarcodeScanner = False Then 'If it is, this is handled in tokenized debit releases

                ' CardNumber4 holds the masked form shown to users. With an encrypted reader,
                ' CardNumber has no usable digits, so the last four come from the card service
                ' through the token answer components.
                If Not GlobalSettings.UserOptions.DebitDemoMode Then
                    'THIS IS THE REAL DEAL
                    If GlobalSettings.UserOptions.CreditCardReaderIsEncrypted Then
                        'last 4 need to be pulled from the token answer components since this card number is encrypted
                        CardNumber4 = "xxxx-xxxx-xxxx-" & GetLast4DigitCardNumberEncrypted(GlobalSettings.UserOptions.DebitCode, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN,
                                     WSTokenManager.GetServiceAnswerComponents(Of libDebitCards.SecureDebitCards.AccessTokenAnswerComponents)(GetCreds))
                        ' CardHash is the hash of the last four digits followed by the amount. For
                        ' a card ending 1234 and an Amount of 2500, the hashed text is 12342500.
                        DebitRelease.CardHash = DebitReleaseList.ComputeHashValue(CardNumber4.Substring(CardNumber4.Length - 4, 4) & Amount)
                        DebitRelease.DBUpdate()
                    Else
                        ' Substring needs at least four characters in CardNumber. A shorter value
                        ' throws, which rolls back the whole release.
                        CardNumber4 = "xxxx-xxxx-xxxx-" & CardNumber.Substring(CardNumber.Length - 4, 4)
                        DebitRelease.CardHash = DebitReleaseList.ComputeHashValue(CardNumber.Substring(CardNumber.Length - 4, 4) & Amount)
                        DebitRelease.DBUpdate()
                    End If

                    ' Appends the masked number to the bill's original comment. Any failure here,
                    ' including no matching transaction, is swallowed so it cannot undo the
                    ' release.
                    Try
                        Dim TransList As New TransactionList
                        TransList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TransID)
                        TransList.Item(0).CommentOrig += CardNumber4
                        TransList.Item(0).DBUpdate()
                    Catch ex As Exception

                    End Try

                Else
                    ' In demo mode the load is handed to a local export instead of the card
                    ' service. CardNumber4 is filled only on the non-demo branch, so it is empty
                    ' here.
                    If UnitTestTrans Then
                        Dim DebitCardLoad As New clDebitCardLoad
                        DebitCardLoad.Export(CardNumber4, Amount)
                    Else
                        Dim ACHExport As New clACHImport
                        If GlobalSettings.UserOptions.DebitCardBarcodeScanner = True Then
                            ACHExport.Export(Name, CardNumber4, Date.Now, Amount, CardNumber)
                        Else
                            ACHExport.Export(Name, CardNumber4, Date.Now, Amount, "")
                        End If


                    End If
                End If
            End If   'barcode check

            ' The commit comes before the Finally block, so the LoadCard call there runs after the
            ' bill is saved.
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            ' Clearing the flag stops the Finally block from loading the card after a rollback.
            ChangeAddress = False
            GlobalSettings.Database.RollbackTransaction()

            ' The rethrown message carries the masked number, which is still empty if the failure
            ' came before it was built.
            If CardNumber.Length > 0 AndAlso CardNumber4.Length > 0 Then
                Throw New Exception("Release on Debit Card #" & CardNumber4 & " failed because: " & (ex.Message) & ".  Please try again later.")
            Else
                Throw New Exception("Release on Debit Card #" & CardNumber4 & " failed because: " & (ex.Message) & ".  Please try again later.")
            End If

        Finally
            'This shouldn't be done if not true release, this is for barcode release and this is handled in tokenized
            'debit releases
            If GlobalSettings.UserOptions.DebitDemoMode = False AndAlso GlobalSettings.UserOptions.DebitCardBarcodeScanner = False Then
                ' Live non-tokenized releases load the card last, with ACTIVE status and the
                ' resident's ID and names, and store the returned GUID on the release record. An
                ' exception from LoadCard reaches the caller after the bill is already committed.
                If ChangeAddress Then
                    'THIS IS THE REAL DEAL
                    Dim CardGUID = LoadCard(Debitlibrary, GlobalSettings.UserOptions.DebitCode,
                                           CardNumber, Amount, libDebitCards.ModGeneral.CardStatus.ACTIVE, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, GlobalSettings.UserOptions.TransysaANI,
                                           GlobalSettings.UserOptions.TransysaAgentNumber, GlobalSettings.UserOptions.TransysaClientID, GlobalSettings.UserOptions.CreditCardSiteCode,
                                           ResidentIDString, FirstName, MiddleName, LastName, SurName, Me.GUIDRef, WSTokenManager.GetServiceAnswerComponents(Of libDebitCards.SecureDebitCards.AccessTokenAnswerComponents)(GetCreds))
                    DebitRelease.CardGUID = CardGUID
                    DebitRelease.DBUpdate()
                End If
            End If
            ' Only the exact text DebitCardLoadException in LoadError triggers this. Throwing from
            ' Finally replaces any exception already propagating from the Catch.
            If LoadError = "DebitCardLoadException" Then
                Throw New DebitCardLoadException
            End If
        End Try
        ' Reaching this line means no exception was raised, so the value is True.
        Return ChangeAddress
    End Function

    '-------------------------------------------------------------------------------
    ' Purpose: debit card release that sends to tokenization
    ' Input  : 
    ' Outpout: 
    '-------------------------------------------------------------------------------
    Public Function TokenizedDebitRelease(ByVal ReleaseTransaction As Transaction, ByVal CardProxy As String, ByVal ReleaseToContact As Contact, _
                               ByVal ReleaseAmount As Integer, ByRef TransactionID As Long) As Boolean

        ' No bill is posted here. The caller supplies an existing transaction, its ID is handed
        ' back through TransactionID, and its WriteAmount is what gets loaded.
        TransactionID = ReleaseTransaction.TransactionID
        ' Demo mode returns True without contacting the card service.
        If Not GlobalSettings.UserOptions.DebitDemoMode Then
            Dim LoadError As String = ""
            DebitCardsTokenized.ActivateAndLoadCard(ReleaseTransaction.TransactionID, CardProxy,
                                 Me, ReleaseToContact, ReleaseTransaction.WriteAmount, LoadError)
            ' A non-empty LoadError means activation or loading failed; the caller gets False
            ' rather than an exception.
            If LoadError.Length > 0 Then
                Return False
            End If
        End If
        Return True


    End Function

    ''' <summary>
    ''' Charges a per-diem fee for the whole stay to the configured fee fund, at most once per 24
    ''' hours.
    ''' </summary>
    Public Function GardeNixPerDiem()
        ' The fee applies only when HeldForAgency is COM or WC; any other value leaves the account
        ' untouched.
        If Me.HeldForAgency = "COM" Or Me.HeldForAgency = "WC" Then
            Dim FeeFund As New FinancialEntity
            Dim FeeAmount As Integer
            Dim TranList As New TransactionList
            Dim Timespan As TimeSpan
            Dim NumberOfDays As Integer
            Dim CanPostFee As Boolean = True

            ' The day count is the number of whole days between BookInDate and DateClosed, with a
            ' minimum of 1. Booking in at 08:00 and closing at 07:00 three days later gives 2 days
            ' 23 hours, so 2; a same-day close gives 0, which becomes 1.
            Timespan = Me.DateClosed.Subtract(Me.BookInDate)
            If Timespan.Days > 0 Then
                NumberOfDays = Timespan.Days
            Else
                NumberOfDays = 1
            End If

            ' The fee is the day count times the configured daily rate: 3 days at 500 gives 1500.
            ' A rate of 0 makes the fee 0, and nothing is posted.
            FeeAmount = NumberOfDays * GlobalSettings.UserOptions.GardeNixPerDiemFeeAmount

            ' A fund that cannot be found leaves FeeFund Nothing, and the check below then skips
            ' posting.
            FeeFund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.GardeNixPerDiemFeeFundID)

            If Not FeeFund Is Nothing AndAlso FeeAmount > 0 Then
                ' This is the once-per-24-hours guard. The resident's transactions are filtered to
                ' this fee fund as secondary entity, newest first, and no fee is posted if the
                ' newest was posted less than a day ago. A fee 20 hours earlier gives 0.83 days
                ' and blocks posting; after 25 hours a new fee goes through.
                TranList.DBFind(True, TransactionList.DBFindEnum.ByEntityID_Primary, Me.EntityID)
                TranList.ActivateFilter("SecEntityID = " & FeeFund.EntityID, "DatePosted DESC", DataViewRowState.CurrentRows)
                If Not TranList Is Nothing Then
                    If TranList.Count > 0 Then
                        If DateTime.Now.Subtract(TranList(0).DatePosted).TotalDays < 1 Then
                            CanPostFee = False
                        End If
                    End If
                End If

                If CanPostFee Then
                    ' Each posting charges the whole stay, not just the days since the last fee;
                    ' the comment records the daily rate and the day count.
                    Me.BillInternal(Nothing, FeeFund, FeeAmount, "Per Diem Fees at " & MoneyFormat(GlobalSettings.UserOptions.GardeNixPerDiemFeeAmount) & " per day for " & NumberOfDays & " days.", _
                             libLockdown.Transaction.BillTypeEnum.SalesFees, PrimaryBankAccountID, 0, Date.Now, Date.Now, "", 0, 0, 0, False, 0, True, False, Nothing, 0)
                End If
            End If
        End If

    End Function
    ''' <summary>
    ''' Same once-per-24-hours rule as GardeNixPerDiem, but the fund, daily rate and day count come
    ''' from the caller. The ByRef parameters are only read, never assigned.
    ''' </summary>
    Public Function LANDAVELPerDiem(ByRef Fund As FinancialEntity, ByRef Amount As Integer, ByRef Duration As Integer)
        Dim FeeFund As New FinancialEntity
        Dim FeeAmount As Integer
        Dim TranList As New TransactionList
        Dim Timespan As TimeSpan
        Dim NumberOfDays As Integer
        Dim CanPostFee As Boolean = True

        ' A Duration of 0 means the day count is derived from BookInDate and DateClosed, as in
        ' GardeNixPerDiem. Any other value is used as given, including a negative one. A negative
        ' count with a positive Amount makes FeeAmount negative, so nothing is posted.
        If Duration = 0 Then
            Timespan = Me.DateClosed.Subtract(Me.BookInDate)
            If Timespan.Days > 0 Then
                NumberOfDays = Timespan.Days
            Else
                NumberOfDays = 1
            End If
        Else
            NumberOfDays = Duration
        End If


        ' Amount is the caller's daily rate: a Duration of 5 at 300 gives 1500.
        FeeAmount = NumberOfDays * Amount

        ' The caller's fund is used as given; Nothing skips posting.
        FeeFund = Fund

        If Not FeeFund Is Nothing AndAlso FeeAmount > 0 Then
            ' Uses the same 24-hour guard as GardeNixPerDiem, checked against the caller's fund.
            TranList.DBFind(True, TransactionList.DBFindEnum.ByEntityID_Primary, Me.EntityID)
            TranList.ActivateFilter("SecEntityID = " & FeeFund.EntityID, "DatePosted DESC", DataViewRowState.CurrentRows)
            If Not TranList Is Nothing Then
                If TranList.Count > 0 Then
                    If DateTime.Now.Subtract(TranList(0).DatePosted).TotalDays < 1 Then
                        CanPostFee = False
                    End If
                End If
            End If

            If CanPostFee Then
                Me.BillInternal(Nothing, FeeFund, FeeAmount, "Per Diem Fees at " & MoneyFormat(Amount) & " per day for " & NumberOfDays & " days.", _
                                libLockdown.Transaction.BillTypeEnum.SalesFees, PrimaryBankAccountID, 0, Date.Now, Date.Now, "", 0, 0, 0, True, 0, True, False, Nothing, 0)
            End If
        End If
    End Function
    ''' <summary>
    ''' When other residents share this BookingID, each of them is moved to a booking ID taken from
    ''' its own transaction history, or to 0.
    ''' </summary>
    Public Function BookingIDCheck()
        Dim ResidentsFoundList As New FinancialEntityList
        Dim Resident As FinancialEntity
        Dim DifferentResidentsFound As New FinancialEntityList
        Dim TransList As New TransactionList
        ' Every step is written both to the global log and to log4net at Debug level.
        GlobalSettings.Log.WriteEntry("Finding the inmates with bookingID " & Me.BookingID)
        LogToLog4Net("Finding the inmates with bookingID " & Me.BookingID, EventLogType.Debug, New LogWrapper(Me.GetType))
        ' Finds every resident that currently holds this BookingID.
        ResidentsFoundList.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, Me.BookingID)
        GlobalSettings.Log.WriteEntry("Found database and " & ResidentsFoundList.Count & " inmates, starting first if")
        LogToLog4Net("Found database and " & ResidentsFoundList.Count & " inmates, starting first if", EventLogType.Debug, New LogWrapper(Me.GetType))
        ' AndAlso binds tighter than OrElse, so this reads as: more than one match with Me saved,
        ' or any match with Me new. A saved resident finds itself in the list and a new one does
        ' not, so either case means another resident holds the same ID.
        If ResidentsFoundList.Count > 1 AndAlso Not Me.IsNew OrElse (ResidentsFoundList.Count > 0 AndAlso Me.IsNew) Then
            GlobalSettings.Log.WriteEntry("Made it into first if, there are " & ResidentsFoundList.Count & " inmates with that booking id")
            LogToLog4Net("Made it into first if, there are " & ResidentsFoundList.Count & " inmates with that booking id", EventLogType.Debug, New LogWrapper(Me.GetType))
            ' Me is never changed here; only the other residents in the list are updated and
            ' saved.
            For Each Resident In ResidentsFoundList
                Dim ThisTransaction As Transaction
                GlobalSettings.Log.WriteEntry("Resident: " & Resident.ResidentIDString & ", bookingid: " & Resident.BookingID)
                GlobalSettings.Log.WriteEntry("Me: " & Me.ResidentIDString & ", bookingid: " & Me.BookingID)

                LogToLog4Net("Resident: " & Resident.ResidentIDString & ", bookingid: " & Resident.BookingID, EventLogType.Debug, New LogWrapper(Me.GetType))
                LogToLog4Net("Me: " & Me.ResidentIDString & ", bookingid: " & Me.BookingID, EventLogType.Debug, New LogWrapper(Me.GetType))

                ' Skips Me by comparing ResidentIDString, since a saved Me also appears in the
                ' list.
                If Resident.ResidentIDString <> Me.ResidentIDString Then

                    GlobalSettings.Log.WriteEntry("looking up transactions for the current resident")
                    LogToLog4Net("looking up transactions for the current resident", EventLogType.Debug, New LogWrapper(Me.GetType))

                    TransList.DBFind(True, TransactionList.DBFindEnum.ByEntityID_Primary, Resident.EntityID)

                    GlobalSettings.Log.WriteEntry("found " & TransList.Count & " transactions from the resident")
                    LogToLog4Net("found " & TransList.Count & " transactions from the resident", EventLogType.Debug, New LogWrapper(Me.GetType))

                    ' Details are loaded because each transaction's booking ID lives on its
                    ' Detail. Sorting newest first lets the most recent other booking win.
                    If TransList.Count > 0 Then
                        TransList.LoadDetailList()
                        TransList.ActivateFilter("", "DatePosted DESC", DataViewRowState.CurrentRows)

                        GlobalSettings.Log.WriteEntry("loaded details for transactions, starting for loop")
                        LogToLog4Net("loaded details for transactions, starting for loop", EventLogType.Debug, New LogWrapper(Me.GetType))

                        For Each ThisTransaction In TransList
                            GlobalSettings.Log.WriteEntry("transaction: " & ThisTransaction.TransactionID & ", bookingid " & ThisTransaction.Detail.BookingID)
                            GlobalSettings.Log.WriteEntry("me: " & Me.BookingID.Trim)
                            LogToLog4Net("transaction: " & ThisTransaction.TransactionID & ", bookingid " & ThisTransaction.Detail.BookingID, EventLogType.Debug, New LogWrapper(Me.GetType))
                            LogToLog4Net("me: " & Me.BookingID.Trim, EventLogType.Debug, New LogWrapper(Me.GetType))
                            ' A transaction from a different booking is used only if no resident
                            ' now holds that booking ID. The first such one is assigned and the
                            ' search stops.
                            If ThisTransaction.Detail.BookingID <> Me.BookingID.Trim Then
                                GlobalSettings.Log.WriteEntry("booking id doesn't match so doing final check before saving")
                                LogToLog4Net("booking id doesn't match so doing final check before saving", EventLogType.Debug, New LogWrapper(Me.GetType))
                                DifferentResidentsFound.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, ThisTransaction.Detail.BookingID)

                                GlobalSettings.Log.WriteEntry("found " & DifferentResidentsFound.Count & " inmates with the booking id " & ThisTransaction.Detail.BookingID)
                                LogToLog4Net("found " & DifferentResidentsFound.Count & " inmates with the booking id " & ThisTransaction.Detail.BookingID, EventLogType.Debug, New LogWrapper(Me.GetType))


                                If DifferentResidentsFound.Count = 0 Then
                                    GlobalSettings.Log.WriteEntry("Couldn't find any inmates with the booking id on the final check, assigning it to the inmate " & Resident.ResidentIDString)
                                    LogToLog4Net("Couldn't find any inmates with the booking id on the final check, assigning it to the inmate " & Resident.ResidentIDString, EventLogType.Debug, New LogWrapper(Me.GetType))

                                    Resident.BookingID = ThisTransaction.Detail.BookingID
                                    Exit For
                                End If
                            End If
                        Next

                        ' If no usable booking ID was found, the resident still has the shared ID,
                        ' so it is reset to 0.
                        If Resident.BookingID = Me.BookingID Then

                            GlobalSettings.Log.WriteEntry("could not find any transactions that didn't match, setting id to 0")
                            LogToLog4Net("could not find any transactions that didn't match, setting id to 0", EventLogType.Debug, New LogWrapper(Me.GetType))
                            Resident.BookingID = 0
                        End If

                    Else
                        GlobalSettings.Log.WriteEntry("could not find any transactions for the inmate " & Resident.DisplayNameID)
                        LogToLog4Net("could not find any transactions for the inmate " & Resident.DisplayNameID, EventLogType.Debug, New LogWrapper(Me.GetType))
                        ' A resident with no transactions has no earlier booking to fall back to,
                        ' so its ID is set to 0.
                        Resident.BookingID = 0
                    End If

                    GlobalSettings.Log.WriteEntry("saving the resident " & Me.DisplayNameID)
                    LogToLog4Net("saving the resident " & Me.DisplayNameID, EventLogType.Debug, New LogWrapper(Me.GetType))

                    ' Saved once per other resident, whether it received an older booking ID or 0.
                    Resident.DBUpdate()

                End If
            Next
        End If
    End Function

    '-------------------------------------------------------------------------------
    ' Purpose: find
    ' Input  :
    ' Output :
    '-------------------------------------------------------------------------------
    Public Sub CheckRestrictionPayments()
        ' Sets up auto-billing from active restrictions. For each restriction with an auto-billing
        ' fund, the entity qualifies through an active manual assignment or a matching rule, and
        ' an AutoTransaction is created unless a blocking one already exists.
        Dim RestrictionList As New RestrictionList
        Dim Restriction As Restriction
        Dim RuleList As New RestrictionRuleList
        Dim Rule As RestrictionRule
        Dim RestrictionAssignmentList As New RestrictionAssignmentList
        Dim EntityInList As Boolean
        Dim CanAutoTransact As Boolean
        Dim AutoTransactions As AutoTransactionList
        Dim ExistingAutoTransaction As AutoTransaction


        'First we are going to see if there are restrictions that match this entity
        'and if there are check if it has the autobilling option turned on
        'then we will create the restriction
        RestrictionList.dbfind(True, RestrictionList.DBFindEnum.AllActive, 0)
        ' Both lists are cleared for each restriction so that rules or assignments from the
        ' previous restriction cannot qualify the entity.
        For Each Restriction In RestrictionList
            RuleList.Clear()
            RestrictionAssignmentList.Clear()
            ' Restrictions without an auto-billing fund (ID 0 or below) are skipped entirely.
            If Restriction.AutoBillingFundID > 0 Then
                If Restriction.IsAutoAssign = True Then
                    'First we will get all the rules under the restriction
                    RuleList.DBFind(RestrictionRuleList.DBFindEnum.ByRestrictionID, Restriction.RestrictionID)
                End If
                If Restriction.IsManualAssign = True Then
                    'Then we will get all the assignments under the restriction
                    RestrictionAssignmentList.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionIDActive, Restriction.RestrictionID)
                    ' After filtering to this EntityID, any remaining row is a manual assignment
                    ' of this entity.
                    RestrictionAssignmentList.ActivateFilter("EntityID = " & Me.EntityID, "", DataViewRowState.CurrentRows)
                End If


                EntityInList = False
                If RestrictionAssignmentList.Count > 0 Then
                    EntityInList = True
                End If


                'Now we know there are rules in here, we will need to loop through them and see if this entity qualifies
                'for auto assignment, then we will get that rules children and loop through them and see if one matches
                If Not EntityInList Then
                    ' Rules are checked only when no manual assignment exists, and a single
                    ' matching rule is enough.
                    For Each Rule In RuleList
                        If Rule.IsMatch(Me) Then
                            EntityInList = True
                        End If
                    Next
                End If

                CanAutoTransact = True
                'We need to check if the auto transaction has been created already today
                'It needs to be active
                AutoTransactions = New AutoTransactionList
                ' Existing auto transactions for this entity are narrowed to this restriction's
                ' fund before the duplicate check.
                AutoTransactions.DBFind(AutoTransactionList.DBFindEnum.ByEntityID, Me.EntityID)
                AutoTransactions.ActivateFilter("SecEntityID = " & Restriction.AutoBillingFundID, "", DataViewRowState.CurrentRows)
                If EntityInList Then
                    For Each ExistingAutoTransaction In AutoTransactions
                        ' A new one is blocked by an active one with the same amount, or by an
                        ' inactive one last applied today, compared as short date strings. An
                        ' inactive one last applied yesterday does not block.
                        If (ExistingAutoTransaction.Amount = Restriction.AutoBillingFundAmount AndAlso ExistingAutoTransaction.IsActive) OrElse (ExistingAutoTransaction.IsActive = False AndAlso ExistingAutoTransaction.DateLastApplied.ToShortDateString = Date.Now.ToShortDateString) Then
                            CanAutoTransact = False
                        End If
                    Next

                    ' The new AutoTransaction starts today and ends 50 years from now. It uses
                    ' today's day of week and the restriction's frequency, runs ByEndDate, and
                    ' carries the RestrictionID.
                    If CanAutoTransact Then

                        'last we will assign the autobilling to the number of times specified
                        AutoTransaction(GlobalSettings.SiteFunds.Find(Restriction.AutoBillingFundID), Restriction.AutoBillingFundAmount, False, Restriction.AutoBillingFundComment, 4000,
                                    Date.Now.ToShortDateString, Date.Now.AddYears(50).ToShortDateString, Date.Now.DayOfWeek, Restriction.AutoBillingFundFrequency, 0, 0, libLockdown.AutoTransaction.ProcessingMethods.ByEndDate, Restriction.RestrictionID)
                    End If
                End If
            End If

        Next
    End Sub

    ''' <summary>
    ''' This overload forwards every argument to the fuller WriteRemittanceCheck with False as the
    ''' final argument and returns its result.
    ''' </summary>
    Public Function WriteRemittanceCheck(ByVal Tags As ArrayList, ByVal Transactions As TransactionList, ByVal TransDetails As TransactionDetailList,
                                        ByRef ChecksPrinted As ArrayList, _
                                        ByVal CheckNumber As Integer, ByVal Balances As Hashtable, ByVal Comment As String, ByVal CashDrawer As CashDrawer, _
                                        ByVal IsSingleCheck As Boolean, ByVal SingleRemittanceAmount As Integer, ByVal SingleRemittancePayTo As String, ByVal RemittanceDate As Date) As Integer
        Return WriteRemittanceCheck(Tags, Transactions, TransDetails, ChecksPrinted, CheckNumber, Balances, Comment, CashDrawer, IsSingleCheck, SingleRemittanceAmount, SingleRemittancePayTo, RemittanceDate, False)
    End Function
End Class
