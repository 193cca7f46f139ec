Imports libLockdown.Database

Partial Public Class DatabaseUpgrade

  Public Sub UpgradeVersion203Data(ByVal Database As clDatabase.Database)

    Dim SQL As String

    ' A BankAccountID of 0 is treated as unset. Only those invoices are given the trust fund bank
    ' account.
    SQL = "UPDATE Invoices SET BankAccountID = " & GlobalSettings.UserOptions.BankAccountIDTrustFund() & " WHERE BankAccountID = 0"
    Database.SQLNonQueryNoTimeout(SQL)

   'Version 20.4 (JIRA-330)
    'Facility ledger.  Add a CustomerSiteID column to the invoice table.  
    'The CustomerSiteID is the owner of commissary inventory that will be expensed when applied to a resident's sub account.
  End Sub

  Public Sub UpgradeVersion204DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String

    ' Existing invoices get 0 here. The 204 data step then replaces that with the onsite customer
    ' ID.
    SQL = "ALTER TABLE Invoices ADD CustomerSiteID integer NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub


  Public Sub UpgradeVersion204Data(ByVal Database As clDatabase.Database)

    Dim SQL As String

    ' Runs after the 204 structure step has filled every existing row with 0, so all existing
    ' invoices get the onsite customer here.
    SQL = "UPDATE Invoices SET CustomerSiteID = " & GlobalSettings.UserOptions.OnsiteCustomerID() & " WHERE CustomerSiteID = 0"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub

  Public Sub UpgradeVersion205DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String

    'Version 20.5 (JIRA-330)
    'Facility ledger.  Add a Payroll charge percent for each funds to the Restriction Fund table.
    SQL = "ALTER TABLE RestrictionFunds ADD PayrollChargePercent integer NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub

  Public Sub UpgradeVersion206DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String

    'Version 20.6 (JIRA-750)
    'Service Codes. Add a free-form FacilityCode field to the facilities table.
    SQL = "ALTER TABLE Facilities ADD FacilityCode varchar(255) NOT NULL DEFAULT ''"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub

  Public Sub UpgradeVersion207DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String

    'Version 20.7 (JIRA-333) - Jobs/Paygrades.
    'Add Fields for paygrade levels: monthly and pay type.
    SQL = "ALTER TABLE JobPayGrades ADD PayRateMonthly [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "ALTER TABLE JobPayGrades ADD PayType [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub

  Public Sub UpgradeVersion208DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String

    'JIRA-334
    'Version 20.8 (JIRA-334) - JobAssignments
    'Phase 4
    'Due to tight deadlines a temporary table (JobAssignments) is created for resident workers only
    '   we need a way to start with the full function design for JobAssignments from JIRA-601
    '   Therefore rename JobAssignments to JobPayrollDetails and 
    '   Rename the RecurringJobAssignments table to JobAssignments
    SQL = "sp_rename 'JobAssignments', 'JobPayrollDetails'"
    ' Order matters: JobAssignments must be renamed away before RecurringJobAssignments can take
    ' its name.
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "sp_rename 'RecurringJobAssignments', 'JobAssignments'"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub

  Public Sub UpgradeVersion209DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String

    '   Rename RecurringAssignmentID column of the table to JobAssignmentID
    '   Rename the JobAssignmentID  in table JobPayrollDetails to JobPayrollDetailID
    SQL = "sp_rename 'JobAssignments.RecurringAssignmentID', 'JobAssignmentID', 'COLUMN'"
    ' Runs after the 208 step. 'JobAssignments' here is the table formerly named
    ' RecurringJobAssignments, and JobPayrollDetails is the former JobAssignments.
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "sp_rename 'JobPayrollDetails.JobAssignmentID', 'JobPayrollDetailID', 'COLUMN'"
    Database.SQLNonQueryNoTimeout(SQL)


  End Sub

  Public Sub UpgradeVersion210DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String

    'JIRA-334.  We renamed the object JobPayrollDetails to JobAssignments
    'Now we need to make sure JobAssignments table has all the columns required by JIRA-334
    SQL = "ALTER TABLE JobAssignments ADD AssignUserID [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "ALTER TABLE JobAssignments ADD TerminateUserID [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)
    ' Existing rows get 1/1/1900. These steps use that placeholder wherever a date column is added
    ' as NOT NULL.
    SQL = "ALTER TABLE JobAssignments ADD [DateTerminated] [datetime] NOT NULL DEFAULT '1/1/1900'"
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "ALTER TABLE JobAssignments ADD [Comment] [varchar] (2000) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL DEFAULT ''"
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "ALTER TABLE JobAssignments ADD FacilityID [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)


  End Sub

  Public Sub UpgradeVersion211DataStructure(ByVal Database As clDatabase.Database)


    Dim SQL As String

    'JIRA-334.  More Columns to the JobAssignments table
    SQL = "ALTER TABLE JobAssignments ADD IsDeleted [bit] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "ALTER TABLE JobAssignments ADD DeleteUserID [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "ALTER TABLE JobAssignments ADD [DateDeleted] [datetime] NOT NULL DEFAULT '1/1/1900'"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub

  Public Sub UpgradeVersion213DataStructure(ByVal Database As clDatabase.Database)
    Dim SQL As String

    'JIRA-334.  Facility Entity Details table.
    SQL = "CREATE TABLE [dbo].[FacilityEntityDetails] (" & _
          "[FacilityEntityDetailID] [int] IDENTITY (1, 1) NOT NULL " & _
          "PRIMARY KEY," & _
        "[EntityID] [int] NOT NULL ," & _
        "[FacilityID] [int] NOT NULL, " & _
    "[DateLastPayroll] [datetime] NOT NULL) ON [PRIMARY]"
    Database.SQLNonQueryNoTimeout(SQL)

    ' Create Indexes
    SQL = "CREATE  INDEX [IX_EntityID] ON [dbo].[FacilityEntityDetails]([EntityID]) ON [PRIMARY]"
    Database.SQLNonQuery(SQL)
    SQL = "CREATE  INDEX [IX_FacilityID] ON [dbo].[FacilityEntityDetails]([FacilityID]) ON [PRIMARY]"
    Database.SQLNonQuery(SQL)

  End Sub

  Public Sub UpgradeVersion215DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String

    'JIRA-334.  PayrollDetails table: add JobAssignmentID column
    SQL = "ALTER TABLE JobPayrollDetails ADD [JobAssignmentID] [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub


  Public Sub UpgradeVersion216DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String

    'Services - Resident Workers
    'Remove the JobID column from the JobPayrollDetails table, since it has been replaced by JobAssignmentID field
    SQL = "ALTER TABLE JobPayrollDetails DROP COLUMN JobID"
    Database.SQLNonQuery(SQL)
    'remove the EntityID column, they should be found through the JobAssignmentID field
    SQL = "ALTER TABLE JobPayrollDetails DROP COLUMN EntityID"
    Database.SQLNonQuery(SQL)
    'remove the PayrollGradeID column, it should be found through the JobAssignmentID field
    Dim ConstraintName As String = CStr(Database.SQLScalar("SELECT OBJECT_NAME(constid) FROM sysconstraints WHERE OBJECT_NAME(id) = 'JobPayrollDetails' AND COL_NAME(id, colid) = 'JobPayGradeID' AND OBJECTPROPERTY(constid, 'IsDefaultCnst') = 1"))
    SQL = "ALTER TABLE JobPayrollDetails DROP CONSTRAINT " & ConstraintName
    Database.SQLNonQueryNoTimeout(SQL)

    SQL = "ALTER TABLE JobPayrollDetails DROP COLUMN JobPayGradeID"
    Database.SQLNonQuery(SQL)

    'rename and repurpose the DateAssigned and DateRemoved fields.  These fields are misunderstand because of their names.
    ' They represent the start and end dates of the time period this record is valid for. 
    ' Specifically, the date range covered in the payroll expense period of the journal entry created for this resident worker.
    'For terminated resident workers, we want the end date to the end-date of the last payroll period.
    SQL = "sp_rename 'JobPayrollDetails.DateAssigned', 'DateStart', 'COLUMN'"
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "sp_rename 'JobPayrollDetails.DateRemoved', 'DateEnd', 'COLUMN'"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub

  ''' <summary>
  ''' Finds the generated name of the column's default constraint and drops it. This runs against
  ''' GlobalSettings.Database, not a connection passed in by the caller.
  ''' </summary>
  Private Sub DropColumnConstraint(ByVal TableName As String, ByVal ColumnName As String)

    Dim ConstraintName As String
    Dim SQL As String

    ConstraintName = CStr(GlobalSettings.Database.SQLScalar("SELECT OBJECT_NAME(constid) FROM sysconstraints WHERE OBJECT_NAME(id) = '" & TableName & "' AND COL_NAME(id, colid) = '" & ColumnName & "' AND OBJECTPROPERTY(constid, 'IsDefaultCnst') = 1"))
    SQL = "ALTER TABLE " & TableName & " DROP CONSTRAINT " & ConstraintName
    GlobalSettings.Database.SQLNonQueryNoTimeout(SQL)

  End Sub

  Private Sub DropColumnWithConstraint(ByVal TableName As String, ByVal ColumnName As String)

    Dim SQL As String

    ' The constraint must go before the column. Reversing these two steps makes the column drop
    ' fail.
    DropColumnConstraint(TableName, ColumnName)
    SQL = "ALTER TABLE " & TableName & " DROP COLUMN " & ColumnName
    GlobalSettings.Database.SQLNonQuery(SQL)

  End Sub

  Public Sub UpgradeVersion217DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String

    'JIRA-334.  PayrollDetails Table.  Remove and rename columns
    DropColumnWithConstraint("JobPayrollDetails", "SundayStatus")
    DropColumnWithConstraint("JobPayrollDetails", "MondayStatus")
    DropColumnWithConstraint("JobPayrollDetails", "TuesdayStatus")
    DropColumnWithConstraint("JobPayrollDetails", "WednesdayStatus")
    DropColumnWithConstraint("JobPayrollDetails", "ThursdayStatus")
    DropColumnWithConstraint("JobPayrollDetails", "FridayStatus")
    DropColumnWithConstraint("JobPayrollDetails", "SaturdayStatus")
    DropColumnWithConstraint("JobPayrollDetails", "NumDays")
    ' Rename
    SQL = "sp_rename 'JobPayrollDetails.DaysAssigned', 'DaysWorked', 'COLUMN'"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub

  Public Sub UpgradeVersion218DataStructure(ByVal Database As clDatabase.Database)
    ' 218 and 217 are associated with Phase 5 of JIRA-334 
    '  Skipped to 224 to accommodate quick hotfix for version 215

    DropColumnWithConstraint("JobPayrollDetails", "IsPaid")
    Dim SQL As String

  End Sub

  Public Sub UpgradeVersion219DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String

    'JIRA-334.  Add fields to the TransactionDetail table.
    ' The new records serve two functions:  
    '    Detail Description
    '    Job Assignment ID.  From JobAssignment IDs, we can uniquely Identify each resident payroll
    '    The table will contain TransactionDetail Rows as follows:
    '    1)   The sum amount of the AP Credit in the Resident Worker's Trust Accounts of all of its sub-accounts. 
    '     The Sub Account will be credited with a positive amount for each Restriction Fund split
    SQL = "ALTER TABLE TransactionDetails ADD [PayPeriodStartDate] [datetime] NOT NULL DEFAULT '1/1/1900'"
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "ALTER TABLE TransactionDetails ADD [PayPeriodEndDate] [datetime] NOT NULL DEFAULT '1/1/1900'"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub

  Public Sub UpgradeVersion220DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String

    'Version 22.0
    'Add a Payroll days paid column to the transaction detail table.
    SQL = "ALTER TABLE TransactionDetails ADD [PayrollDaysPaid] [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)
    'Add a jobAssignmentID column to the transaction header
    SQL = "ALTER TABLE Transactions ADD [JobAssignmentID] [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub

  Public Sub UpgradeVersion221DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String

    'Version 22.1
    'Add a Interest fund ID and Distribution type columnto the bank account table.
    SQL = "ALTER TABLE BankAccounts ADD InterestFundID int NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "ALTER TABLE BankAccounts ADD InterestDistributionType int NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "ALTER TABLE BankAccounts ADD InterestDonationFundID int NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub

  Public Sub UpgradeVersion221Data(ByVal Database As clDatabase.Database)

    Dim FEList As FinancialEntityList
    Dim BAList As BankAccountList
    Dim FE As FinancialEntity
    Dim BA As BankAccount

    'Enter the default sales tax entity or the Cy Pres Fund to collect local sales tax for that entity
    'This should be fixed using the UI before deploying
    FEList = New FinancialEntityList
    FEList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.DefaultSaleEntityID)
    FEList.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.IndigentSalesEntityID)
    For Each FE In FEList
      'Take the sales tax entity if one has been selected, otherwise the entity itself
      If GlobalSettings.UserOptions.SalesTaxEntityID <> 0 Then
        FE.TaxCollectionFundID = CInt(GlobalSettings.UserOptions.SalesTaxEntityID)
      Else
        FE.TaxCollectionFundID = CInt(FE.EntityID)
      End If
      FE.DBUpdate()
    Next FE

    'Enter The bank fund ID for all bank accounts as the default interest fund
    'This should be fixed using the UI before deploying
    FEList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.BankFundID)
    BAList = New BankAccountList
    BAList.DBFind(BankAccountList.DBFindEnum.All, 0, True)
    For Each BA In BAList
      ' Every bank account gets the same interest fund, whatever value it held before.
      BA.InterestFundID = CInt(GlobalSettings.UserOptions.BankFundID)
      BA.DBUpdate()
    Next BA


  End Sub
  Public Sub UpgradeVersion222DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String

    'Version 22.2
    'Add a Facility ID column to the Auto Transaction table. That is how to sort the auto ledger entries.
    SQL = "ALTER TABLE AutoTransactions ADD FacilityID int NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub

  Public Sub UpgradeVersion223DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String

    'Version 22.3
    'Add a Last cost column to the Facility Inventory table.
    SQL = "ALTER TABLE InventoryProducts ADD LastCost int NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub


  Public Sub UpgradeVersion223Data(ByVal Database As clDatabase.Database)

    Dim PList As ProductList
    Dim P As Product
    Dim IPList As InventoryProductList
    Dim IP As InventoryProduct

    PList = New ProductList
    PList.DBFind(True, ProductList.DBFindEnum.AllProducts, 0)
    IPList = New InventoryProductList
    IPList.DBFind(True, InventoryProductList.DBFindEnum.All, 0)
    For Each P In PList
      ' Narrows the inventory list to the current product's rows before copying that product's
      ' LastCost onto them. Inventory rows with no matching product keep the 0 default from the
      ' structure step.
      IPList.ActivateFilter("ProductID = " & P.ProductID, "", DataViewRowState.CurrentRows)
      For Each IP In IPList
        IP.LastCost = CInt(P.GetFieldByName("LastCost"))
        IP.DBUpdate(Nothing)
      Next
    Next P

  End Sub

  Public Sub UpgradeVersion224DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String

    'Version 22.4
    'Add a Collection %  column to the Entities table.
    SQL = "ALTER TABLE Entities ADD PayrollCollectionPercent int NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub

  Public Sub UpgradeVersion225DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String

    'Version 22.5
    'Add a Timesheet Column and an Unpaid Days column to the JobAssignments Table
    SQL = "ALTER TABLE JobAssignments ADD IsTimesheet [bit] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "ALTER TABLE JobAssignments ADD UnpaidDaysWorked [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub
  Public Sub UpgradeVersion226DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String

    'Version 22.6
    'Add a Hold Release Date to the Transaction Details table
    SQL = "ALTER TABLE TransactionDetails ADD HoldRemoveDate [datetime] NOT NULL DEFAULT '1/1/1900'"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub


  Public Sub UpgradeVersion227DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String

    'Version 22.7
    ' Add a Primary Saving bank account ID to the Entities table
    SQL = "ALTER TABLE Entities ADD PrimarySavingsBankAccountID [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub

  Public Sub UpgradeVersion227Data(ByVal Database As clDatabase.Database)

    Dim SQL As String

    'Version 22.7
    'Enter the primary savings bank account for all SubAccounts
    ' This can be fixed using the UI before deploying
    SQL = "UPDATE Entities SET PrimarySavingsBankAccountID = BankAccountID WHERE EntityGroup = 4"
    ' Only EntityGroup 4 rows get their BankAccountID copied. All other entities keep the 0
    ' default.
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub
  Public Sub UpgradeVersion228DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String

    'Version 22.8
    'Add a Target Bank Account ID column to the Transaction Details table
    SQL = "ALTER TABLE TransactionDetails ADD TargetBankAccountID [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub


  ''' <summary>
  ''' Revised table structure after JIRA 334 was inforce
  ''' </summary>
  ''' <param name="Database"></param>
  ''' <remarks></remarks>
  Private Sub UpgradeVersion229DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String

    'Version 22.9

    'Add a Hourly Pay Rate and an OT Hourly Pay Rate column to the JobPayGrades Table
    SQL = "ALTER TABLE JobPayGrades ADD HourlyPayRate [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "ALTER TABLE JobPayGrades ADD OvertimeHourlyPayRate [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)

    'Add an Unpaid Hours Column and an UnpaidOT Hours column to the JobAssignments Table
    SQL = "ALTER TABLE JobAssignments ADD UnpaidHoursWorked [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "ALTER TABLE JobAssignments ADD UnpaidOTHoursWorked [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub

  ''' <summary>
  ''' Revised table structure after JIRA 334 was inforce
  ''' </summary>
  ''' <param name="Database"></param>
  ''' <remarks></remarks>
  Private Sub UpgradeVersion230DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String

    'Version 23.0
    'In the JobPayGrades Table Rename the Hourly Pay Rate and OT Hourly Pay Rate columns
    'Must drop the column with a constraint

    DropColumnWithConstraint("JobPayGrades", "HourlyPayRate")
    DropColumnWithConstraint("JobPayGrades", "OvertimeHourlyPayRate")
    SQL = "ALTER TABLE JobPayGrades ADD PayRateHourly [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "ALTER TABLE JobPayGrades ADD PayRateOvertimeHourly [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)

    'Add a Unpaid Bonus amount column to the JobAssignments Table
    SQL = "ALTER TABLE JobAssignments ADD UnpaidBonusAmount [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)

    'Add a Paid Hours Column, a paid OT Hour Column and a paid Bonus hour column to the TransactionDetails table.
    ' Since the format is a foreign currency we removed the dollar sign. These number need to be treated as hours (or days or minutes)
    SQL = "ALTER TABLE TransactionDetails ADD PayrollHoursPaid [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "ALTER TABLE TransactionDetails ADD PayrollOTHoursPaid [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "ALTER TABLE TransactionDetails ADD PayrollBonusPaid [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub

  Private Sub UpgradeVersion231DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String

    'Version 23.1
    'Add 2 new columns to the restrictions table
    SQL = "ALTER TABLE Restrictions ADD PrimaryBankAccount [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "ALTER TABLE Restrictions ADD PrimarySavingsAccount [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub

  Private Sub UpgradeVersion232DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String

    'Version 23.2 JIRA-596 part 1
    'Create a new table for check groups
    SQL = "CREATE TABLE CheckGroups (" & _
                      "GroupID integer NOT NULL Identity(1,1) PRIMARY KEY, " & _
                      "BankAccountID integer NOT NULL," & _
                      "GroupName varchar(50) NOT NULL," & _
                      "LastCheck integer NOT NULL)"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub


  Private Sub UpgradeVersion232Data(ByVal Database As clDatabase.Database)

    Dim BAL As New BankAccountList
    Dim CGL As New CheckGroupList
    Dim CN As CheckGroup

    'Always create a default check group for each bank account
    BAL.DBFind(BankAccountList.DBFindEnum.All, 0)
    For Each BA As BankAccount In BAL
      CGL.DBFind(True, CheckGroupList.DBFindEnum.ByBankAccountID, BA.BankAccountID)
      ' A default group is created only for accounts that have none, so rerunning this step adds
      ' no second default group.
      If CGL.Count = 0 Then
        CN = New CheckGroup
        CN.BankAccountID = CInt(BA.BankAccountID)
        CN.GroupName = "Default"
        CN.LastCheck = 999
        CN.DBUpdate(Nothing)
      End If
    Next

    'Migrate existing check information from one table to another.  Delete the migrated data

    Dim SQL As String

    'We will use this HashTable to store group names by check group ID, so we can migrate from CurrentCheckGroup
    Dim GroupNames As New System.Collections.Hashtable


    'Migrate the Group Name and the last check entries, these values have the check number in the name of the entry in the Registry table
    SQL = "SELECT Name, Value FROM Registry WHERE Name LIKE 'LastCheckNumber%'"
    Dim CGList As New CheckGroupList
    Dim NextCheck As CheckGroup
    Dim rs As SqlClient.SqlDataReader
    Dim s As String
    ' Loaded here because BankAccountTrustFund is read while migrating rows and while building the
    ' registry inserts below.
    GlobalSettings.LoadBankAccounts()
    Try
      rs = Database.GetReader(SQL)
      Do While rs.Read
        ' Groups are only collected while the reader is open. They are saved after it has been
        ' closed.
        NextCheck = CGList.NewCheckGroups
        ' Every migrated group belongs to the trust fund bank account, whichever account the old
        ' registry entry was used with.
        NextCheck.BankAccountID = GlobalSettings.BankAccountTrustFund.BankAccountID
        s = CStr(rs("Name"))
        ' Each name matched the LIKE pattern, so it starts with the 15 characters of
        ' "LastCheckNumber", and the remainder becomes the group suffix. The name is trimmed first
        ' so surrounding spaces don't shift the offset. Example: "LastCheckNumber3" becomes the
        ' group name "Group3".
        NextCheck.GroupName = "Group" & s.Trim.Substring(15, s.Trim.Length - 15)
        NextCheck.LastCheck = CInt(rs("Value"))
      Loop
    Finally
      rs.Close()
    End Try
    For Each CG As CheckGroup In CGList
      ' GroupID is an identity column, so it is read only after DBUpdate has saved the group.
      CG.DBUpdate()
      ' This strips the 5-character "Group" prefix again, so the key is the original registry
      ' suffix ("Group3" gives "3") mapped to the new GroupID. Hashtable.Add throws if two
      ' registry names reduce to the same suffix.
      GroupNames.Add(CG.GroupName.Substring(5, CG.GroupName.Length - 5), CG.GroupID)
    Next

    'Get the Current Group ID

    SQL = "SELECT ID, Value FROM Registry WHERE Name = 'CheckPrintGroup'"

    Dim SQLColl As New ArrayList()
    'Create a code associate the current print priority with the default check group
    SQLColl.Add("INSERT INTO RegPriorityAssignments VALUES ('CurrentCheckGroup" & GlobalSettings.BankAccountTrustFund.BankAccountID & "', 200)")
    Try
      rs = Database.GetReader(SQL)
      Do While rs.Read
        ' The old CheckPrintGroup value is looked up by its suffix in GroupNames. The new
        ' CurrentCheckGroup entry therefore holds the matching GroupID and keeps the old row's
        ' registry ID.
        SQLColl.Add("INSERT INTO Registry VALUES (" & rs("ID") & ", 'CurrentCheckGroup" & GlobalSettings.BankAccountTrustFund.BankAccountID & "', '" & GroupNames.Item(rs("Value")) & "', 0, 200,0,0,0)")
      Loop
    Finally
      rs.Close()
    End Try

    ' The queued inserts run only after the second reader has been closed.
    For Each SQL In SQLColl
      Database.SQLNonQueryNoTimeout(SQL)
    Next

  End Sub

  Private Sub UpgradeVersion233DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String


    'Version 23.3
    'Add a rent percent column to the Resident Worker Table
    SQL = "ALTER TABLE ResidentWorkerJob ADD RentPercent [float] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub


  Private Sub UpgradeVersion234DataStructure(ByVal Database As clDatabase.Database)

    Dim SQL As String

    'Add a payrollDetails Table
    SQL = "CREATE TABLE PayrollDetails (" & _
          "PayrollDetailID int PRIMARY KEY IDENTITY(1,1), " & _
          "TransactionID int NOT NULL, " & _
          "PayPeriodStartDate datetime NOT NULL, " & _
          "PayPeriodEndDate datetime NOT NULL, " & _
          "MonthlyRate int NOT NULL, " & _
          "DaysPaid int NOT NULL, " & _
          "DailyRate int NOT NULL, " & _
          "HoursPaid int NOT NULL, " & _
          "HourlyRate int NOT NULL, " & _
          "OTHoursPaid int NOT NULL, " & _
          "OTHourlyRate int NOT NULL, " & _
          "BonusHoursPaid int NOT NULL, " & _
          "BonusHourlyRate int NOT NULL, " & _
          "BonusAmount int NOT NULL, " & _
          "Wk1Hours int NOT NULL, " & _
          "Wk2Hours int NOT NULL, " & _
          "Wk3Hours int NOT NULL, " & _
          "Wk4Hours int NOT NULL, " & _
          "Wk5Hours int NOT NULL, " & _
          "Wk6Hours int NOT NULL," & _
          "Comment varchar(1000)" & _
          ")"
    Database.SQLNonQueryNoTimeout(SQL)

    'Add Wk1Hours through Wk6Hours, UnpaidBonusHoursWorked, and PayrollComment columns to the Job Assignments table
    SQL = "ALTER TABLE JobAssignments ADD Wk1Hours [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "ALTER TABLE JobAssignments ADD Wk2Hours [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "ALTER TABLE JobAssignments ADD Wk3Hours [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "ALTER TABLE JobAssignments ADD Wk4Hours [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "ALTER TABLE JobAssignments ADD Wk5Hours [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "ALTER TABLE JobAssignments ADD Wk6Hours [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "ALTER TABLE JobAssignments ADD UnpaidBonusHoursWorked [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)
    SQL = "ALTER TABLE JobAssignments ADD PayrollComment varchar(1000) NOT NULL DEFAULT ''"
    Database.SQLNonQueryNoTimeout(SQL)

    'Add PayRateBonusHourly to Job Pay Grades
    SQL = "ALTER TABLE JobPayGrades ADD PayRateBonusHourly [int] NOT NULL DEFAULT 0"
    Database.SQLNonQueryNoTimeout(SQL)

  End Sub

  Private Sub UpgradeVersion235Data(ByVal Database As clDatabase.Database)
    Dim FEList As FinancialEntityList
    Dim FE As FinancialEntity

    'Set the primary enity for the gift card entity to the trust account
    FEList = New FinancialEntityList
    FEList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.GiftCardEntityID)
    ' If no gift card entity is found, nothing is changed.
    If FEList.Count > 0 Then
      FE = FEList.Item(0)
      FE.PrimaryBankAccountID = CInt(GlobalSettings.UserOptions.BankAccountIDTrustFund)
      FE.DBUpdate()
    End If

  End Sub

  Private Sub UpgradeVersion236DataStructure(ByVal Database As clDatabase.Database)
    'Add the Ignore Check Disbursement N.S.F checkbox to the Entity list
    Database.SQLNonQueryNoTimeout("ALTER TABLE Entities ADD IgnoreCheckDisbNSF [bit] NOT NULL DEFAULT 0")
  End Sub

  Private Sub UpgradeVersion237DataStructure(ByVal Database As clDatabase.Database)
    'Add a boolean that tells us whether the bond deposit consists of a percent of the total fees or a fixed amount
    Database.SQLNonQueryNoTimeout("ALTER TABLE TransactionDetails ADD BondPercentDeposit [bit] NOT NULL DEFAULT 0")
  End Sub

  Private Sub UpgradeVersion238DataStructure(ByVal Database As clDatabase.Database)
    'Add the facility code to the resident worker job table
    Database.SQLNonQueryNoTimeout("ALTER TABLE ResidentWorkerJob ADD FacilityID [int] NOT NULL DEFAULT 0")
  End Sub

  Private Sub UpgradeVersion239DataStructure(ByVal Database As clDatabase.Database)
    'Add the bond offense date to the transaction detail table
    'This needs to be saved as the "original offense date"
    Database.SQLNonQueryNoTimeout("ALTER TABLE TransactionDetails ADD BondOffenseDate datetime NOT NULL DEFAULT '1/1/1900'")
  End Sub

  Private Sub UpgradeVersion240DataStructure(ByVal Database As clDatabase.Database)
    'Add the Federal ID to the Entity table
    'This is used for 4E community service workers
    Database.SQLNonQueryNoTimeout("ALTER TABLE Entities ADD FederalID varchar(30) NOT NULL DEFAULT ''")
    'Add scheduled release date to the Entity table
    'This is used for 4E community service workers
    Database.SQLNonQueryNoTimeout("ALTER TABLE Entities ADD ScheduledReleaseDate datetime NOT NULL Default '1/1/1900'")
  End Sub

End Class
