' Imports records from a separate Jet database file into the current system's users, accounts,
' products, cash drawers, bank reconciles and transactions. LoadTCDatabase runs the import steps
' in a fixed order, because later steps resolve source IDs through Hashtable maps filled by
' earlier ones: user names to user IDs, account IDs to entities, statement IDs to reconciles, and
' so on. Imported transactions are replayed through the normal entity and transaction methods.
' While each source row is replayed, GlobalSettings.CurrentUser and GlobalSettings.CashDrawer are
' switched to the user and drawer named by that row, and both are restored afterwards.
' MaximumChanged and ProgressUpdate report row counts to whoever drives the import.
Imports clDatabase
Imports System.Windows.Forms

''' <summary>
''' All state lives in the instance maps below, so one instance should run one import from start to
''' finish; the private steps expect the maps left behind by the steps before them.
''' </summary>
Public Class TFDataImport

    ''' <summary>
    ''' Source account ID (Accounts.iAccountID) to local EntityID. Filled by the three
    ''' account-opening methods and read by FindEntity and AddInvoiceDetails.
    ''' </summary>
    Private IDMap As New Hashtable
    ''' <summary>
    ''' Source sUserName to local UserID. Keys are the raw reader values, so lookups only match when
    ''' the user name in the source table is spelled the same way.
    ''' </summary>
    Private UserIDMap As New Hashtable
    ''' <summary>
    ''' Source Bills_Charge.iBillID to the transaction ID returned by BillInternal. Payment rows
    ''' later use it to find the bill they pay.
    ''' </summary>
    Private BillIDMap As New Hashtable
    ''' <summary>
    ''' Source commissary order ID to the invoice Transaction object itself, not its ID, so repeated
    ''' orders reuse the same invoice transaction.
    ''' </summary>
    Private InvoiceIDMap As New Hashtable
    ''' <summary>
    ''' Source menu item number to local ProductID.
    ''' </summary>
    Private ProductIDMap As New Hashtable
    ''' <summary>
    ''' Source iCashDrawerConsolidationID to the transaction ID returned by CashDrawer.CloseDrawer.
    ''' ProcessBankDeposits uses it to collect the closings that belong to one deposit.
    ''' </summary>
    Private ConsolidationIDMap As New Hashtable
    ''' <summary>
    ''' Existing drawers plus the ones created by CreateCashDrawers. A source drawer number n is
    ''' looked up at list index n - 1.
    ''' </summary>
    Private _CashDrawers As New CashDrawerList
    Private _Reconciles As New ReconcileList
    ''' <summary>
    ''' Source iBankStatementID to local ReconcileID. It is resolved against _Reconciles when checks
    ''' and deposits are marked as cleared.
    ''' </summary>
    Private BankStatementIDMap As New Hashtable
    ''' <summary>
    ''' Reloaded after the user steps so that _Users.Find can turn a UserIDMap value into a User
    ''' object.
    ''' </summary>
    Private _Users As New UserList
    ''' <summary>
    ''' Path of the source file, kept so AddInvoiceDetails can open its own connection to it.
    ''' </summary>
    Private _sPath As String
    Private _Invoices As New TransactionList

    ''' <summary>
    ''' Steps run in this order. The facility, drawers, users, statements and menu come first, so
    ''' that the transaction replay can find users, drawers, reconciles and products. Consolidations
    ''' need the cash transactions the replay created, and deposits need the consolidation map. An
    ''' exception in any step is shown in a message box, and the steps after it are skipped.
    ''' </summary>
    Public Function LoadTCDatabase(sPath As String, PreloadInmates As Boolean)
        Dim TCDatabase As Database
        With Globals.GlobalSettings
            TCDatabase = .Database
        End With
        Try
            _sPath = sPath
            Dim TCDB As Database

            ' Opens the source file through the Jet OLE DB provider in Share Deny None mode, which
            ' lets other connections to the same file stay open alongside this one.
            TCDB = New Database(CType(1, DataProviderType), "Provider=Microsoft.Jet.OLEDB.4.0;User ID=Admin;Data Source=" & sPath & ";Mode=Share Deny None;Jet OLEDB:Engine Type=4;Jet OLEDB:Database Locking Mode=0;Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Global Bulk Transactions=1;Jet OLEDB:Create System Database=False;Jet OLEDB:Encrypt Database=False;Jet OLEDB:Don't Copy Locale on Compact=False;Jet OLEDB:Compact Without Replica Repair=False;Jet OLEDB:SFP=False")

            ProcessFacilityTable(TCDB)
            CreateCashDrawers(TCDB)
            OpenTCUsers(TCDB)
            CreateBankStatements(TCDB)
            ProcessTCMenu(TCDB)
            ' Without preloading, accounts are created lazily by FindEntity the first time a
            ' transaction refers to them. In that case the transaction date becomes the opening
            ' date.
            If PreloadInmates Then OpenTCInmateAccountBATCH(TCDB)
            ProcessAllTransactions(TCDB)
            ProcessConsolidations(TCDB)
            ProcessBankDeposits(TCDB)
            RecalculateReconciles()
            ' Runs last. OpenTCUsers gave every imported user the admin flag while transactions
            ' were being replayed under that user; this call replaces it with the flags read from
            ' the source Security table.
            SetTCUserSecurity(TCDB)
        Catch ex As Exception
            ' The message is the only output on failure. The function returns Nothing either way.
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Adds one new drawer for distinct positive iCashDrawer values in the source transactions, in
    ''' ascending order. Each drawer is named from GetNextCashDrawerNumber.
    ''' </summary>
    Private Function CreateCashDrawers(ByRef TCDatabase As Database)
        Dim rdr As IDataReader

        ' Loads the existing drawers first, so the new ones are appended after them in
        ' _CashDrawers.
        _CashDrawers.DBFind(CashDrawerList.DBFindEnum.All, 0)

        rdr = TCDatabase.GetReader("SELECT DISTINCT(iCashDrawer) FROM AccountsTransactions WHERE iCashDrawer > 0 ORDER BY iCashDrawer ASC")
        rdr.Read()
        Do While rdr.Read()
            With _CashDrawers.NewCashDrawer
                .Name = "Cash Drawer #" & .GetNextCashDrawerNumber.ToString
                .DBNew()
            End With
        Loop
        rdr.Close()
    End Function

    ''' <summary>
    ''' Inserts or updates one local user per row of the source Users/Security join, matching on
    ''' user name. It also records the name-to-ID mapping the replay steps use.
    ''' </summary>
    Private Function OpenTCUsers(ByVal TCDatabase As Database)
        Dim rdr As IDataReader
        Dim tmpUser As User
        Dim ObjectList As New UserList

        rdr = TCDatabase.GetReader("SELECT Users.*, Security.* FROM Users INNER JOIN Security ON Users.iUserID = Security.iUserID")
        Do While rdr.Read
            ' DBFind on the same list for each row replaces its contents, so ObjectList(0) is the
            ' local user with this name, if one exists.
            ObjectList.DBFind(UserList.DBFindEnum.ByUserName, modMisc.DBToString(rdr.Item("sUserName")))
            If ObjectList.Count > 0 Then
                tmpUser = ObjectList(0)
            Else
                tmpUser = ObjectList.NewUser
            End If
            tmpUser.FirstName = modMisc.DBToString(rdr.Item("sFirstName"))
            tmpUser.LastName = modMisc.DBToString(rdr.Item("sLastName"))
            tmpUser.IsActive = Not (rdr.Item("bActive"))
            ' Pads short passwords to at least five characters. For example, "abc" becomes
            ' "abcXX", while "secret" stays as it is.
            tmpUser.Password = modMisc.DBToString(rdr.Item("sPassword")).PadRight(5, "X"c)
            tmpUser.UserName = DBToString(rdr.Item("sUserName"))
            ' Every imported user is an admin during the import, so transactions replayed as that
            ' user are not refused for lack of rights. SetTCUserSecurity sets the real flags at
            ' the end.
            tmpUser.SetSecurity(User.UserAccessFlag.IsAdmin, True)
            If tmpUser.IsNew Then
                tmpUser.DBNew()
            Else
                tmpUser.DBUpdate()
            End If
            ' Only the first row for a user name is mapped. Later duplicates still update the same
            ' local user.
            If Not UserIDMap.ContainsKey(rdr.Item("sUserName")) Then
                UserIDMap.Add(rdr.Item("sUserName"), tmpUser.UserID)
            End If
        Loop
        rdr.Close()

        ' Reloads all users so that _Users.Find works with the IDs just mapped.
        _Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
    End Function

    ''' <summary>
    ''' Repeats the user upsert from OpenTCUsers, then sets each access flag from a Security column.
    ''' Some flags are derived from others or forced on.
    ''' </summary>
    Private Function SetTCUserSecurity(ByVal TCDatabase As Database)
        Dim rdr As IDataReader
        Dim tmpUser As User
        Dim ObjectList As New UserList

        rdr = TCDatabase.GetReader("SELECT Users.*, Security.* FROM Users INNER JOIN Security ON Users.iUserID = Security.iUserID")
        Do While rdr.Read
            ObjectList.DBFind(UserList.DBFindEnum.ByUserName, modMisc.DBToString(rdr.Item("sUserName")))
            If ObjectList.Count > 0 Then
                tmpUser = ObjectList(0)
            Else
                tmpUser = ObjectList.NewUser
            End If
            tmpUser.FirstName = modMisc.DBToString(rdr.Item("sFirstName"))
            tmpUser.LastName = modMisc.DBToString(rdr.Item("sLastName"))
            tmpUser.IsActive = Not (rdr.Item("bActive"))
            tmpUser.Password = modMisc.DBToString(rdr.Item("sPassword")).PadRight(5, "X"c)
            tmpUser.UserName = DBToString(rdr.Item("sUserName"))
            ' Both IsAdmin (here) and IsManager (further down) come from bOptions. This overwrites
            ' the blanket admin flag granted in OpenTCUsers.
            tmpUser.SetSecurity(User.UserAccessFlag.IsAdmin, rdr.Item("bOptions"))
            tmpUser.SetSecurity(User.UserAccessFlag.EditResidents, CBool(rdr.Item("bAccountOpenInmate")))
            tmpUser.SetSecurity(User.UserAccessFlag.SiteFundEdit, CBool(rdr.Item("bAccountOpenFacility")))
            tmpUser.SetSecurity(User.UserAccessFlag.ReceiveMoney, CBool(rdr.Item("bDepositInmate")))
            tmpUser.SetSecurity(User.UserAccessFlag.Billing, CBool(rdr.Item("bBillInmate")))
            tmpUser.SetSecurity(User.UserAccessFlag.MoneyCount, CBool(rdr.Item("bCashDrawerConsolidate")))
            tmpUser.SetSecurity(User.UserAccessFlag.Deposit, CBool(rdr.Item("bBankDeposit")))
            tmpUser.SetSecurity(User.UserAccessFlag.Checks, CBool(rdr.Item("bWriteInmateCheck")))
            tmpUser.SetSecurity(User.UserAccessFlag.CheckReconcile, CBool(rdr.Item("bReconcileCheckbook")))
            tmpUser.SetSecurity(User.UserAccessFlag.OnsiteOrderEntry, CBool(rdr.Item("bCommissaryEntry")))
            tmpUser.SetSecurity(User.UserAccessFlag.OnsiteOrderPost, CBool(rdr.Item("bCommissarySend")))
            ' Onsite and offsite order rights both come from the same two source columns,
            ' bCommissaryEntry and bCommissarySend.
            tmpUser.SetSecurity(User.UserAccessFlag.OffsiteOrderEntry, CBool(rdr.Item("bCommissaryEntry")))
            tmpUser.SetSecurity(User.UserAccessFlag.OffsiteOrderPost, CBool(rdr.Item("bCommissarySend")))
            tmpUser.SetSecurity(User.UserAccessFlag.UserUpdate, CBool(rdr.Item("bUserUpdate")))
            tmpUser.SetSecurity(User.UserAccessFlag.CashDisburse, CBool(rdr.Item("bCloseForCash")))
            tmpUser.SetSecurity(User.UserAccessFlag.IsManager, CBool(rdr.Item("bOptions")))
            ' These derived flags read flags that were set a few lines above, so they must stay
            ' after them. For example, OffsiteCreditEntry ends up equal to bCommissaryEntry
            ' through OffsiteOrderEntry.
            tmpUser.SetSecurity(User.UserAccessFlag.OffsiteCreditEntry, tmpUser.IsAllowed(User.UserAccessFlag.OffsiteOrderEntry))
            tmpUser.SetSecurity(User.UserAccessFlag.OffsiteCreditPost, tmpUser.IsAllowed(User.UserAccessFlag.OffsiteOrderPost))
            tmpUser.SetSecurity(User.UserAccessFlag.OnsiteCreditEntry, tmpUser.IsAllowed(User.UserAccessFlag.OnsiteOrderEntry))
            tmpUser.SetSecurity(User.UserAccessFlag.OnsiteCreditPost, tmpUser.IsAllowed(User.UserAccessFlag.OnsiteOrderPost))
            ' The report and fix-transaction flags are granted to every imported user, whatever
            ' the source row says.
            tmpUser.SetSecurity(User.UserAccessFlag.FinancialReports, True)
            tmpUser.SetSecurity(User.UserAccessFlag.FixAnyoneTrans, True)
            tmpUser.SetSecurity(User.UserAccessFlag.FixMyTrans, True)
            tmpUser.SetSecurity(User.UserAccessFlag.FundSweep, tmpUser.IsAllowed(User.UserAccessFlag.SiteFundEdit))
            tmpUser.SetSecurity(User.UserAccessFlag.TransactionReports, True)
            tmpUser.SetSecurity(User.UserAccessFlag.ResidentReports, True)
            tmpUser.SetSecurity(User.UserAccessFlag.OrderReports, True)
            tmpUser.SetSecurity(User.UserAccessFlag.Release, tmpUser.IsAllowed(User.UserAccessFlag.EditResidents))
            If tmpUser.IsNew Then
                tmpUser.DBNew()
            Else
                tmpUser.DBUpdate()
            End If
            ' Usually a no-op, because OpenTCUsers already mapped these names. A user first seen
            ' here is still mapped.
            If Not UserIDMap.ContainsKey(rdr.Item("sUserName")) Then
                UserIDMap.Add(rdr.Item("sUserName"), tmpUser.UserID)
            End If
        Loop
        rdr.Close()

        _Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
    End Function

    ''' <summary>
    ''' Creates or updates a site-fund entity from the current row of the TransactionSQL reader. The
    ''' row must carry the FacilityAccountsInfo, Accounts and AccountsTransactions columns. The
    ''' entity is matched by name.
    ''' </summary>
    Private Function OpenTCSiteAccount(ByVal TCDatabase As Database, ByRef rdr As IDataReader) As FinancialEntity
        Dim tmpEntity As FinancialEntity
        Dim ObjectList As New FinancialEntityList
        Dim sTemp As String

        sTemp = modMisc.DBToString(rdr.Item("FacilityAccountsInfo.sAccountName"))
        ' Normalises the source spelling so the name matches the local entity called "Over /
        ' Short" instead of creating a second one.
        If sTemp.Trim.ToUpper = "OVER/SHORT" Then
            sTemp = "Over / Short"
        End If
        ObjectList.DBFind(True, FinancialEntityList.DBFindEnum.EntityName, sTemp)

        If ObjectList.Count > 0 Then
            tmpEntity = ObjectList(0)
        Else
            tmpEntity = ObjectList.NewEntity
        End If

        tmpEntity.Name = sTemp
        ' The source stores a fraction and the entity stores a percentage. For example, 0.25
        ' becomes 25.
        tmpEntity.CollectPercent = CDbl(rdr.Item("fPercentForBills")) * 100
        tmpEntity.CollectPriority = rdr.Item("iBillPriority")
        ' Cash-only sales are the opposite of the source's permission to bill into a negative
        ' balance.
        tmpEntity.CashOnlySales = Not CBool(rdr.Item("bBillNegativeBalance"))
        tmpEntity.Comment = "IMPORTED " & DateToday()
        tmpEntity.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
        If tmpEntity.IsNew Then
            ' A new entity is opened with the source transaction's date as both dates, so it
            ' exists before the transaction being replayed.
            tmpEntity.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "", False, DBToDate(rdr.Item("AccountsTransactions.tDate")), DBToDate(rdr.Item("AccountsTransactions.tDate")), "", 0, 0, False)
        Else
            tmpEntity.DBUpdate()
        End If
        ' The active flag is applied after OpenEntity or the first DBUpdate and saved again, so
        ' new and existing entities both end up with the source value.
        tmpEntity.IsActive = rdr.Item("bActive")

        tmpEntity.DBUpdate()

        ' Only the first mapping for an account ID is kept. Later calls for the same account still
        ' update the entity but keep the original ID.
        If Not IDMap.ContainsKey(rdr.Item("Accounts.iAccountID")) Then
            IDMap.Add(rdr.Item("Accounts.iAccountID"), tmpEntity.EntityID)
        End If

        Return tmpEntity
    End Function

    ''' <summary>
    ''' Builds a number from the digits of Input by appending each character that is numeric on its
    ''' own and keeps the accumulated text numeric. For example, "A12-3" gives "123", which is
    ''' returned as 123.
    ''' </summary>
    Private Function NumericFilter(ByVal Input As String) As Int64
        Dim OrigPart As String, Result As String
        Dim i As Integer

        For i = 0 To Input.Length - 1
            OrigPart = Input.Substring(i, 1)

            If IsNumeric(OrigPart) And IsNumeric(Result & OrigPart) Then
                Result = Result & OrigPart
            End If
        Next i
        Return Result
    End Function

    ''' <summary>
    ''' Creates or updates a resident entity from the current TransactionSQL row, matching on the
    ''' resident ID string. It fills names, location, gender, ethnicity, birthday and PIN, and maps
    ''' the source account ID.
    ''' </summary>
    Private Function OpenTCInmateAccount(ByVal TCDatabase As Database, ByRef rdr As IDataReader) As FinancialEntity
        Dim tmpEntity As FinancialEntity
        Dim ObjectList As New FinancialEntityList
        Dim sTemp As String

        sTemp = rdr.Item("InmateInfo.sInmateID")

        ' A numeric ID below 1 is replaced with the fixed ID 999990000. All such rows therefore
        ' match and update the same local resident.
        If IsNumeric(sTemp) Then
            If CLng(sTemp) < 1 Then
                sTemp = "999990000"
            End If
        End If

        ObjectList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, sTemp)

        If ObjectList.Count > 0 Then
            tmpEntity = ObjectList(0)
        Else
            tmpEntity = ObjectList.NewEntity
        End If

        tmpEntity.FirstName = modMisc.DBToString(rdr.Item("sInmateFirstName"))
        tmpEntity.MiddleName = modMisc.DBToString(rdr.Item("sInmateMiddleName"))
        tmpEntity.LastName = modMisc.DBToString(rdr.Item("sInmateLastName"))
        tmpEntity.SurName = ""
        tmpEntity.Location1 = modMisc.DBToString(rdr.Item("sBlock"))
        tmpEntity.Location2 = modMisc.DBToString(rdr.Item("sPod"))
        tmpEntity.Location3 = modMisc.DBToString(rdr.Item("sCell"))
        tmpEntity.Location4 = ""
        tmpEntity.ResidentIDString = sTemp

        ' Any value other than "MALE", including an empty one, is stored as "F".
        If modMisc.DBToString(rdr.Item("sSex")).Trim.ToUpper = "MALE" Then
            tmpEntity.Gender = "M"
        Else
            tmpEntity.Gender = "F"
        End If
        ' Only these four exact upper-cased spellings map to a group. Any other text gives
        ' Unspecified.
        Select Case modMisc.DBToString(rdr.Item("sEthnicity")).Trim.ToUpper
            Case "CAUCASIAN"
                tmpEntity.EthnicCode = FinancialEntity.EthnicGroupEnum.White
            Case "AFRICAN-AMERICAN"
                tmpEntity.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
            Case "HISPANIC"
                tmpEntity.EthnicCode = FinancialEntity.EthnicGroupEnum.Hispanic
            Case "ORIENTAL"
                tmpEntity.EthnicCode = FinancialEntity.EthnicGroupEnum.Oriental
            Case Else
                tmpEntity.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
        End Select
        tmpEntity.Birthday = modMisc.DBToDate(rdr.Item("tBirthdate"))
        tmpEntity.PrivilegeLevel = modMisc.DBToLong(rdr.Item("iCommissaryLevel"))
        tmpEntity.CollectPercent = 100
        tmpEntity.CollectPriority = 1
        tmpEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        ' The PIN is converted with DBToLong; this single-row version sets it, while the batch
        ' loader does not touch PhonePassword.
        tmpEntity.PhonePassword = modMisc.DBToLong(rdr.Item("iPin"))
        tmpEntity.Comment = modMisc.DBToString(rdr.Item("InmateInfo.sNotes")) & vbNewLine & "IMPORTED " & DateToday()
        ' As in OpenTCSiteAccount, a new resident is opened with the current transaction's date,
        ' and the active flag is saved afterwards.
        If tmpEntity.IsNew Then
            tmpEntity.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "", False, DBToDate(rdr.Item("AccountsTransactions.tDate")), DBToDate(rdr.Item("AccountsTransactions.tDate")), "", 0, 0, False)
        Else
            tmpEntity.DBUpdate()
        End If
        tmpEntity.IsActive = rdr.Item("bActive")
        tmpEntity.DBUpdate()

        ' Links the source account to the resident, so FindEntity reuses it for later transactions
        ' on the same account.
        If Not IDMap.ContainsKey(rdr.Item("Accounts.iAccountID")) Then
            IDMap.Add(rdr.Item("Accounts.iAccountID"), tmpEntity.EntityID)
        End If
        Return (tmpEntity)
    End Function

    ''' <summary>
    ''' Loads every resident account in one pass over the inmate, link and commissary-level join,
    ''' ahead of the transaction replay. Per row it does the same upsert as OpenTCInmateAccount. The
    ''' return value is never set, so callers get Nothing.
    ''' </summary>
    Private Function OpenTCInmateAccountBATCH(ByVal TCDatabase As Database) As FinancialEntity
        Dim tmpEntity As FinancialEntity = Nothing
        Dim ObjectList As New FinancialEntityList
        Dim sTemp As Int64
        Dim rdr As IDataReader
        Dim lCounter As Int32 = 0

        rdr = TCDatabase.GetReader("SELECT Accounts.*, LinkTable.*, InmateInfo.*, RestrictionCommissaryLevels.* FROM (InmateInfo INNER JOIN (Accounts INNER JOIN LinkTable ON Accounts.iAccountID = LinkTable.iAccountID) ON InmateInfo.iIAccountID = LinkTable.iIAccountID) INNER JOIN RestrictionCommissaryLevels ON InmateInfo.iCommissaryLevelID = RestrictionCommissaryLevels.iCommissaryLevelID")

        Do While rdr.Read
            ' The resident ID is converted to a 64-bit number here, so the lookup below and
            ' ResidentIDString use its numeric text form.
            sTemp = rdr.Item("sInmateID")

            lCounter += 1
            ' Every 101 rows it forces a collection and pumps Windows messages, so the UI stays
            ' responsive during long loads.
            If lCounter > 100 Then
                GC.Collect()
                Application.DoEvents()
                lCounter = 0
            End If


            ' Same rule as the single-row version: an ID below 1 becomes 999990000.
            If IsNumeric(sTemp) Then
                If sTemp < 1 Then
                    sTemp = "999990000"
                End If
            End If

            ObjectList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, sTemp)

            If ObjectList.Count > 0 Then
                tmpEntity = ObjectList(0)
            Else
                tmpEntity = ObjectList.NewEntity
            End If

            tmpEntity.FirstName = modMisc.DBToString(rdr.Item("sInmateFirstName"))
            tmpEntity.MiddleName = modMisc.DBToString(rdr.Item("sInmateMiddleName"))
            tmpEntity.LastName = modMisc.DBToString(rdr.Item("sInmateLastName"))
            tmpEntity.SurName = ""
            tmpEntity.Location1 = modMisc.DBToString(rdr.Item("sBlock"))
            tmpEntity.Location2 = modMisc.DBToString(rdr.Item("sPod"))
            tmpEntity.Location3 = modMisc.DBToString(rdr.Item("sCell"))
            tmpEntity.Location4 = ""
            tmpEntity.ResidentIDString = CStr(sTemp)

            If modMisc.DBToString(rdr.Item("sSex")).Trim.ToUpper = "MALE" Then
                tmpEntity.Gender = "M"
            Else
                tmpEntity.Gender = "F"
            End If
            Select Case modMisc.DBToString(rdr.Item("sEthnicity")).Trim.ToUpper
                Case "CAUCASIAN"
                    tmpEntity.EthnicCode = FinancialEntity.EthnicGroupEnum.White
                Case "AFRICAN-AMERICAN"
                    tmpEntity.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
                Case "HISPANIC"
                    tmpEntity.EthnicCode = FinancialEntity.EthnicGroupEnum.Hispanic
                Case "ORIENTAL"
                    tmpEntity.EthnicCode = FinancialEntity.EthnicGroupEnum.Oriental
                Case Else
                    tmpEntity.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
            End Select
            tmpEntity.Birthday = modMisc.DBToDate(rdr.Item("tBirthdate"))
            tmpEntity.PrivilegeLevel = modMisc.DBToLong(rdr.Item("iCommissaryLevel"))
            tmpEntity.CollectPercent = 100
            tmpEntity.CollectPriority = 1
            tmpEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            tmpEntity.Comment = modMisc.DBToString(rdr.Item("InmateInfo.sNotes")) & vbNewLine & "IMPORTED " & DateToday()
            If tmpEntity.IsNew Then
                ' This query has no transaction columns, so new residents are opened with a fixed
                ' date instead of a transaction date.
                tmpEntity.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "", False, "1/1/1990", "1/1/1990", "", 0, 0, False)
            Else
                tmpEntity.DBUpdate()
            End If
            tmpEntity.IsActive = rdr.Item("bActive")

            tmpEntity.DBUpdate()

            ' These mappings let FindEntity skip account creation for any account loaded here.
            If Not IDMap.ContainsKey(rdr.Item("Accounts.iAccountID")) Then
                IDMap.Add(rdr.Item("Accounts.iAccountID"), tmpEntity.EntityID)
            End If
        Loop
        rdr.Close()
    End Function

    ''' <summary>
    ''' Walks the full transaction query twice: once to count rows for MaximumChanged, and once to
    ''' post a cash receipt for each row with action 2 or 7 and a non-negative adjustment. Negative
    ''' adjustments are passed over. The current user is switched per row and restored at the end.
    ''' </summary>
    Private Function ProcessAllCashReceipts(ByVal TCDatabase As Database)
        Dim rdr As IDataReader
        Dim tmpEntity As FinancialEntity
        Dim EntityList As New FinancialEntityList
        Dim currUser As User = GlobalSettings.CurrentUser
        Dim tmpUser As User
        Dim lCounter As Long, lCounter2 As Long, lCounter3 As Long

        ' The counting pass exists only to give listeners a maximum before the real pass begins.
        rdr = TCDatabase.GetReader(TransactionSQL)
        Do While rdr.Read
            lCounter3 += 1
        Loop
        rdr.Close()
        RaiseEvent MaximumChanged(lCounter3)

        rdr = TCDatabase.GetReader(TransactionSQL)
        Do While rdr.Read
            lCounter += 1
            lCounter2 += 1
            If lCounter > 100 Then
                RaiseEvent ProgressUpdate(lCounter2)
                lCounter = 0
            End If

            ' Action IDs are compared against the source column; only these two values are handled
            ' here.
            If ((rdr.Item("AccountsTransactions.iAccountActionID") = 2) Or (rdr.Item("AccountsTransactions.iAccountActionID") = 7)) Then
                If modMisc.DBToDouble(rdr.Item("fAdjustment")) < 0 Then
                Else
                    ' The row's user name goes through UserIDMap to a local ID and then to a User.
                    ' If none is found, the previous current user stays in effect.
                    tmpUser = _Users.Find(UserIDMap(rdr.Item("AccountsTransactions.sUserName")))
                    If Not tmpUser Is Nothing Then
                        GlobalSettings.CurrentUser = tmpUser
                    End If

                    tmpEntity = FindEntity(TCDatabase, rdr)
                    tmpEntity.CashReceipt(GlobalSettings.Database, Nothing, modMisc.DBToDouble(rdr.Item("fAdjustment")) * 100, modMisc.DBToString(rdr.Item("AccountsTransactions.sComment")), Transaction.AddTypeEnum.Cash, modMisc.DBToDate(rdr.Item("AccountsTransactions.tDate")), modMisc.DBToDate(rdr.Item("AccountsTransactions.tDate")), "", 1, 0, False, Nothing, "", 0, Nothing, 0)
                End If
            End If
        Loop
        rdr.Close()
        ' Restores the user who was current before the import started.
        GlobalSettings.CurrentUser = currUser
    End Function

    ''' <summary>
    ''' Returns the local entity for the row's AccountsTransactions.iAccountID. If the account is
    ''' not mapped yet, it creates one: a resident when the row links to an inmate account,
    ''' otherwise a site fund.
    ''' </summary>
    Private Function FindEntity(ByRef TCDatabase As Database, ByRef rdr As IDataReader) As FinancialEntity
        Dim tmpEntity As FinancialEntity
        Dim EntityList As New FinancialEntityList
        Dim EntID As Object

        ' Hashtable.Item returns Nothing for a missing key, and Nothing is the signal to create
        ' the account.
        EntID = IDMap.Item(rdr.Item("AccountsTransactions.iAccountID"))
        If EntID Is Nothing Then
            ' A positive LinkTable.iIAccountID means the account belongs to an inmate; zero or
            ' null means a facility account.
            If modMisc.DBToLong(rdr.Item("LinkTable.iIAccountID")) > 0 Then
                tmpEntity = OpenTCInmateAccount(TCDatabase, rdr)
            Else
                tmpEntity = OpenTCSiteAccount(TCDatabase, rdr)
            End If
        Else
            ' A mapped ID is reloaded from the database each time, so callers get a fresh entity
            ' object.
            EntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, EntID)
            If EntityList.Count > 0 Then
                tmpEntity = EntityList.Item(0)
            Else
                ' A mapped account that no longer exists locally stops the whole import; the
                ' exception reaches the catch in LoadTCDatabase.
                Throw New System.Exception("Missing Account!")
            End If
            tmpEntity = EntityList(0)
        End If

        Return tmpEntity
    End Function

    ''' <summary>
    ''' One row per source transaction, extended with its bills, payment history, check, account
    ''' link, inmate or facility info and commissary order. A transaction can span several rows when
    ''' a join matches more than once. The ordering by iTransactionID matters, because several
    ''' replay branches read the following rows as the other side of a transfer.
    ''' </summary>
    Private Function TransactionSQL() As String
        Dim sSQL As String
        sSQL = "SELECT AccountsTransactions.*, AccountsTransactions.iAccountActionID, Bills.*, Bills_Charge.*, Bills_Receipt.*, Checks.*, LinkTable.*, InmateInfo.*, FacilityAccountsInfo.*, Accounts.*, RestrictionCommissaryLevels.*, InmateOrders.*, CommissaryOrders.* FROM ((InmateInfo LEFT JOIN RestrictionCommissaryLevels ON InmateInfo.iCommissaryLevelID = RestrictionCommissaryLevels.iCommissaryLevelID) RIGHT JOIN (FacilityAccountsInfo RIGHT JOIN (Accounts RIGHT JOIN (((((AccountsTransactions LEFT JOIN Bills AS Bills_Charge ON AccountsTransactions.iTransactionID = Bills_Charge.iTransactionChargeID) LEFT JOIN Bills AS Bills_Receipt ON AccountsTransactions.iTransactionID = Bills_Receipt.iTransactionReceiptID) LEFT JOIN (Bills RIGHT JOIN BillPaymentHistory ON Bills.iBillID = BillPaymentHistory.iBillID) ON AccountsTransactions.iTransactionID = BillPaymentHistory.iTransactionIDWithdraw) LEFT JOIN Checks ON AccountsTransactions.iTransactionID = Checks.iTransID) LEFT JOIN LinkTable ON AccountsTransactions.iAccountID = LinkTable.iAccountID) ON Accounts.iAccountID = AccountsTransactions.iAccountID) ON FacilityAccountsInfo.iFAccountID = LinkTable.iFAccountID) ON InmateInfo.iIAccountID = LinkTable.iIAccountID) LEFT JOIN (CommissaryOrders RIGHT JOIN InmateOrders ON CommissaryOrders.iOrderID = InmateOrders.iOrderID) ON Bills_Receipt.iBillID = InmateOrders.iBillID  ORDER BY AccountsTransactions.iTransactionID"

        Return sSQL
    End Function

    ''' <summary>
    ''' Same query as TransactionSQL, except that checks are joined through
    ''' AccountsTransactions.iCheckID = Checks.iCheckID instead of Checks.iTransID.
    ''' </summary>
    Private Function TransactionSQLOrig() As String
        Dim sSQL As String
        sSQL = "SELECT AccountsTransactions.*, AccountsTransactions.iAccountActionID, Bills.*, Bills_Charge.*, Bills_Receipt.*, Checks.*, LinkTable.*, InmateInfo.*, FacilityAccountsInfo.*, Accounts.*, RestrictionCommissaryLevels.*, InmateOrders.*, CommissaryOrders.* FROM ((InmateInfo LEFT JOIN RestrictionCommissaryLevels ON InmateInfo.iCommissaryLevelID = RestrictionCommissaryLevels.iCommissaryLevelID) RIGHT JOIN (FacilityAccountsInfo RIGHT JOIN (Accounts RIGHT JOIN (((((AccountsTransactions LEFT JOIN Bills AS Bills_Charge ON AccountsTransactions.iTransactionID = Bills_Charge.iTransactionChargeID) LEFT JOIN Bills AS Bills_Receipt ON AccountsTransactions.iTransactionID = Bills_Receipt.iTransactionReceiptID) LEFT JOIN (Bills RIGHT JOIN BillPaymentHistory ON Bills.iBillID = BillPaymentHistory.iBillID) ON AccountsTransactions.iTransactionID = BillPaymentHistory.iTransactionIDWithdraw) LEFT JOIN Checks ON AccountsTransactions.iCheckID = Checks.iCheckID) LEFT JOIN LinkTable ON AccountsTransactions.iAccountID = LinkTable.iAccountID) ON Accounts.iAccountID = AccountsTransactions.iAccountID) ON FacilityAccountsInfo.iFAccountID = LinkTable.iFAccountID) ON InmateInfo.iIAccountID = LinkTable.iIAccountID) LEFT JOIN (CommissaryOrders RIGHT JOIN InmateOrders ON CommissaryOrders.iOrderID = InmateOrders.iOrderID) ON Bills_Receipt.iBillID = InmateOrders.iBillID  ORDER BY AccountsTransactions.iTransactionID"

        Return sSQL
    End Function

    ''' <summary>
    ''' Replays every source transaction into the local system in transaction-ID order. For each row
    ''' it picks the user, drawer and entity, then branches on iAccountActionID to create transfers,
    ''' checks, bill payments, cash movements or account refreshes. Some branches consume extra
    ''' rows. It fills BillIDMap and InvoiceIDMap, and can add cleared items to reconciles.
    ''' </summary>
    Private Function ProcessAllTransactions(ByVal TCDatabase As Database)
        Dim rdr As IDataReader
        Dim tmpEntity As FinancialEntity, tmpEntityTo As FinancialEntity
        Dim EntityList As New FinancialEntityList
        Dim currUser As User, tmpUser As User
        Dim BillID As Long
        Dim lCounter As Long, lCounter2 As Long, lCounter3 As Long
        Dim TransactionList As New TransactionList
        Dim IDTransaction As Transaction, Transaction As Transaction
        Dim lTransactionID As Long

        Dim oInvoice As Transaction, lInvoiceID As Object
        Dim oSourceInvoice As Transaction
        Dim dtPaymentDate As Date
        Dim FirstTransactionID As Long
        Dim TransactionList2 As New TransactionList

        Dim AccountList1 As AccountList

        ' With the account cache option on, all accounts are held in GlobalSettings.AccountCache
        ' during the replay. A cache that is already set when the import starts raises an
        ' exception instead of being replaced.
        If (GlobalSettings.UserOptions.InvoiceAccountCache("")) Then
            If (Not GlobalSettings.AccountCache Is Nothing) Then
                Throw New ApplicationException("AccountCache Concurrency problem.")
            End If
            AccountList1 = New AccountList
            AccountList1.DBFind(True, AccountList.DBFindEnum.All, 0)
            GlobalSettings.AccountCache = AccountList1
        End If

        ' The user and drawer are saved here and put back after the loop, because each row
        ' overwrites them.
        currUser = GlobalSettings.CurrentUser
        Dim tmpCashDrawer As CashDrawer
        tmpCashDrawer = GlobalSettings.CashDrawer
        ' The first pass only counts rows, so MaximumChanged can be raised before the real replay
        ' starts.
        rdr = TCDatabase.GetReader(TransactionSQL)
        Do While rdr.Read
            lCounter3 += 1
        Loop
        rdr.Close()
        RaiseEvent MaximumChanged(lCounter3)
        rdr = TCDatabase.GetReader(TransactionSQL)
        Do While rdr.Read
            lCounter += 1
            lCounter2 += 1
            ' Every 101 rows it collects, reports progress and pumps messages, so the UI stays
            ' responsive.
            If lCounter > 100 Then
                GC.Collect()
                RaiseEvent ProgressUpdate(lCounter2)
                lCounter = 0
                Application.DoEvents()
            End If
            ' If the user name is unmapped or unknown, the previous row's user stays current.
            tmpUser = _Users.Find(UserIDMap(rdr.Item("AccountsTransactions.sUserName")))
            If Not tmpUser Is Nothing Then
                GlobalSettings.CurrentUser = tmpUser
            End If
            ' Source drawer numbers start at 1 and map to _CashDrawers index n - 1; for example,
            ' drawer 3 uses index 2. Numbers beyond the list leave the previous drawer selected.
            If modMisc.DBToLong(rdr.Item("iCashDrawer")) > 0 Then
                If _CashDrawers.Count >= modMisc.DBToLong(rdr.Item("iCashDrawer")) Then
                    GlobalSettings.CashDrawer = _CashDrawers(modMisc.DBToLong(rdr.Item("iCashDrawer")) - 1)
                End If
            End If
            ' Resolved before branching, so the entity exists even for action types that do no
            ' further work.
            tmpEntity = FindEntity(TCDatabase, rdr)

            ' Internal transfer: this row is the paying side and the receiving side is the first
            ' row of the next transaction.
            If (rdr.Item("AccountsTransactions.iAccountActionID") = 8) Then
                Dim tmpOrderID As Object, tmpDate As Object, lOrigTransactionID As Int32
                tmpOrderID = rdr.Item("CommissaryOrders.iOrderID")
                tmpDate = rdr.Item("CommissaryOrders.tDate")
                lOrigTransactionID = rdr.Item("iTransactionID")
                ' The first read moves past the current row. The loop then skips any further rows
                ' of the same transaction that the joins produced.
                rdr.Read()
                lCounter += 1
                lCounter2 += 1
                ' Stops on the first row with a different iTransactionID; that row is the
                ' receiving account.
                Do While lOrigTransactionID = rdr.Item("iTransactionID")
                    rdr.Read()
                Loop
                ' The amount, comment and date below are read from this receiving row's
                ' Bills_Charge columns.
                tmpEntityTo = FindEntity(TCDatabase, rdr)

                Dim oInvoice2 As Transaction, lInvoiceID2 As Long
                ' A positive order ID turns the transfer into an invoice transfer tied to the
                ' order's invoice. Without one, it is posted as sales fees.
                If modMisc.DBToLong(tmpOrderID) > 0 Then
                    oInvoice2 = FindInvoice(tmpOrderID, tmpDate, tmpEntityTo)
                    lInvoiceID2 = oInvoice2.InvoiceID
                    BillID = tmpEntity.BillInternal(oInvoice2, tmpEntityTo, modMisc.DBToDouble(rdr.Item("Bills_Charge.fAmount")) * 100, modMisc.DBToString(rdr.Item("Bills_Charge.sComment")), Transaction.BillTypeEnum.InvoiceXFER, lInvoiceID2, 0, modMisc.DBToDate(rdr.Item("Bills_Charge.tDate")), modMisc.DBToDate(rdr.Item("Bills_Charge.tDate")), "", 0, 0, 0, False, 0, False, True, Nothing, 0)
                Else
                    oInvoice2 = Nothing
                    lInvoiceID2 = 0
                    BillID = tmpEntity.BillInternal(oInvoice2, tmpEntityTo, modMisc.DBToDouble(rdr.Item("Bills_Charge.fAmount")) * 100, modMisc.DBToString(rdr.Item("Bills_Charge.sComment")), Transaction.BillTypeEnum.SalesFees, lInvoiceID2, 0, modMisc.DBToDate(rdr.Item("Bills_Charge.tDate")), modMisc.DBToDate(rdr.Item("Bills_Charge.tDate")), "", 0, 0, 0, False, 0, False, True, Nothing, 0)
                End If
                ' Records the new bill, so later payment rows that refer to the source bill ID can
                ' find it.
                If Not BillIDMap.ContainsKey(rdr.Item("Bills_Charge.iBillID")) Then
                    BillIDMap.Add(rdr.Item("Bills_Charge.iBillID"), BillID)
                End If
            ElseIf (rdr.Item("AccountsTransactions.iAccountActionID") = 3) And (modMisc.DBToLong(rdr.Item("iTransID")) > 0) Then
                ' Check branch: the row is a withdrawal with a joined check record, replayed as a
                ' check disbursement from the current drawer's bank account.
                Dim lCheckNumber As Integer
                lCheckNumber = modMisc.DBToLong(rdr.Item("iCheckNumber"))
                ' A check number below 1 is shifted into a high range; for example, 0 becomes
                ' 999999 and -5 becomes 999994.
                If lCheckNumber < 1 Then
                    lCheckNumber = lCheckNumber + 999999
                End If
                ' The amount is converted from a fractional value to an integer in hundredths; for
                ' example, 12.34 becomes 1234.
                BillID = tmpEntity.CheckDisbursement(GlobalSettings.Database, Nothing, modMisc.DBToString(rdr.Item("sPayableTo")), lCheckNumber, modMisc.DBToDouble(rdr.Item("fWriteAmount")) * 100, modMisc.DBToString(rdr.Item("Checks.sComment")), False, True, modMisc.DBToDate(rdr.Item("Checks.tDate")), modMisc.DBToDate(rdr.Item("Checks.tDate")), "", 0, 0, GlobalSettings.CashDrawer.BankAccountID, True)
                ' A voided check is voided on its source void date. In that case the reconciled
                ' branch below is not taken.
                If rdr.Item("bVoided") = True Then
                    TransactionList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, BillID)
                    Transaction = TransactionList.Item(0)
                    Transaction.Void(Nothing, modMisc.DBToString(rdr.Item("AccountsTransactions.sComment")), False, modMisc.DBToDate(rdr.Item("dtVoidDate")), modMisc.DBToDate(rdr.Item("dtVoidDate")), "", False, Nothing)
                    ' A recaptured check moves its written amount to the first entity named
                    ' "General Fund".
                    If rdr.Item("bRecaptured") = True Then
                        Dim RecaptureList As New FinancialEntityList
                        RecaptureList.DBFind(True, FinancialEntityList.DBFindEnum.EntityName, "General Fund")
                        tmpEntityTo = RecaptureList(0)
                        tmpEntity.BillInternal(Nothing, tmpEntityTo, Transaction.WriteAmount, "Recaptured Check Transfer", Transaction.BillTypeEnum.UnclaimedXFER, 0, 0, modMisc.DBToDate(rdr.Item("dtVoidDate")), modMisc.DBToDate(rdr.Item("dtVoidDate")), "", 0, 0, 0, True, 0, True, True, Nothing, 0)
                    End If
                ElseIf rdr.Item("bReconciled") = True Then
                    ' A cleared check is added to the reconcile created from its source bank
                    ' statement, then the reconcile is saved.
                    TransactionList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, BillID)
                    Transaction = TransactionList.Item(0)
                    Dim Reconcile As Reconcile
                    Reconcile = _Reconciles.Find(BankStatementIDMap(rdr.Item("iBankStatementID")))
                    Reconcile.AddClearedItem(Transaction, True)
                    Reconcile.DBUpdate()
                End If
            ElseIf (rdr.Item("AccountsTransactions.iAccountActionID") = 3) Then
                ' Bill payment: the source bill, joined through BillPaymentHistory, is mapped to
                ' the bill transaction created earlier by a transfer row.
                BillID = modMisc.DBToLong(BillIDMap.Item(rdr.Item("Bills.iBillID")))

                TransactionList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, BillID)
                ' An unmapped or missing bill is reported in a message box and the row is skipped.
                ' The import continues.
                If TransactionList.Count < 1 Then
                    MsgBox("Missing Bill Transaction ID" & rdr.Item("iTransactionID"), vbCritical + vbOKOnly, "BAD IMPORT DATA")
                Else
                    Transaction = TransactionList.Item(0)
                    ' The payment date is the later of the source date and the bill's posting
                    ' date. For example, a bill posted on the 5th and paid on the 3rd is paid on
                    ' the 5th.
                    dtPaymentDate = DBToDate(rdr.Item("AccountsTransactions.tDate"))
                    If Transaction.DatePosted > dtPaymentDate Then
                        dtPaymentDate = Transaction.DatePosted
                    End If
                    ' Finds the latest write-off or payment for the same entity dated on or before
                    ' the payment date. That transaction is passed to BillPayment as its source
                    ' argument, or Nothing if there is none.
                    FirstTransactionID = GlobalSettings.Database.SQLScalar("SELECT TOP 1 TransactionID FROM Transactions WHERE PrimaryEntityID = " & Transaction.PrimaryEntityID & " AND DatePosted <= '" & dtPaymentDate & "' AND (TransactionType = " & Transaction.TransactionType.BillWriteoff & " OR TransactionType = " & Transaction.TransactionType.BillPayment & ") ORDER BY DatePosted DESC")
                    TransactionList2.DBFind(True, TransactionList.DBFindEnum.TransactionByID, FirstTransactionID)
                    If TransactionList2.Count > 0 Then
                        oSourceInvoice = TransactionList2.Item(0)
                    Else
                        oSourceInvoice = Nothing
                    End If
                    ' The source adjustment is negative on a withdrawal, so its absolute value is
                    ' used; for example, -7.50 becomes 750.
                    Transaction.BillPayment(Transaction, oSourceInvoice, Math.Abs(modMisc.DBToDouble(rdr.Item("fAdjustment"))) * 100, dtPaymentDate, dtPaymentDate, lTransactionID, GlobalSettings.CashDrawer.BankAccountID, True)
                End If
                ' The row after a payment is read here without being processed, so it never
                ' reaches the branch tests.
                rdr.Read()
                lCounter += 1
                lCounter2 += 1
            ElseIf (rdr.Item("AccountsTransactions.iAccountActionID") = 5) Then
                ' Action 5: the next row is the receiving side of a transfer. Its account and its
                ' fAdjustment and comment are used for a sales-fees bill.
                rdr.Read()
                lCounter += 1
                lCounter2 += 1
                ' FindEntity runs on the new row, so the receiving account is created if needed.
                tmpEntityTo = FindEntity(TCDatabase, rdr)
                BillID = tmpEntity.BillInternal(Nothing, tmpEntityTo, CDbl(rdr.Item("fAdjustment")) * 100, modMisc.DBToString(rdr.Item("AccountsTransactions.sComment")), Transaction.BillTypeEnum.SalesFees, 0, 0, modMisc.DBToDate(rdr.Item("AccountsTransactions.tDate")), modMisc.DBToDate(rdr.Item("AccountsTransactions.tDate")), "", 0, 0, 0, True, 0, True, False, Nothing, 0)
            ElseIf (rdr.Item("AccountsTransactions.iAccountActionID") = 6) Then
            ElseIf (rdr.Item("AccountsTransactions.iAccountActionID") = 10) Then
            ElseIf (rdr.Item("AccountsTransactions.iAccountActionID") = 11) Then
            ElseIf ((rdr.Item("AccountsTransactions.iAccountActionID") = 2) Or (rdr.Item("AccountsTransactions.iAccountActionID") = 7)) Then
                ' Cash action: a negative adjustment becomes a disbursement of the positive
                ' amount, and zero or positive becomes a receipt. For example, -20.00 becomes a
                ' disbursement of 2000.
                If modMisc.DBToDouble(rdr.Item("fAdjustment")) < 0 Then
                    tmpEntity.CashDisbursement(GlobalSettings.Database, Nothing, -1 * modMisc.DBToDouble(rdr.Item("fAdjustment")) * 100, modMisc.DBToString(rdr.Item("AccountsTransactions.sComment")), True, modMisc.DBToDate(rdr.Item("AccountsTransactions.tDate")), modMisc.DBToDate(rdr.Item("AccountsTransactions.tDate")), "", 1, 0, True)
                Else
                    tmpEntity.CashReceipt(GlobalSettings.Database, Nothing, modMisc.DBToDouble(rdr.Item("fAdjustment")) * 100, modMisc.DBToString(rdr.Item("AccountsTransactions.sComment")), Transaction.AddTypeEnum.Cash, modMisc.DBToDate(rdr.Item("AccountsTransactions.tDate")), modMisc.DBToDate(rdr.Item("AccountsTransactions.tDate")), "", 1, 0, True, Nothing, "", 0, Nothing, 0)
                End If
            ElseIf (rdr.Item("AccountsTransactions.iAccountActionID") = 1) And (modMisc.DBToLong(rdr.Item("LinkTable.iIAccountID")) > 0) Then
                ' For this action on an inmate account, the resident record is refreshed from the
                ' row's inmate columns.
                tmpEntity = OpenTCInmateAccount(TCDatabase, rdr)
            End If
        Loop
        rdr.Close()
        ' Restores the user and drawer that were current before the replay.
        GlobalSettings.CurrentUser = currUser
        GlobalSettings.CashDrawer = tmpCashDrawer

        ' When the cache was used, it is detached from GlobalSettings first and then saved through
        ' the list that held it.
        If Not GlobalSettings.AccountCache Is Nothing Then
            GlobalSettings.AccountCache = Nothing
            AccountList1.DBUpdate()
        End If
    End Function

    ''' <summary>
    ''' Recreates each source drawer consolidation as a drawer closing. It does this by finding the
    ''' shortest run of uncounted cash transactions, in ID order, whose total equals the counted
    ''' amount. Closing IDs are recorded in ConsolidationIDMap for ProcessBankDeposits.
    ''' </summary>
    Public Function ProcessConsolidations(ByVal TCDatabase As Database)
        Dim rdr As IDataReader
        Dim tmpEntity As FinancialEntity
        Dim EntityList As New FinancialEntityList
        Dim currUser As User, tmpUser As User
        Dim TransactionList As New TransactionList, tmpTransaction As Transaction
        Dim CountList As New TransactionList
        Dim tOnHand As Long, tReceipts As Long, tDisbursements As Long
        Dim tVoided As Long, dtEarliestDate As Date, dtLatestDate As Date
        Dim lTotalAmount As Double
        Dim lNewTransID As Long
        Dim lCounter2 As Int64, lCounter As Int64

        currUser = GlobalSettings.CurrentUser

        ' Counting pass for MaximumChanged, followed by the real pass over the same ordered query.
        rdr = TCDatabase.GetReader("SELECT CashDrawerConsolidations.* FROM CashDrawerConsolidations ORDER BY iCashDrawerConsolidationID ASC")
        Do While rdr.Read
            lCounter += 1
        Loop
        rdr.Close()
        RaiseEvent MaximumChanged(lCounter)

        rdr = TCDatabase.GetReader("SELECT CashDrawerConsolidations.* FROM CashDrawerConsolidations ORDER BY iCashDrawerConsolidationID ASC")

        ' Progress is reported, memory collected and messages pumped on every row, because each
        ' row can trigger several database queries.
        Do While rdr.Read
            lCounter2 += 1
            RaiseEvent ProgressUpdate(lCounter2)

            lCounter += 1
            ' GC.Collect and DoEvents run on every row here, not every 101 as in the transaction
            ' replay.
            GC.Collect()
            Application.DoEvents()

            ' get the user
            tmpUser = _Users.Find(UserIDMap(rdr.Item("sUserName")))
            If Not tmpUser Is Nothing Then
                GlobalSettings.CurrentUser = tmpUser
            End If
            Dim tmpCashDrawer As CashDrawer
            ' Uses the same number-minus-one indexing into _CashDrawers as the transaction replay.
            tmpCashDrawer = _CashDrawers(modMisc.DBToLong(rdr.Item("iCashDrawer")) - 1)

            ' Back-Track and find the exact total
            TransactionList.DBFind(True, TransactionList.DBFindEnum.UncountedCashByDrawer, tmpCashDrawer.CashDrawerID)
            ' Orders the drawer's uncounted transactions by ID, so the running total below grows
            ' in the order they were created.
            TransactionList.ActivateFilter("TransactionID > 0", "TransactionID ASC", DataViewRowState.CurrentRows)
            ' CountList accumulates across the loop below: DBFind with False adds one transaction
            ' at a time to the rows already in the list.
            CountList.Clear()
            For Each tmpTransaction In TransactionList
                tOnHand = 0
                tReceipts = 0
                tDisbursements = 0
                tVoided = 0
                ' The running totals are zeroed before each CashDrawerTotals call, because they
                ' are recomputed over the whole CountList each time.
                CountList.DBFind(False, CountList.DBFindEnum.TransactionByID, tmpTransaction.TransactionID)
                CountList.CashDrawerTotals(tOnHand, tReceipts, tDisbursements, tVoided, dtEarliestDate, dtLatestDate)
                ' The sum is in hundredths and is divided back to the source's units for
                ' comparison. For example, 1000 + 500 gives 15.00.
                lTotalAmount = (tOnHand + tReceipts + tDisbursements + tVoided) / 100

                ' Example: uncounted amounts 10.00, 5.00 and 2.50 with a count of 15.00 match
                ' after the second transaction, so the drawer is closed with just those two. If no
                ' prefix matches, no closing is made.
                If lTotalAmount = modMisc.DBToDouble(rdr.Item("fCountAmount")) Then
                    lNewTransID = tmpCashDrawer.CloseDrawer(CountList, modMisc.DBToDouble(rdr.Item("fCountAmount")) * 100, "IMPORTED", modMisc.DBToDate(rdr.Item("dtConsolidationTimestamp")), modMisc.DBToDate(rdr.Item("dtConsolidationTimestamp")), "")
                    If Not ConsolidationIDMap.ContainsKey(rdr.Item("iCashDrawerConsolidationID")) Then
                        ConsolidationIDMap.Add(rdr.Item("iCashDrawerConsolidationID"), lNewTransID)
                        ' The loop stops at the first match only when this consolidation was newly
                        ' mapped.
                        Exit For
                    End If
                End If
            Next
            TransactionList.DeactivateFilter()
        Loop
        rdr.Close()


        GlobalSettings.CurrentUser = currUser
    End Function

    ''' <summary>
    ''' Groups the consolidations by their source deposit, in deposit-ID order, and creates one bank
    ''' deposit per group from the mapped closing transactions. A deposit that was reconciled in the
    ''' source is added as a cleared item of its mapped reconcile.
    ''' </summary>
    Public Function ProcessBankDeposits(ByVal TCDatabase As Database)
        Dim rdr As IDataReader
        Dim tmpEntity As FinancialEntity
        Dim EntityList As New FinancialEntityList
        Dim currUser As User, tmpUser As User
        Dim TransactionList As New TransactionList, tmpTransaction As Transaction
        Dim DepositList As New TransactionList
        Dim tOnHand As Long, tReceipts As Long, tDisbursements As Long
        Dim tVoided As Long, dtEarliestDate As Date, dtLatestDate As Date
        Dim lTotalAmount As Double
        Dim lOldDepositID As Long

        Dim lDepositTransID As Long
        Dim sStatementComment As String, oStatementDate As Date, oReconciled As Object, oStatementID As Object, tmpReconcile As Reconcile
        Dim tmpTransaction2 As Transaction

        lOldDepositID = 0

        currUser = GlobalSettings.CurrentUser

        ' The deposit ordering keeps each deposit's consolidations together, which the
        ' group-change test below depends on.
        rdr = TCDatabase.GetReader("SELECT CashDrawerConsolidations.*, BankDeposits.* FROM CashDrawerConsolidations INNER JOIN BankDeposits ON CashDrawerConsolidations.iDepositID = BankDeposits.iDepositID ORDER BY CashDrawerConsolidations.iDepositID ASC")

        Do While rdr.Read
            ' A change of deposit ID flushes the group collected so far. The comment, date and
            ' reconcile values used are those saved from the previous row, which was the last row
            ' of that group.
            If (lOldDepositID > 0) And Not (lOldDepositID = modMisc.DBToLong(rdr.Item("CashDrawerConsolidations.iDepositID"))) Then
                If DepositList.Count > 0 Then
                    lDepositTransID = DepositList.BankDeposit(sStatementComment, oStatementDate, oStatementDate, "")
                    DepositList.Clear()
                    ' Only reconciled deposits are cleared; a statement ID with no reconcile is
                    ' skipped.
                    If oReconciled = True Then
                        TransactionList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, lDepositTransID)
                        tmpTransaction2 = TransactionList.Item(0)
                        tmpReconcile = _Reconciles.Find(BankStatementIDMap(oStatementID))
                        If Not tmpReconcile Is Nothing Then
                            tmpReconcile.AddClearedItem(tmpTransaction2, True)
                            tmpReconcile.DBUpdate()
                        End If
                    End If
                End If
            End If

            ' get the user
            tmpUser = _Users.Find(UserIDMap(rdr.Item("BankDeposits.sUserName")))
            If Not tmpUser Is Nothing Then
                GlobalSettings.CurrentUser = tmpUser
            End If
            ' These values are kept for the flush that runs when the next group starts or after
            ' the loop.
            lOldDepositID = modMisc.DBToLong(rdr.Item("CashDrawerConsolidations.iDepositID"))
            sStatementComment = modMisc.DBToString(rdr.Item("sComment"))
            oStatementDate = modMisc.DBToDate(rdr.Item("tDate"))
            oReconciled = rdr.Item("bReconciled")
            oStatementID = rdr.Item("iBankStatementID")

            ' Adds this consolidation's closing transaction to the pending deposit; DBFind with
            ' False keeps the earlier entries. For example, rows with deposits 4, 4, 7 make one
            ' deposit of two closings and one of a single closing.
            DepositList.DBFind(False, DepositList.DBFindEnum.TransactionByID, ConsolidationIDMap(rdr.Item("iCashDrawerConsolidationID")))
        Loop
        ' Process the trailing ones.
        If DepositList.Count > 0 Then
            ' The last group is never followed by a change of ID, so it is flushed here.
            lDepositTransID = DepositList.BankDeposit(sStatementComment, oStatementDate, oStatementDate, "")
            DepositList.Clear()
            If oReconciled = True Then
                TransactionList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, lDepositTransID)
                tmpTransaction2 = TransactionList.Item(0)
                If Not tmpTransaction2 Is Nothing Then
                    tmpReconcile = _Reconciles.Find(BankStatementIDMap(oStatementID))
                    tmpReconcile.AddClearedItem(tmpTransaction2, True)
                    tmpReconcile.DBUpdate()
                End If
            End If
        End If

        rdr.Close()

        GlobalSettings.CurrentUser = currUser
    End Function

    ''' <summary>
    ''' Adds one new reconcile per source bank statement, oldest first, and maps each statement ID
    ''' to its new ReconcileID.
    ''' </summary>
    Private Function CreateBankStatements(ByRef TCDatabase As Database)
        Dim rdr As IDataReader
        Dim tmpRecon As Reconcile

        ' Loads the existing reconciles, so the new ones are added to the same list that
        ' _Reconciles.Find searches later.
        _Reconciles.DBFind(ReconcileList.DBFindEnum.All, 0, 0)

        ' Statements are created in date order, so reconcile IDs follow statement dates.
        rdr = TCDatabase.GetReader("SELECT * FROM BankStatements ORDER BY dtStatementDate ASC")
        Do While rdr.Read
            tmpRecon = _Reconciles.NewReconcile
            tmpRecon.StatementDate = modMisc.DBToDate(rdr.Item("dtStatementDate"))
            tmpRecon.StartBalanceStatement = modMisc.DBToDouble(rdr.Item("fStartBankBalance")) * 100
            tmpRecon.EndBalanceStatement = modMisc.DBToDouble(rdr.Item("fEndBankBalance")) * 100
            ' Interest and bank credits are added together in hundredths. For example, 1.25 and
            ' 10.00 give 1125; deductions are combined the same way.
            tmpRecon.AmountAdditions = (modMisc.DBToDouble(rdr.Item("fInterest")) * 100) + (modMisc.DBToDouble(rdr.Item("fBankCredits")) * 100)
            tmpRecon.AdditionComment = modMisc.DBToString(rdr.Item("sCreditComment"))
            tmpRecon.AmountDeductions = (modMisc.DBToDouble(rdr.Item("fServiceCharges")) * 100) + (modMisc.DBToDouble(rdr.Item("fBankDebits")) * 100)
            tmpRecon.DeductionComment = modMisc.DBToString(rdr.Item("sDebitComment"))
            tmpRecon.ReconcileComment = "IMPORTED"
            tmpRecon.DBNew()

            ' Only the first reconcile for each source statement ID is mapped.
            If Not BankStatementIDMap.ContainsKey(rdr.Item("iBankStatementID")) Then
                BankStatementIDMap.Add(rdr.Item("iBankStatementID"), tmpRecon.ReconcileID)
            End If
        Loop
        rdr.Close()
    End Function
    ''' <summary>
    ''' Reloads all reconciles and saves each one again in statement-date order. Trimming the
    ''' comment is the only field change made here, so any recalculation comes from
    ''' Reconcile.DBUpdate itself.
    ''' </summary>
    Private Function RecalculateReconciles()
        Dim tmpReconcile As Reconcile

        ' Reloaded because the check and deposit steps added cleared items after
        ' CreateBankStatements filled the list.
        _Reconciles.DBFind(ReconcileList.DBFindEnum.All, 0, 0)
        _Reconciles.ActivateFilter("ReconcileID > 0", "StatementDate ASC", DataViewRowState.CurrentRows)
        _Reconciles.FilterUpdateEnable()
        ' The filter makes the enumeration run in ascending StatementDate order.
        For Each tmpReconcile In _Reconciles
            tmpReconcile.ReconcileComment = tmpReconcile.ReconcileComment.Trim
            tmpReconcile.DBUpdate()
        Next
    End Function

    ''' <summary>
    ''' Copies the source facility's name and code onto the current site.
    ''' </summary>
    Private Function ProcessFacilityTable(ByRef TCDatabase As Database)
        Dim rdr As IDataReader

        rdr = TCDatabase.GetReader("SELECT * FROM Facility")
        ' Each row overwrites the same site, so with several rows the last one wins.
        Do While rdr.Read
            With GlobalSettings
                .Site.Name = modMisc.DBToString(rdr.Item("sName"))
                .Site.Code = modMisc.DBToString(rdr.Item("sCode"))
                .Site.DBUpdate()
            End With
        Loop
        rdr.Close()
    End Function

    ''' <summary>
    ''' Inserts or updates one local product per source menu row, matching on order code, and maps
    ''' item numbers to product IDs. The global product list is then reloaded for AddInvoiceDetails.
    ''' </summary>
    Private Function ProcessTCMenu(ByVal TCDatabase As Database)
        Dim rdr As IDataReader
        Dim tmpItem As Product
        Dim ObjectList As New ProductList

        rdr = TCDatabase.GetReader("SELECT Menu.* From Menu")
        Do While rdr.Read
            ' Rows with an empty or zero item number are skipped and get no product.
            If (modMisc.DBToString(rdr.Item("iItemNum")) = "") Or (modMisc.DBToString(rdr.Item("iItemNum")) = "0") Then
            Else
                ObjectList.DBFind(True, ProductList.DBFindEnum.ByOrderCode, modMisc.DBToString(rdr.Item("iItemNum")))
                If ObjectList.Count > 0 Then
                    tmpItem = ObjectList(0)
                Else
                    tmpItem = ObjectList.NewProduct
                End If

                tmpItem.OrderCode = modMisc.DBToString(rdr.Item("iItemNum"))
                ' Prices are converted to hundredths; for example, 2.50 becomes 250. The tax rate
                ' is copied unchanged.
                tmpItem.SalePrice = modMisc.DBToDouble(rdr.Item("fInmateCost")) * 100
                tmpItem.VendorPrice = modMisc.DBToDouble(rdr.Item("fFacilityCost")) * 100
                tmpItem.ShortDescription = modMisc.DBToString(rdr.Item("sDescription"))
                tmpItem.TaxRatePercent = modMisc.DBToDouble(rdr.Item("fTaxRate"))
                tmpItem.AssignGroupCode(0)
                ' Order codes below 1000 are made inactive. Codes of 1000 or more keep their
                ' current active flag.
                If tmpItem.OrderCode < 1000 Then
                    tmpItem.IsActive = False
                End If
                If tmpItem.IsNew Then
                    tmpItem.DBNew()
                Else
                    tmpItem.DBUpdate()
                End If

                ' Only the first product for each item number is mapped.
                If Not ProductIDMap.ContainsKey(rdr.Item("iItemNum")) Then
                    ProductIDMap.Add(rdr.Item("iItemNum"), tmpItem.ProductID)
                End If
            End If
        Loop
        rdr.Close()
        ' Reloads GlobalSettings.AllProducts, which AddInvoiceDetails searches by order code.
        GlobalSettings.LoadSiteProducts()
    End Function

    ''' <summary>
    ''' Adds one invoice detail per source order line of the given commissary order, then recomputes
    ''' the invoice totals. Each line's ordering entity comes from IDMap and its product from
    ''' GlobalSettings.AllProducts, so both must already be loaded.
    ''' </summary>
    Private Function AddInvoiceDetails(ByVal TCCommissaryOrderID As Long, ByRef Invoice As Invoice)
        ' A second connection to the file saved in _sPath keeps this query apart from the
        ' connection whose reader ProcessAllTransactions still has open.
        Dim DB As New Database(CType(1, DataProviderType), "Provider=Microsoft.Jet.OLEDB.4.0;User ID=Admin;Data Source=" & _sPath & ";Mode=Share Deny None;Jet OLEDB:Engine Type=4;Jet OLEDB:Database Locking Mode=0;Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Global Bulk Transactions=1;Jet OLEDB:Create System Database=False;Jet OLEDB:Encrypt Database=False;Jet OLEDB:Don't Copy Locale on Compact=False;Jet OLEDB:SFP=False")
        Dim rdr As IDataReader
        Dim Product As Product
        Dim InvoiceDetail As InvoiceDetail
        Dim InvoiceDetailList As New InvoiceDetailList

        rdr = DB.GetReader("SELECT CommissaryOrders.*, InmateOrders.*, InmateOrderDetails.*, LinkTable.iAccountID, Menu.fFacilityCost FROM Menu RIGHT JOIN (((CommissaryOrders INNER JOIN InmateOrders ON CommissaryOrders.iOrderID = InmateOrders.iOrderID) INNER JOIN InmateOrderDetails ON InmateOrders.iInmateOrderID = InmateOrderDetails.iInmateOrderID) LEFT JOIN (InmateInfo LEFT JOIN LinkTable ON InmateInfo.iIAccountID = LinkTable.iIAccountID) ON InmateOrders.sInmateID = InmateInfo.sInmateID) ON Menu.iItemNum = InmateOrderDetails.iItemNum WHERE (((CommissaryOrders.iOrderID)=" & TCCommissaryOrderID & "))")
        Do While rdr.Read
            InvoiceDetail = InvoiceDetailList.NewInvoiceDetail
            InvoiceDetail.InvoiceID = Invoice.InvoiceID
            InvoiceDetail.SaleEntityID = Invoice.SaleEntityID
            ' The ordering account must already be in IDMap, which the resident preload or earlier
            ' transactions fill.
            InvoiceDetail.OrderEntityID = IDMap(rdr.Item("iAccountID"))
            ' Products are matched by item number, as loaded by ProcessTCMenu. A line whose item
            ' has no product leaves Product as Nothing, and the property reads below fail.
            Product = GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByOrderCode, modMisc.DBToLong(rdr.Item("iItemNum")))
            InvoiceDetail.ProductID = Product.ProductID
            InvoiceDetail.ProductOrderCode = CStr(Product.OrderCode)
            InvoiceDetail.ProductGroupID = Product.GroupID
            InvoiceDetail.ResidentPrice = modMisc.DBToDouble(rdr.Item("fPrice")) * 100
            InvoiceDetail.TaxRatePercent = modMisc.DBToDouble(rdr.Item("fTaxRate"))
            InvoiceDetail.VendorPrice = modMisc.DBToDouble(rdr.Item("fFacilityCost")) * 100
            InvoiceDetail.DateFinalized = Invoice.DateFinalized
            ' Source quantities are stored with the opposite sign through SetCreditQuantity; for
            ' example, a quantity of 3 becomes -3.
            InvoiceDetail.SetCreditQuantity(-1 * modMisc.DBToLong(rdr.Item("iQty")))
            InvoiceDetail.BalanceAfter = 0
            InvoiceDetail.DBNew()
        Loop
        rdr.Close()
        ' Needs the invoice transaction that FindInvoice created before calling this method.
        UpdateInvoiceTotals(Invoice)
    End Function

    ''' <summary>
    ''' Returns the invoice transaction for a source commissary order, creating it on first use. A
    ''' new one gets an invoice, a posted invoice transaction, its order details and recomputed
    ''' totals. Later calls for the same order return the cached transaction.
    ''' </summary>
    Private Function FindInvoice(ByVal iOrderID As Object, ByVal tDate As Object, ByRef PayToEntity As FinancialEntity) As Transaction
        Dim InvoiceList As New InvoiceList, Invoice As Invoice, verb As String
        Dim tmpTransaction As Transaction
        ' Hashtable matching uses the boxed reader value, so the order ID must have the same type
        ' each time it is passed in.
        If InvoiceIDMap.ContainsKey(iOrderID) Then
            Return CType(InvoiceIDMap.Item(iOrderID), Transaction)
        Else
            ' The invoice is created for the entity that receives the transfer, which is also its
            ' sale entity.
            Invoice = InvoiceList.NewInvoice(PayToEntity.EntityID)

            Invoice.SaleEntityID = PayToEntity.EntityID
            Invoice.IsCredit = False

            ' Saved once first, so the invoice has a reference number for the comment built below.
            Invoice.DBNew()
            If Invoice.IsCredit Then
                verb = " CREDIT"
            End If
            Invoice.Comment = PayToEntity.Name & verb & " SALES REF:" & Invoice.Reference & " IMPORTED"
            Invoice.DateFinalized = DBToDate(tDate)
            Invoice.DBUpdate()

            tmpTransaction = _Invoices.NewTransaction
            tmpTransaction.PrimaryEntityID = PayToEntity.EntityID
            tmpTransaction.Type = Transaction.TransactionType.Invoice
            ' At this point the amounts are whatever the new invoice holds. UpdateInvoiceTotals
            ' overwrites them after the details are added.
            tmpTransaction.WriteAmount = Invoice.TotalAmount
            tmpTransaction.ClrAmount = Invoice.TotalAmount
            tmpTransaction.CommentOrig = "IMPORTED"
            tmpTransaction.InvoiceID = Invoice.InvoiceID
            tmpTransaction.IsPosted = True
            tmpTransaction.DateWritten = Invoice.DateFinalized
            tmpTransaction.DatePosted = Invoice.DateFinalized
            tmpTransaction.DBNew()
            tmpTransaction.Post(True)
            ' Cached before the details are added, so the mapping exists even if adding the
            ' details fails.
            If Not InvoiceIDMap.ContainsKey(iOrderID) Then
                InvoiceIDMap.Add(iOrderID, tmpTransaction)
            End If
            ' Adding details must come after the transaction is saved, because UpdateInvoiceTotals
            ' looks it up by invoice ID.
            AddInvoiceDetails(DBToLong(iOrderID), Invoice)
            Return tmpTransaction
        End If
    End Function

    ''' <summary>
    ''' Recomputes an invoice's subtotal, tax and total from its loaded orders, finalises it, and
    ''' copies the total onto its invoice transaction as written and cleared amounts.
    ''' </summary>
    Private Function UpdateInvoiceTotals(ByRef Invoice As Invoice)
        ' Static, so one list instance is reused across calls; each DBFind replaces its contents.
        Static TransactionList As New TransactionList
        Dim tmpTransaction As Transaction
        Dim lSubTotal As Long, lTaxTotal As Long, lInvoiceTotal As Long, lChargePayments As Long

        Invoice.LoadOrders()
        ' The totals come back in hundredths through the Long variables, in the same units as the
        ' detail prices.
        Invoice.Orders.GetTotals("", 0, lSubTotal, lTaxTotal, lInvoiceTotal, lChargePayments, True, False)
        Invoice.SubTotalAmount = lSubTotal
        Invoice.TaxAmount = lTaxTotal
        Invoice.TotalAmount = lInvoiceTotal
        Invoice.IsFinalized = True
        Invoice.DBUpdate()

        ' Takes the first invoice transaction for this invoice, which FindInvoice created just
        ' before.
        TransactionList.DBFind(True, TransactionList.DBFindEnum.InvoiceTransByInvoiceID, Invoice.InvoiceID)
        tmpTransaction = TransactionList(0)
        tmpTransaction.WriteAmount = lInvoiceTotal
        tmpTransaction.ClrAmount = lInvoiceTotal
        tmpTransaction.IsCleared = True
        tmpTransaction.DBUpdate()
    End Function

    ''' <summary>
    ''' Raised with the total row count before each counted pass, so a progress display can set its
    ''' range.
    ''' </summary>
    Public Event MaximumChanged(ByVal Max As Long)
    ''' <summary>
    ''' Raised with the number of rows processed so far in the current pass.
    ''' </summary>
    Public Event ProgressUpdate(ByVal Value As Long)
End Class
