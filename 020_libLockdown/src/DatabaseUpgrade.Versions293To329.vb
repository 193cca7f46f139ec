' Schema and data migration steps for a SQL Server database, kept in methods of the partial
' DatabaseUpgrade class named for versions 293 through 329. The DataStructure methods pass DDL
' text to Database.SQLNonQuery or SQLNonQueryNoTimeout. Most of them add NOT NULL columns with
' defaults, so existing rows are filled in place; two create new tables and two create indexes.
' The Data methods back-fill or reshape rows in one of three ways: plain UPDATE statements;
' loading business-object lists of users, transactions, accounts or entities, changing them and
' saving through DBUpdate; or writing settings through Globals.GlobalSettings.Registry. In
' versions 304 and 324 the data step uses columns that the same version's structure step creates,
' so that structure step has to run first.
Imports clDatabase
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip
Imports Newtonsoft.Json

Partial Public Class DatabaseUpgrade

#Region "Upgrade Functions"

    ''' <summary>
    ''' Because the column is NOT NULL with a default, SQL Server fills every existing Entities row
    ''' with the empty string as the column is added. The default constraint is unnamed, so the
    ''' server generates its name, and any later statement that drops it must look that name up
    ''' first.
    ''' </summary>
    Private Function UpgradeVersion293DataStructure(ByRef Database As Database)
        Dim Sql As String
        Sql = "ALTER TABLE Entities ADD PhoneOrderID varchar(20) NOT NULL DEFAULT ''"
        Database.SQLNonQuery(Sql)
    End Function

    ''' <summary>
    ''' Adds eleven columns to KioskTransactions, one statement each, every one NOT NULL with a
    ''' named default constraint, so existing kiosk rows get 0 or '' in each new column. SQL Server
    ''' raises an error when a column being added already exists, so this step expects none of the
    ''' eleven to be present.
    ''' </summary>
    Private Function UpgradeVersion294DataStructure(ByRef Database As Database)
        Dim Sql As String
        Sql = "ALTER TABLE KioskTransactions ADD OtherFee int NOT NULL CONSTRAINT DF_KioskTransactions_OtherFee DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE KioskTransactions ADD IsExported bit NOT NULL CONSTRAINT DF_KioskTransactions_IsExported DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE KioskTransactions ADD PhoneAccount varchar(50) NOT NULL CONSTRAINT DF_KioskTransactions_PhoneAccount DEFAULT ''"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE KioskTransactions ADD DepositorFirstName varchar(50) NOT NULL CONSTRAINT DF_KioskTransactions_DepositorFirstName DEFAULT ''"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE KioskTransactions ADD DepositorLastName varchar(50) NOT NULL CONSTRAINT DF_KioskTransactions_DepositorLastname DEFAULT ''"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE KioskTransactions ADD Address varchar(50) NOT NULL CONSTRAINT DF_KioskTransactions_Address DEFAULT ''"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE KioskTransactions ADD Address2 varchar(50) NOT NULL CONSTRAINT DF_KioskTransactions_Address2 DEFAULT ''"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE KioskTransactions ADD City varchar(50) NOT NULL CONSTRAINT DF_KioskTransactions_City DEFAULT ''"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE KioskTransactions ADD State varchar(20) NOT NULL CONSTRAINT DF_KioskTransactions_State DEFAULT ''"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE KioskTransactions ADD ZIP varchar(10) NOT NULL CONSTRAINT DF_KioskTransactions_ZIP DEFAULT ''"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE KioskTransactions ADD LastExportError varchar(500) NOT NULL CONSTRAINT DF_KioskTransactions_LastExportError DEFAULT ''"
        Database.SQLNonQuery(Sql)
    End Function

    ''' <summary>
    ''' Grants ResetPhonePins to each user in the AllUsers find who holds EditResidents as a
    ''' personal permission, tested through IsPersonalAllowed. Users without it are neither changed
    ''' nor saved. A matching user is saved by its own DBUpdate right after the flag is set.
    ''' </summary>
    Public Sub UpgradeVersion295Data(ByVal Database As Database)
        Dim Users As New UserList
        Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
        For Each u As User In Users
            If u.IsPersonalAllowed(User.UserAccessFlag.EditResidents) Then
                u.SetSecurity(User.UserAccessFlag.ResetPhonePins, True)
                u.DBUpdate()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Existing RestrictionLimits rows receive -1 in QtyOrders rather than 0, so every row that
    ''' predates this version reads back -1.
    ''' </summary>
    Private Function UpgradeVersion296DataStructure(ByRef Database As Database)
        Dim Sql As String
        Sql = "ALTER TABLE RestrictionLimits ADD QtyOrders int NOT NULL CONSTRAINT DF_RestrictionLimits_QTYOrders DEFAULT -1 "
        Database.SQLNonQuery(Sql)
    End Function

    Private Function UpgradeVersion297DataStructure(ByRef Database As Database)
        Dim Sql As String
        Sql = "ALTER TABLE Transactions ADD IsBankCleared bit NOT NULL CONSTRAINT DF_Transactions_IsBankCleared DEFAULT 0"
        Database.SQLNonQuery(Sql)
    End Function

    ''' <summary>
    ''' Both new TransactionDetails columns start at 0 for existing rows, through named default
    ''' constraints.
    ''' </summary>
    Private Function UpgradeVersion298DataStructure(ByRef Database As Database)
        Dim Sql As String
        Sql = "ALTER TABLE TransactionDetails ADD RefundedBondID int NOT NULL CONSTRAINT DF_TransactionDetails_RefundedBondID DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE TransactionDetails ADD BondRefundAmount int NOT NULL CONSTRAINT DF_TransactionDetails_BondRefundAmount DEFAULT 0"
        Database.SQLNonQuery(Sql)
    End Function

    ''' <summary>
    ''' Points every account found by account number 4606 at a single bank account ID, chosen from
    ''' the full bank-account list. If that list is empty, the ID used is 1.
    ''' </summary>
    Private Function UpgradeVersion299Data(ByRef Database As Database)
        Dim BankAccounts As New BankAccountList
        BankAccounts.DBFind(BankAccountList.DBFindEnum.All, 0)
        ' The list is filtered with the sort expression "BankAccountID DESC" over current rows
        ' before item 0 is read, so item 0 is expected to carry the highest BankAccountID.
        BankAccounts.ActivateFilter("", "BankAccountID DESC", DataViewRowState.CurrentRows)
        Dim NewBankAccount As Integer
        ' Example: with bank accounts 2, 5 and 9 present, NewBankAccount becomes 9. With no bank
        ' accounts it is set to 1.
        If BankAccounts.Count > 0 Then
            NewBankAccount = BankAccounts(0).BankAccountID
        Else : NewBankAccount = 1
        End If

        Dim Accounts As New AccountList
        ' Each matching account is changed and saved one at a time. If no account matches, nothing
        ' is written.
        Accounts.DBFindByEntityAcctNumber(True, Nothing, 4606L)
        For Each Acct As Account In Accounts
            Acct.BankAccountID = NewBankAccount
            Acct.DBUpdate()
        Next
    End Function

    Private Function UpgradeVersion300DataStructure(ByRef Database As Database)
        Dim Sql As String
        Sql = ""
        ' Existing bank accounts get 0 in ACHOnly. The default is unnamed, so its constraint name
        ' is generated by the server.
        Sql = "ALTER TABLE BankAccounts ADD ACHOnly bit NOT NULL DEFAULT 0"
        Database.SQLNonQuery(Sql)
    End Function

    Private Function UpgradeVersion301DataStructure(ByRef Database As Database)
        Dim Sql As String
        Sql = ""

        ' Existing TransactionDetails rows get the empty string in RemoteLoadTransID.
        Sql = "ALTER TABLE TransactionDetails ADD RemoteLoadTransID varchar(50) NOT NULL DEFAULT ''"
        Database.SQLNonQuery(Sql)
    End Function

    Private Function UpgradeVersion302DataStructure(ByRef Database As Database)
        Dim Sql As String
        Sql = ""

        Sql = "ALTER TABLE Entities ADD AllowMedSavingsBillCollect bit NOT NULL DEFAULT 0"
        Database.SQLNonQuery(Sql)
    End Function

    Private Function UpgradeVersion303DataStructure(ByRef Database As Database)
        Dim Sql As String
        Sql = ""

        ' Both new debt bounds start at -1 on existing RestrictionRules rows.
        Sql = "ALTER TABLE RestrictionRules ADD DebtMin integer NOT NULL DEFAULT -1"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE RestrictionRules ADD DebtMax integer NOT NULL DEFAULT -1"
        Database.SQLNonQuery(Sql)
    End Function

    Private Function UpgradeVersion304DataStructure(ByRef Database As Database)
        Dim Sql As String
        Sql = ""

        ' PhoneProviderID starts at 0 on every existing kiosk row. UpgradeVersion304Data then
        ' fills it for the prepaid-phone rows.
        Sql = "ALTER TABLE KioskTransactions ADD PhoneProviderID integer NOT NULL DEFAULT 0"
        Database.SQLNonQuery(Sql)
    End Function

    ''' <summary>
    ''' Moves the entity ID of prepaid-phone kiosk rows into the PhoneProviderID column added by
    ''' UpgradeVersion304DataStructure, then clears EntityID on the same rows. The TransactionType
    ''' enum values are concatenated into the WHERE clause as their numeric values.
    ''' </summary>
    Private Function UpgradeVersion304Data(ByRef Database As Database)
        Dim Sql As String
        Sql = "Update KioskTransactions SET PhoneProviderID = EntityID WHERE TransactionType = " & Transaction.TransactionType.PrepaidPhoneCredit & " OR TransactionType = " & Transaction.TransactionType.PrepaidPhoneDebit
        Database.SQLNonQuery(Sql)
        ' This must run after the copy above; in the other order both columns would end up 0.
        ' Example: a PrepaidPhoneDebit row with EntityID 12 first gets PhoneProviderID 12, then
        ' EntityID 0. Rows of other types keep their EntityID and the default PhoneProviderID of
        ' 0.
        Sql = "UPDATE KioskTransactions SET EntityID = 0 WHERE TransactionType = " & Transaction.TransactionType.PrepaidPhoneCredit & " OR TransactionType = " & Transaction.TransactionType.PrepaidPhoneDebit
        Database.SQLNonQuery(Sql)

    End Function

    ''' <summary>
    ''' Existing restriction rules get BillingFundID 0, while BillingPeriod and MaxBillAmount start
    ''' at -1.
    ''' </summary>
    Private Function UpgradeVersion305DataStructure(ByRef Database As Database)
        Dim Sql As String

        Sql = "ALTER TABLE RestrictionRules ADD BillingFundID int NOT NULL CONSTRAINT DF_RestrictionRules_BillingFundID DEFAULT 0"
        Database.SQLNonQuery(Sql)

        Sql = "ALTER TABLE RestrictionRules ADD BillingPeriod int NOT NULL CONSTRAINT DF_RestrictionRules_BillingPeriod DEFAULT -1"
        Database.SQLNonQuery(Sql)

        Sql = "ALTER TABLE RestrictionRules ADD MaxBillAmount int NOT NULL CONSTRAINT DF_RestrictionRules_MaxBillAmount DEFAULT -1"
        Database.SQLNonQuery(Sql)

    End Function

    ''' <summary>
    ''' The three new bill and bill-collect amount bounds all start at -1 on existing
    ''' RestrictionRules rows, through named default constraints.
    ''' </summary>
    Private Function UpgradeVersion306DataStructure(ByRef Database As Database)
        Dim Sql As String

        Sql = "ALTER TABLE RestrictionRules ADD MinBillAmount int NOT NULL CONSTRAINT DF_RestrictionRules_MinBillAmount DEFAULT -1"
        Database.SQLNonQuery(Sql)

        Sql = "ALTER TABLE RestrictionRules ADD MaxBillCollectAmount int NOT NULL CONSTRAINT DF_RestrictionRules_MaxBillCollectAmount DEFAULT -1"
        Database.SQLNonQuery(Sql)

        Sql = "ALTER TABLE RestrictionRules ADD MinBillCollectAmount int NOT NULL CONSTRAINT DF_RestrictionRules_MinBillCollectAmount DEFAULT -1"
        Database.SQLNonQuery(Sql)

    End Function

    ''' <summary>
    ''' Existing AutoTransactions rows get TagID 0.
    ''' </summary>
    Private Function UpgradeVersion307DataStructure(ByRef Database As Database)
        Dim Sql As String

        Sql = "ALTER TABLE AutoTransactions ADD TagID int NOT NULL CONSTRAINT DF_AutoTransactions_TagID DEFAULT 0"
        Database.SQLNonQuery(Sql)

    End Function

    ''' <summary>
    ''' Loads the bills from the AllTaggedOrigBills find and passes each bill's own current Tag back
    ''' into UpdateTag with True. Whatever changes this makes happens inside UpdateTag, one bill at
    ''' a time.
    ''' </summary>
    Private Sub UpgradeVersion308Data(ByRef Database As Database)
        Dim Bills As New TransactionList
        ' no tag date will return recent bill info
        Bills.DBFind(True, TransactionList.DBFindEnum.AllTaggedOrigBills, 0)
        For Each b As Transaction In Bills
            b.UpdateTag(b.Tag, True)
        Next
    End Sub

    Private Function UpgradeVersion309DataStructure(ByRef database As Database)
        Dim SQL As String
        ' FinancialInterfaces gets an identity key starting at 1, a Guid, a type code, a creation
        ' date, a completion flag, and the transaction and entity IDs. No column has a default, so
        ' every insert must supply all columns except the identity. vbTab only adds whitespace to
        ' the statement text.
        SQL = "CREATE TABLE [dbo].[FinancialInterfaces](" & _
                "[FinancialInterfacesID] [int] IDENTITY(1,1) NOT NULL," & _
                "[Guid] [uniqueidentifier] NOT NULL," & _
                "[Type] [int] NOT NULL," & _
                "[DateCreated] [datetime] NOT NULL," & _
                "[IsComplete] [bit] NOT NULL," & _
                "[TransactionID] [int] NOT NULL," & _
                "[EntityID] [int] NOT NULL," & _
                 "CONSTRAINT [PK_FinancialInterfaces] PRIMARY KEY CLUSTERED " & _
                "(" & _
                    vbTab & "[FinancialInterfacesID] ASC" & _
                ")" & _
                 ")"
        database.SQLNonQueryNoTimeout(SQL)

        ' The nonclustered index on IsComplete names the table created just above, so it must
        ' follow that CREATE TABLE.
        SQL = "CREATE NONCLUSTERED INDEX [IX_FinancialInterfaces_IsComplete] ON [dbo].[FinancialInterfaces] " & _
            "(" & _
                vbTab & "[IsComplete] ASC" & _
            ")"
        database.SQLNonQueryNoTimeout(SQL)

        ' Each FinancialInterfaceDetails row records one attempt: its date, a response of up to
        ' 2500 characters, and a success flag. It refers to its parent through
        ' FinancialInterfaceID. No foreign key is declared, so the database does not check that
        ' link, and deleting a parent leaves its detail rows in place.
        SQL = "CREATE TABLE [dbo].[FinancialInterfaceDetails](" & _
                "[FinancialInterfaceDetailID] [int] IDENTITY(1,1) NOT NULL," & _
                "[FinancialInterfaceID] [int] NOT NULL," & _
                "[AttemptDate] [datetime] NOT NULL," & _
                "[Response] [varchar](2500) NOT NULL," & _
                "[Success] [bit] NOT NULL," & _
                "CONSTRAINT [PK_FinancialInterfaceDetails] PRIMARY KEY CLUSTERED " & _
                "(" & _
                    vbTab & "[FinancialInterfaceDetailID] ASC" & _
                ")" & _
                ")"
        database.SQLNonQueryNoTimeout(SQL)

    End Function

    ''' <summary>
    ''' Follows the same pattern as version 295, but for ResidentIDEditing, and runs over the wider
    ''' AllUsersAndGroupsPlusInternal find instead of AllUsers.
    ''' </summary>
    Public Sub UpgradeVersion310Data(ByRef Database As Database)
        Dim Users As New UserList
        Users.DBFind(UserList.DBFindEnum.AllUsersAndGroupsPlusInternal, 0)
        For Each u As User In Users
            If u.IsPersonalAllowed(User.UserAccessFlag.EditResidents) Then
                u.SetSecurity(User.UserAccessFlag.ResidentIDEditing, True)
                u.DBUpdate()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reassigns petty-cash count-error transactions and their voids to the entity ID held in
    ''' Globals.GlobalSettings.UserOptions.OverShortEntityID. That value is read from the global
    ''' settings, not from the Database argument, so whatever is loaded there is applied to every
    ''' matched transaction.
    ''' </summary>
    Public Sub UpgradeVersion311Data(ByRef Database As Database)
        Dim Trans As New TransactionList
        Trans.DBFind(True, TransactionList.DBFindEnum.ByTypeNoVoids, Transaction.TransactionType.PettyCashCountError)
        ' The second find passes False where the first passes True, and it searches the void type.
        ' The loop then updates every transaction the list holds after both calls.
        Trans.DBFind(False, TransactionList.DBFindEnum.ByTypeNoVoids, Transaction.TransactionType.PettyCashCountErrorVoid)
        For Each t As Transaction In Trans
            ' Each transaction is saved separately with its own DBUpdate.
            t.PrimaryEntityID = Globals.GlobalSettings.UserOptions.OverShortEntityID
            t.DBUpdate()
        Next
    End Sub

    ''' <summary>
    ''' Existing Entities rows get the empty string in OPUSID.
    ''' </summary>
    Private Function UpgradeVersion312DataStructure(ByRef Database As Database)
        Dim Sql As String
        Sql = "ALTER TABLE Entities ADD OPUSID varchar(20) NOT NULL DEFAULT ''"
        Database.SQLNonQuery(Sql)
    End Function

    Private Function UpgradeVersion313DataStructure(ByRef Database As Database)
        Dim Sql As String

        ' fields for print check routing numbers
        Sql = "ALTER TABLE BankAccounts ADD Routing varchar(9) NOT NULL CONSTRAINT DF_BankAccounts_Routing DEFAULT ''"
        Database.SQLNonQuery(Sql)

        ' fields for print check facility limit information
        Sql = "ALTER TABLE BankAccounts ADD FacilityCheckPrintInfo varchar(200) NOT NULL CONSTRAINT DF_BankAccounts_FacilityCheckPrintInfo DEFAULT ''"
        Database.SQLNonQuery(Sql)

        ' fields for printing bank information
        Sql = "ALTER TABLE BankAccounts ADD BankCheckPrintInfo varchar(200) NOT NULL CONSTRAINT DF_BandAccounts_BankCheckPrintInfo DEFAULT ''"
        Database.SQLNonQuery(Sql)

        'fields for MICR line account text on print checks
        Sql = "ALTER TABLE BankAccounts ADD MicrAccount varchar(30) NOT NULL CONSTRAINT DF_BankAccounts_MicrAccount DEFAULT ''"
        Database.SQLNonQuery(Sql)
    End Function
    ''' <summary>
    ''' Stores one X setting and one Y setting for each of five check-printing labels, through the
    ''' registry object and the Database passed in. Every value is a fraction between 0 and 1, and
    ''' the three Micr labels share a single Y value.
    ''' </summary>
    Private Sub UpgradeVersion313Data(ByRef Database As Database)
        ' put the MICR print layout on the printing check settings
        Globals.GlobalSettings.Registry.SaveSettingDB("ChkXlblMicrCheckNum", 0.15625, Database, True)
        Globals.GlobalSettings.Registry.SaveSettingDB("ChkYlblMicrCheckNum", 0.287037037037037, Database, True)

        Globals.GlobalSettings.Registry.SaveSettingDB("ChkXlblMicrAccount", 0.518229166666667, Database, True)
        Globals.GlobalSettings.Registry.SaveSettingDB("ChkYlblMicrAccount", 0.287037037037037, Database, True)

        Globals.GlobalSettings.Registry.SaveSettingDB("ChkXlblMicrRouting", 0.3046875, Database, True)
        Globals.GlobalSettings.Registry.SaveSettingDB("ChkYlblMicrRouting", 0.287037037037037, Database, True)

        Globals.GlobalSettings.Registry.SaveSettingDB("ChkXtxtBankInfo", 0.546875, Database, True)
        Globals.GlobalSettings.Registry.SaveSettingDB("ChkYtxtBankInfo", 0.00462962962962963, Database, True)

        Globals.GlobalSettings.Registry.SaveSettingDB("ChkXtxtAccountInfo", 0.104166666666667, Database, True)
        Globals.GlobalSettings.Registry.SaveSettingDB("ChkYtxtAccountInfo", 0.00462962962962963, Database, True)
    End Sub

    Private Function UpgradeVersion314DataStructure(ByRef Database As Database)
        Dim Sql As String
        Sql = "ALTER TABLE Restrictions ADD NoCommunication bit NOT NULL CONSTRAINT DF_Restrictions_NoCommunication DEFAULT 0"
        Database.SQLNonQuery(Sql)
    End Function
    Private Function UpgradeVersion315DataStructure(ByRef database As Database)
        Dim Sql As String
        Sql = "ALTER TABLE Entities ADD CollectOnlyWhileClosed bit NOT NULL CONSTRAINT DF_Entities_CollectOnlyWhileClosed DEFAULT 0"
        database.SQLNonQuery(Sql)
    End Function
    ''' <summary>
    ''' Adds a second banking fee and its fund to cash drawers, a commission percent to invoices, a
    ''' commission-exempt amount to invoice lines and a second banking fee to transaction details.
    ''' Each column starts at 0 on existing rows.
    ''' </summary>
    Private Function UpgradeVersion316DataStructure(ByRef Database As Database)
        Dim Sql As String
        Sql = "ALTER TABLE CashDrawers ADD SecondBankingFee int NOT NULL CONSTRAINT DF_CashDrawers_SecondBankingFee DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE CashDrawers ADD SecondBankingFeeFundID int NOT NULL CONSTRAINT DF_CashDrawers_SecondBankingFeeFundID DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE Invoices ADD CommissionPercent int NOT NULL CONSTRAINT DF_Invoices_CommissionPercent DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE InvoiceDetails ADD CommissionExemptAmount int NOT NULL CONSTRAINT DF_InvoiceDetails_CommissionExemptAmount DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE TransactionDetails ADD SecondBankingFee int NOT NULL CONSTRAINT DF_TransactionDetails_SecondBankingFee DEFAULT 0"
        Database.SQLNonQuery(Sql)
    End Function
    Private Function UpgradeVersion317DataStructure(ByRef Database As Database)
        Dim Sql As String
        ' BookingID is varchar, but its default is the literal 0. SQL Server converts that to the
        ' string '0', so existing rows hold '0' rather than an empty string.
        Sql = "ALTER TABLE TransactionDetails ADD BookingID varchar(20) NOT NULL CONSTRAINT DF_TransactionDetails_BookingID DEFAULT 0"
        Database.SQLNonQuery(Sql)

        ' The index needs the BookingID column above to exist, so these two statements cannot be
        ' swapped. ON [PRIMARY] places the index on the primary filegroup.
        Sql = "CREATE INDEX [IX_TransBookingID] ON [dbo].[TransactionDetails]([BookingID]) ON [PRIMARY]"
        Database.SQLNonQuery(Sql)
    End Function
    Private Function UpgradeVersion318DataStructure(ByRef Database As Database)
        Dim Sql As String
        Sql = "ALTER TABLE Entities ADD AllowNegativeCashDisbursements bit NOT NULL DEFAULT 0"
        Database.SQLNonQuery(Sql)
    End Function
    ''' <summary>
    ''' Four auto-billing columns on Restrictions: fund, amount, comment and frequency. All are 0 or
    ''' '' on existing rows, and their default constraints get server-generated names.
    ''' </summary>
    Private Function UpgradeVersion319DataStructure(ByRef Database As Database)
        Dim Sql As String
        Sql = "ALTER TABLE Restrictions ADD AutoBillingFundID int NOT NULL DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE Restrictions ADD AutoBillingFundAmount int NOT NULL DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE Restrictions ADD AutoBillingFundComment varchar(100) NOT NULL DEFAULT ''"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE Restrictions ADD AutoBillingFundFrequency int NOT NULL DEFAULT 0"
        Database.SQLNonQuery(Sql)
    End Function
    ''' <summary>
    ''' Existing Preorders rows receive the literal default in both DateCreated and DateUpdated and
    ''' 0 in UserUpdated. Every preorder created before this version therefore shows the same
    ''' DateCreated.
    ''' </summary>
    Private Function UpgradeVersion320DataStructure(ByRef Database As Database)
        Dim Sql As String
        Sql = "ALTER TABLE Preorders ADD DateCreated datetime NOT NULL CONSTRAINT DF_Preorders_DateCreated DEFAULT '1/1/1900 12:00:00 AM'"
        Database.SQLNonQuery(Sql)

        Sql = "ALTER TABLE Preorders ADD DateUpdated datetime NOT NULL CONSTRAINT DF_Preorders_DateUpdated DEFAULT '1/1/1900 12:00:00 AM'"
        Database.SQLNonQuery(Sql)

        Sql = "ALTER TABLE Preorders ADD UserUpdated int NOT NULL CONSTRAINT DF_Preorders_UserUpdated DEFAULT 0"
        Database.SQLNonQuery(Sql)
    End Function
    ''' <summary>
    ''' Splits four permissions into onsite and offsite variants. A user holding OrderEntry,
    ''' OrderPost, CreditEntry or CreditPost personally is given both the Offsite and the Onsite
    ''' flag for that permission, and the original flag is never cleared.
    ''' </summary>
    Private Function UpgradeVersion320Data(ByRef Database As Database)
        Dim Users As New UserList
        Users.DBFind(UserList.DBFindEnum.AllUsersAndGroupsPlusInternal, 0)
        Dim Changed As Boolean
        For Each u As User In Users
            ' Changed is reset for each user, so DBUpdate runs at most once per user, and only
            ' when at least one check matched. Example: a user with OrderEntry and CreditPost gets
            ' four new flags and one save; a user with none of the four gets no save.
            Changed = False
            If u.IsPersonalAllowed(User.UserAccessFlag.OrderEntry) Then
                u.SetSecurity(User.UserAccessFlag.OffsiteOrderEntry, True)
                u.SetSecurity(User.UserAccessFlag.OnsiteOrderEntry, True)
                Changed = True
            End If
            If u.IsPersonalAllowed(User.UserAccessFlag.OrderPost) Then
                u.SetSecurity(User.UserAccessFlag.OffsiteOrderPost, True)
                u.SetSecurity(User.UserAccessFlag.OnsiteOrderPost, True)
                Changed = True
            End If
            If u.IsPersonalAllowed(User.UserAccessFlag.CreditEntry) Then
                u.SetSecurity(User.UserAccessFlag.OffsiteCreditEntry, True)
                u.SetSecurity(User.UserAccessFlag.OnsiteCreditEntry, True)
                Changed = True
            End If
            If u.IsPersonalAllowed(User.UserAccessFlag.CreditPost) Then
                u.SetSecurity(User.UserAccessFlag.OffsiteCreditPost, True)
                u.SetSecurity(User.UserAccessFlag.OnsiteCreditPost, True)
                Changed = True
            End If
            If Changed Then u.DBUpdate()
        Next
    End Function
    ''' <summary>
    ''' Stores both credit-card settings as the strings shown, not as numbers, through the same
    ''' registry call that version 313 uses for the check layout.
    ''' </summary>
    Private Function UpgradeVersion321Data(ByRef Database As Database)
        Globals.GlobalSettings.Registry.SaveSettingDB("CreditCardPercent", "0.1", Database, True)
        Globals.GlobalSettings.Registry.SaveSettingDB("CreditCardMinimum", "250", Database, True)
    End Function

    ''' <summary>
    ''' Both second-bond-fee columns start at 0 on existing TransactionDetails rows.
    ''' </summary>
    Private Function UpgradeVersion322DataStructure(ByRef Database As Database)
        Dim Sql As String
        Sql = "ALTER TABLE TransactionDetails ADD SecondBondFeeAmount int NOT NULL CONSTRAINT DF_TransactionDetails_SecondBondFeeAmount DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE TransactionDetails ADD SecondBondFeeCollected int NOT NULL CONSTRAINT DF_TransactionDetails_SecondBondFeeCollected DEFAULT 0"
        Database.SQLNonQuery(Sql)
    End Function
    Private Function UpgradeVersion323DataStructure(ByRef Database As Database)
        Dim Sql As String
        ' Unlike most bit columns in this file, this one defaults to 1, so every existing entity
        ' starts with the flag set.
        Sql = "ALTER TABLE Entities ADD OldDebtWriteOffEnabled bit NOT NULL CONSTRAINT DF_Entities_OldDebtWriteOffEnabled DEFAULT 1"
        Database.SQLNonQuery(Sql)
    End Function
    Private Function UpgradeVersion324DataStructure(ByRef Database As Database)
        Dim Sql As String

        ' add second and third tax collection funds
        Sql = "ALTER TABLE ProductPricing ADD TaxRate2 int NOT NULL CONSTRAINT DF_ProductPricing_TaxRate2 DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE ProductPricing ADD TaxRate3 int NOT NULL CONSTRAINT DF_ProductPricing_TaxRate3 DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE ProductPricing ADD TaxRate4 int NOT NULL CONSTRAINT DF_ProductPricing_TaxRate4 DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE ProductPricing ADD IsTaxable2 bit NOT NULL CONSTRAINT DF_ProductPricing_IsTaxable2 DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE ProductPricing ADD IsTaxable3 bit NOT NULL CONSTRAINT DF_ProductPricing_IsTaxable3 DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE ProductPricing ADD IsTaxable4 bit NOT NULL CONSTRAINT DF_ProductPricing_IsTaxable4 DEFAULT 0"
        Database.SQLNonQuery(Sql)

        ' InvoiceDetails and InventoryDetails get both rates and amounts for taxes 2 to 4, while
        ' CustomerDetails below gets only the rates.
        Sql = "ALTER TABLE InvoiceDetails ADD TaxRate2 int NOT NULL CONSTRAINT DF_InvoiceDetails_TaxRate2 DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE InvoiceDetails ADD TaxRate3 int NOT NULL CONSTRAINT DF_InvoiceDetails_TaxRate3 DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE InvoiceDetails ADD TaxRate4 int NOT NULL CONSTRAINT DF_InvoiceDetails_TaxRate4 DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE InvoiceDetails ADD TaxAmount2 int NOT NULL CONSTRAINT DF_InvoiceDetails_TaxAmount2 DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE InvoiceDetails ADD TaxAmount3 int NOT NULL CONSTRAINT DF_InvoiceDetails_TaxAmount3 DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE InvoiceDetails ADD TaxAmount4 int NOT NULL CONSTRAINT DF_InvoiceDetails_TaxAmount4 DEFAULT 0"
        Database.SQLNonQuery(Sql)

        Sql = "ALTER TABLE CustomerDetails ADD TaxRate2 int NOT NULL CONSTRAINT DF_CustomerDetails_TaxRate2 DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE CustomerDetails ADD TaxRate3 int NOT NULL CONSTRAINT DF_CustomerDetails_TaxRate3 DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE CustomerDetails ADD TaxRate4 int NOT NULL CONSTRAINT DF_CustomerDetails_TaxRate4 DEFAULT 0"
        Database.SQLNonQuery(Sql)

        Sql = "ALTER TABLE InventoryDetails ADD TaxRate2 int NOT NULL CONSTRAINT DF_InventoryDetails_TaxRate2 DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE InventoryDetails ADD TaxRate3 int NOT NULL CONSTRAINT DF_InventoryDetails_TaxRate3 DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE InventoryDetails ADD TaxRate4 int NOT NULL CONSTRAINT DF_InventoryDetails_TaxRate4 DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE InventoryDetails ADD TaxAmount2 int NOT NULL CONSTRAINT DF_InventoryDetails_TaxAmount2 DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE InventoryDetails ADD TaxAmount3 int NOT NULL CONSTRAINT DF_InventoryDetails_TaxAmount3 DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE InventoryDetails ADD TaxAmount4 int NOT NULL CONSTRAINT DF_InventoryDetails_TaxAmount4 DEFAULT 0"
        Database.SQLNonQuery(Sql)

        ' add collection fund to entity records
        Sql = "ALTER TABLE Entities ADD Tax2CollectionFundID int NOT NULL CONSTRAINT DF_Entities_Tax2CollectionFundID DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE Entities ADD Tax3CollectionFundID int NOT NULL CONSTRAINT DF_Entities_Tax3CollectionFundID DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE Entities ADD Tax4CollectionFundID int NOT NULL CONSTRAINT DF_Entities_Tax4CollectionFundID DEFAULT 0"
        Database.SQLNonQuery(Sql)

        ' add tax fields at invoice level
        Sql = "ALTER TABLE Invoices ADD TaxAmount2 int NOT NULL CONSTRAINT DF_Invoices_TaxAmount2 DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE Invoices ADD TaxAmount3 int NOT NULL CONSTRAINT DF_Invoices_TaxAmount3 DEFAULT 0"
        Database.SQLNonQuery(Sql)
        Sql = "ALTER TABLE Invoices ADD TaxAmount4 int NOT NULL CONSTRAINT DF_Invoices_TaxAmount4 DEFAULT 0"
        Database.SQLNonQuery(Sql)

    End Function
    ''' <summary>
    ''' Copies the default sale entity's TaxCollectionFundID into the three new fund columns from
    ''' version 324's structure step, so that entity starts with all four fund IDs equal. Only the
    ''' entity whose ID is in UserOptions.DefaultSaleEntityID is touched; if the find returns
    ''' nothing, nothing is saved, and every other entity keeps the default of 0.
    ''' </summary>
    Private Function UpgradeVersion324Data(ByRef Database As Database)
        Dim Entities As New FinancialEntityList
        Entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Globals.GlobalSettings.UserOptions.DefaultSaleEntityID)
        If Entities.Count > 0 Then
            Entities.Item(0).Tax2CollectionFundID = Entities.Item(0).TaxCollectionFundID
            Entities.Item(0).Tax3CollectionFundID = Entities.Item(0).TaxCollectionFundID
            Entities.Item(0).Tax4CollectionFundID = Entities.Item(0).TaxCollectionFundID
            ' The save goes through the list's DBUpdate, not through the item.
            Entities.DBUpdate()
        End If
    End Function

    ''' <summary>
    ''' From this version on each statement runs through SQLNonQueryNoTimeout rather than
    ''' SQLNonQuery. Existing AutoTransactions rows get the literal default date in DateDisabled.
    ''' </summary>
    Private Sub UpgradeVersion325DataStructure(ByRef Database As Database)
        Dim SQL As String
        SQL = "ALTER TABLE AutoTransactions ADD DateDisabled datetime NOT NULL DEFAULT '1/1/1900'"
        Database.SQLNonQueryNoTimeout(SQL)
    End Sub
    Private Sub UpgradeVersion326DataStructure(ByRef Database As Database)
        Dim SQL As String
        ' Existing CustomerDetails rows get 1 in SpanishNameOnReceipt.
        SQL = "ALTER TABLE CustomerDetails ADD SpanishNameOnReceipt bit not null default 1"
        Database.SQLNonQueryNoTimeout(SQL)
    End Sub
    Private Sub UpgradeVersion327DataStructure(ByRef Database As Database)
        Dim SQL As String
        ' EntityHistory gains a PIN-change flag and a Pin number, both 0 on existing history rows,
        ' added in that order.
        SQL = "ALTER TABLE EntityHistory ADD IsPinChange bit not null default 0"
        Database.SQLNonQueryNoTimeout(SQL)
        SQL = "ALTER TABLE EntityHistory ADD Pin int not null default 0"
        Database.SQLNonQueryNoTimeout(SQL)
    End Sub
    Private Sub UpgradeVersion328DataStructure(ByRef Database As Database)
        Dim SQL As String
        ' Existing entities get 0 in IsLANDAVELActive.
        SQL = "ALTER TABLE Entities ADD IsLANDAVELActive bit not null default 0"
        Database.SQLNonQueryNoTimeout(SQL)
    End Sub
    Private Sub UpgradeVersion329DataStructure(ByRef Database As Database)
        Dim SQL As String
        ' TotalAmount and ProcessingMethod both start at 0 on existing AutoTransactions rows,
        ' through named default constraints.
        SQL = "ALTER TABLE AutoTransactions ADD TotalAmount int NOT NULL CONSTRAINT DF_AutoTransactions_TotalAmount DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)
        SQL = "ALTER TABLE AutoTransactions ADD ProcessingMethod int NOT NULL CONSTRAINT DF_AutoTransactions_ProcessingMethod DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)
    End Sub
#End Region

End Class
