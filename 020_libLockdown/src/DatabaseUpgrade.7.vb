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


    Sub UpgradeVersion195Data(ByVal Database As Database)
        'sets registry settings to DB registry table
        Dim User As New UserList
        ' Runs as the first internal user and, below, the first active facility. At least one of
        ' each must exist for Item(0) to return a row.
        User.DBFind(UserList.DBFindEnum.InternalUsers)
        CurrentUser = User.Item(0)
        Dim Facility As New FacilityList
        Facility.DBFind(FacilityList.DBFindEnum.AllActive)
        CurrentFacility = Facility.Item(0)
        ' Kept so the application's registry can be put back once the migration finishes.
        Dim KeepReg As Registry = GlobalSettings.Registry
        ' A registry bound to the upgrade database, this station and the chosen facility and user,
        ' so the settings below are written to the database table in that context.
        GlobalSettings.Registry = New Registry(Database, ApplicationID.NotSet, Facility.Item(0).FacilityID, Station.StationID, User.Item(0).UserID)
        Dim v As Object
        'transfer registry settings to new table and delete from ini file
        v = UserOptions.LastResidentImport
        ' Each setting is read into v before its priority changes and written back after, so its
        ' current value is carried over under the new priority. Keep that read, change, write
        ' order for every key.
        Registry.SaveSettingPriorityDB(RegKey.LastResidentImport, Registry.Priority.Absolute, Database)
        UserOptions.LastResidentImport = CDate(v)
        v = UserOptions.LastDSIImport
        Registry.SaveSettingPriorityDB(RegKey.LastDSIImport, Registry.Priority.Absolute, Database)
        UserOptions.LastDSIImport = CDate(v)
        v = UserOptions.QuickBooksInterfaceEntitySetID
        Registry.SaveSettingPriorityDB(RegKey.QuickBooksInterfaceEntitySetID, Registry.Priority.Absolute, Database)
        UserOptions.QuickBooksInterfaceEntitySetID = CInt(v)
        v = UserOptions.LastBackupDate
        ' This one, FileTransferLast and LastTransferHistoryCleanup go to Machine priority. The
        ' scanner settings go to User and the rest go to Absolute.
        Registry.SaveSettingPriorityDB(RegKey.LastBackupDateSingle, Registry.Priority.Machine, Database)
        UserOptions.LastBackupDate = CDate(v)
        v = UserOptions.LastCalbemexExport
        Registry.SaveSettingPriorityDB(RegKey.LastCalbemexExport, Registry.Priority.Absolute, Database)
        UserOptions.LastCalbemexExport = CDate(v)
        v = UserOptions.LastATMDepositExport
        Registry.SaveSettingPriorityDB(RegKey.LastATMDepositExport, Registry.Priority.Absolute, Database)
        UserOptions.LastATMDepositExport = CDate(v)
        v = UserOptions.LastAtmFeeReport
        Registry.SaveSettingPriorityDB(RegKey.LastAtmFeeReport, Registry.Priority.Absolute, Database)
        UserOptions.LastAtmFeeReport = CDate(v)
        v = UserOptions.LastAtmFeeReportElectionInProgress
        Registry.SaveSettingPriorityDB(RegKey.LastAtmFeeReportElectionInProgress, Registry.Priority.Absolute, Database)
        UserOptions.LastAtmFeeReportElectionInProgress = CBool(v)
        v = UserOptions.LastAtmFeeReportElectionClose
        Registry.SaveSettingPriorityDB(RegKey.LastAtmFeeReportElectionClose, Registry.Priority.Absolute, Database)
        UserOptions.LastAtmFeeReportElectionClose = CDate(v)
        v = UserOptions.LastAtmFeeReportElected
        Registry.SaveSettingPriorityDB(RegKey.LastAtmFeeReportElected, Registry.Priority.Absolute, Database)
        UserOptions.LastAtmFeeReportElected = CLng(v)
        v = UserOptions.AutoOrderPostingElectionInProgress
        Registry.SaveSettingPriorityDB(RegKey.AutoOrderPostingElectionInProgress, Registry.Priority.Absolute, Database)
        UserOptions.AutoOrderPostingElectionInProgress = CBool(v)
        v = UserOptions.AutoOrderPostingDate
        Registry.SaveSettingPriorityDB(RegKey.AutoOrderPostingDate, Registry.Priority.Absolute, Database)
        UserOptions.AutoOrderPostingDate = CDate(v)
        v = UserOptions.AutoOrderPostingElectionClose
        Registry.SaveSettingPriorityDB(RegKey.AutoOrderPostingElectionClose, Registry.Priority.Absolute, Database)
        UserOptions.AutoOrderPostingElectionClose = CDate(v)
        v = UserOptions.AutoOrderPostingElected
        Registry.SaveSettingPriorityDB(RegKey.AutoOrderPostingElected, Registry.Priority.Absolute, Database)
        UserOptions.AutoOrderPostingElected = CLng(v)
        v = UserOptions.AutoOrderPostingAnnouncementEnd
        Registry.SaveSettingPriorityDB(RegKey.AutoOrderPostingAnnouncementEnd, Registry.Priority.Absolute, Database)
        UserOptions.AutoOrderPostingAnnouncementEnd = CDate(v)
        v = UserOptions.FileTransferLast
        Registry.SaveSettingPriorityDB(RegKey.FileTransferLast, Registry.Priority.Machine, Database)
        UserOptions.FileTransferLast = CDate(v)
        v = UserOptions.ScannerBaud
        ' Scanner settings are kept per user.
        Registry.SaveSettingPriorityDB(RegKey.ScannerBaud, Registry.Priority.User, Database)
        UserOptions.ScannerBaud = CInt(v)
        v = UserOptions.ScannerBarcodePort
        Registry.SaveSettingPriorityDB(RegKey.ScannerBarcodePort, Registry.Priority.User, Database)
        UserOptions.ScannerBarcodePort = CInt(v)
        v = UserOptions.ScannerDataBits
        Registry.SaveSettingPriorityDB(RegKey.ScannerDataBits, Registry.Priority.User, Database)
        UserOptions.ScannerDataBits = CInt(v)
        v = UserOptions.ScannerModel
        Registry.SaveSettingPriorityDB(RegKey.ScannerModel, Registry.Priority.User, Database)
        UserOptions.ScannerModel = CInt(v)
        v = UserOptions.ScannerParity
        Registry.SaveSettingPriorityDB(RegKey.ScannerParity, Registry.Priority.User, Database)
        UserOptions.ScannerParity = CInt(v)
        v = UserOptions.ScannerStopBits
        Registry.SaveSettingPriorityDB(RegKey.ScannerStopBits, Registry.Priority.User, Database)
        UserOptions.ScannerStopBits = CInt(v)
        v = UserOptions.ScannerTimeout
        Registry.SaveSettingPriorityDB(RegKey.ScannerTimeout, Registry.Priority.User, Database)
        UserOptions.ScannerTimeout = CInt(v)
        v = UserOptions.ScannerWriteOperationsLog
        Registry.SaveSettingPriorityDB(RegKey.ScannerWriteOperationsLog, Registry.Priority.User, Database)
        UserOptions.ScannerWriteOperationsLog = CInt(v)
        v = UserOptions.ScannerPort
        Registry.SaveSettingPriorityDB(RegKey.ScannerPort, Registry.Priority.User, Database)
        UserOptions.ScannerPort = CInt(v)
        v = UserOptions.ScannerConfigured
        Registry.SaveSettingPriorityDB(RegKey.ScannerConfigured, Registry.Priority.User, Database)
        UserOptions.ScannerConfigured = CBool(v)
        v = UserOptions.ScanSelectStacker
        Registry.SaveSettingPriorityDB(RegKey.ScanSelectStacker, Registry.Priority.User, Database)
        UserOptions.ScanSelectStacker = CBool(v)
        v = UserOptions.ScannerHasTransportPrinter
        Registry.SaveSettingPriorityDB(RegKey.ScannerHasTransportPrinter, Registry.Priority.User, Database)
        UserOptions.ScannerHasTransportPrinter = CInt(v)
        v = UserOptions.ScannerHasBarcodeReader
        Registry.SaveSettingPriorityDB(RegKey.ScannerHasBarcodeReader, Registry.Priority.User, Database)
        UserOptions.ScannerHasBarcodeReader = CInt(v)
        v = UserOptions.ProductCompareQuickDate
        Registry.SaveSettingPriorityDB(RegKey.ProductCompareQuickDate, Registry.Priority.Absolute, Database)
        UserOptions.ProductCompareQuickDate = CInt(v)
        v = UserOptions.ProductCompareProduct1ID
        Registry.SaveSettingPriorityDB(RegKey.ProductCompareProduct1ID, Registry.Priority.Absolute, Database)
        UserOptions.ProductCompareProduct1ID = CInt(v)
        v = UserOptions.ProductCompareProduct2ID
        Registry.SaveSettingPriorityDB(RegKey.ProductCompareProduct2ID, Registry.Priority.Absolute, Database)
        UserOptions.ProductCompareProduct2ID = CInt(v)
        v = UserOptions.ProductCompareProduct3ID
        Registry.SaveSettingPriorityDB(RegKey.ProductCompareProduct3ID, Registry.Priority.Absolute, Database)
        UserOptions.ProductCompareProduct3ID = CInt(v)
        v = UserOptions.LastAtmFeeReportAttempt
        Registry.SaveSettingPriorityDB(RegKey.LastAtmFeeReportAttempt, Registry.Priority.Absolute, Database)
        ' Stored as an integer and cast back to the AtmFeeReporting enum.
        UserOptions.LastAtmFeeReportAttempt = CType(CInt(v), UserOptions.AtmFeeReporting)
        v = UserOptions.LastAtmFeeReportAttemptTime
        Registry.SaveSettingPriorityDB(RegKey.LastAtmFeeReportAttemptTime, Registry.Priority.Absolute, Database)
        UserOptions.LastAtmFeeReportAttemptTime = CDate(v)
        v = UserOptions.UCInvoicePrintingInvoiceChk
        Registry.SaveSettingPriorityDB(RegKey.UCInvoicePrintingInvoiceChk, Registry.Priority.Absolute, Database)
        UserOptions.UCInvoicePrintingInvoiceChk = CBool(v)
        v = UserOptions.UCInvoicePrintingResidentListChk
        Registry.SaveSettingPriorityDB(RegKey.UCInvoicePrintingResidentListChk, Registry.Priority.Absolute, Database)
        UserOptions.UCInvoicePrintingResidentListChk = CBool(v)
        v = UserOptions.UCInvoicePrintingResidentHousingChk
        Registry.SaveSettingPriorityDB(RegKey.UCInvoicePrintingResidentHousingChk, Registry.Priority.Absolute, Database)
        UserOptions.UCInvoicePrintingResidentHousingChk = CBool(v)
        v = UserOptions.UCInvoicePrintingResidentDetailsChk
        Registry.SaveSettingPriorityDB(RegKey.UCInvoicePrintingResidentDetailsChk, Registry.Priority.Absolute, Database)
        UserOptions.UCInvoicePrintingResidentDetailsChk = CBool(v)
        v = UserOptions.UCInvoiceProductListChk
        Registry.SaveSettingPriorityDB(RegKey.UCInvoiceProductListChk, Registry.Priority.Absolute, Database)
        UserOptions.UCInvoiceProductListChk = CBool(v)
        v = UserOptions.UCInvoiceGroupSalesChk
        Registry.SaveSettingPriorityDB(RegKey.UCInvoiceGroupSalesChk, Registry.Priority.Absolute, Database)
        UserOptions.UCInvoiceGroupSalesChk = CBool(v)
        v = UserOptions.UCInvoiceResidentReceiptsChk
        Registry.SaveSettingPriorityDB(RegKey.UCInvoiceResidentReceiptsChk, Registry.Priority.Absolute, Database)
        UserOptions.UCInvoiceResidentReceiptsChk = CBool(v)
        v = UserOptions.UCInvoiceCreditInvoicesChk
        Registry.SaveSettingPriorityDB(RegKey.UCInvoiceCreditInvoicesChk, Registry.Priority.Absolute, Database)
        UserOptions.UCInvoiceCreditInvoicesChk = CBool(v)
        v = UserOptions.UCInvoiceSpecialProductSalesChk
        Registry.SaveSettingPriorityDB(RegKey.UCInvoiceSpecialProductSalesChk, Registry.Priority.Absolute, Database)
        UserOptions.UCInvoiceSpecialProductSalesChk = CBool(v)
        v = UserOptions.MenuPaperSize
        Registry.SaveSettingPriorityDB(RegKey.MenuPaperSize, Registry.Priority.Absolute, Database)
        UserOptions.MenuPaperSize = CInt(v)
        v = UserOptions.MenuPaperOrientation
        Registry.SaveSettingPriorityDB(RegKey.MenuPaperOrientation, Registry.Priority.Absolute, Database)
        UserOptions.MenuPaperOrientation = CInt(v)
        v = UserOptions.MenuPrintSize
        Registry.SaveSettingPriorityDB(RegKey.MenuPrintSize, Registry.Priority.Absolute, Database)
        UserOptions.MenuPrintSize = CInt(v)
        v = UserOptions.MenuPrintColumns
        Registry.SaveSettingPriorityDB(RegKey.MenuPrintColumns, Registry.Priority.Absolute, Database)
        UserOptions.MenuPrintColumns = CInt(v)
        v = UserOptions.MenuShowCategories
        Registry.SaveSettingPriorityDB(RegKey.MenuShowCategories, Registry.Priority.Absolute, Database)
        UserOptions.MenuShowCategories = CBool(v)
        v = UserOptions.MenuShowPageHeader
        Registry.SaveSettingPriorityDB(RegKey.MenuShowPageHeader, Registry.Priority.Absolute, Database)
        UserOptions.MenuShowPageHeader = CBool(v)
        v = UserOptions.MenuEndNotes
        Registry.SaveSettingPriorityDB(RegKey.MenuEndNotes, Registry.Priority.Absolute, Database)
        UserOptions.MenuEndNotes = CStr(v)
        v = UserOptions.MenuBoldEndNotes
        Registry.SaveSettingPriorityDB(RegKey.MenuBoldEndNotes, Registry.Priority.Absolute, Database)
        UserOptions.MenuBoldEndNotes = CStr(v)
        v = UserOptions.MenuShowShortDescriptions
        Registry.SaveSettingPriorityDB(RegKey.MenuShowShortDescriptions, Registry.Priority.Absolute, Database)
        UserOptions.MenuShowShortDescriptions = CBool(v)
        v = UserOptions.PONumberLast
        Registry.SaveSettingPriorityDB(RegKey.PONumberLast, Registry.Priority.Absolute, Database)
        UserOptions.PONumberLast = CInt(v)
        v = UserOptions.LastTransferHistoryCleanup
        Registry.SaveSettingPriorityDB(RegKey.LastTransferHistoryCleanup, Registry.Priority.Machine, Database)
        UserOptions.LastTransferHistoryCleanup = CDate(v)
        v = UserOptions.CustomerInvoiceNumberLast
        Registry.SaveSettingPriorityDB(RegKey.CustomerInvoiceNumberLast, Registry.Priority.Absolute, Database)
        UserOptions.CustomerInvoiceNumberLast = CInt(v)
        v = UserOptions.InvAdjustNumberLast
        Registry.SaveSettingPriorityDB(RegKey.InvAdjustNumberLast, Registry.Priority.Absolute, Database)
        UserOptions.InvAdjustNumberLast = CInt(v)
        v = UserOptions.CommissionRatePercent
        Registry.SaveSettingPriorityDB(RegKey.CommissionRatePercent, Registry.Priority.Absolute, Database)
        UserOptions.CommissionRatePercent = CDbl(v)
        ' Clears the upgrade identity and restores the saved registry so later code does not run
        ' under them.
        CurrentUser = Nothing
        CurrentFacility = Nothing
        GlobalSettings.Registry = KeepReg
    End Sub

    Sub UpgradeVersion196DataStructure(ByVal Database As Database)
        'adds column to ledger accounts table
        Dim SQL As String
        ' SQL Server fills existing rows with the default 0, which the 196 data step then
        ' replaces. Not repeatable: a second run fails because the column already exists.
        SQL = "ALTER TABLE Accounts ADD BankAccountID Integer NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)
    End Sub
    Sub UpgradeVersion196Data(ByVal Database As Database)
        'migrates ledger tables to use bank account ids
        Dim User As New UserList
        ' Same precondition as the 195 step: at least one internal user must exist.
        User.DBFind(UserList.DBFindEnum.InternalUsers)
        CurrentUser = User.Item(0)
        'set ledger accounts having 0 bank account ID with reference to trust bank account


        Dim LedgerAccountList As New AccountList
        ' The list gathers bank asset, cash in transit, bank income and bank expense accounts.
        ' Each of them must map to a bank account in the loop below.
        LedgerAccountList.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.ASSET_BANK_ACCOUNT) 'bring in all
        LedgerAccountList.DBFind(False, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.ASSET_CASH_IN_TRANSIT)
        LedgerAccountList.DBFind(False, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.INCOME_BANK_ACCOUNT)
        LedgerAccountList.DBFind(False, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.EXPENSE_BANK_ACCOUNT)
        Dim BankAccountList As New BankAccountList
        BankAccountList.DBFind(BankAccountList.DBFindEnum.All)
        Dim BankAccount As BankAccount
        For Each Account In LedgerAccountList
            ' The link moves from SubAccountKey, which holds the bank account's ledger reference,
            ' to BankAccountID. An account with no matching bank account throws and stops this
            ' step rather than being left at 0.
            BankAccount = BankAccountList.Find(BankAccountList.FindEnum.ByLedgerReference, Account.SubAccountKey)
            If BankAccount Is Nothing Then
                Throw New Exception("Could not perform 196 data upgrade.  No bank account exists with ledger reference & " & Account.SubAccountKey)
            End If
            Account.BankAccountID = BankAccount.BankAccountID
            ' Cleared so the link is held only in BankAccountID.
            Account.SubAccountKey = 0
            Account.DBUpdate()
        Next
        ' Reloads the bank accounts so BankAccountTrustFund is set before the statements below
        ' read its ID.
        GlobalSettings.LoadBankAccounts()
        Dim SQL As String
        ' These fixed account numbers are pointed at the trust bank account whatever they held
        ' before, including any value the loop above just set.
        SQL = "UPDATE Accounts SET BankAccountID = " & BankAccountTrustFund.BankAccountID & " WHERE AccountNumber IN (" & "1025, 1100, 2000, 2100, 4125, 4101, 4200, 4301, 4350, 4360, 4600, 4601, 4602, 4603, " & "4604, 4605, 5125, 5101, 5200, 5300, 5301, 5302, 5360, 5600, 5601, 5602, 5603, 5605, 9000, 1000, 1050, 5100, 4100)"
        Database.SQLNonQueryNoTimeout(SQL)
        ' Every entity in group 4 is likewise tied to the trust bank account.
        SQL = "UPDATE Entities SET BankAccountID = " & BankAccountTrustFund.BankAccountID & " WHERE EntityGroup = 4"
        Database.SQLNonQueryNoTimeout(SQL)
        'set card readers having 0 bank account id with reference to trust bank account
        Dim CashDrawerList As New CashDrawerList
        CashDrawerList.DBFind(CashDrawerList.DBFindEnum.All)
        For Each Drawer In CashDrawerList
            ' Drawers that already have a bank account keep it; only 0 is treated as unassigned.
            If Drawer.BankAccountID = 0 Then
                Drawer.BankAccountID = BankAccountTrustFund.BankAccountID
                Drawer.DBUpdate()
            End If
        Next
        ' Only the user was set in this step, so only the user is cleared.
        CurrentUser = Nothing
    End Sub


    Sub UpgradeVersion197Data(ByVal Database As Database)
        'sets registry settings to DB registry table
        Dim User As New UserList
        User.DBFind(UserList.DBFindEnum.InternalUsers)
        ' Same preconditions as the 195 step: at least one internal user and one active facility.
        CurrentUser = User.Item(0)
        Dim Facility As New FacilityList
        Facility.DBFind(FacilityList.DBFindEnum.AllActive)
        CurrentFacility = Facility.Item(0)
        Dim KeepReg As Registry = GlobalSettings.Registry
        GlobalSettings.Registry = New Registry(Database, ApplicationID.NotSet, Facility.Item(0).FacilityID, Station.StationID, User.Item(0).UserID)
        Dim v As Object
        ' Read by name with a default of "0", so a site that never had the setting migrates as
        ' "0". As in the 195 step, the value is taken before the priority change and saved again
        ' after it.
        v = Registry.GetSettingDBSafe("AddNumberSite", "0", Database) 'moved to absolute
        Registry.SaveSettingPriorityDB(RegKey.AddNumberSite, Registry.Priority.Absolute, Database)
        Registry.SaveSettingDBSafe("AddNumberSite", CStr(v), CStr(v), Database, False) 'just adds current value
        CurrentUser = Nothing
        CurrentFacility = Nothing
        GlobalSettings.Registry = KeepReg
    End Sub


    Sub UpgradeVersion198DataStructure(ByVal Database As Database)
        'add bank account reference to invoices
        Dim SQL As String
        ' Existing invoices receive 0. Nothing in this step assigns them a bank account.
        SQL = "ALTER TABLE Invoices ADD BankAccountID integer NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)
    End Sub

    Sub UpgradeVersion199DataStructure(ByVal Database As Database)
        'Add user reservations to facilities
        Dim SQL As String
        ' Existing facilities receive 0.
        SQL = "ALTER TABLE Facilities ADD AllowedUserID integer NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)
    End Sub

    Sub UpgradeVersion200DataStructure(ByVal Database As Database)
        'Add user reservations to price lists
        Dim SQL As String
        ' Existing price lists receive 0.
        SQL = "ALTER TABLE PriceLists ADD AllowedUserID integer NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)
    End Sub

    Sub UpgradeVersion201DataStructure(ByVal Database As Database)
        'Add transactional flag to restrictions
        Dim SQL As String
        ' Existing restrictions all receive the default 1, so every one of them becomes
        ' transactional.
        SQL = "ALTER TABLE Restrictions ADD TransactionalRestriction bit NOT NULL DEFAULT 1"
        Database.SQLNonQueryNoTimeout(SQL)
    End Sub

    Sub UpgradeVersion202DataStructure(ByVal Database As Database)
        'Expand location fields to allow for longer ports
        Dim SQL As String
        ' ALTER COLUMN must restate NOT NULL, because SQL Server otherwise applies the session's
        ' default nullability and the column may become nullable. The step fails if any row
        ' already holds NULL in one of these columns.
        SQL = "ALTER TABLE RestrictionRules ALTER COLUMN Location1 varchar(100) NOT NULL"
        Database.SQLNonQueryNoTimeout(SQL)
        SQL = "ALTER TABLE RestrictionRules ALTER COLUMN Location2 varchar(100) NOT NULL"
        Database.SQLNonQueryNoTimeout(SQL)
        SQL = "ALTER TABLE RestrictionRules ALTER COLUMN Location3 varchar(100) NOT NULL"
        Database.SQLNonQueryNoTimeout(SQL)
        SQL = "ALTER TABLE RestrictionRules ALTER COLUMN Location4 varchar(100) NOT NULL"
        Database.SQLNonQueryNoTimeout(SQL)
    End Sub

End Class
