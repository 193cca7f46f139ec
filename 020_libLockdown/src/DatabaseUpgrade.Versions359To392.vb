' Adds the upgrade steps for versions 359 to 392 to the partial DatabaseUpgrade class. The
' DataStructure methods build DDL strings and send them to the database through
' SQLNonQueryNoTimeout. The Data methods rework existing rows or settings, mostly through the
' application's list and entity objects, and some through raw UPDATE or DELETE statements. Several
' Data steps need columns that a DataStructure step adds, so that structure step must have run
' first; for example, the 362 Data step writes NextDueDate, which the 362 DataStructure step adds.
' Some Data steps also write GlobalSettings.CurrentUser or GlobalSettings.UserOptions, which are
' shared with the rest of the program.
Option Strict Off
Option Explicit On
Imports clUtility.modUtilities
Imports clDatabase.modDatabase
Imports clUtility

Partial Public Class DatabaseUpgrade
#Region "UPGRADE DATA STRUCTURE CODE"
    ''' <summary>
    ''' Adds a scheduled payment date to transaction details and indexes RemittanceTransID. The
    ''' default has a name, so a later step can drop it by that name, as the 364 step does for
    ''' AutoTransactions.
    ''' </summary>
    Private Sub UpgradeVersion359DataStructure(ByRef Database As [clDatabase].Database)
        Dim Query As String = ""

        ' A NOT NULL column needs the DEFAULT when the table already holds rows, and every
        ' existing row gets 1/1/1900, the same date the 359 data step tests for.
        Query = "ALTER TABLE TransactionDetails ADD ScheduledPaymentDate DATETIME NOT NULL CONSTRAINT DF_TransactionDetails_ScheduledPaymentDate DEFAULT '1/1/1900'"
        Database.SQLNonQueryNoTimeout(Query)

        ' The tab inside the column list is only whitespace to SQL Server; the nonclustered index
        ' serves lookups and joins on RemittanceTransID.
        Query = "CREATE NONCLUSTERED INDEX [IX_TransactionDetails_RemittanceTransID] ON [dbo].[TransactionDetails] (" & _
                vbTab & "[RemittanceTransID] ASC)"
        Database.SQLNonQueryNoTimeout(Query)

    End Sub

#End Region

#Region "UPGRADE DATA CODE"
    Private Sub UpgradeVersion359Data(ByRef Database As [clDatabase].Database)
        Dim objUsers As New UserList
        Dim dtRemDate As Date
        ' Makes the first internal user found the current user, so the option writes and
        ' FixTaggedTransactions below run with a user set; it is reset to Nothing at the end.
        objUsers.DBFind(UserList.DBFindEnum.InternalUsers)
        GlobalSettings.CurrentUser = objUsers.Item(0)


        ' A LastTagRemittance of 1/1/1900 is replaced with the current date. Any other value goes
        ' through the month-end check below.
        If GlobalSettings.UserOptions.LastTagRemittance = New Date(1900, 1, 1) Then
            GlobalSettings.UserOptions.LastTagRemittance = DateNow()
        Else
            dtRemDate = GlobalSettings.UserOptions.LastTagRemittance
            ' A date that is not the last day of its month moves to the last day of the previous
            ' month. For example, 15 March 2020 becomes 15 February 2020 after AddMonths(-1), and
            ' then 29 February 2020 through DaysInMonth(2020, 2). A date such as 31 March already
            ' passes this check and stays as it is.
            If dtRemDate.Day <> Date.DaysInMonth(dtRemDate.Year, dtRemDate.Month) Then
                'move it back a month
                dtRemDate = dtRemDate.AddMonths(-1)
                'and set it to the last day of that month
                dtRemDate = New Date(dtRemDate.Year, dtRemDate.Month, Date.DaysInMonth(dtRemDate.Year, dtRemDate.Month))
                GlobalSettings.UserOptions.LastTagRemittance = dtRemDate
            End If
        End If

        ' Runs after LastTagRemittance has been adjusted and while the internal user is still
        ' current.
        TransactionList.FixTaggedTransactions()

        GlobalSettings.CurrentUser = Nothing

    End Sub
#End Region

    ''' <summary>
    ''' The default here has no name, so SQL Server generates one, unlike the DF_ names given
    ''' elsewhere in this file.
    ''' </summary>
    Private Sub UpgradeVersion360DataStructure(ByRef Database As [clDatabase].Database)
        Dim Query As String = ""

        Query = "ALTER TABLE Entities ADD WriteOffReleaseDebt bit not null default 0"
        Database.SQLNonQueryNoTimeout(Query)

    End Sub

    ''' <summary>
    ''' Records when a restriction assignment was removed and by whom; existing rows get 1/1/1900
    ''' and 0.
    ''' </summary>
    Private Sub UpgradeVersion361DataStructure(ByRef Database As [clDatabase].Database)
        Dim Query As String = ""

        Query = "ALTER TABLE RestrictionAssignments ADD RemovedOn datetime NOT NULL DEFAULT '1/1/1900'"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE RestrictionAssignments ADD RemovedByUserID int NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(Query)

    End Sub

    Private Sub UpgradeVersion362DataStructure(ByRef Database As [clDatabase].Database)
        Dim Query As String = ""

        Query = "ALTER TABLE PaymentPlans ADD NextDueDate datetime not null default '1/1/1900'"
        Database.SQLNonQueryNoTimeout(Query)

    End Sub

    ''' <summary>
    ''' Copies each plan's start date into NextDueDate, which the 362 structure step adds, and saves
    ''' each plan with its own DBUpdate.
    ''' </summary>
    Private Sub UpgradeVersion362Data(ByRef Database As [clDatabase].Database)
        Dim objPaymentPlanList As New PaymentPlanList
        Dim objPaymentPlan As PaymentPlan

        objPaymentPlanList.DBFind(True, PaymentPlanList.DBFindEnum.All)

        For Each objPaymentPlan In objPaymentPlanList
            objPaymentPlan.NextDueDate = objPaymentPlan.DatePlanStart
            objPaymentPlan.DBUpdate()
        Next


    End Sub

    ''' <summary>
    ''' Adds four Entities columns with named defaults: existing rows get 0 for AssignedUserID and
    ''' empty strings for the three text columns.
    ''' </summary>
    Private Sub UpgradeVersion363DataStructure(ByRef Database As [clDatabase].Database)
        Dim Query As String = ""

        Query = "ALTER TABLE Entities ADD AssignedUserID int NOT NULL CONSTRAINT DF_Entities_AssignedUserID DEFAULT 0"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE Entities ADD Jurisdiction varchar(100) NOT NULL CONSTRAINT DF_Entities_Jurisdiction DEFAULT ''"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE Entities ADD EMType varchar(100) NOT NULL CONSTRAINT DF_Entities_EMType DEFAULT ''"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE Entities ADD District varchar(100) NOT NULL CONSTRAINT DF_Entities_District DEFAULT ''"
        Database.SQLNonQueryNoTimeout(Query)

    End Sub

    ''' <summary>
    ''' These checks use IsPersonalAllowed, whereas the 367 step uses IsAllowed. All the changes are
    ''' held on the user objects and saved together by the one list DBUpdate at the end.
    ''' </summary>
    Private Sub UpgradeVersion363Data(ByRef Database As [clDatabase].Database)
        Dim objUsers As New UserList
        Dim objUser As User

        objUsers.DBFind(UserList.DBFindEnum.AllUsersAndGroups)
        For Each objUser In objUsers
            ' ViewElectronicMonitoring is written for every user, so anyone without
            ' ResidentReports is set to False rather than left unchanged.
            objUser.SetSecurity(User.UserAccessFlag.ViewElectronicMonitoring, objUser.IsPersonalAllowed(User.UserAccessFlag.ResidentReports))
            ' Only admins and managers get the two edit rights; everyone else keeps their current
            ' value for them.
            If objUser.IsPersonalAllowed(User.UserAccessFlag.IsAdmin) OrElse objUser.IsPersonalAllowed(User.UserAccessFlag.IsManager) Then
                objUser.SetSecurity(User.UserAccessFlag.EditElectronicMonitoring, True)
                objUser.SetSecurity(User.UserAccessFlag.EditInmateUserAssignments, True)
            End If
        Next

        objUsers.DBUpdate()
    End Sub

    ''' <summary>
    ''' SQL Server allows only one default constraint per column, so the named PeriodLength default
    ''' must be dropped before it is re-created with the value 1.
    ''' </summary>
    Private Sub UpgradeVersion364DataStructure(ByRef Database As [clDatabase].Database)
        Dim Query As String = ""

        Query = "ALTER TABLE dbo.AutoTransactions DROP CONSTRAINT DF_AutoTransactions_PeriodLength"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE dbo.AutoTransactions ADD CONSTRAINT" & vbTab & "DF_AutoTransactions_PeriodLength DEFAULT 1 FOR PeriodLength"
        Database.SQLNonQueryNoTimeout(Query)
    End Sub

    ''' <summary>
    ''' Queries by ByPeriodTypeAndLength with the arguments 0, 0 for four period types. The rows
    ''' found get PeriodLength 2 for BiWeekly and 1 for Weekly, Daily and Monthly, and each row is
    ''' saved separately. No other period type is queried, and the same list object is reused for
    ''' each query.
    ''' </summary>
    Private Sub UpgradeVersion364Data(ByRef Database As [clDatabase].Database)
        Dim objTransList As New AutoTransactionList
        Dim objTrans As AutoTransaction

        objTransList.DBFind(AutoTransactionList.DBFindEnum.ByPeriodTypeAndLength, AutoTransaction.PeriodTypeEnum.BiWeekly, 0, 0)
        For Each objTrans In objTransList
            objTrans.PeriodLength = 2
            objTrans.DBUpdate()
        Next

        objTransList.DBFind(AutoTransactionList.DBFindEnum.ByPeriodTypeAndLength, AutoTransaction.PeriodTypeEnum.Weekly, 0, 0)
        For Each objTrans In objTransList
            objTrans.PeriodLength = 1
            objTrans.DBUpdate()
        Next

        objTransList.DBFind(AutoTransactionList.DBFindEnum.ByPeriodTypeAndLength, AutoTransaction.PeriodTypeEnum.Daily, 0, 0)
        For Each objTrans In objTransList
            objTrans.PeriodLength = 1
            objTrans.DBUpdate()
        Next

        objTransList.DBFind(AutoTransactionList.DBFindEnum.ByPeriodTypeAndLength, AutoTransaction.PeriodTypeEnum.Monthly, 0, 0)
        For Each objTrans In objTransList
            objTrans.PeriodLength = 1
            objTrans.DBUpdate()
        Next
    End Sub

    ''' <summary>
    ''' Grants AutoTransactionWaivers to personal admins and managers; other users are left
    ''' unchanged. All changes are saved by the single list DBUpdate.
    ''' </summary>
    Private Sub UpgradeVersion365Data(ByRef Database As [clDatabase].Database)
        Dim objUsers As New UserList
        Dim objUser As User

        objUsers.DBFind(UserList.DBFindEnum.AllUsersAndGroups)
        For Each objUser In objUsers
            If objUser.IsPersonalAllowed(User.UserAccessFlag.IsAdmin) OrElse objUser.IsPersonalAllowed(User.UserAccessFlag.IsManager) Then
                objUser.SetSecurity(User.UserAccessFlag.AutoTransactionWaivers, True)
            End If
        Next

        objUsers.DBUpdate()
    End Sub

    ''' <summary>
    ''' Both funding ID columns default to 0 for existing transaction details.
    ''' </summary>
    Private Sub UpgradeVersion366DataStructure(ByRef Database As [clDatabase].Database)
        Dim Query As String = ""

        Query = "ALTER TABLE TransactionDetails ADD SettlementPullFundingID int NOT NULL CONSTRAINT DF_TransactionDetails_SettlementPullFundingID DEFAULT 0"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE TransactionDetails ADD SettlementSendFundingID int NOT NULL CONSTRAINT DF_TransactionDetails_SettlementSendFundingID DEFAULT 0"
        Database.SQLNonQueryNoTimeout(Query)

    End Sub

    ''' <summary>
    ''' Creates PropertyKits and then its child table PropertyKitItems, followed by their foreign
    ''' keys and defaults. PropertyKits must exist before FK_PropertyKitItems_PropertyKits is added.
    ''' The Facilities, Users, Entities and ProductGroups tables must already exist for the other
    ''' keys.
    ''' </summary>
    Private Sub UpgradeVersion367DataStructure(ByRef Database As [clDatabase].Database)
        Dim Query As String = ""

        Query = "CREATE TABLE [dbo].[PropertyKits](" & _
                "[PropertyKitID] [int] IDENTITY(1,1) NOT NULL," & _
                "[KitName] [varchar](100) NOT NULL," & _
                "[UserID] [int] NOT NULL," & _
                "[IsActive] [bit] NOT NULL," & _
                "[FacilityID] [int] NOT NULL," & _
                "[IsGlobal] [bit] NOT NULL," & _
                "[Comment] [varchar](1000) NOT NULL," & _
                "CONSTRAINT [PK_PropertyKits] PRIMARY KEY CLUSTERED " & _
                "(" & _
                "[PropertyKitID] ASC" & _
                ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                ") ON [PRIMARY]"
        Database.SQLNonQueryNoTimeout(Query)

        ' WITH CHECK validates existing rows when the key is added, and the CHECK CONSTRAINT
        ' statement that follows leaves the key enabled.
        Query = "ALTER TABLE [dbo].[PropertyKits]  WITH CHECK ADD  CONSTRAINT [FK_PropertyKits_Facilities] FOREIGN KEY([FacilityID]) " & _
                "REFERENCES [dbo].[Facilities] ([FacilityID])"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE [dbo].[PropertyKits] CHECK CONSTRAINT [FK_PropertyKits_Facilities]"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE [dbo].[PropertyKits]  WITH CHECK ADD  CONSTRAINT [FK_PropertyKits_Users] FOREIGN KEY([UserID]) " & _
                "REFERENCES [dbo].[Users] ([UserID])"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE [dbo].[PropertyKits] CHECK CONSTRAINT [FK_PropertyKits_Users]"
        Database.SQLNonQueryNoTimeout(Query)

        ' The defaults are added as separate named constraints after the table exists. KitName and
        ' Comment default to empty strings, IsActive to 1, and the ID and IsGlobal columns to 0.
        Query = "ALTER TABLE [dbo].[PropertyKits] ADD  CONSTRAINT [DF_PropertyKits_KitName]  DEFAULT ('') FOR [KitName]"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE [dbo].[PropertyKits] ADD  CONSTRAINT [DF_PropertyKits_UserID]  DEFAULT ((0)) FOR [UserID]"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE [dbo].[PropertyKits] ADD  CONSTRAINT [DF_PropertyKits_IsActive]  DEFAULT ((1)) FOR [IsActive]"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE [dbo].[PropertyKits] ADD  CONSTRAINT [DF_PropertyKits_FacilityID]  DEFAULT ((0)) FOR [FacilityID]"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE [dbo].[PropertyKits] ADD  CONSTRAINT [DF_PropertyKits_Comment]  DEFAULT ('') FOR [Comment]"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE [dbo].[PropertyKits] ADD  CONSTRAINT [DF_PropertyKits_IsGlobal]  DEFAULT ((0)) FOR [IsGlobal]"
        Database.SQLNonQueryNoTimeout(Query)

        ' Each item points to a kit through PropertyKitID, to a group through GroupID, and to
        ' inventory and vendor entities; Amount and Qty are integers.
        Query = "CREATE TABLE [dbo].[PropertyKitItems](" & _
                "[PropertyKitItemID] [int] IDENTITY(1,1) NOT NULL," & _
                "[PropertyKitID] [int] NOT NULL," & _
                "[IsActive] [bit] NOT NULL," & _
                "[ItemDescription] [varchar](100) NOT NULL," & _
                "[GroupID] [int] NOT NULL," & _
                "[Amount] [int] NOT NULL," & _
                "[ItemNumber] [varchar](50) NOT NULL," & _
                "[InventoryEntityID] [int] NOT NULL," & _
                "[Qty] [int] NOT NULL," & _
                "[VendorEntityID] [int] NOT NULL," & _
                "CONSTRAINT [PK_PropertyKitItems] PRIMARY KEY CLUSTERED " & _
                "(" & _
                "[PropertyKitItemID] ASC" & _
                ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                ") ON [PRIMARY]"
        Database.SQLNonQueryNoTimeout(Query)


        Query = "ALTER TABLE [dbo].[PropertyKitItems]  WITH CHECK ADD  CONSTRAINT [FK_PropertyKitItems_Entities] FOREIGN KEY([InventoryEntityID]) " & _
                "REFERENCES [dbo].[Entities] ([EntityID])"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE [dbo].[PropertyKitItems] CHECK CONSTRAINT [FK_PropertyKitItems_Entities]"
        Database.SQLNonQueryNoTimeout(Query)

        ' This key points GroupID at ProductGroups for now; the 368 step drops it and re-creates
        ' it against PropertyGroup under the same name.
        Query = "ALTER TABLE [dbo].[PropertyKitItems]  WITH CHECK ADD  CONSTRAINT [FK_PropertyKitItems_ProductGroups] FOREIGN KEY([GroupID]) " & _
                "REFERENCES [dbo].[ProductGroups] ([GroupID])"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE [dbo].[PropertyKitItems] CHECK CONSTRAINT [FK_PropertyKitItems_ProductGroups]"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE [dbo].[PropertyKitItems]  WITH CHECK ADD  CONSTRAINT [FK_PropertyKitItems_PropertyKits] FOREIGN KEY([PropertyKitID]) " & _
                "REFERENCES [dbo].[PropertyKits] ([PropertyKitID])"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE [dbo].[PropertyKitItems] CHECK CONSTRAINT [FK_PropertyKitItems_PropertyKits]"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE [dbo].[PropertyKitItems] ADD  CONSTRAINT [DF_PropertyKitItems_PropertyKitID]  DEFAULT ((0)) FOR [PropertyKitID]"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE [dbo].[PropertyKitItems] ADD  CONSTRAINT [DF_PropertyKitItems_IsActive]  DEFAULT ((1)) FOR [IsActive]"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE [dbo].[PropertyKitItems] ADD  CONSTRAINT [DF_PropertyKitItems_ItemDescription]  DEFAULT ('') FOR [ItemDescription]"
        Database.SQLNonQueryNoTimeout(Query)

        ' The default is named for PropertyGroupID while the column is GroupID, and any later drop
        ' must use the name exactly as written here.
        Query = "ALTER TABLE [dbo].[PropertyKitItems] ADD  CONSTRAINT [DF_PropertyKitItems_PropertyGroupID]  DEFAULT ((0)) FOR [GroupID]"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE [dbo].[PropertyKitItems] ADD  CONSTRAINT [DF_PropertyKitItems_Amount]  DEFAULT ((0)) FOR [Amount]"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE [dbo].[PropertyKitItems] ADD  CONSTRAINT [DF_PropertyKitItems_ItemNumber]  DEFAULT ('') FOR [ItemNumber]"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE [dbo].[PropertyKitItems] ADD  CONSTRAINT [DF_PropertyKitItems_InventoryEntityID]  DEFAULT ((0)) FOR [InventoryEntityID]"
        Database.SQLNonQueryNoTimeout(Query)

        ' Qty defaults to 1, like IsActive; the other numeric columns default to 0.
        Query = "ALTER TABLE [dbo].[PropertyKitItems] ADD  CONSTRAINT [DF_PropertyKitItems_Qty]  DEFAULT ((1)) FOR [Qty]"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE [dbo].[PropertyKitItems] ADD  CONSTRAINT [DF_PropertyKitItems_VendorEntityID]  DEFAULT ((0)) FOR [VendorEntityID]"
        Database.SQLNonQueryNoTimeout(Query)
    End Sub

    ''' <summary>
    ''' Writes both property rights for every user, group and internal user: True where IsAllowed
    ''' reports admin or manager, and False otherwise. Each user is saved with its own DBUpdate.
    ''' </summary>
    Private Sub UpgradeVersion367Data(ByRef Database As [clDatabase].Database)
        Dim objUsers As New UserList
        Dim objUser As User

        objUsers.DBFind(UserList.DBFindEnum.AllUsersAndGroupsPlusInternal)
        For Each objUser In objUsers
            If objUser.IsAllowed(User.UserAccessFlag.IsAdmin) OrElse objUser.IsAllowed(User.UserAccessFlag.IsManager) Then
                objUser.SetSecurity(User.UserAccessFlag.ManagePropertyKits, True)
                objUser.SetSecurity(User.UserAccessFlag.PropertyOverrides, True)
            Else
                objUser.SetSecurity(User.UserAccessFlag.ManagePropertyKits, False)
                objUser.SetSecurity(User.UserAccessFlag.PropertyOverrides, False)
            End If
            objUser.DBUpdate()
        Next

    End Sub

    ''' <summary>
    ''' Moves the GroupID key to PropertyGroup.PropertyGroupID and keeps the constraint name, which
    ''' is why the old key has to be dropped first. A new key is checked against existing rows by
    ''' default, so the ADD fails if any GroupID has no match in PropertyGroup.
    ''' </summary>
    Private Sub UpgradeVersion368DataStructure(ByRef Database As [clDatabase].Database)
        Dim Query As String = ""

        Query = "ALTER TABLE dbo.PropertyKitItems DROP CONSTRAINT FK_PropertyKitItems_ProductGroups"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE dbo.PropertyKitItems ADD CONSTRAINT FK_PropertyKitItems_ProductGroups FOREIGN KEY(GroupID) REFERENCES dbo.PropertyGroup(PropertyGroupID) ON UPDATE  NO ACTION ON DELETE  NO ACTION "
        Database.SQLNonQueryNoTimeout(Query)
    End Sub

    Private Sub UpgradeVersion369DataStructure(ByRef Database As [clDatabase].Database)
        Dim Query As String = String.Empty

        Query = "ALTER TABLE TransactionDetails ADD IsConfirmed bit NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(Query)
    End Sub

    ''' <summary>
    ''' If the AllAndInactiveNoMoneyReceiptRestrictions search returns any rows,
    ''' NoMoneyReceiptsIncludedInExport is turned off; if it returns none, the option keeps its
    ''' current value.
    ''' </summary>
    Private Sub UpgradeVersion370Data(ByRef Database As [clDatabase].Database)
        Dim objRestrictionList As New RestrictionList

        objRestrictionList.dbfind(RestrictionList.DBFindEnum.AllAndInactiveNoMoneyReceiptRestrictions)

        If objRestrictionList.Count > 0 Then
            GlobalSettings.UserOptions.NoMoneyReceiptsIncludedInExport = False
        End If
    End Sub

    ''' <summary>
    ''' Adds blind receipt settings to CustomerDetails and four bin location columns to
    ''' InventoryProducts. The text columns use the case-insensitive SQL_Latin1_General_CP1_CI_AS
    ''' collation and default to empty strings.
    ''' </summary>
    Private Sub UpgradeVersion371DataStructure(ByRef Database As [clDatabase].Database)
        Dim Query As String = String.Empty

        '9322
        Query = "ALTER TABLE CustomerDetails ADD ReportBlindReceipts [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE CustomerDetails ADD BlindReceiptPrinter [varchar] (150) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(Query)

        'bin locations

        Query = "ALTER TABLE InventoryProducts ADD BinLocation1 [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE InventoryProducts ADD BinLocation2 [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE InventoryProducts ADD BinLocation3 [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE InventoryProducts ADD BinLocation4 [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(Query)
    End Sub

    ''' <summary>
    ''' Turns on EnableHelpMenu for every user, group and internal user, saving each one separately.
    ''' </summary>
    Private Sub UpgradeVersion372Data(ByRef Database As [clDatabase].Database)
        Dim objUsers As New UserList
        Dim objUser As User

        objUsers.DBFind(UserList.DBFindEnum.AllUsersAndGroupsPlusInternal)
        For Each objUser In objUsers
            objUser.SetSecurity(User.UserAccessFlag.EnableHelpMenu, True)
            objUser.DBUpdate()
        Next

    End Sub

    ''' <summary>
    ''' Existing transaction details get the literal date given in the DEFAULT.
    ''' </summary>
    Private Sub UpgradeVersion373DataStructure(ByRef Database As [clDatabase].Database)
        Dim Query As String = String.Empty

        Query = "ALTER TABLE TransactionDetails ADD ExportBatchDate [datetime] NOT NULL DEFAULT '1/1/1990'"
        Database.SQLNonQueryNoTimeout(Query)
    End Sub

    Private Sub UpgradeVersion374DataStructure(ByRef Database As [clDatabase].Database)
        Dim Query As String = String.Empty

        ' Existing customer entities get 1/1/1900 as their DateVerified.
        Query = "ALTER TABLE CustomerEntities ADD DateVerified [datetime] NOT NULL DEFAULT '1/1/1900'"
        Database.SQLNonQueryNoTimeout(Query)

    End Sub

    Private Sub UpgradeVersion375DataStructure(ByRef Database As [clDatabase].Database)
        Dim Query As String = String.Empty

        ' Mass and Volume are integers with named defaults of 0.
        Query = "ALTER TABLE ProductPricing ADD Mass int NOT NULL CONSTRAINT DF_ProductPricing_Mass DEFAULT 0"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE ProductPricing ADD Volume int NOT NULL CONSTRAINT DF_ProductPricing_Volume DEFAULT 0"
        Database.SQLNonQueryNoTimeout(Query)
    End Sub

    Private Sub UpgradeVersion376DataStructure(ByRef Database As [clDatabase].Database)
        Dim Query As String = String.Empty

        ' Existing invoices get RestrictionID 0.
        Query = "ALTER TABLE Invoices ADD RestrictionID int NOT NULL CONSTRAINT DF_Invoices_RestrictionID DEFAULT 0"
        Database.SQLNonQueryNoTimeout(Query)
    End Sub

    ''' <summary>
    ''' Rescales commission data in place with set-based SQL, so this step must run only once,
    ''' because a second run would multiply CommissionPercent by 1000 again. An invoice with
    ''' TotalAmount 0 matches both statements: it is scaled first and then set to 0. Negative totals
    ''' are only set to 0.
    ''' </summary>
    Private Sub UpgradeVersion377Data(ByRef Database As [clDatabase].Database)
        Dim Query As String = String.Empty

        Query = "UPDATE Invoices SET CommissionPercent = CommissionPercent * 1000 WHERE TotalAmount >= 0"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "UPDATE Invoices SET CommissionPercent = 0 where TotalAmount <= 0"
        Database.SQLNonQueryNoTimeout(Query)

        ' Prorates the exempt amount by the quantity shipped: 50 exempt on 10 ordered and 4
        ' shipped gives (50 / 10) * 4 = 20. If the columns are integers, the division truncates
        ' before the multiply. A positive exempt amount with QtyOrdered 0 makes SQL Server stop
        ' the statement with a divide-by-zero error.
        Query = "UPDATE InvoiceDetails " & _
                "Set CommissionExemptAmount = (CommissionExemptAmount / qtyordered) * qtyshipped " & _
                "where commissionexemptamount > 0"
        Database.SQLNonQueryNoTimeout(Query)

        ' Runs after the proration. For a line with -10 ordered, -4 shipped and 50 exempt, the
        ' step above gives (50 / -10) * -4 = 20, and this statement turns it into -20.
        Query = "UPDATE InvoiceDetails SET CommissionExemptAmount = CommissionExemptAmount * -1 WHERE QtyOrdered < 0"
        Database.SQLNonQueryNoTimeout(Query)
    End Sub
    Private Sub UpgradeVersion378Data(ByRef Database As [clDatabase].Database)
        Dim Query As String = String.Empty

        '9929
        Query = "DELETE FROM Accounts WHERE AccountNumber = 1200 and SubAccountKey = 0 and Balance = 0"
        Database.SQLNonQueryNoTimeout(Query)
    End Sub
    Private Sub UpgradeVersion379DataStructure(ByRef Database As [clDatabase].Database)
        Dim Query As String = String.Empty
        '10710
        Query = "ALTER TABLE InventoryDetails ADD TaxAmountShipped int"
        Database.SQLNonQueryNoTimeout(Query)
        Query = "ALTER TABLE InventoryDetails ADD TaxAmountPriority bit"
        Database.SQLNonQueryNoTimeout(Query)

    End Sub

    Private Sub UpgradeVersion380Data(ByRef Database As [clDatabase].Database)
        ' MaximumDebitCards is set to 0 only when the configured debit card library is this one
        ' enum value; any other library keeps its setting.
        If GlobalSettings.UserOptions.DebitCardLibrary = libDebitCards.ModGeneral.DebitLibrary.Caldenex Then GlobalSettings.UserOptions.MaximumDebitCards = 0

    End Sub

    Private Sub UpgradeVersion381DataStructure(ByRef Database As [clDatabase].Database)
        Dim Query As String = String.Empty

        ' IsCollect is added to invoices and to transaction details, with default 0 in both.
        Query = "ALTER TABLE Invoices ADD IsCollect bit NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE TransactionDetails ADD IsCollect bit NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(Query)
    End Sub

    Private Sub UpgradeVersion382DataStructure(ByRef Database As [clDatabase].Database)
        Dim Query As String = String.Empty

        ' Guid.ToString() produces the 36-character hyphenated form, which matches char(36); the
        ' 382 data step then gives each invoice its own value.
        Query = "ALTER TABLE Invoices ADD GUID char(36) NOT NULL Default '" & Guid.Empty.ToString() & "'"

        Database.SQLNonQueryNoTimeout(Query)
    End Sub

    ''' <summary>
    ''' Assigns every invoice a new random GUID through GuidRef and saves each invoice. Running the
    ''' step again replaces the values with new ones.
    ''' </summary>
    Private Sub UpgradeVersion382Data(ByRef Database As clDatabase.Database)
        Dim invoices As New InvoiceList()
        invoices.DBFind(InvoiceList.DBFindEnum.All)
        For Each invoice As Invoice In invoices
            invoice.GuidRef = Guid.NewGuid.ToString()
            invoice.DBUpdate()
        Next
    End Sub

    Private Sub UpgradeVersion383DataStructure(ByRef Database As clDatabase.Database)
        Dim Query As String = String.Empty

        ' StartOverUserID is a varchar(20) text column rather than an int, and defaults to an
        ' empty string.
        Query = "ALTER TABLE CustomerEntities ADD StartOverUserID varchar(20) NOT NULL CONSTRAINT DF_CustomerEntities_StartOverUserID DEFAULT ''"
        Database.SQLNonQueryNoTimeout(Query)

    End Sub

    Private Sub UpgradeVersion384DataStructure(ByRef Database As clDatabase.Database)
        Dim Query As String = String.Empty

        ' BillingCode is a text column with a named default of an empty string.
        Query = "ALTER TABLE Entities ADD BillingCode varchar(30) NOT NULL CONSTRAINT DF_Entities_BillingCode DEFAULT ''"
        Database.SQLNonQueryNoTimeout(Query)

    End Sub

    ''' <summary>
    ''' Copies a fund into ACHPhoneFeesFund, trying KioskPhoneDepositFund first and then
    ''' PhoneCardFund, and skipping any value of 0 or below. For example, kiosk 0 and phone card 7
    ''' gives 7. When both are 0 or below, ACHPhoneFeesFund keeps its value.
    ''' </summary>
    Private Sub UpgradeVersion385Data(ByRef Database As clDatabase.Database)

        If GlobalSettings.UserOptions.KioskPhoneDepositFund > 0 Then
            GlobalSettings.UserOptions.ACHPhoneFeesFund = GlobalSettings.UserOptions.KioskPhoneDepositFund
        ElseIf GlobalSettings.UserOptions.PhoneCardFund > 0 Then
            GlobalSettings.UserOptions.ACHPhoneFeesFund = GlobalSettings.UserOptions.PhoneCardFund
        End If

    End Sub

    Private Sub UpgradeVersion386DataStructure(ByRef Database As clDatabase.Database)
        Dim Query As String = String.Empty

        ' CollectInitialPercentBill starts at 0 through a default with no name.
        Query = "ALTER TABLE Entities ADD CollectInitialPercentBill bit NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(Query)

    End Sub

    Private Sub UpgradeVersion387DataStructure(ByRef Database As clDatabase.Database)
        Dim Query As String = String.Empty

        ' CollectOnRelease defaults to 1, so existing entities start with it on, unlike the other
        ' flags added in this file.
        Query = "ALTER TABLE Entities ADD CollectOnRelease BIT NOT NULL CONSTRAINT DF_Entities_CollectOnRelease DEFAULT 1"
        Database.SQLNonQueryNoTimeout(Query)

    End Sub

    ''' <summary>
    ''' Sets CashOnlySales on each site fund entity in the DebitAgency sub-group that DBFind
    ''' returns, and saves each one.
    ''' </summary>
    Private Sub UpgradeVersion388Data(ByRef Database As clDatabase.Database)
        Dim fundEntities As New FinancialEntityList()
        Dim fundEntity As FinancialEntity

        fundEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroupAndSubGroup, FinancialEntity.EntityGroupEnum.SiteFund, FinancialEntity.FundSubGroups.DebitAgency)

        For Each fundEntity In fundEntities
            fundEntity.CashOnlySales = True
            fundEntity.DBUpdate()
        Next

    End Sub

    Private Sub UpgradeVersion389DataStructure(ByRef Database As clDatabase.Database)
        Dim Query As String = String.Empty

        ' Existing resident events get PrintingStatus 0 and a PrintedDate of 1/1/1900.
        Query = "Alter Table ResidentEvents Add PrintingStatus int not null default 0"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "Alter Table ResidentEvents Add PrintedDate datetime not null default '1/1/1900'"
        Database.SQLNonQueryNoTimeout(Query)
    End Sub
    ''' <summary>
    ''' Adds CollectionAmountThreshold as an int with an unnamed default of 0 to Entities,
    ''' Transactions and AutoTransactions.
    ''' </summary>
    Private Sub UpgradeVersion392DataStructure(ByRef Database As [clDatabase].Database)
        Dim Query As String = String.Empty

        Query = "ALTER TABLE Entities ADD CollectionAmountThreshold int NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "Alter Table Transactions Add CollectionAmountThreshold int Not Null default 0"
        Database.SQLNonQueryNoTimeout(Query)
        Query = "Alter Table AutoTransactions Add CollectionAmountThreshold int Not Null default 0"
        Database.SQLNonQueryNoTimeout(Query)
    End Sub

    ''' <summary>
    ''' Builds the schema for the receipt report: creates Postings, then adds PostingID and
    ''' RemoteEntityID link columns with default 0. Postings must be created before its Type column
    ''' is added later in this method.
    ''' </summary>
    Private Sub UpgradeVersion391DataStructure(ByRef Database As clDatabase.Database)
        Dim Query As String = ""

#Region " schema additions for Receipt Report "

        Query = "ALTER TABLE InvoiceDetails ADD RemoteEntityID int NOT NULL CONSTRAINT DF_InvoiceDetails_RemoteEntityID DEFAULT 0"
        Database.SQLNonQueryNoTimeout(Query)

        ' Postings is keyed by an identity PostingID and holds a GuidRef, start and completion
        ' dates, a tinyint Status and a FacilityID; no foreign keys are declared for it.
        Query = "CREATE TABLE [dbo].[Postings]([PostingID] [int] IDENTITY(1,1) NOT NULL,[GuidRef] [uniqueidentifier] NOT NULL,[DateStarted] [datetime] NOT NULL,[DateComplete] [datetime] NOT NULL,[Status] [tinyint] NOT NULL,[FacilityID] [int] NOT NULL,CONSTRAINT [PK_Postings] PRIMARY KEY CLUSTERED (" & vbTab & "[PostingID] ASC) ON [PRIMARY]) ON [PRIMARY]"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE Invoices ADD PostingID int NOT NULL CONSTRAINT DF_Invoices_PostingID DEFAULT 0"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE TransactionDetails ADD RemoteEntityID int NOT NULL CONSTRAINT DF_TransactionDetails_RemoteEntityID DEFAULT 0"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE TransactionDetails ADD PostingID int NOT NULL CONSTRAINT DF_TransactionDetails_PostingID DEFAULT 0"
        Database.SQLNonQueryNoTimeout(Query)

        Query = "ALTER TABLE CustomerEntities ADD PostingID int NOT NULL CONSTRAINT DF_CustomerEntities_PostingID DEFAULT 0"
        Database.SQLNonQueryNoTimeout(Query)

        ' Type is added after the CREATE TABLE rather than within it, and gets an unnamed default
        ' of 0.
        Query = "ALTER TABLE Postings ADD Type tinyint NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(Query)

        ' IsWebPackCustomer defaults to 0 for existing customer details.
        Query = "ALTER TABLE CustomerDetails ADD IsWebPackCustomer bit NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(Query)


#End Region

    End Sub
End Class
