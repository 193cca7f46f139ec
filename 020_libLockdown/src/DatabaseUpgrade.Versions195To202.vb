' Migrates the database through schema versions 195 to 202. Structure steps run ALTER TABLE
' statements through Database.SQLNonQueryNoTimeout, one statement per call. Data steps load rows
' through the list classes and save each one back, or move user option values into the database
' registry. Steps 195 and 197 temporarily replace GlobalSettings.Registry, CurrentUser and
' CurrentFacility with objects built from the first internal user and the first active facility,
' then put the registry back and clear the other two. UpgradeVersion196Data writes the
' BankAccountID column that UpgradeVersion196DataStructure adds, so the structure step has to run
' first.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Data.SqlClient
Imports clDatabase.Database
Imports clDatabase.DBUtils
Imports clDatabase.Database.dbOperator
Imports clDatabase.PrintService
Imports libDebitCards.clsDebitCards.DebitCardTypes
Imports System.Transactions
Imports clDatabase
Imports libDebitCards

Partial Public Class DatabaseUpgrade


    ''' <summary>
    ''' Moves each user option into the database registry in three steps: it reads the current value
    ''' into v, registers the key's priority with SaveSettingPriorityDB, and then assigns v back
    ''' through the UserOptions setter. The setter runs while the temporary Registry built below is
    ''' installed.
    ''' </summary>
    Sub UpgradeVersion195Data(ByVal Database As Database)
        'sets registry settings to DB registry table
        Dim User As New UserList
        User.DBFind(UserList.DBFindEnum.InternalUsers)
        GlobalSettings.CurrentUser = User.Item(0)
        Dim Facility As New FacilityList
        Facility.DBFind(FacilityList.DBFindEnum.AllActive)
        GlobalSettings.CurrentFacility = Facility.Item(0)
        ' The caller's registry is kept so it can be restored at the end of the method. The new
        ' Registry is built from the first facility, the current station and the first internal
        ' user, so GlobalSettings.Station must already be set.
        Dim KeepReg As Registry = GlobalSettings.Registry
        GlobalSettings.Registry = New Registry(Database, 0, Facility.Item(0).FacilityID, GlobalSettings.Station.StationID, User.Item(0).UserID)
        ' v is Object so that one variable can hold dates, integers, booleans and strings. Each
        ' write-back converts it to the property's type with CDate, CInt, CBool, CLng, CStr or
        ' CDbl.
        Dim v As Object
        'transfer registry settings to new table and delete from ini file
        v = GlobalSettings.UserOptions.LastResidentImport
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.LastResidentImport, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.LastResidentImport = CDate(v)
        v = GlobalSettings.UserOptions.LastDSIImport
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.LastDSIImport, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.LastDSIImport = CDate(v)
        v = GlobalSettings.UserOptions.QuickBooksInterfaceEntitySetID
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.QuickBooksInterfaceEntitySetID, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.QuickBooksInterfaceEntitySetID = CInt(v)
        v = GlobalSettings.UserOptions.LastBackupDate
        ' The last backup date is registered at Station priority, not Global. FileTransferLast and
        ' LastTransferHistoryCleanup do the same.
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.LastBackupDateSingle, Registry.Priority.Station, Database)
        GlobalSettings.UserOptions.LastBackupDate = CDate(v)
        v = GlobalSettings.UserOptions.LastCalbemexExport
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.LastCalbemexExport, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.LastCalbemexExport = CDate(v)
        v = GlobalSettings.UserOptions.LastATMDepositExport
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.LastATMDepositExport, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.LastATMDepositExport = CDate(v)
        v = GlobalSettings.UserOptions.LastAtmFeeReport
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.LastAtmFeeReport, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.LastAtmFeeReport = CDate(v)
        v = GlobalSettings.UserOptions.LastAtmFeeReportElectionInProgress
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.LastAtmFeeReportElectionInProgress, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.LastAtmFeeReportElectionInProgress = CBool(v)
        v = GlobalSettings.UserOptions.LastAtmFeeReportElectionClose
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.LastAtmFeeReportElectionClose, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.LastAtmFeeReportElectionClose = CDate(v)
        v = GlobalSettings.UserOptions.LastAtmFeeReportElected
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.LastAtmFeeReportElected, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.LastAtmFeeReportElected = CLng(v)
        v = GlobalSettings.UserOptions.AutoOrderPostingElectionInProgress
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.AutoOrderPostingElectionInProgress, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.AutoOrderPostingElectionInProgress = CBool(v)
        v = GlobalSettings.UserOptions.AutoOrderPostingDate
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.AutoOrderPostingDate, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.AutoOrderPostingDate = CDate(v)
        v = GlobalSettings.UserOptions.AutoOrderPostingElectionClose
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.AutoOrderPostingElectionClose, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.AutoOrderPostingElectionClose = CDate(v)
        v = GlobalSettings.UserOptions.AutoOrderPostingElected
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.AutoOrderPostingElected, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.AutoOrderPostingElected = CLng(v)
        v = GlobalSettings.UserOptions.AutoOrderPostingAnnouncementEnd
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.AutoOrderPostingAnnouncementEnd, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.AutoOrderPostingAnnouncementEnd = CDate(v)
        v = GlobalSettings.UserOptions.FileTransferLast
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.FileTransferLast, Registry.Priority.Station, Database)
        GlobalSettings.UserOptions.FileTransferLast = CDate(v)
        v = GlobalSettings.UserOptions.ScannerBaud
        ' All the scanner settings from here through ScannerHasBarcodeReader are registered at
        ' User priority. The settings outside these groups use Global priority.
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.ScannerBaud, Registry.Priority.User, Database)
        GlobalSettings.UserOptions.ScannerBaud = CInt(v)
        v = GlobalSettings.UserOptions.ScannerBarcodePort
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.ScannerBarcodePort, Registry.Priority.User, Database)
        GlobalSettings.UserOptions.ScannerBarcodePort = CInt(v)
        v = GlobalSettings.UserOptions.ScannerDataBits
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.ScannerDataBits, Registry.Priority.User, Database)
        GlobalSettings.UserOptions.ScannerDataBits = CInt(v)
        v = GlobalSettings.UserOptions.ScannerModel
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.ScannerModel, Registry.Priority.User, Database)
        GlobalSettings.UserOptions.ScannerModel = CInt(v)
        v = GlobalSettings.UserOptions.ScannerParity
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.ScannerParity, Registry.Priority.User, Database)
        GlobalSettings.UserOptions.ScannerParity = CInt(v)
        v = GlobalSettings.UserOptions.ScannerStopBits
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.ScannerStopBits, Registry.Priority.User, Database)
        GlobalSettings.UserOptions.ScannerStopBits = CInt(v)
        v = GlobalSettings.UserOptions.ScannerTimeout
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.ScannerTimeout, Registry.Priority.User, Database)
        GlobalSettings.UserOptions.ScannerTimeout = CInt(v)
        v = GlobalSettings.UserOptions.ScannerWriteOperationsLog
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.ScannerWriteOperationsLog, Registry.Priority.User, Database)
        GlobalSettings.UserOptions.ScannerWriteOperationsLog = CInt(v)
        v = GlobalSettings.UserOptions.ScannerPort
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.ScannerPort, Registry.Priority.User, Database)
        GlobalSettings.UserOptions.ScannerPort = CInt(v)
        v = GlobalSettings.UserOptions.ScannerConfigured
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.ScannerConfigured, Registry.Priority.User, Database)
        GlobalSettings.UserOptions.ScannerConfigured = CBool(v)
        v = GlobalSettings.UserOptions.ScanSelectStacker
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.ScanSelectStacker, Registry.Priority.User, Database)
        GlobalSettings.UserOptions.ScanSelectStacker = CBool(v)
        v = GlobalSettings.UserOptions.ScannerHasTransportPrinter
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.ScannerHasTransportPrinter, Registry.Priority.User, Database)
        GlobalSettings.UserOptions.ScannerHasTransportPrinter = CInt(v)
        v = GlobalSettings.UserOptions.ScannerHasBarcodeReader
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.ScannerHasBarcodeReader, Registry.Priority.User, Database)
        GlobalSettings.UserOptions.ScannerHasBarcodeReader = CInt(v)
        v = GlobalSettings.UserOptions.ProductCompareQuickDate
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.ProductCompareQuickDate, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.ProductCompareQuickDate = CInt(v)
        v = GlobalSettings.UserOptions.ProductCompareProduct1ID
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.ProductCompareProduct1ID, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.ProductCompareProduct1ID = CInt(v)
        v = GlobalSettings.UserOptions.ProductCompareProduct2ID
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.ProductCompareProduct2ID, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.ProductCompareProduct2ID = CInt(v)
        v = GlobalSettings.UserOptions.ProductCompareProduct3ID
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.ProductCompareProduct3ID, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.ProductCompareProduct3ID = CInt(v)
        v = GlobalSettings.UserOptions.LastAtmFeeReportAttempt
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.LastAtmFeeReportAttempt, Registry.Priority.Global, Database)
        ' The stored value is converted to an integer first and then cast to the AtmFeeReporting
        ' enum before it is assigned.
        GlobalSettings.UserOptions.LastAtmFeeReportAttempt = CType(CInt(v), UserOptions.AtmFeeReporting)
        v = GlobalSettings.UserOptions.LastAtmFeeReportAttemptTime
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.LastAtmFeeReportAttemptTime, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.LastAtmFeeReportAttemptTime = CDate(v)
        v = GlobalSettings.UserOptions.UCInvoicePrintingInvoiceChk
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.UCInvoicePrintingInvoiceChk, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.UCInvoicePrintingInvoiceChk = CBool(v)
        v = GlobalSettings.UserOptions.UCInvoicePrintingResidentListChk
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.UCInvoicePrintingResidentListChk, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.UCInvoicePrintingResidentListChk = CBool(v)
        v = GlobalSettings.UserOptions.UCInvoicePrintingResidentHousingChk
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.UCInvoicePrintingResidentHousingChk, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.UCInvoicePrintingResidentHousingChk = CBool(v)
        v = GlobalSettings.UserOptions.UCInvoicePrintingResidentDetailsChk
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.UCInvoicePrintingResidentDetailsChk, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.UCInvoicePrintingResidentDetailsChk = CBool(v)
        v = GlobalSettings.UserOptions.UCInvoiceProductListChk
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.UCInvoiceProductListChk, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.UCInvoiceProductListChk = CBool(v)
        v = GlobalSettings.UserOptions.UCInvoiceGroupSalesChk
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.UCInvoiceGroupSalesChk, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.UCInvoiceGroupSalesChk = CBool(v)
        v = GlobalSettings.UserOptions.UCInvoiceResidentReceiptsChk
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.UCInvoiceResidentReceiptsChk, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.UCInvoiceResidentReceiptsChk = CBool(v)
        v = GlobalSettings.UserOptions.UCInvoiceCreditInvoicesChk
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.UCInvoiceCreditInvoicesChk, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.UCInvoiceCreditInvoicesChk = CBool(v)
        v = GlobalSettings.UserOptions.UCInvoiceSpecialProductSalesChk
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.UCInvoiceSpecialProductSalesChk, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.UCInvoiceSpecialProductSalesChk = CBool(v)
        v = GlobalSettings.UserOptions.MenuPaperSize
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.MenuPaperSize, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.MenuPaperSize = CInt(v)
        v = GlobalSettings.UserOptions.MenuPaperOrientation
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.MenuPaperOrientation, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.MenuPaperOrientation = CInt(v)
        v = GlobalSettings.UserOptions.MenuPrintSize
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.MenuPrintSize, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.MenuPrintSize = CInt(v)
        v = GlobalSettings.UserOptions.MenuPrintColumns
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.MenuPrintColumns, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.MenuPrintColumns = CInt(v)
        v = GlobalSettings.UserOptions.MenuShowCategories
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.MenuShowCategories, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.MenuShowCategories = CBool(v)
        v = GlobalSettings.UserOptions.MenuShowPageHeader
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.MenuShowPageHeader, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.MenuShowPageHeader = CBool(v)
        v = GlobalSettings.UserOptions.MenuEndNotes
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.MenuEndNotes, Registry.Priority.Global, Database)
        ' Both menu end-note settings are written back as strings with CStr.
        GlobalSettings.UserOptions.MenuEndNotes = CStr(v)
        v = GlobalSettings.UserOptions.MenuBoldEndNotes
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.MenuBoldEndNotes, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.MenuBoldEndNotes = CStr(v)
        v = GlobalSettings.UserOptions.MenuShowShortDescriptions
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.MenuShowShortDescriptions, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.MenuShowShortDescriptions = CBool(v)
        v = GlobalSettings.UserOptions.PONumberLast
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.PONumberLast, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.PONumberLast = CInt(v)
        v = GlobalSettings.UserOptions.LastTransferHistoryCleanup
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.LastTransferHistoryCleanup, Registry.Priority.Station, Database)
        GlobalSettings.UserOptions.LastTransferHistoryCleanup = CDate(v)
        v = GlobalSettings.UserOptions.CustomerInvoiceNumberLast
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.CustomerInvoiceNumberLast, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.CustomerInvoiceNumberLast = CInt(v)
        v = GlobalSettings.UserOptions.InvAdjustNumberLast
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.InvAdjustNumberLast, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.InvAdjustNumberLast = CInt(v)
        v = GlobalSettings.UserOptions.CommissionRatePercent
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.CommissionRatePercent, Registry.Priority.Global, Database)
        GlobalSettings.UserOptions.CommissionRatePercent = CDbl(v)
        ' User and facility are cleared rather than restored, while the registry captured at the
        ' start is put back. Code after this step sees no current user or facility.
        GlobalSettings.CurrentUser = Nothing
        GlobalSettings.CurrentFacility = Nothing
        GlobalSettings.Registry = KeepReg
    End Sub

    ''' <summary>
    ''' Existing ledger accounts receive 0 in the new column through the DEFAULT clause.
    ''' UpgradeVersion196Data then fills in real bank account IDs.
    ''' </summary>
    Sub UpgradeVersion196DataStructure(ByVal Database As Database)
        'adds column to ledger accounts table
        Dim SQL As String
        SQL = "ALTER TABLE Accounts ADD BankAccountID Integer NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)
    End Sub
    ''' <summary>
    ''' Links ledger accounts, certain fixed account numbers, group-4 entities and cash drawers to
    ''' bank accounts by BankAccountID. The ledger references that were stored in SubAccountKey are
    ''' cleared.
    ''' </summary>
    Sub UpgradeVersion196Data(ByVal Database As Database)
        'migrates ledger tables to use bank account ids
        Dim User As New UserList
        User.DBFind(UserList.DBFindEnum.InternalUsers)
        GlobalSettings.CurrentUser = User.Item(0)
        'set ledger accounts having 0 bank account ID with reference to trust bank account


        Dim LedgerAccountList As New AccountList
        ' Four lookups, one per bank-related account type, build the list that the loop walks.
        ' Only the first call passes True.
        LedgerAccountList.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.ASSET_BANK_ACCOUNT) 'bring in all
        LedgerAccountList.DBFind(False, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.ASSET_CASH_IN_TRANSIT)
        LedgerAccountList.DBFind(False, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.INCOME_BANK_ACCOUNT)
        LedgerAccountList.DBFind(False, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.EXPENSE_BANK_ACCOUNT)
        Dim BankAccountList As New BankAccountList
        BankAccountList.DBFind(BankAccountList.DBFindEnum.All)
        Dim BankAccount As BankAccount
        For Each Account In LedgerAccountList
            ' The account's SubAccountKey is matched against each bank account's ledger reference.
            ' If any account has no match, the exception stops the upgrade, and the message shows
            ' the unmatched key.
            BankAccount = BankAccountList.Find(BankAccountList.FindEnum.ByLedgerReference, Account.SubAccountKey)
            If BankAccount Is Nothing Then
                Throw New Exception("Could not perform 196 data upgrade.  No bank account exists with ledger reference & " & Account.SubAccountKey)
            End If
            ' The reference moves from SubAccountKey to BankAccountID. For example, SubAccountKey
            ' 3 that matches a bank account with ID 12 becomes BankAccountID 12 and SubAccountKey
            ' 0. Each account is saved on its own with DBUpdate.
            Account.BankAccountID = BankAccount.BankAccountID
            Account.SubAccountKey = 0
            Account.DBUpdate()
        Next
        ' Bank accounts are reloaded here so that BankAccountTrustFund is available for the
        ' statements below.
        GlobalSettings.LoadBankAccounts()
        Dim SQL As String
        ' Every account whose number is in this fixed list is set to the trust fund's bank
        ' account. This runs after the loop, so it overwrites any ID the loop assigned to those
        ' numbers.
        SQL = "UPDATE Accounts SET BankAccountID = " & GlobalSettings.BankAccountTrustFund.BankAccountID & " WHERE AccountNumber IN (" & "1025, 1100, 2000, 2100, 4125, 4101, 4200, 4301, 4350, 4360, 4600, 4601, 4602, 4603, " & "4604, 4605, 5125, 5101, 5200, 5300, 5301, 5302, 5360, 5600, 5601, 5602, 5603, 5605, 9000, 1000, 1050, 5100, 4100)"
        Database.SQLNonQueryNoTimeout(SQL)
        ' Every entity with EntityGroup 4 gets the trust fund's bank account ID, whatever value it
        ' held before.
        SQL = "UPDATE Entities SET BankAccountID = " & GlobalSettings.BankAccountTrustFund.BankAccountID & " WHERE EntityGroup = 4"
        Database.SQLNonQueryNoTimeout(SQL)
        'set card readers having 0 bank account id with reference to trust bank account
        Dim CashDrawerList As New CashDrawerList
        CashDrawerList.DBFind(CashDrawerList.DBFindEnum.All)
        ' Only drawers still at 0 are pointed at the trust fund. Drawers that already have a bank
        ' account keep it.
        For Each Drawer In CashDrawerList
            If Drawer.BankAccountID = 0 Then
                Drawer.BankAccountID = GlobalSettings.BankAccountTrustFund.BankAccountID
                Drawer.DBUpdate()
            End If
        Next
        ' Only CurrentUser is cleared here, because this step never set CurrentFacility.
        GlobalSettings.CurrentUser = Nothing
    End Sub


    ''' <summary>
    ''' Puts the single setting AddNumberSite into the database registry at Global priority. It uses
    ''' the same temporary user, facility and Registry swap as UpgradeVersion195Data, with the same
    ''' preconditions.
    ''' </summary>
    Sub UpgradeVersion197Data(ByVal Database As Database)
        'sets registry settings to DB registry table
        Dim User As New UserList
        User.DBFind(UserList.DBFindEnum.InternalUsers)
        GlobalSettings.CurrentUser = User.Item(0)
        Dim Facility As New FacilityList
        Facility.DBFind(FacilityList.DBFindEnum.AllActive)
        GlobalSettings.CurrentFacility = Facility.Item(0)
        Dim KeepReg As Registry = GlobalSettings.Registry
        GlobalSettings.Registry = New Registry(Database, 0, Facility.Item(0).FacilityID, GlobalSettings.Station.StationID, User.Item(0).UserID)
        Dim v As Object
        ' The old value is read by its string name, with "0" passed as the default, before the
        ' priority is registered. The value is then written back so it survives the move.
        v = GlobalSettings.Registry.GetSettingDBSafe("AddNumberSite", "0", Database) 'moved to absolute
        GlobalSettings.Registry.SaveSettingPriorityDB(RegKey.AddNumberSite, Registry.Priority.Global, Database)
        ' The same value v is passed for both value arguments, together with False.
        GlobalSettings.Registry.SaveSettingDBSafe("AddNumberSite", CStr(v), CStr(v), Database, False) 'just adds current value
        GlobalSettings.CurrentUser = Nothing
        GlobalSettings.CurrentFacility = Nothing
        GlobalSettings.Registry = KeepReg
    End Sub


    Sub UpgradeVersion198DataStructure(ByVal Database As Database)
        'add bank account reference to invoices
        Dim SQL As String
        ' Existing invoices get BankAccountID 0 through the DEFAULT clause, because the column is
        ' NOT NULL.
        SQL = "ALTER TABLE Invoices ADD BankAccountID integer NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)
    End Sub

    Sub UpgradeVersion199DataStructure(ByVal Database As Database)
        'Add user reservations to facilities
        Dim SQL As String
        ' Existing facilities get AllowedUserID 0 through the DEFAULT clause.
        SQL = "ALTER TABLE Facilities ADD AllowedUserID integer NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)
    End Sub

    Sub UpgradeVersion200DataStructure(ByVal Database As Database)
        'Add user reservations to price lists
        Dim SQL As String
        ' Existing price lists get AllowedUserID 0 through the DEFAULT clause, which matches the
        ' facilities column added in step 199.
        SQL = "ALTER TABLE PriceLists ADD AllowedUserID integer NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)
    End Sub

    Sub UpgradeVersion201DataStructure(ByVal Database As Database)
        'Add transactional flag to restrictions
        Dim SQL As String
        ' With DEFAULT 1, every existing restriction starts out with TransactionalRestriction set
        ' to true.
        SQL = "ALTER TABLE Restrictions ADD TransactionalRestriction bit NOT NULL DEFAULT 1"
        Database.SQLNonQueryNoTimeout(SQL)
    End Sub

    Sub UpgradeVersion202DataStructure(ByVal Database As Database)
        'Expand location fields to allow for longer ports
        Dim SQL As String
        ' Each location column is widened to varchar(100) in a separate statement. NOT NULL is
        ' stated again because SQL Server's ALTER COLUMN applies the nullability written in the
        ' statement, so leaving it out could make the column nullable.
        SQL = "ALTER TABLE RestrictionRules ALTER COLUMN Location1 varchar(100) NOT NULL"
        Database.SQLNonQueryNoTimeout(SQL)
        ' Location2 gets the same widening as Location1, again restating NOT NULL.
        SQL = "ALTER TABLE RestrictionRules ALTER COLUMN Location2 varchar(100) NOT NULL"
        Database.SQLNonQueryNoTimeout(SQL)
        ' Location3 gets the same widening as Location1, again restating NOT NULL.
        SQL = "ALTER TABLE RestrictionRules ALTER COLUMN Location3 varchar(100) NOT NULL"
        Database.SQLNonQueryNoTimeout(SQL)
        ' Location4 is the last of the four location columns. After this statement, all four hold
        ' values up to 100 characters.
        SQL = "ALTER TABLE RestrictionRules ALTER COLUMN Location4 varchar(100) NOT NULL"
        Database.SQLNonQueryNoTimeout(SQL)
    End Sub

End Class
