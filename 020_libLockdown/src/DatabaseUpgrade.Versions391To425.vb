' Holds the per-version upgrade steps for 3.9.1 through 4.2.5 as private methods of
' DatabaseUpgrade. The DataStructure steps send SQL text to the passed Database to add NOT NULL
' columns with defaults, new tables and indexes. The Data steps then change rows through the
' business list objects, user permission flags and GlobalSettings options, and several of them
' read or write a column that the same version's DataStructure step adds, so that step has to run
' first. Steps that need a context set GlobalSettings.CurrentUser or CurrentFacility before doing
' any work. The 4.0.6 step queues UploadOffsiteInvoiceReference entries, and the 4.1.7 step later
' marks those entries complete.
Partial Public Class DatabaseUpgrade

#Region "Version 3.9.1"

    ''' <summary>
    ''' Sets IsWebPackCustomer on every customer from its UseForeignReceiptData value, and runs as
    ''' an admin user so that the saves run under a current user.
    ''' </summary>
    Private Sub UpgradeVersion391Data(ByRef Database As clDatabase.Database)

        Dim Customers As New CustomerDetailList
        Dim Users As New UserList
        Dim User As User
        Dim Customer As CustomerDetail

        ' Users are scanned in the order DBFind returns them, and the first one that passes the
        ' admin check becomes the acting user.
        Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
        For Each User In Users
            ' Exit For leaves User on that first admin, and User is declared outside the loop, so
            ' it keeps that value for the Try block below.
            If User.IsAllowed(User.UserAccessFlag.IsAdmin) Then Exit For
        Next

        ' The Finally clears CurrentUser even when a customer update throws, so the borrowed admin
        ' identity does not outlive this step.
        Try

            ' Load the setting as a User options and will assume admin Resident officer permissions
            GlobalSettings.CurrentUser = User

            ' The All selector loads every customer before the flags are copied, so the copy takes
            ' place in memory and each customer is saved on its own.
            Customers.DBFind(CustomerDetailList.DBFindEnum.All, 0)
            ' Each customer gets its own DBUpdate, which means a failure part way through leaves
            ' the earlier customers already saved.
            For Each Customer In Customers

                ' Assign the check on the set
                Customer.IsWebPackCustomer = Customer.UseForeignReceiptData

                ' Save the detail
                Customer.DBUpdate()
            Next

        Finally

            ' Remove User
            GlobalSettings.CurrentUser = Nothing

        End Try

    End Sub

#End Region

#Region "Version 3.9.3"

    ''' <summary>
    ''' Adds credit-reason columns to InvoiceDetails, InventoryDetails and CustomerDetails, and
    ''' creates the CreditReasons table.
    ''' </summary>
    Private Sub UpgradeVersion393DataStructure(ByRef Database As clDatabase.Database)

        Dim sqlString As String = String.Empty

        ' Add CreditReason to InvoiceDetails Table in Profit Access
        sqlString = "ALTER TABLE InvoiceDetails " & _
                    "ADD CreditReason INT NOT NULL " & _
                    "CONSTRAINT DF_InvoiceDetail_CreditReason DEFAULT 0"

        ' NOT NULL with a named DEFAULT constraint makes SQL Server fill every existing row with 0
        ' while it adds the column, which lets the NOT NULL rule pass on a table that already has
        ' rows.
        Database.SQLNonQueryNoTimeout(sqlString)

        ' Add CreditReason to InventoryDetails Table
        sqlString = "ALTER TABLE InventoryDetails ADD CreditReason INT NULL"

        ' This column is nullable and has no default, so every existing InventoryDetails row holds
        ' NULL in it rather than 0.
        Database.SQLNonQueryNoTimeout(sqlString)

        ' Add DefaultNormalCreditReason to CustomerDetails Table for Warehouse  
        sqlString = "ALTER TABLE CustomerDetails " & _
                    "ADD DefaultNormalCreditReason UNIQUEIDENTIFIER NOT NULL " & _
                    "CONSTRAINT DF_CustomerDetails__DefaultNormalCreditReason DEFAULT '00000000-0000-0000-0000-000000000000'"

        Database.SQLNonQueryNoTimeout(sqlString)

        ' Add DefaultMassCreditReason to CustomerDetails Table for Warehouse  
        sqlString = "ALTER TABLE CustomerDetails " & _
                    "ADD DefaultMassCreditReason UNIQUEIDENTIFIER NOT NULL " & _
                    "CONSTRAINT DF_CustomerDetails__DefaultMassCreditReason DEFAULT '00000000-0000-0000-0000-000000000000'"

        Database.SQLNonQueryNoTimeout(sqlString)

        ' Add CreditReasonFormat  to CustomerDetails Table for Warehouse  
        sqlString = "ALTER TABLE CustomerDetails " & _
                    "ADD CreditReasonFormat INT NOT NULL " & _
                    "CONSTRAINT DF_CustomerDetails_CreditReasonFormat DEFAULT 0"

        ' The same pattern as the invoice column: NOT NULL plus a named default of 0, which also
        ' fills existing customer rows.
        Database.SQLNonQueryNoTimeout(sqlString)

        ' CreditReasonID is an IDENTITY(1,1) clustered primary key, so the first reason inserted
        ' gets 1, the next gets 2, and so on. The caller never supplies this value.
        sqlString = "CREATE TABLE [dbo].[CreditReasons] (" & _
                    "[CreditReasonID] INT IDENTITY (1, 1) NOT NULL," & _
    "[GUIDRef] UNIQUEIDENTIFIER NOT NULL," & _
                    "[CreditReasonType] INT NOT NULL," & _
                    "[IsActive] BIT NOT NULL," & _
                    "[CodeNumber] INT NOT NULL," & _
                    "[CodeDescription] VARCHAR(255) NOT NULL," & _
                    "[IsCreditInventory] BIT NOT NULL," & _
                    "[CreditType] INT NOT NULL," & _
                    "[UserIDUpdate] INT NOT NULL," & _
    "[DatePosted] datetime NOT NULL," & _
                    "[IsUpdated] BIT NOT NULL," & _
                    " CONSTRAINT [PK_CreditReasons] PRIMARY KEY CLUSTERED(" & _
                    "	[CreditReasonID] ASC" & _
                    ") ON [PRIMARY]" & _
                    ") ON [PRIMARY]"

        Database.SQLNonQueryNoTimeout(sqlString)

    End Sub

#End Region


#Region "Version 3.9.4"

    ''' <summary>
    ''' When the interface option is on, this step switches on account closing and switches off
    ''' closing with funds. When the option is off, both settings stay as they were. The 3.9.6,
    ''' 3.9.8 and 3.9.9 steps apply the same pair of settings for other interface options.
    ''' </summary>
    Private Function UpgradeVersion394Data(ByRef Database As clDatabase.Database)

        If GlobalSettings.UserOptions.VisionsInterfaceEnabled Then
            ' enable closing accounts but do not pay out funds
            GlobalSettings.UserOptions.LANDAVELEnableClosingAccounts = True
            GlobalSettings.UserOptions.LANDAVELEnableClosingAccountsWithFunds = False
        End If

    End Function

#End Region


#Region "Version 3.9.5"

    ''' <summary>
    ''' Adds three bond-fee columns to CashDrawers, and each one starts at 0 for the drawers that
    ''' already exist.
    ''' </summary>
    Private Sub Upgradeversion395DataStructure(ByRef Database As clDatabase.Database)

        Dim sqlString As String = String.Empty

        ' Add Bond Fee to Cash Drawer
        sqlString = "ALTER TABLE CashDrawers " & _
             "ADD BondFee [int] NOT NULL " & _
             "DEFAULT 0"
        ' The defaults here have no CONSTRAINT name, so SQL Server generates the constraint names
        ' itself. A later step that wants to drop one of them would have to look the name up
        ' first.
        Database.SQLNonQueryNoTimeout(sqlString)
        sqlString = "ALTER TABLE CashDrawers " & _
             "ADD BondFeeFundID [int] NOT NULL " & _
             "DEFAULT 0"
        Database.SQLNonQueryNoTimeout(sqlString)
        sqlString = "ALTER TABLE CashDrawers " & _
             "ADD BondFeeEnabled bit NOT NULL " & _
             "DEFAULT 0"
        Database.SQLNonQueryNoTimeout(sqlString)


    End Sub

#End Region


#Region "Version 3.9.6 Data"

    ''' <summary>
    ''' Sets the same two closing-account options as the 3.9.4 step, but checks the PTS interface
    ''' option instead.
    ''' </summary>
    Private Function UpgradeVersion396Data(ByRef Database As clDatabase.Database)

        If GlobalSettings.UserOptions.PTSInterfaceEnabled Then
            ' enable closing accounts but do not pay out funds
            GlobalSettings.UserOptions.LANDAVELEnableClosingAccounts = True
            GlobalSettings.UserOptions.LANDAVELEnableClosingAccountsWithFunds = False
        End If

    End Function

#End Region

#Region "Version 3.9.7 Data Structure"

    ''' <summary>
    ''' Adds two integer columns to RestrictionRules, and both default to 0 on existing rules.
    ''' </summary>
    Private Sub UpgradeVersion397DataStructure(ByRef Database As clDatabase.Database)

        Dim sqlString As String = String.Empty

        'Add Is Resident Active flag to RestrictionRule table
        sqlString = "ALTER TABLE RestrictionRules ADD ResidentIsActive int NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(sqlString)

        'Add Balance Period Days to Restriction Rule table
        sqlString = "ALTER TABLE RestrictionRules ADD BalancePeriodDaysMax int NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(sqlString)

    End Sub

#End Region

#Region "Version 3.9.8 Data"

    ''' <summary>
    ''' Sets the same closing-account pair as the 3.9.4 step, guarded by a different interface
    ''' option.
    ''' </summary>
    Private Function UpgradeVersion398Data(ByRef Database As clDatabase.Database)

        If GlobalSettings.UserOptions.BratevioDirectInterfaceClosesEnabled Then
            ' enable closing accounts but do not pay out funds
            GlobalSettings.UserOptions.LANDAVELEnableClosingAccounts = True
            GlobalSettings.UserOptions.LANDAVELEnableClosingAccountsWithFunds = False
        End If

    End Function

#End Region

#Region "Version 3.9.9 Data"

    ''' <summary>
    ''' Repeats the closing-account pair once more under another interface option. If several of
    ''' these options are on, the settings simply end up with the same values.
    ''' </summary>
    Private Function UpgradeVersion399Data(ByRef Database As clDatabase.Database)

        If GlobalSettings.UserOptions.GardeNixGenericLANDAVELInterfaceEnabled Then
            ' enable closing accounts but do not pay out funds
            GlobalSettings.UserOptions.LANDAVELEnableClosingAccounts = True
            GlobalSettings.UserOptions.LANDAVELEnableClosingAccountsWithFunds = False
        End If

    End Function

#End Region

#Region "Version 4.0.0 Data"

    ''' <summary>
    ''' Turns the ResidentMaxPurchaseAmount option into a new auto-assigned restriction, together
    ''' with a rule and a TotalAllProducts limit set to that amount.
    ''' </summary>
    Private Function UpgradeVersion400Data(ByRef Database As clDatabase.Database)


        ' A value of zero or below creates nothing, so sites that never set a maximum purchase get
        ' no new restriction.
        If GlobalSettings.UserOptions.ResidentMaxPurchaseAmount > 0 Then

            Dim RestrictionRuleList As New RestrictionRuleList
            Dim RestrictionRule As RestrictionRule

            Dim RestrictionList As New RestrictionList
            Dim Restriction As Restriction

            Dim RestrictionLimitList As New RestrictionLimitList
            Dim RestrictionLimit As RestrictionLimit
            Dim Name As String

            ' Create the new restriction rule from the massive options
            RestrictionList.dbfind(RestrictionList.DBFindEnum.ByName, "Spending Limit")
            ' Picks a name that does not clash with an existing one. If "Spending Limit" is free
            ' it is used. If that name is taken but "Max Spending Limit" is free, the second name
            ' is used. If both are taken, "Maximum Spending Limit" is used without a further
            ' lookup.
            If RestrictionList.Count = 0 Then
                Name = "Spending Limit"
            Else
                RestrictionList.dbfind(RestrictionList.DBFindEnum.ByName, "Max Spending Limit")
                If RestrictionList.Count = 0 Then
                    Name = "Max Spending Limit"
                Else
                    Name = "Maximum Spending Limit"
                End If
            End If

            ' The restriction is auto-assigned and cannot be assigned by hand. Because the 4.0.1
            ' data step keeps auto-assign only on restrictions that have rules, the rule created
            ' below is what keeps this one active.
            Restriction = RestrictionList.NewRestriction()
            Restriction.IsAutoAssign = True
            Restriction.IsManualAssign = False
            Restriction.Name = Name
            Restriction.DBNew()


            ' Create the restriction rule if the user is active
            RestrictionList.dbfind(RestrictionList.DBFindEnum.ByName, Name)
            ' Re-reads the restriction by its chosen name and takes the first match. That record's
            ' RestrictionID then links the rule and the limit to it.
            Restriction = RestrictionList.Item(0)

            ' The rule sets only RestrictionID, so all of its other fields keep whatever values
            ' NewRestrictionRule gives them.
            RestrictionRule = RestrictionRuleList.NewRestrictionRule()
            RestrictionRule.RestrictionID = Restriction.RestrictionID
            RestrictionRule.DBNew()

            ' Create the restriction Limits
            RestrictionLimit = RestrictionLimitList.NewRestrictionLimit()
            RestrictionLimit.RestrictionID = Restriction.RestrictionID
            ' TotalAllProducts with AmountSingle caps the total purchase across all products at
            ' the option's value. For example, an option value of 5000 becomes a limit amount of
            ' 5000.
            RestrictionLimit.LimitType = RestrictionLimit.RestrictionLimitType.TotalAllProducts
            RestrictionLimit.AmountSingle = GlobalSettings.UserOptions.ResidentMaxPurchaseAmount
            RestrictionLimit.DBNew()

        End If


    End Function
#End Region


#Region "Version 4.0.1"

    ''' <summary>
    ''' Adds the web-ordering columns to ProductPricing, Preorders, InvoiceDetails and
    ''' CustomerDetails. Each column has a named default, so existing rows read as "not web" or 0.
    ''' </summary>
    Private Sub Upgradeversion401DataStructure(ByRef Database As clDatabase.Database)

        Dim sqlString As String = String.Empty

        ' Add web ordering fields
        sqlString = "ALTER TABLE ProductPricing " & _
             "ADD IsActiveWeb bit NOT NULL " & _
             "CONSTRAINT DF_ProductPricing__IsActiveWeb DEFAULT 0"
        Database.SQLNonQueryNoTimeout(sqlString)

        sqlString = "ALTER TABLE ProductPricing " & _
             "ADD WebPrice [int] NOT NULL " & _
             "CONSTRAINT DF_ProductPricing__WebPrice DEFAULT 0"
        Database.SQLNonQueryNoTimeout(sqlString)

        sqlString = "ALTER TABLE Preorders " & _
             "ADD IsWebOrder bit NOT NULL " & _
             "CONSTRAINT DF_Preorders_IsWebOrder DEFAULT 0"
        Database.SQLNonQueryNoTimeout(sqlString)

        sqlString = "ALTER TABLE Preorders " & _
             "ADD RemoteEntityID [int] NOT NULL " & _
             "CONSTRAINT DF_Preorders_RemoteEntityID DEFAULT 0"
        Database.SQLNonQueryNoTimeout(sqlString)

        sqlString = "ALTER TABLE InvoiceDetails " & _
             "ADD IsWebOrder bit NOT NULL " & _
             "CONSTRAINT DF_InvoiceDetails_IsWebOrder DEFAULT 0"
        Database.SQLNonQueryNoTimeout(sqlString)

        sqlString = "ALTER TABLE CustomerDetails " & _
             "ADD WebPackEmailCode varchar(255) NOT NULL " & _
             "CONSTRAINT DF_CustomerDetails_WebPackEmailCode DEFAULT ''"
        Database.SQLNonQueryNoTimeout(sqlString)

    End Sub

#End Region

#Region "Version 4.0.1 Data"

    ''' <summary>
    ''' Clears IsAutoAssign on active restrictions that have no rules, and saves only the
    ''' restrictions it changes.
    ''' </summary>
    Private Function UpgradeVersion401Data(ByRef Database As clDatabase.Database)

        ' Need to go through all the restrictions and deactivate's all our auto assigns of restrictions that are not actually active

        Dim RestrictionList As New RestrictionList
        Dim Restriction As Restriction

        Dim RestrictionRuleList As RestrictionRuleList

        ' Only active restrictions are checked, so an inactive restriction keeps its auto-assign
        ' flag whether or not it has rules.
        RestrictionList.dbfind(RestrictionList.DBFindEnum.AllActive)

        For Each Restriction In RestrictionList

            ' Create the rule list

            RestrictionRuleList = New RestrictionRuleList
            ' A new rule list is built for each restriction, so Count reflects only the rules
            ' whose RestrictionID matches that restriction.
            RestrictionRuleList.DBFind(RestrictionRuleList.DBFindEnum.ByRestrictionID, Restriction.RestrictionID)

            ' If no rules in the list and the restriction is auto assign . Turn it off Somebody messed that up
            If RestrictionRuleList.Count = 0 AndAlso Restriction.IsAutoAssign Then
                ' For example, an active, auto-assigned restriction with zero rules is saved with
                ' IsAutoAssign False. A restriction that has at least one rule is left untouched.
                Restriction.IsAutoAssign = False
                Restriction.DBUpdate()
            End If

        Next


    End Function

#End Region

#Region "Version 4.0.2 Data"

    ''' <summary>
    ''' When the collect-commissary option is on, this step stops automatic order posting by turning
    ''' off scheduled posting and setting the posting mode to None. Otherwise both settings stay as
    ''' they were.
    ''' </summary>
    Private Function UpgradeVersion402Data(ByRef Database As clDatabase.Database)

        If GlobalSettings.UserOptions.CollectCommissaryEnabled Then
            ' Turn off auto order processing 
            GlobalSettings.UserOptions.ScheduledOrderPosting = False
            GlobalSettings.UserOptions.AutoOrderPostingSetting = UserOptions.AutoOrderPosting.None
        End If

    End Function

#End Region

#Region "Version 4.0.3 Data Structure"

    ''' <summary>
    ''' Creates the ResidentInvoiceDetails table, with an IDENTITY(1,1) clustered key and NOT NULL
    ''' columns for the resident, the invoice, the dates and the signing user.
    ''' </summary>
    Private Function UpgradeVersion403DataStructure(ByRef Database As clDatabase.Database)

        Dim sqlString = String.Empty

        sqlString = "CREATE TABLE [dbo].[ResidentInvoiceDetails] (" & _
                    "[ResidentInvoiceDetailID] INT IDENTITY (1, 1) NOT NULL," & _
                    "[GUIDRef] UNIQUEIDENTIFIER NOT NULL," & _
                    "[ResidentEntityID] INT NOT NULL," & _
                    "[InvoiceID] INT NOT NULL," & _
                    "[DateCreated] datetime NOT NULL," & _
                    "[DateConfirmed] datetime NOT NULL," & _
                    "[SigningUserID] INT NOT NULL," & _
                    "CONSTRAINT [PK_ResidentInvoiceDetails] PRIMARY KEY CLUSTERED(" & _
                    "	[ResidentInvoiceDetailID] ASC" & _
                    ") ON [PRIMARY]" & _
                    ") ON [PRIMARY]"

        Database.SQLNonQueryNoTimeout(sqlString)

    End Function

#End Region

#Region "Version 4.0.3 Data"

    ''' <summary>
    ''' Sets the kiosk order verification cutoff to the current time, acting as the first user
    ''' returned by the AllPlusInternal lookup.
    ''' </summary>
    Private Function UpgradeVersion403Data(ByRef Database As clDatabase.Database)

        ' Reset their cut off date for orders to show here in window

        Dim Users As New UserList
        Users.DBFind(UserList.DBFindEnum.AllPlusInternal)
        ' CurrentUser is set to the first entry before the option is written, and it is not
        ' cleared afterwards. It therefore stays set for whatever runs after this step.
        GlobalSettings.CurrentUser = Users(0)
        GlobalSettings.UserOptions.KioskOrderVerificationCutoffDate = DateNow()

    End Function

#End Region

#Region "Version 4.0.4 Data"

    ''' <summary>
    ''' Copies InventoryID from each voided original transaction onto the void transaction that
    ''' points back to it through OrigTransactionID.
    ''' </summary>
    Private Function UpgradeVersion404Data(ByRef Database As clDatabase.Database)

        Dim sqlString As String = String.Empty

        ' Fix Void Voided transactions 

        ' Resident transfers  need inventoryID set to that of the orig so it will show up on the ware house screen.
        sqlString = "Update Void " &
                    "SET Void.InventoryID = Orig.InventoryID " &
                    "FROM Transactions AS Void " &
                    "JOIN Transactions AS Orig ON Orig.TransactionID = Void.OrigTransactionID " &
                    "WHERE(Void.InventoryID <> Orig.InventoryID " &
                    "And Orig.Isvoided = 1 " &
                    "And Orig.InventoryID > 0) "
        ' This is a self-join on Transactions. For example, an original with InventoryID 7 and
        ' Isvoided 1 gives 7 to its void row that holds 0. A void whose original has InventoryID
        ' 0, or is not voided, keeps its own value.
        Database.SQLNonQueryNoTimeout(sqlString)

        sqlString = "Update Void " &
                    "SET Void.InventoryID = Orig.InventoryID " &
                    "FROM Transactions AS Void " &
                    "JOIN Transactions AS Orig ON Orig.TransactionID = Void.OrigTransactionID " &
                    "WHERE(Void.InventoryID <> Orig.InventoryID " &
                    "And Orig.Isvoided = 1 " &
                    "And Orig.InventoryID > 0) "
        Database.SQLNonQueryNoTimeout(sqlString)
    End Function

#End Region

#Region "Version 4.0.5 Data Structure"

    ''' <summary>
    ''' Adds CreatedStationID to JobAssignments with a named default of 0, so existing assignments
    ''' read as station 0.
    ''' </summary>
    Private Function UpgradeVersion405DataStructure(ByRef Database As clDatabase.Database)

        ' Track task creator

        Dim sqlString = "ALTER TABLE JobAssignments " & _
                        "ADD CreatedStationID [int] NOT NULL " & _
                        "CONSTRAINT DF_JobAssignments_CreatedStationID DEFAULT 0"
        Database.SQLNonQueryNoTimeout(sqlString)

    End Function

#End Region

#Region "Version 4.0.6 Data"

    ''' <summary>
    ''' Queues one UploadOffsiteInvoiceReference financial-interface entry for each customer-invoice
    ''' transaction whose detail has IsCollect set. The 4.1.7 step later marks these entries
    ''' complete.
    ''' </summary>
    Private Function UpgradeVersion406Data(ByRef Database As clDatabase.Database)
        'Populate Account Code for ACH/Onsite to make offsite ACH Easier move.  Foundation for future.

        Dim FacilityList As New FacilityList
        Dim TransactionList As New TransactionList
        Dim PostingList As PostingList
        Dim Posting As Posting
        Dim TransactionDetail As TransactionDetail
        Dim InvoiceList As InvoiceList
        Dim Invoice As Invoice


        'Find Active Facility
        FacilityList.DBFind(FacilityList.DBFindEnum.AllActive)
        ' The first active facility becomes the current facility, so the transaction lookup below
        ' runs against it.
        GlobalSettings.CurrentFacility = FacilityList(0)

        'Load transactions found type of customer invoice from current facility related to collect
        TransactionList.DBFindV2(True, TransactionList.DBFindEnum.ByTransactionType, Transaction.TransactionType.CustomerInvoice)
        ' Details are loaded before the loop, which means Transaction.Detail can be read on each
        ' transaction without a separate lookup.
        TransactionList.LoadDetailList()

        'Load Invoice List with Collect Bit = True
        For Each Transaction As Transaction In TransactionList
            Dim tmparequestE As New Transaction
            tmparequestE = Transaction
            PostingList = New PostingList
            TransactionDetail = Transaction.Detail
            InvoiceList = New InvoiceList
            ' Transactions that have no detail are skipped, so they get no financial-interface
            ' entry.
            If TransactionDetail IsNot Nothing Then
                If TransactionDetail IsNot Nothing Then
                    If TransactionDetail.IsCollect Then
                        Dim tmpFinancialInterface As New FinancialInterface
                        tmpFinancialInterface.Type = FinancialInterface.FinancialInterfaceTypes.UploadOffsiteInvoiceReference
                        tmpFinancialInterface.TransactionID = Transaction.TransactionID
                        ' Each entry saved here carries only its type and TransactionID, and
                        ' everything else keeps the values that FinancialInterface starts with.
                        tmpFinancialInterface.DBNew()

                    End If


                End If
            End If
        Next

    End Function

#End Region

#Region "Version 4.0.7 Data"

    ''' <summary>
    ''' Rebuilds the bank account list string, then fills in a blank PayableTo on ACH and ACH
    ''' deposit transactions using the transaction's bank account ID.
    ''' </summary>
    Private Function UpgradeVersion407Data(ByRef Database As clDatabase.Database)

        'But for these to reset bank account strings in case of misread from integer to string.
        GlobalSettings.BankAccounts.MakeBankAccountListString()
        'Reset all blank fields into their original transaction state. Purchase Module Bug #3187
        Dim TransactionList As New TransactionList
        ' The selector covers both ACHs and ACH deposits, so both kinds go through the PayableTo
        ' check.
        TransactionList.DBFind(True, TransactionList.DBFindEnum.AllACHsAndACHDeposits, 0)
        For Each Transaction As Transaction In TransactionList
            ' A blank PayableTo is set to the bank account ID as text. For example, with
            ' BankAccountID 12 a blank PayableTo becomes "12". Non-blank values are kept.
            If String.IsNullOrEmpty(Transaction.PayableTo) Then
                Transaction.PayableTo = Transaction.PayableTo & Transaction.BankAccountID
            End If
            ' DBUpdate sits outside the If, so every loaded transaction is saved, including those
            ' whose PayableTo was already set.
            Transaction.DBUpdate()
        Next

    End Function

#End Region

#Region "Version 4.0.8 Data Structure"

    ''' <summary>
    ''' Creates the TransactionGroups table with an IDENTITY(1,1) clustered key. Unlike most of the
    ''' structure steps, it calls SQLNonQuery instead of SQLNonQueryNoTimeout.
    ''' </summary>
    Private Function UpgradeVersion408DataStructure(ByRef Database As clDatabase.Database)
        ' New Transaction Group Table

        Dim sqlstring = "CREATE TABLE [dbo].[TransactionGroups](" & _
                        "[TransactionGroupID] [int] IDENTITY(1,1) NOT NULL," & _
                        "[DateCreated] [datetime] NOT NULL," & _
                        "[UserID] [int] NOT NULL," & _
                        "[Type] [int] NOT NULL," & _
                        "[CashDrawerID] [int] NOT NULL," & _
                        "[IsActive] [bit] NOT NULL," & _
                        "CONSTRAINT [PK_TransactionGroups] PRIMARY KEY CLUSTERED " & _
                        "([TransactionGroupID] ASC) " & _
                        "ON [PRIMARY]) " & _
                        "ON [PRIMARY]"
        Database.SQLNonQuery(sqlstring)

    End Function

#End Region

#Region "Version 4.0.8 Data"

    ''' <summary>
    ''' Makes the stash and unstash permissions of every user and group match that entry's admin
    ''' check, then saves each entry.
    ''' </summary>
    Private Function UpgradeVersion408Data(ByRef Database As clDatabase.Database)
        ' Add the stash and unstash transaction permissions
        ' Just set them all to the admin permission 12-11-2012

        Dim UserList As New UserList
        Dim isAdmin As Boolean

        ' AllUsersAndGroupsPlusInternal includes groups and internal accounts, so those get the
        ' new flags as well.
        UserList.DBFind(UserList.DBFindEnum.AllUsersAndGroupsPlusInternal, 0)
        For Each User As User In UserList
            ' This step uses IsAllowed, while the later permission steps use IsPersonalAllowed.
            ' The two checks are separate calls, and an entry can be handled differently depending
            ' on which one is used.
            isAdmin = User.IsAllowed(User.UserAccessFlag.IsAdmin)

            User.SetSecurity(User.UserAccessFlag.StashTransactions, isAdmin)
            User.SetSecurity(User.UserAccessFlag.UnstashTransactions, isAdmin)

            User.DBUpdate()
        Next

    End Function

#End Region


#Region "Version 4.0.9 Data"

    ''' <summary>
    ''' Sets the Restrictions permission to the result of each entry's personal admin check, then
    ''' saves every entry.
    ''' </summary>
    Private Function UpgradeVersion409Data(ByRef Database As clDatabase.Database)

        ' Give the new user permission restriction Access to personal users who currently have admin access this will have no affect on groups


        Dim UserList As New UserList


        UserList.DBFind(UserList.DBFindEnum.AllUsersAndGroupsPlusInternal, 0)
        For Each User As User In UserList

            ' Both branches write the flag, so an entry that is not admin has Restrictions
            ' explicitly set to False and never left unset.
            If User.IsPersonalAllowed(User.UserAccessFlag.IsAdmin) Then
                User.SetSecurity(User.UserAccessFlag.Restrictions, True)
            Else
                User.SetSecurity(User.UserAccessFlag.Restrictions, False)
            End If

            User.DBUpdate()
        Next

    End Function

#End Region


#Region "Version 4.1.0 Data Structure"

    ''' <summary>
    ''' Rebuilds the two entity indexes on Transactions, each with DateWritten and TransactionType
    ''' as trailing key columns.
    ''' </summary>
    Private Function UpgradeVersion410DataStructure(ByRef Database As clDatabase.Database)

        ' This simply reindexes so that reports run faster on large datasets

        Dim sqlString = "IF EXISTS(SELECT * FROM sys.indexes WHERE object_id = object_id('[dbo].[Transactions]') AND NAME ='IX_PrimaryEntityID')DROP INDEX [IX_PrimaryEntityID] ON [dbo].[Transactions];"
        ' The IF EXISTS guard drops the index only when it is present. This lets the CREATE below,
        ' which uses DROP_EXISTING = OFF, succeed whether or not the index was there before.
        Database.SQLNonQueryNoTimeout(sqlString)

        sqlString = "CREATE NONCLUSTERED INDEX [IX_PrimaryEntityID] ON [dbo].[Transactions] ([PrimaryEntityID] ASC,[DateWritten] ASC,[TransactionType] ASC )WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        ' The key order is entity, then date, then type. A lookup by PrimaryEntityID across a
        ' DateWritten range can therefore use this index without touching other entities.
        Database.SQLNonQueryNoTimeout(sqlString)

        sqlString = "IF EXISTS(SELECT * FROM sys.indexes WHERE object_id = object_id('[dbo].[Transactions]') AND NAME ='IX_SecEntityID')DROP INDEX [IX_SecEntityID] ON [dbo].[Transactions];"
        Database.SQLNonQueryNoTimeout(sqlString)

        sqlString = "CREATE NONCLUSTERED INDEX [IX_SecEntityID] ON [dbo].[Transactions] ([SecEntityID] ASC,[DateWritten] ASC,[TransactionType] ASC )WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        Database.SQLNonQueryNoTimeout(sqlString)


    End Function

#End Region

#Region "Version 4.1.1 Data"

    ''' <summary>
    ''' Stamps the gift card tracking start with the current time, and gives GiftCardVoid to users
    ''' who pass the personal admin check.
    ''' </summary>
    Private Function UpgradeVersion411Data(ByRef Database As clDatabase.Database)

        ' Set the gift card date tracking start to stop any questions about anything previous to this version being put out 
        GlobalSettings.UserOptions.GiftCardTrackingDateEnabled = DateTime.Now

        ' Make all current users with admin permissions have access to Gift card voiding

        Dim UserList As New UserList
        ' This uses the AllUsers selector, not the AllUsersAndGroupsPlusInternal selector used by
        ' the neighbouring permission steps.
        UserList.DBFind(UserList.DBFindEnum.AllUsers)
        For Each User In UserList
            ' Only grants the permission. A user who is not admin keeps any GiftCardVoid value
            ' they already have.
            If User.IsPersonalAllowed(User.UserAccessFlag.IsAdmin) Then
                User.SetSecurity(User.UserAccessFlag.GiftCardVoid, True)
            End If
            ' Every user in the list is saved, whether or not their permission changed.
            User.DBUpdate()
        Next

    End Function

#End Region

#Region "Version 4.1.2 Data"

    ''' <summary>
    ''' Sets the UploadLockdownVersionNumber option to True.
    ''' </summary>
    Private Function UpgradeVersion412Data(ByRef Database As clDatabase.Database)
        ' Change the method in which versions are verified

        GlobalSettings.UserOptions.UploadLockdownVersionNumber = True

    End Function

#End Region

#Region "Version 4.1.3 Data"

    ''' <summary>
    ''' Copies the value of XJailAutoBillOnBookinDate into AutoBillOnBookin, so both options hold
    ''' the same value once the step finishes.
    ''' </summary>
    Private Function UpgradeVersion413Data(ByRef Database As clDatabase.Database)

        Dim Setting As Boolean

        'set bill on book in = to the auto bill setting
        Setting = GlobalSettings.UserOptions.XJailAutoBillOnBookinDate
        GlobalSettings.UserOptions.AutoBillOnBookin = Setting

    End Function

#End Region

#Region "Version 4.1.4 Data"

    ''' <summary>
    ''' Makes three collection and forfeiture permissions follow each entry's personal admin check,
    ''' for users, groups and internal accounts.
    ''' </summary>
    Private Function UpgradeVersion414Data(ByRef Database As clDatabase.Database)

        Dim UserList As New UserList
        UserList.DBFind(UserList.DBFindEnum.AllUsersAndGroupsPlusInternal, 0)
        For Each User In UserList
            ' Admins get all three flags set to True and everyone else gets all three set to
            ' False, so the old values of these flags are overwritten in every case.
            If User.IsPersonalAllowed(User.UserAccessFlag.IsAdmin) Then
                User.SetSecurity(User.UserAccessFlag.AbandonedAccountForfeitures, True)
                User.SetSecurity(User.UserAccessFlag.CollectionAgencyDebtTransfer, True)
                User.SetSecurity(User.UserAccessFlag.MassCommissaryCredit, True)
            Else
                User.SetSecurity(User.UserAccessFlag.AbandonedAccountForfeitures, False)
                User.SetSecurity(User.UserAccessFlag.CollectionAgencyDebtTransfer, False)
                User.SetSecurity(User.UserAccessFlag.MassCommissaryCredit, False)
            End If

            User.DBUpdate()
        Next

    End Function

#End Region

#Region "Version 4.1.5"

    ''' <summary>
    ''' Creates the DeductionRules table and adds the deduction interval type to CustomerDetails.
    ''' The 4.1.5 data step then writes to that new column.
    ''' </summary>
    Private Function UpgradeVersion415DataStructure(ByRef Database As clDatabase.Database)

        'Add deduction rules table.
        Dim sqlstring As String = "CREATE TABLE DeductionRules(" & _
                                    "DeductionRuleID int IDENTITY(1,1) NOT NULL," & _
                                    "Name varchar(100) NOT NULL," & _
                                    "GUIDReference varchar(50) NOT NULL," & _
                                    "IsActive bit NOT NULL," & _
                                    "IsRequired bit NOT NULL," & _
                                    "IsOverrideable bit NOT NULL," & _
                                    "IsDeleted bit NOT NULL," & _
                                    "FundID int NOT NULL," & _
                                    "DBCalculateType int NOT NULL," & _
                                    "DBOverageHandlingType int NOT NULL," & _
                                    "DBDeductionRuleType int NOT NULL," & _
                                    "DefaultComment varchar(2000) NOT NULL," & _
                                    "RuleAmount int NOT NULL," & _
                                    "RuleMinimum int NOT NULL," & _
                                    "IntervalLength int NOT NULL," & _
                                    "DBIntervalType int NOT NULL," & _
                                    "PriorityIndex int NULL," & _
                                    "FacilityID int NOT NULL," & _
                                    "CONSTRAINT [PK_DeductionRules] PRIMARY KEY CLUSTERED " & _
                                    "([DeductionRuleID] Asc)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY]"
        ' Every column except PriorityIndex is NOT NULL, so an insert must supply all of the
        ' others.
        Database.SQLNonQueryNoTimeout(sqlstring)

        ' The named default of 0 is the value that every customer keeps unless the 4.1.5 data step
        ' sets it to 1.
        sqlstring = "ALTER TABLE CustomerDetails ADD DBDeductionIntervalType [int] NOT NULL " & _
             "CONSTRAINT DF_CustomerDetails_DBDeductionIntervalType DEFAULT 0"
        Database.SQLNonQueryNoTimeout(sqlstring)




    End Function
#End Region

#Region "Version 4.1.5 Data"
    ''' <summary>
    ''' Sets the deduction interval type to 1 for customers in entity group 6, then ties
    ''' EditWRDeductionRules to each entry's personal admin check.
    ''' </summary>
    Private Function UpgradeVersion415Data(ByRef Database As clDatabase.Database)
        'Set Warehouse to 1 for Interval based deductions
        Dim sqlstring As String = "UPDATE CustomerDetails SET DBDeductionIntervalType = " & CStr(1) & _
            " WHERE EntityID IN (SELECT EntityID FROM Entities WHERE EntityGroup = " & CStr(6) & ")"
        ' Depends on DBDeductionIntervalType already existing, so the 4.1.5 structure step must
        ' have run first. Customers outside group 6 keep the default 0.
        Database.SQLNonQueryNoTimeout(sqlstring)
        Dim UserList As New UserList

        'Show current users to edit Deduction Rules
        UserList.DBFind(UserList.DBFindEnum.AllUsersAndGroupsPlusInternal, 0)
        ' Both branches write the flag, and every user, group and internal entry is saved.
        For Each User In UserList
            If User.IsPersonalAllowed(User.UserAccessFlag.IsAdmin) Then
                User.SetSecurity(User.UserAccessFlag.EditWRDeductionRules, True)
            Else
                User.SetSecurity(User.UserAccessFlag.EditWRDeductionRules, False)
            End If

            User.DBUpdate()
        Next
    End Function
#End Region

#Region "Version 4.1.6 Data Structure"
    ''' <summary>
    ''' Adds NoWebOrders to Restrictions with an unnamed default of 0, so no existing restriction
    ''' blocks web orders.
    ''' </summary>
    Private Function UpgradeVersion416DataStructure(ByRef Database As clDatabase.Database)
        Dim sqlstring As String = "ALTER TABLE Restrictions ADD NoWebOrders [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(sqlstring)
    End Function

#End Region

#Region "Version 4.1.7 Data"

    ''' <summary>
    ''' Marks the pending UploadOffsiteInvoiceReference financial-interface entries complete, and
    ''' the rule it uses depends on whether the current facility is a warehouse.
    ''' </summary>
    Private Function UpgradeVersion417Data(ByRef Database As clDatabase.Database)
        'Update all financial interface posts to reflect accurate record of pending 

        Dim FacilityList As New FacilityList
        Dim FinancialInterfaceList As New FinancialInterfaceList
        Dim FinancialInterface As FinancialInterface
        Dim TransactionList As New TransactionList
        'find active facilities
        FacilityList.DBFind(FacilityList.DBFindEnum.AllActive, 0, True)
        'Set current facility
        GlobalSettings.CurrentFacility = FacilityList(0)

        'load currently pending financial interface entries
        FinancialInterfaceList.DBFind(True, FinancialInterfaceList.DBFindEnum.IncompleteByType,
                                      FinancialInterface.FinancialInterfaceTypes.UploadOffsiteInvoiceReference)
        'Load all currently pending customer invoice credits
        TransactionList.DBFind(False, TransactionList.DBFindEnum.CustomerInvoiceCredits)

        ' For a non-warehouse facility, every incomplete entry is marked complete. For a
        ' warehouse, an entry is marked complete only when its TransactionID is among the pending
        ' customer invoice credits.
        For Each Item In FinancialInterfaceList
            'Confirm we are not in a warehouse facility.
            If GlobalSettings.CurrentFacility.UserOptions.IsWarehouse = False Then
                'ensure all remaining items are complete
                Item.IsComplete = True
            Else
                ' For example, if a warehouse has entries for transactions 10 and 11 and only 10
                ' is a pending credit, only the entry for 10 becomes complete.
                If TransactionList.Find(Item.TransactionID) IsNot Nothing Then
                    Item.IsComplete = True
                End If

            End If
        Next

        ' The changes are held in memory during the loop and saved in one call on the whole list
        ' at the end.
        FinancialInterfaceList.DBUpdate()
    End Function
#End Region

#Region "Version 4.1.8 Data Structure"

    ''' <summary>
    ''' Adds RemoveOnRelease to Restrictions with an unnamed default of 0, and the 4.1.8 data step
    ''' may then set it.
    ''' </summary>
    Private Function UpgradeVersion418DataStructure(Database As clDatabase.Database)
        Dim sqlstring As String = "ALTER TABLE Restrictions ADD RemoveOnRelease Bit Not Null DEFAULT 0"
        Database.SQLNonQuery(sqlstring)
    End Function

#End Region

#Region "Version 4.1.8 Data"

    ''' <summary>
    ''' When the RemoveRestrictionsOnClose option is on, this step sets RemoveOnRelease on every
    ''' restriction and saves each one.
    ''' </summary>
    Private Function UpgradeVersion418Data(ByRef Database As clDatabase.Database)
        ' This flag was added to help direct commissary with their auto remove of the restrictions that they can not release or require 
        ' a manual release. No Other module uses this flag and making an option could be confusing since it would have no affect 

        Dim RestrictionList As New RestrictionList

        ' The list is loaded even when the option is off. In that case nothing is saved and every
        ' restriction keeps the default 0.
        RestrictionList.dbfind(RestrictionList.DBFindEnum.All)
        If GlobalSettings.UserOptions.RemoveRestrictionsOnClose Then
            For Each Restriction In RestrictionList
                Restriction.RemoveOnRelease = True
                Restriction.DBUpdate()
            Next
        End If


    End Function

#End Region

#Region "Version 4.1.9 Data"

    ''' <summary>
    ''' Makes the first active facility current, gives it a new GUID partner code when it has none,
    ''' and turns on order uploads if it is a warehouse.
    ''' </summary>
    Private Function UpgradeVersion419Data(ByRef Database As clDatabase.Database)

        Dim FacilityList As New FacilityList
        FacilityList.DBFind(FacilityList.DBFindEnum.AllActive, 0, True)
        GlobalSettings.CurrentFacility = FacilityList(0)

        ' A PartnerCode that already has a value is kept. Only an empty one is replaced by
        ' Guid.NewGuid in its string form.
        If GlobalSettings.CurrentFacility.UserOptions.PartnerCode.Length = 0 Then
            GlobalSettings.CurrentFacility.UserOptions.PartnerCode = Guid.NewGuid.ToString
        End If

        ' Set all warehouse facilities to enable the order screen 
        If GlobalSettings.CurrentFacility.UserOptions.IsWarehouse Then
            ' This changes only the current facility's options, and a non-warehouse facility keeps
            ' its existing value.
            GlobalSettings.CurrentFacility.UserOptions.CustomerOrderUploadsEnabled = True
        End If

    End Function

#End Region

#Region "Version 4.2.0 Data Structure"

    ''' <summary>
    ''' Adds NoVideoCommunication to Restrictions with an unnamed default of 0, and the 4.2.0 data
    ''' step then sets it.
    ''' </summary>
    Private Function UpgradeVersion420DataStructure(Database As clDatabase.Database)
        Dim sqlstring As String = "ALTER TABLE Restrictions ADD NoVideoCommunication Bit Not Null DEFAULT 0"
        Database.SQLNonQuery(sqlstring)
    End Function

#End Region

#Region "Version 4.2.0 Data"

    ''' <summary>
    ''' Copies a True NoEmailCommunication flag into NoVideoCommunication on each restriction.
    ''' </summary>
    Private Function UpgradeVersion420Data(ByRef Database As clDatabase.Database)
        ' No scheduled visits for certain restrictions

        Dim RestrictionList As New RestrictionList

        RestrictionList.dbfind(RestrictionList.DBFindEnum.All, 0)
        For Each Restriction In RestrictionList
            ' Only restrictions with the email flag set are changed and saved. The rest keep the
            ' column default of 0.
            If Restriction.NoEmailCommunication Then
                Restriction.NoVideoCommunication = True
                Restriction.DBUpdate()
            End If
        Next

    End Function

#End Region

#Region "Version 4.2.1 Data"

    ''' <summary>
    ''' Deletes financial interface details and posted preorders that are older than a cutoff set
    ''' DeleteOldDataDays before the current time.
    ''' </summary>
    Private Function UpgradeVersion421Data(ByRef Database As clDatabase.Database)

        Dim date1 As DateTime = DateTime.Now()
        ' The negated AddDays moves the cutoff back in time. A setting of 30 gives a point 30 days
        ' before the upgrade runs, and a setting of 0 gives the present moment.
        date1 = date1.AddDays(-GlobalSettings.UserOptions.DeleteOldDataDays)
        ' The sortable format yyyy-MM-dd HH:mm:ss is written into the SQL as a literal so that SQL
        ' Server compares it as a datetime.
        Dim formattedDate = date1.ToString("yyyy-MM-dd HH:mm:ss")
        Dim sqlstring As String
        sqlstring = "Delete FinancialInterfaceDetails Where AttemptDate < '" & formattedDate & "'"
        Database.SQLNonQueryNoTimeout(sqlstring)
        ' Preorders that are not posted are kept whatever their age. Only rows with IsPosted = 1
        ' and an older DateUpdated are deleted.
        sqlstring = "Delete Preorders Where DateUpdated < '" & formattedDate & "' And IsPosted = 1"
        Database.SQLNonQueryNoTimeout(sqlstring)

    End Function


#End Region

#Region "Version 4.2.2 Data"

    Private Function UpgradeVersion422Data(ByRef Database As clDatabase.Database)

        Dim reftransactid As Integer = GlobalSettings.UserOptions.ICSRefundTransID()

    End Function


#End Region

#Region "Version 4.2.3 Data Structure"

    ''' <summary>
    ''' Adds ReleaseToContactID to DebitReleases with an unnamed default of 0.
    ''' </summary>
    Private Function UpgradeVersion423DataStructure(ByRef Database As clDatabase.Database)
        'UserOption Added as a loose flag for user creating release in review, If same as transcationID then they created.
        'UserOption deprecated but not removed as of 7/23/2013

        Dim SqlString As String = "ALTER TABLE DebitReleases ADD ReleaseToContactID int Not Null DEFAULT 0"
        Database.SQLNonQuery(SqlString)

    End Function


#End Region

#Region "Version 4.2.4 Data Structure"

    ''' <summary>
    ''' Adds GrossAmount and SubType to TransactionDetails. The 4.2.4 data step then writes
    ''' GrossAmount.
    ''' </summary>
    Private Function UpgradeVersion424DataStructure(ByRef Database As clDatabase.Database)

        Dim SqlString As String = "ALTER TABLE TransactionDetails ADD GrossAmount INT NOT NULL DEFAULT 0"
        Database.SQLNonQuery(SqlString)

        ' TINYINT holds 0 to 255, so any SubType value written to this column must fall in that
        ' range.
        SqlString = "ALTER TABLE TransactionDetails ADD SubType TINYINT NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SqlString)

    End Function
#End Region

#Region "Version 4.2.4 Data"

    ''' <summary>
    ''' Sets GrossAmount to -1 on every TransactionDetails row, replacing the 0 default given by the
    ''' 4.2.4 structure step.
    ''' </summary>
    Private Function UpgradeVersion424Data(ByRef Database As clDatabase.Database)

        ' The update has no WHERE clause, so every existing row gets -1. Rows inserted later
        ' without a value still get the column default of 0.
        Dim SqlString As String = "UPDATE TransactionDetails SET GrossAmount = -1"
        Database.SQLNonQueryNoTimeout(SqlString)

    End Function


#End Region

#Region "Version 4.2.5 Data Structure"

    ''' <summary>
    ''' Adds depositor phone and zip columns to TransactionDetails, and a phone column to
    ''' KioskTransactions.
    ''' </summary>
    Private Function UpgradeVersion425DataStructure(ByRef Database As clDatabase.Database)

        ' Visual Basic identifiers are case-insensitive, so SqlString and sqlstring below name the
        ' same variable, and each statement runs the text assigned just before it.
        Dim SqlString As String = "Alter Table TransactionDetails add DepositorPhone varchar(25) not null default ''"
        Database.SQLNonQueryNoTimeout(sqlstring)

        SqlString = "Alter Table TransactionDetails add DepositorZip varchar(15) not null default ''"
        Database.SQLNonQueryNoTimeout(sqlstring)

        sqlstring = "Alter Table KioskTransactions add DepositorPhone varchar(25) not null default ''"
        Database.SQLNonQueryNoTimeout(sqlstring)

    End Function
#End Region

End Class
