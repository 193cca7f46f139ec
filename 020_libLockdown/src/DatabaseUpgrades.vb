Option Strict Off
Option Explicit On

Imports clDatabase
Imports System.Data.Sql
Imports System.Data.SqlClient

Partial Public Class DatabaseUpgrade
	
	''' <summary>
	''' Seeds the first-run rows. It is declared as a Function with no As clause and no Return, so
	''' under Option Strict Off it returns Nothing typed as Object, and callers get no status from
	''' it.
	''' </summary>
	Private Function UpgradeVersion1Data(ByRef Database As Database)
		
				
		'****************************************************************
		'** Data Structure Updates --> These don't change the structure
		'**    but it populates neccesary data into the database *****
		'****************************************************************
		
		Dim AList As AccountList
		AList = New AccountList
		Dim TList As TransactionList
		Dim T As Transaction
		
		TList = New TransactionList
		' The records below hold this transaction in their Transaction property, so it is built
		' and saved first. Keep it ahead of every line that assigns T to a record.
		T = TList.NewTransaction
		'UPGRADE_WARNING: Couldn't resolve default property of object T.BankAccountID. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		T.BankAccountID = 1
		'UPGRADE_WARNING: Couldn't resolve default property of object T.CommentOrig. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		T.CommentOrig = "Creating Primary Bank Account"
		'UPGRADE_WARNING: Couldn't resolve default property of object T.Type. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		T.Type = Transaction.TransactionType.AccountingAdjustment
		'UPGRADE_WARNING: Couldn't resolve default property of object T.StationID. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		T.StationID = 1
		'UPGRADE_WARNING: Couldn't resolve default property of object T.UserID. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		T.UserID = 1
		'UPGRADE_WARNING: Couldn't resolve default property of object T.PrimaryEntityID. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		T.PrimaryEntityID = 0
		' BankAccountID, StationID and UserID are set to 1 directly rather than taken from the
		' bank account and admin user created further down. They match those records only when
		' each is the first row given ID 1 in its table.
		T.DBNew(Nothing)
		
		Dim Account As Account
		Account = AList.NewAccount(AccountList.AccountType.RETAINED_EARNINGS, 0, "", 0)
		'UPGRADE_WARNING: Couldn't resolve default property of object Account.EntityID. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		Account.EntityID = 1
		' EntityID 1 is assigned before any of the three entities below is opened, so it refers to
		' whatever row holds ID 1 at the time it is used.
		Account.Transaction = T
		Account.DBNew(Nothing)
		'UPGRADE_WARNING: Couldn't resolve default property of object BAccount. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		
		Dim BAccounts As BankAccountList
		Dim BAccount As BankAccount
		BAccounts = New BankAccountList
		BAccount = BAccounts.NewBankAccount
		BAccount.Transaction = T
		' Only the transaction is set on BAccount before the save; every other field comes from
		' what NewBankAccount returns.
		BAccount.DBNew(Nothing)
		
		Dim CashDrawers As CashDrawerList
		Dim CashDrawer As CashDrawer
		
		CashDrawers = New CashDrawerList
		CashDrawer = CashDrawers.NewCashDrawer
		CashDrawer.Transaction = T
		CashDrawer.Name = "Cash Drawer #1"
		'UPGRADE_WARNING: Couldn't resolve default property of object BAccount.BankAccountID. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		CashDrawer.BankAccountID = CInt(BAccount.BankAccountID)
		' The drawer's BankAccountID is read from BAccount only after BAccount.DBNew, which ties
		' the drawer to that saved bank account. Keep this block after that save.
		CashDrawer.DBNew(Nothing)

        '****************************************************************
        '** Don't need this b/c I'll override it with the CD & warning *****
        '****************************************************************
        Dim UList As UserList
        Dim User As User
        UList = New UserList
        User = UList.NewUser
        User.FirstName = "ADMIN"
        User.LastName = "ACCOUNT"
        User.UserName = "ADMIN"
        User.Password = "SERVICE"
        User.SetSecurity(User.UserAccessFlag.IsAdmin, True)
        ' The admin flag is set before DBNew so the saved record carries it. Unlike the balance
        ' type, bank account, drawer and entities, this user is not given T.
        Call User.DBNew(Nothing)
        ' UpgradeVersion12Data reads GlobalSettings.CurrentUser.UserID. When the upgrades run on
        ' from version 1 in the same session, this admin user is the one it finds there.
        GlobalSettings.CurrentUser = User

        Dim RTList As ResidentBalanceTypeList
        Dim RT As ResidentBalanceType
        RTList = New ResidentBalanceTypeList
        RT = RTList.NewResidentBalanceType
        'UPGRADE_WARNING: Couldn't resolve default property of object RT.Name. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        RT.Name = "Main"
        'UPGRADE_WARNING: Couldn't resolve default property of object RT.Type. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        RT.Type = ResidentBalanceType.ResidentBalanceTypeEnum.Main
        RT.Transaction = T
        ' The balance type is saved against T like the other seeded accounting records.
        RT.DBNew(Nothing)

        Dim ELists As FinancialEntityList
        Dim E As FinancialEntity
        ELists = New FinancialEntityList
        E = ELists.NewEntity
        'UPGRADE_WARNING: Couldn't resolve default property of object E.Name. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        E.Name = "Commissary"
        'UPGRADE_WARNING: Couldn't resolve default property of object E.Comment. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        E.Comment = "Primary commissary account."
        'UPGRADE_WARNING: Couldn't resolve default property of object E.IsActive. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        E.IsActive = True
        'UPGRADE_WARNING: Couldn't resolve default property of object E.EntityGroup. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        E.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
        ' Each entity is opened with OpenEntity on the Database parameter instead of DBNew. Its
        ' EntityID is read right after that call to fill the user-option settings, so keep those
        ' assignments after OpenEntity. Commissary gets CollectPriority 100, the two funds below
        ' get 9999, and all three use CollectPercent 100.
        E.Transaction = T
        'UPGRADE_WARNING: Couldn't resolve default property of object E.CollectPercent. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        E.CollectPercent = 100
        'UPGRADE_WARNING: Couldn't resolve default property of object E.CollectPriority. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        E.CollectPriority = 100
        'UPGRADE_WARNING: Couldn't resolve default property of object Database. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        'UPGRADE_WARNING: Couldn't resolve default property of object E.EntityID. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        E.OpenEntity(Database, 0, Transaction.AddTypeEnum.Cash, "", False, DateTime.Now, DateTime.Now, "", 0, 0, False)
        'UPGRADE_WARNING: Couldn't resolve default property of object E.EntityID. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        GlobalSettings.UserOptions.DefaultSaleEntityID("") = E.EntityID

        'UPGRADE_WARNING: Couldn't resolve default property of object E. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        E = ELists.NewEntity
        'UPGRADE_WARNING: Couldn't resolve default property of object E.Name. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        E.Name = "General Fund"
        'UPGRADE_WARNING: Couldn't resolve default property of object E.Comment. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        E.Comment = "General Fund account."
        'UPGRADE_WARNING: Couldn't resolve default property of object E.IsActive. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        E.IsActive = True
        'UPGRADE_WARNING: Couldn't resolve default property of object E.EntityGroup. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        E.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
        ' General Fund's EntityID goes into both GeneralFundID and SweepEntityID, so those two
        ' settings start out pointing at the same entity.
        E.Transaction = T
        'UPGRADE_WARNING: Couldn't resolve default property of object E.CollectPercent. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        E.CollectPercent = 100
        'UPGRADE_WARNING: Couldn't resolve default property of object E.CollectPriority. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        E.CollectPriority = 9999
        'UPGRADE_WARNING: Couldn't resolve default property of object Database. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        'UPGRADE_WARNING: Couldn't resolve default property of object E.EntityID. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        E.OpenEntity(Database, 0, Transaction.AddTypeEnum.Cash, "", False, DateTime.Now, DateTime.Now, "", 0, 0, False)
        'UPGRADE_WARNING: Couldn't resolve default property of object E.EntityID. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        GlobalSettings.UserOptions.GeneralFundID("") = E.EntityID
        'UPGRADE_WARNING: Couldn't resolve default property of object E.EntityID. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        GlobalSettings.UserOptions.SweepEntityID("") = E.EntityID


        'UPGRADE_WARNING: Couldn't resolve default property of object E. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        E = ELists.NewEntity
        'UPGRADE_WARNING: Couldn't resolve default property of object E.Name. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        E.Name = "Over / Short"
        'UPGRADE_WARNING: Couldn't resolve default property of object E.Comment. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        E.Comment = "Handles Over and Short situations."
        'UPGRADE_WARNING: Couldn't resolve default property of object E.IsActive. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        E.IsActive = True
        'UPGRADE_WARNING: Couldn't resolve default property of object E.EntityGroup. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        E.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
        ' Over / Short's EntityID goes into both OverShortEntityID and BankFundID, so those two
        ' settings start out pointing at the same entity.
        E.Transaction = T
        'UPGRADE_WARNING: Couldn't resolve default property of object E.CollectPercent. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        E.CollectPercent = 100
        'UPGRADE_WARNING: Couldn't resolve default property of object E.CollectPriority. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        E.CollectPriority = 9999
        'UPGRADE_WARNING: Couldn't resolve default property of object Database. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        'UPGRADE_WARNING: Couldn't resolve default property of object E.EntityID. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        E.OpenEntity(Database, 0, Transaction.AddTypeEnum.Cash, "", False, DateTime.Now, DateTime.Now, "", 0, 0, False)
        'UPGRADE_WARNING: Couldn't resolve default property of object E.EntityID. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        GlobalSettings.UserOptions.OverShortEntityID("") = E.EntityID
        'UPGRADE_WARNING: Couldn't resolve default property of object E.EntityID. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        GlobalSettings.UserOptions.BankFundID("") = E.EntityID

        Dim PGList As ProductGroupList
        Dim PG As ProductGroup
        PGList = New ProductGroupList
        ' The ten groups follow one pattern. Group n has GroupCode, PrintPriority and
        ' OrderPriority n, and item codes n*1000 to n*1000+999; for example, Candy is 5 with 5000
        ' to 5999. The ranges are contiguous and do not overlap across 0 to 9999, and every group
        ' gets SitePurchaseLimit -1. A new or changed group should keep that pattern so no item
        ' code falls in two ranges.
        PG = PGList.NewProductGroup
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.Name. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.Name = "Site Items"
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.PrintPriority. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.PrintPriority = 0
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.OrderPriority. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.OrderPriority = 0
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.MinItemCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.MinItemCode = 0
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.MaxItemCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.MaxItemCode = 999
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.SitePurchaseLimit. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.SitePurchaseLimit = -1
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.GroupCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.GroupCode = 0
        ' Product groups are not given T. Each object is saved with DBNew(Nothing) straight after
        ' its fields are set.
        PG.DBNew(Nothing)
        'UPGRADE_WARNING: Couldn't resolve default property of object PG. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG = PGList.NewProductGroup
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.Name. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.Name = "Clothing"
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.PrintPriority. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.PrintPriority = 1
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.OrderPriority. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.OrderPriority = 1
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.MinItemCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.MinItemCode = 1000
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.MaxItemCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.MaxItemCode = 1999
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.SitePurchaseLimit. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.SitePurchaseLimit = -1
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.GroupCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.GroupCode = 1
        PG.DBNew(Nothing)
        'UPGRADE_WARNING: Couldn't resolve default property of object PG. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG = PGList.NewProductGroup
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.Name. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.Name = "Personal Hygiene"
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.PrintPriority. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.PrintPriority = 2
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.OrderPriority. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.OrderPriority = 2
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.MinItemCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.MinItemCode = 2000
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.MaxItemCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.MaxItemCode = 2999
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.SitePurchaseLimit. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.SitePurchaseLimit = -1
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.GroupCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.GroupCode = 2
        PG.DBNew(Nothing)
        'UPGRADE_WARNING: Couldn't resolve default property of object PG. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG = PGList.NewProductGroup
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.Name. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.Name = "Medical"
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.PrintPriority. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.PrintPriority = 3
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.OrderPriority. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.OrderPriority = 3
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.MinItemCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.MinItemCode = 3000
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.MaxItemCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.MaxItemCode = 3999
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.SitePurchaseLimit. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.SitePurchaseLimit = -1
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.GroupCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.GroupCode = 3
        PG.DBNew(Nothing)
        'UPGRADE_WARNING: Couldn't resolve default property of object PG. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG = PGList.NewProductGroup
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.Name. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.Name = "Misc"
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.PrintPriority. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.PrintPriority = 4
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.OrderPriority. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.OrderPriority = 4
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.MinItemCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.MinItemCode = 4000
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.MaxItemCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.MaxItemCode = 4999
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.SitePurchaseLimit. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.SitePurchaseLimit = -1
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.GroupCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.GroupCode = 4
        PG.DBNew(Nothing)
        'UPGRADE_WARNING: Couldn't resolve default property of object PG. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG = PGList.NewProductGroup
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.Name. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.Name = "Candy"
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.PrintPriority. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.PrintPriority = 5
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.OrderPriority. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.OrderPriority = 5
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.MinItemCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.MinItemCode = 5000
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.MaxItemCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.MaxItemCode = 5999
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.SitePurchaseLimit. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.SitePurchaseLimit = -1
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.GroupCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.GroupCode = 5
        PG.DBNew(Nothing)
        'UPGRADE_WARNING: Couldn't resolve default property of object PG. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG = PGList.NewProductGroup
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.Name. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.Name = "Beverages"
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.PrintPriority. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.PrintPriority = 6
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.OrderPriority. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.OrderPriority = 6
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.MinItemCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.MinItemCode = 6000
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.MaxItemCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.MaxItemCode = 6999
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.SitePurchaseLimit. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.SitePurchaseLimit = -1
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.GroupCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.GroupCode = 6
        PG.DBNew(Nothing)
        'UPGRADE_WARNING: Couldn't resolve default property of object PG. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG = PGList.NewProductGroup
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.Name. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.Name = "Chips / Snacks"
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.PrintPriority. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.PrintPriority = 7
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.OrderPriority. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.OrderPriority = 7
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.MinItemCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.MinItemCode = 7000
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.MaxItemCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.MaxItemCode = 7999
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.SitePurchaseLimit. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.SitePurchaseLimit = -1
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.GroupCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.GroupCode = 7
        PG.DBNew(Nothing)
        'UPGRADE_WARNING: Couldn't resolve default property of object PG. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG = PGList.NewProductGroup
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.Name. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.Name = "Tobacco"
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.PrintPriority. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.PrintPriority = 8
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.OrderPriority. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.OrderPriority = 8
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.MinItemCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.MinItemCode = 8000
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.MaxItemCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.MaxItemCode = 8999
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.SitePurchaseLimit. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.SitePurchaseLimit = -1
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.GroupCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.GroupCode = 8
        PG.DBNew(Nothing)
        'UPGRADE_WARNING: Couldn't resolve default property of object PG. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG = PGList.NewProductGroup
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.Name. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.Name = "Special"
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.PrintPriority. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.PrintPriority = 9
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.OrderPriority. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.OrderPriority = 9
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.MinItemCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.MinItemCode = 9000
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.MaxItemCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.MaxItemCode = 9999
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.SitePurchaseLimit. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.SitePurchaseLimit = -1
        'UPGRADE_WARNING: Couldn't resolve default property of object PG.GroupCode. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        PG.GroupCode = 9
        PG.DBNew(Nothing)
        
        
        Dim CF As CheckFormats
        CF = New CheckFormats
        ' Called only for its effect; CF is not used again in this method.
        CF.SetToMicrosoftMoney()
		
	End Function
	
	
	'****************************************************************
	'** This changes the structure of the database *****
	'****************************************************************
	
	Private Function UpgradeVersion2DataStructure(ByRef Database As Database)
		
		' Each step is a fixed script meant to run once per database. CREATE TABLE, CREATE INDEX
		' and ADD column fail if the object already exists. The statements are sent one at a time
		' with no enclosing transaction here, so a failure partway leaves the earlier ones in
		' place.
		Dim SQL As String
		
		' Name is char(50), so stored values are right-padded with spaces to 50 characters. SQL
		' Server comparisons ignore trailing spaces, but values read back carry the padding.
		' Comment is NOT NULL with no default, so inserts must pass an empty string, not NULL.
		SQL = "CREATE TABLE [dbo].[Restrictions] ([RestrictionID] [int] IDENTITY (1, 1) NOT NULL PRIMARY KEY CLUSTERED," & "[Name] [char] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[IsActive] [bit] NOT NULL," & "[IsPretax] [bit] NOT NULL," & "[IsAutoRemove] [bit] NOT NULL," & "[IsAutoAssign] [bit] NOT NULL," & "[IsManualAssign] [bit] NOT NULL," & "[ManualAssignDays] [int] NOT NULL ," & "[PeriodType] [int] NOT NULL, [Comment] [varchar] (2000) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
		' RestrictionID links each rule to Restrictions by value only; no foreign key is declared.
		' Removing a restriction therefore leaves its rules, limits and assignments in place
		' unless code deletes them.
		SQL = "CREATE TABLE [dbo].[RestrictionRules] ([RestrictionRuleID] [int] IDENTITY (1, 1) NOT NULL PRIMARY KEY CLUSTERED," & "[RestrictionID] [int] NOT NULL ," & "[IsInclusive] [bit] NOT NULL," & "[Location1] [varchar] (10) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[Location2] [varchar] (10) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[Location3] [varchar] (10) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[Location4] [varchar] (10) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[Gender] [char] (1) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[AgeMin] [int] NOT NULL ," & "[AgeMax] [int] NOT NULL ," & "[BalanceMin] [int] NOT NULL ," & "[BalanceMax] [int] NOT NULL ," & "[BalancePeriodDays] [int] NOT NULL ," & "[PrivilegeLevelMin] [int] NOT NULL ," & "[PrivilegeLevelMax] [int] NOT NULL ," & "[Weekday] [int] NOT NULL ) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
		' ProductID and ProductGroupID are both NOT NULL ints with no default, so every limit
		' insert supplies a value for each.
		SQL = "CREATE TABLE [dbo].[RestrictionLimits] ([RestrictionLimitID] [int] IDENTITY (1, 1) NOT NULL PRIMARY KEY CLUSTERED," & "[RestrictionID] [int] NOT NULL ," & "[LimitType] [int] NOT NULL ," & "[ProductID] [int] NOT NULL ," & "[ProductGroupID] [int] NOT NULL ," & "[QtySingle] [int] NOT NULL ," & "[AmountSingle] [int] NOT NULL ," & "[QtyPeriod] [int] NOT NULL ," & "[AmountPeriod] [int] NOT NULL ," & "[Period] [int] NOT NULL ) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
		' DateAssigned and DateRemove are NOT NULL with no default, so every assignment insert
		' must supply both dates.
		SQL = "CREATE TABLE [dbo].[RestrictionAssignments] ([RestrictionAssignmentID] [int] IDENTITY (1, 1) NOT NULL PRIMARY KEY CLUSTERED," & "[RestrictionID] [int] NOT NULL ," & "[EntityID] [int] NOT NULL ," & "[UserID] [int] NOT NULL ," & "[DateAssigned] [datetime] NOT NULL ," & "[DateRemove] [datetime] NOT NULL ," & "[IsAutoRemove] [bit] NOT NULL ," & "[Comment] [varchar] (2000) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
		'UPGRADE_WARNING: Entities table adds PrivilegeLevel field
		SQL = "ALTER TABLE Entities " & "ADD PrivilegeLevel [int] NOT NULL DEFAULT 0"
		' Adding a NOT NULL column with a DEFAULT makes SQL Server fill every existing row with
		' that default, here 0. Without the DEFAULT, this ALTER would fail on a table that already
		' has rows.
		Database.SQLNonQuery(SQL)
		
		'UPGRADE_WARNING: InvoiceDetails table adds DateFinalized field
		SQL = "ALTER TABLE InvoiceDetails " & "ADD DateFinalized [datetime] NOT NULL DEFAULT '" & DateToday() & "'"
		' The default is the text returned by DateToday(), built into the statement when the
		' upgrade runs, not GETDATE(). Existing rows, and later inserts that omit the column, all
		' get that single day. The text must be in a form SQL Server parses as a datetime under
		' the connection's language settings.
		Database.SQLNonQuery(SQL)
		
		'UPGRADE_WARNING: Entities table adds EthnicCode field
		SQL = "ALTER TABLE Entities " & "ADD EthnicCode [int] NOT NULL DEFAULT 0"
		Database.SQLNonQuery(SQL)
		
		
	End Function
	
	Private Function UpgradeVersion3DataStructure(ByRef Database As Database)
		
		Dim SQL As String
		
		'UPGRADE_WARNING: Transactions table adds DBAccountID field
		SQL = "ALTER TABLE Transactions " & "ADD DBAccountID [int] NOT NULL DEFAULT 0"
		' Existing transactions get DBAccountID 0 and, in the next statement, CRAccountID 0.
		Database.SQLNonQuery(SQL)
		'UPGRADE_WARNING: Transactions table adds CRAccountID field
		SQL = "ALTER TABLE Transactions " & "ADD CRAccountID [int] NOT NULL DEFAULT 0"
		Database.SQLNonQuery(SQL)
		
	End Function
	
	Private Function UpgradeVersion4DataStructure(ByRef Database As Database)
		
		Dim SQL As String
		
		'UPGRADE_WARNING: InvoiceDetails table adds CreditLineMessage field
		SQL = "ALTER TABLE InvoiceDetails " & "ADD CreditLineMessage [varchar] (500) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL DEFAULT ''"
		' Existing invoice lines get an empty CreditLineMessage from the DEFAULT.
		Database.SQLNonQuery(SQL)
		
	End Function
	
	Private Function UpgradeVersion5DataStructure(ByRef Database As Database)
		
		Dim SQL As String
		
		' ALTER COLUMN replaces the whole column definition, so COLLATE and NOT NULL are restated
		' to keep that collation and keep the column non-nullable. The change fails if any row
		' holds NULL or text longer than 500 characters.
		SQL = "ALTER TABLE InvoiceDetails " & "ALTER COLUMN LineMessage [varchar] (500) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL"
		Database.SQLNonQuery(SQL)
		
	End Function
	
	Private Function UpgradeVersion6DataStructure(ByRef Database As Database)
		
		Dim SQL As String
		
		'UPGRADE_WARNING: Restrictions table adds IsScanReject field
		SQL = "ALTER TABLE Restrictions " & "ADD IsScanReject [bit] NOT NULL DEFAULT 0"
		' Existing restrictions get IsScanReject 0 from the DEFAULT.
		Database.SQLNonQuery(SQL)
		
	End Function
	
	Private Function UpgradeVersion7DataStructure(ByRef Database As Database)
		
		Dim SQL As String
		
		' SSN is a NOT NULL bigint with no default, so every history row must carry a number
		' there.
		SQL = "CREATE TABLE [dbo].[EntityHistory] ([HistoryID] [int] IDENTITY (1, 1) NOT NULL PRIMARY KEY CLUSTERED," & "[EntityID] [int] NOT NULL ," & "[UserID] [int] NOT NULL ," & "[IsLocationChange] [bit] NOT NULL ," & "[IsIDChange] [bit] NOT NULL ," & "[DatePosted] [datetime] NOT NULL ," & "[SSN] [bigint] NOT NULL ," & "[Location1] [varchar] (10) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[Location2] [varchar] (10) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[Location3] [varchar] (10) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[Location4] [varchar] (10) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
		SQL = "CREATE  INDEX [IX_DatePosted] ON [dbo].[EntityHistory]([DatePosted]) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
		' Index names only need to be unique within a table, so IX_EntityID can be reused on
		' Contacts, CustomerDetails, VendorDetails, VendorProducts and AutoTransactions without
		' clashing.
		SQL = "CREATE  INDEX [IX_EntityID] ON [dbo].[EntityHistory]([EntityID]) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
		SQL = "CREATE  INDEX [IX_SSN] ON [dbo].[EntityHistory]([SSN]) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
	End Function
	
	Private Function UpgradeVersion8DataStructure(ByRef Database As Database)
		
		Dim SQL As String
		
		'UPGRADE_WARNING: Products table adds QtyOnHand field
		SQL = "ALTER TABLE Products " & "ADD QtyOnHand [int] NOT NULL DEFAULT 0, " & " QtyOnOrder [int] NOT NULL DEFAULT 0, " & " QtyOutofStock [int] NOT NULL DEFAULT 0, " & " QtyReorder [int] NOT NULL DEFAULT 0, " & " AverageCost [int] NOT NULL DEFAULT 0, " & " LastCost [int] NOT NULL DEFAULT 0, " & " LastPurchaseDate [datetime] NOT NULL DEFAULT '1/1/1990', " & " LastCountDate [datetime] NOT NULL DEFAULT '1/1/1990', " & " LastPurchaseVendor [int] NOT NULL DEFAULT 0, " & " IsQtyTracked [bit] NOT NULL DEFAULT 0, " & " IsOnsiteItem [bit] NOT NULL DEFAULT 0, " & " Vendor1ID [int] NOT NULL DEFAULT 0, " & " Vendor2ID [int] NOT NULL DEFAULT 0, " & " Vendor3ID [int] NOT NULL DEFAULT 0, " & " Vendor4ID [int] NOT NULL DEFAULT 0, " & " Vendor5ID [int] NOT NULL DEFAULT 0, " & " StockLocation [int] NOT NULL DEFAULT 0, " & " Comment [varchar] (2000) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL DEFAULT 0, " & " LongDescription [varchar] (2000) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL DEFAULT 0 "
		' All columns are added in one ALTER TABLE statement, so they are added together or not at
		' all. Each NOT NULL column's DEFAULT fills existing products, and the two datetime
		' defaults are fixed literals rather than the upgrade day.
		Database.SQLNonQuery(SQL)
		
	End Function
	
	Private Function UpgradeVersion9DataStructure(ByRef Database As Database)
		
		Dim SQL As String
		
		' The primary key is NONCLUSTERED because a table can have only one clustered index. The
		' next statement puts that index on EntityID, so the rows for one entity are stored
		' together.
		SQL = "CREATE TABLE [dbo].[Contacts] ([ContactID] [int] IDENTITY (1, 1) PRIMARY KEY  NONCLUSTERED NOT NULL ," & "[EntityID] [int] NOT NULL ," & "[Title] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[FirstName] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[MiddleName] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[LastName] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[SurName] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[HomePhone] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[BusinessPhone] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[BusinessFax] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[CarPhone] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[MobilePhone] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[Pager] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[Radio] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[OtherPhone] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[BusinessStreet] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[BusinessCity] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[BusinessState] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[BusinessZIP] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[HomeStreet] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[HomeCity] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[HomeState] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[HomeZIP] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[ShipStreet] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[ShipCity] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[ShipState] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[ShipZIP] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[Email] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[WebSite] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[IMAddress] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[Type] [int] NOT NULL ) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
		SQL = "CREATE  CLUSTERED  INDEX [IX_EntityID] ON [dbo].[Contacts]([EntityID]) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
	End Function
	
	Private Function UpgradeVersion10DataStructure(ByRef Database As Database)
		
		Dim SQL As String
		
		'UPGRADE_WARNING: Entities table adds DetailID field
		SQL = "ALTER TABLE Entities " & "ADD DetailID [int] NOT NULL DEFAULT 0"
		' Existing entities get DetailID 0. CustomerDetails and VendorDetails below each number
		' DetailID from 1 with their own IDENTITY, so 0 matches no detail row. The same number can
		' also exist in both tables, which means DetailID alone does not say which table it points
		' into.
		Database.SQLNonQuery(SQL)
		
		
		SQL = "CREATE TABLE [dbo].[CustomerDetails] ([DetailID] [int] IDENTITY (1, 1) PRIMARY KEY  NONCLUSTERED NOT NULL ," & "[EntityID] [int] NOT NULL ," & "[ShipMethod] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[SalesRep] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[IsExport] [bit] NOT NULL ," & "[IsLocalDatabase] [bit] NOT NULL ," & "[PriceListID] [int] NOT NULL ," & "[ExportFormat] [int] NOT NULL ," & "[ImportFormat] [int] NOT NULL ," & "[Code] [char] (20) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[Type] [int] NOT NULL ) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
		SQL = "CREATE  CLUSTERED  INDEX [IX_EntityID] ON [dbo].[CustomerDetails]([EntityID]) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
		' Code is char(20) here but varchar(30) in VendorDetails, so customer codes come back
		' space-padded to 20 characters while vendor codes do not.
		SQL = "CREATE INDEX [IX_Code] ON [dbo].[CustomerDetails]([Code]) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
		SQL = "CREATE TABLE [dbo].[VendorDetails] ([DetailID] [int] IDENTITY (1, 1) PRIMARY KEY  NONCLUSTERED NOT NULL ," & "[EntityID] [int] NOT NULL ," & "[Code] [varchar] (30) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[Type] [int] NOT NULL ) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
		SQL = "CREATE  CLUSTERED  INDEX [IX_EntityID] ON [dbo].[VendorDetails]([EntityID]) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
		SQL = "CREATE INDEX [IX_Code] ON [dbo].[VendorDetails]([Code]) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
		
		' PriceLists keeps a clustered primary key, since no other clustered index is created on
		' this table.
		SQL = "CREATE TABLE [dbo].[PriceLists] ([PriceListID] [int] IDENTITY (1, 1) PRIMARY KEY  CLUSTERED NOT NULL ," & "[Name] [varchar] (500) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL , " & "[DateLastUpdated] [datetime] NOT NULL ," & "[LastUpdateUserID] [int] NOT NULL ," & "[MarkupMethod] [int] NOT NULL ," & "[IsActive] [bit] NOT NULL ) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
		' The primary key is NONCLUSTERED so the clustered index can go on PriceListID, storing
		' each list's prices together.
		SQL = "CREATE TABLE [dbo].[ProductPricing] ([PricingID] [int] IDENTITY (1, 1) PRIMARY KEY  NONCLUSTERED NOT NULL ," & "[ProductID] [int] NOT NULL ," & "[PriceListID] [int] NOT NULL ," & "[ResidentPrice] [int] NOT NULL ," & "[SitePrice] [int] NOT NULL ," & "[TaxRate] [int] NOT NULL ," & "[MarkupPercent] [int] NOT NULL ," & "[IsActive] [bit] NOT NULL ) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
		SQL = "CREATE  CLUSTERED  INDEX [IX_PriceListID] ON [dbo].[ProductPricing]([PriceListID]) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
		SQL = "CREATE INDEX [IX_ProductID] ON [dbo].[ProductPricing]([ProductID]) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
		
		' The primary key is NONCLUSTERED so the clustered index can go on EntityID, storing each
		' vendor's products together.
		SQL = "CREATE TABLE [dbo].[VendorProducts] ([VendorProductID] [int] IDENTITY (1, 1) PRIMARY KEY  NONCLUSTERED NOT NULL ," & "[ProductID] [int] NOT NULL ," & "[EntityID] [int] NOT NULL ," & "[PurchaseName] [varchar] (500) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[SKU] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[PurchaseUnit] [int] NOT NULL ," & "[SalePiecesPerUnit] [int] NOT NULL ," & "[VendorPrice] [int] NOT NULL ," & "[IsOutOfStock] [bit] NOT NULL ) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
		SQL = "CREATE  CLUSTERED  INDEX [IX_EntityID] ON [dbo].[VendorProducts]([EntityID]) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
		SQL = "CREATE INDEX [IX_ProductID] ON [dbo].[VendorProducts]([ProductID]) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
	End Function
	
	Private Function UpgradeVersion11DataStructure(ByRef Database As Database)
		
		Dim SQL As String
		
		' As with LineMessage, COLLATE and NOT NULL are restated because ALTER COLUMN replaces the
		' whole definition. The change fails if any existing ShortDescription is NULL or longer
		' than 255 characters.
		SQL = "ALTER TABLE Products " & "ALTER COLUMN ShortDescription [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL"
		Database.SQLNonQuery(SQL)
		
	End Function
	
	Private Function UpgradeVersion12Data(ByRef Database As Database)
		
		
		' This step uses GlobalSettings.Database, not the Database parameter. It also reads Site,
		' Station and CurrentUser from GlobalSettings, so all of them must be set before it runs.
		GlobalSettings.Registry.DeleteSettingDB("DBBackupOnExit", GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
		
		
	End Function
	
	Private Function UpgradeVersion13DataStructure(ByRef Database As Database)
		
		Dim SQL As String
		
		'UPGRADE_WARNING: Transactions table adds AutoTransactionID field
		SQL = "ALTER TABLE Transactions " & "ADD AutoTransactionID [int] NOT NULL DEFAULT 0"
		' Existing transactions get AutoTransactionID 0. AutoTransactions below numbers from 1, so
		' 0 refers to no scheduled transaction.
		Database.SQLNonQuery(SQL)
		
		
		' The primary key is NONCLUSTERED so the clustered index can go on EntityID in the next
		' statement.
		SQL = "CREATE TABLE [dbo].[AutoTransactions] ([AutoTransactionID] [int] IDENTITY (1, 1) PRIMARY KEY  NONCLUSTERED NOT NULL ," & "[EntityID] [int] NOT NULL ," & "[Amount] [int] NOT NULL ," & "[IsActive] [bit] NOT NULL ," & "[DateAssigned] [datetime] NOT NULL ," & "[DateStart] [datetime] NOT NULL ," & "[DateEnd] [datetime] NOT NULL ," & "[DateLastApplied] [datetime] NOT NULL ," & "[Type] [int] NOT NULL ," & "[PeriodType] [int] NOT NULL ," & "[WeekStart] [int] NOT NULL ," & "[Comment] [varchar] (2000) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & "[UserID] [int] NOT NULL ," & "[LastUpdateUserID] [int] NOT NULL ) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
		SQL = "CREATE  CLUSTERED  INDEX [IX_EntityID] ON [dbo].[AutoTransactions]([EntityID]) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
		
	End Function
	
	Private Function UpgradeVersion14DataStructure(ByRef Database As Database)
		
		Dim SQL As String
		
		'UPGRADE_WARNING: AutoTransactions table adds IsProrated field
		SQL = "ALTER TABLE AutoTransactions " & "ADD IsProrated [bit] NOT NULL DEFAULT 1"
		' DEFAULT 1, unlike the other bit columns added in these steps, so every existing auto
		' transaction becomes IsProrated = 1.
		Database.SQLNonQuery(SQL)
		
		'UPGRADE_WARNING: AutoTransactions table adds SecEntityID field
		SQL = "ALTER TABLE AutoTransactions " & "ADD SecEntityID [int] NOT NULL DEFAULT 0"
		' Existing auto transactions get SecEntityID 0 from the DEFAULT.
		Database.SQLNonQuery(SQL)
		
	End Function
	
	Private Function UpgradeVersion15DataStructure(ByRef Database As Database)
		
		Dim SQL As String
		
		
		'UPGRADE_WARNING: AutoTransactions table adds DateNextDue field
		SQL = "ALTER TABLE AutoTransactions " & "ADD DateNextDue [datetime] NOT NULL DEFAULT '1/1/1990'"
		' Existing rows get the fixed literal from the DEFAULT, not a computed due date. The
		' column must exist before the index on it is created in the next statement.
		Database.SQLNonQuery(SQL)
		
		SQL = "CREATE INDEX [IX_DateNextDue] ON [dbo].[AutoTransactions]([DateNextDue]) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
	End Function
	
	Private Function UpgradeVersion16DataStructure(ByRef Database As Database)
		
		Dim SQL As String
		
		'UPGRADE_WARNING: Transactions table adds CreditOrigTransID field
		SQL = "ALTER TABLE Transactions " & "ADD CreditOrigTransID [int] NOT NULL DEFAULT 0"
		' The column is added before the index on it is created; reversing the two statements
		' would fail on a missing column.
		Database.SQLNonQuery(SQL)
		
		SQL = "CREATE INDEX [IX_CreditOrigTransID] ON [dbo].[Transactions]([CreditOrigTransID]) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
	End Function
	
	
	Private Function UpgradeVersion17DataStructure(ByRef Database As Database)
		
		Dim SQL As String
		
		' The primary key is NONCLUSTERED so the clustered index can go on UserID, grouping each
		' user's saved transactions.
		SQL = "CREATE TABLE [dbo].[SavedTransactions] ([SavedTransactionID] [int] IDENTITY (1, 1) PRIMARY KEY  NONCLUSTERED NOT NULL ," & "[Name] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL , " & "[EntityID] [int] NOT NULL ," & "[Amount] [int] NOT NULL ," & "[UserID] [int] NOT NULL ," & "[Comment] [varchar] (2000) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," & ") ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
		SQL = "CREATE  CLUSTERED  INDEX [IX_UserID] ON [dbo].[SavedTransactions]([UserID]) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
	End Function
	
	Private Function UpgradeVersion18DataStructure(ByRef Database As Database)
		
		Dim SQL As String
		
		'UPGRADE_WARNING: Transactions table adds ProductID field
		SQL = "ALTER TABLE Transactions " & "ADD ProductID [int] NOT NULL DEFAULT 0"
		' Existing transactions get ProductID 0 from the DEFAULT.
		Database.SQLNonQuery(SQL)
		
		' The index is created after the ProductID column it covers has been added, so keep this
		' statement after the ALTER above.
		SQL = "CREATE INDEX [IX_ProductID] ON [dbo].[Transactions]([ProductID]) ON [PRIMARY]"
		Database.SQLNonQuery(SQL)
		
	End Function
	
End Class
