' Schema and data upgrade steps for database versions 330 through 358, each a private member of
' the partial DatabaseUpgrade class that either runs SQL through the Database object or loads,
' edits and saves business-object lists. A DataStructure step for a version alters tables, and a
' Data step of the same version fills or corrects rows using the columns its partner added, so the
' structure step has to run first. Later versions build on earlier ones: 354 drops the constraints
' named in 334, 357 drops the payment plan tables from 337 and rebuilds PaymentPlans, and 358Data
' fills the GUIDRef columns that 358 adds. The settings steps change GlobalSettings.UserOptions in
' memory and send nothing through Database.
Option Explicit On

Imports libDebitCards
Imports clDatabase

Partial Public Class DatabaseUpgrade

    ''' <summary>
    ''' Adds MaxAssignments to JobPaygrades. Because the column is NOT NULL, SQL Server needs the
    ''' DEFAULT to fill the rows already in the table, so every existing pay grade starts at 0.
    ''' Naming the constraint DF_JobPaygrades_MaxAssignments lets a later step drop it by that name.
    ''' </summary>
    Private Sub UpgradeVersion330DataStructure(ByRef Database As Database)
        Dim SQL As String

        SQL = "ALTER TABLE dbo.JobPaygrades ADD " & _
              "MaxAssignments int NOT NULL CONSTRAINT DF_JobPaygrades_MaxAssignments DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    ''' <summary>
    ''' Turns on the resident max receipt balance check only when a positive limit is already
    ''' configured; with a limit of 0 or less the enable flag keeps its current value. Only the
    ''' in-memory UserOptions object changes, and Database is not used.
    ''' </summary>
    Private Function UpgradeVersion331Data(ByRef Database As Database)
        If (GlobalSettings.UserOptions.ResidentMaxReceiptBalance > 0) Then
            'set resident balance checking to true if original balance check has been implemented
            GlobalSettings.UserOptions.EnableResidentMaxReceiptBalance = True
        End If
    End Function

    ''' <summary>
    ''' Walks every user and group returned by DBFind and saves each one with DBUpdate at the end of
    ''' its own iteration. Example: a manager who can reset phone pins ends with PhonePinReports on
    ''' and the nine visitation flags on, but not OverrideVisitSignInTime, which only admins
    ''' receive.
    ''' </summary>
    Private Function UpgradeVersion332Data(ByRef Database As Database)
        'any users without the phone pin reports (and yet still have reset phone pins security) will have the ability
        '    to see if other users have been reset from their visitor history, ordinarily. this will be an exception to that.

        Dim Users As New UserList
        Users.DBFind(UserList.DBFindEnum.AllUsersAndGroups)
        ' PhonePinReports is copied from ResetPhonePins, so the flag is also switched off for any
        ' user or group that lacks the reset right, whatever its earlier value.
        For Each U As User In Users
            'set the phone pin reports security to true for all users that have phone pin resets
            U.SetSecurity(User.UserAccessFlag.PhonePinReports, U.IsPersonalAllowed(User.UserAccessFlag.ResetPhonePins))

            ' Either admin or manager status qualifies for the visitation rights; the admin test
            ' is repeated inside for the one right that managers do not get.
            If (U.IsPersonalAllowed(User.UserAccessFlag.IsAdmin) OrElse U.IsPersonalAllowed(User.UserAccessFlag.IsManager)) Then
                'admins and managers get all this visitation stuff turned on right away..
                U.SetSecurity(User.UserAccessFlag.ViewVisitors, True)
                U.SetSecurity(User.UserAccessFlag.EditVisitors, True)
                U.SetSecurity(User.UserAccessFlag.ViewVisits, True)
                U.SetSecurity(User.UserAccessFlag.CreateVisits, True)
                U.SetSecurity(User.UserAccessFlag.ViewVisitorReports, True)
                U.SetSecurity(User.UserAccessFlag.ViewVisitReports, True)
                U.SetSecurity(User.UserAccessFlag.VoidVisits, True)
                U.SetSecurity(User.UserAccessFlag.VoidVisitsReports, True)
                U.SetSecurity(User.UserAccessFlag.EnterVisitSignOutTime, True)
                If (U.IsPersonalAllowed(User.UserAccessFlag.IsAdmin)) Then
                    U.SetSecurity(User.UserAccessFlag.OverrideVisitSignInTime, True)
                End If
            End If

            ' Each user is saved inside the loop, so a failure partway through leaves the earlier
            ' users already updated.
            U.DBUpdate()
        Next
    End Function

    ''' <summary>
    ''' Adds the CheckPaidTo and CheckMemo text columns to Tags and RemittanceTransID to
    ''' TransactionDetails. Existing rows take '' and 0 from the named defaults.
    ''' </summary>
    Private Function UpgradeVersion333DataStructure(ByRef Database As Database)
        Dim SQL As String

        SQL = "ALTER TABLE dbo.Tags ADD " & _
              "CheckPaidTo varchar(50) NOT NULL CONSTRAINT DF_Tags_CheckPaidTo DEFAULT ''"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE dbo.Tags ADD " & _
              "CheckMemo varchar(200) NOT NULL CONSTRAINT DF_Tags_CheckMemo DEFAULT ''"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE dbo.TransactionDetails ADD " & _
              "RemittanceTransID int NOT NULL CONSTRAINT DF_TransactionDetails_RemittanceTransID DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

    End Function

    ''' <summary>
    ''' Adds Condition and the two signature GUID columns to ResidentProperty. The signature
    ''' defaults are built from the 36-character text of Guid.Empty, which fits char(36).
    ''' UpgradeVersion354DataStructure drops these constraints by these exact names before it
    ''' removes the columns.
    ''' </summary>
    Private Sub UpgradeVersion334DataStructure(ByRef Database As Database)
        Dim SQL As String

        SQL = "ALTER TABLE dbo.ResidentProperty ADD " & _
              "Condition int NOT NULL CONSTRAINT DF_ResidentProperty_Condition DEFAULT 3"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE dbo.ResidentProperty ADD " & _
              "SignInSignatureGUID char(36) NOT NULL CONSTRAINT DF_ResidentProperty_SignInSignatureGUID DEFAULT '" & System.Guid.Empty.ToString() & "'"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE dbo.ResidentProperty ADD " & _
              "SignOutSignatureGUID char(36) NOT NULL CONSTRAINT DF_ResidentProperty_SignOutSignatureGUID DEFAULT '" & System.Guid.Empty.ToString() & "'"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Private Sub UpgradeVersion334Data(ByRef Database As Database)
    End Sub

    ''' <summary>
    ''' For each debt transfer whose first detail row carries a debt number, copies that number onto
    ''' the first detail of every child bill and strips the DOR acceptance markers from the comments
    ''' of the transfer and its children. Only item 0 of each detail list is read or changed. The
    ''' four list objects are reused across passes, and each is filled by DBFind just before it is
    ''' read.
    ''' </summary>
    Private Function UpgradeVersion335Data(ByRef Database As Database)
        Dim L As New TransactionList, T As Transaction
        Dim D As New TransactionDetailList

        Dim L2 As New TransactionList, T2 As Transaction
        Dim D2 As New TransactionDetailList

        L.DBFind(True, TransactionList.DBFindEnum.DebtTransfersAll)
        For Each T In L
            'if transaction is a transfer with a resident debt number, and authorized
            '    clear the resident Debt Number and Use the bill for the authorized bill!
            D.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, T.TransactionID)

            ' A transfer with no detail rows, or whose first detail has an empty debt number, is
            ' left untouched, including its comment.
            If ((D.Count > 0) AndAlso (D.Item(0).DebtNumber <> "")) Then
                'if the transfer is accepated
                'move bill info to final bill
                L2.DBFind(True, TransactionList.DBFindEnum.ChildBills, T.TransactionID)
                For Each T2 In L2

                    'use the debt number from the transfer
                    D2.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, T2.TransactionID)
                    ' A child bill with no detail rows is skipped entirely, so its comment keeps
                    ' any markers.
                    If (D2.Count > 0) Then
                        ' The debt number is written only when it differs, so a child that already
                        ' matches needs no detail save.
                        If (D2.Item(0).DebtNumber <> D.Item(0).DebtNumber) Then
                            'update resident bill with info from bill
                            D2.Item(0).DebtNumber = D.Item(0).DebtNumber
                            D2.DBUpdate()
                        End If

                        'update resident bill comment of pay code info
                        T2.CommentOrig = T2.CommentOrig.Replace("NOT YET ACCEPTED BY DOR", "").Replace("ACCEPTED, DOR#" & D2.Item(0).DebtNumber, "").Trim
                        ' By this point the first detail in D2 holds the transfer's number, so the
                        ' marker removed is the parent's. Example: with transfer number 77, the
                        ' comment 'Board ACCEPTED, DOR#77' becomes 'Board', and 'Board NOT YET
                        ' ACCEPTED BY DOR' also becomes 'Board' once Trim drops the leftover
                        ' space. The child is saved even when nothing was replaced.
                        T2.DBUpdate()
                    End If
                Next

                'update bill comment of pay code info
                T.CommentOrig = T.CommentOrig.Replace("NOT YET ACCEPTED BY DOR", "").Replace("ACCEPTED, DOR#" & D.Item(0).DebtNumber, "").Trim
                ' The transfer is saved after all of its children, whether or not it had any.
                T.DBUpdate()
            End If

        Next
    End Function

    ''' <summary>
    ''' Adds RestrictionID to AutoTransactions with a default of 0, the value UpgradeVersion336Data
    ''' treats as not yet linked.
    ''' </summary>
    Private Sub UpgradeVersion336DataStructure(ByRef Database As Database)
        Dim SQL As String

        SQL = "ALTER TABLE AutoTransactions ADD " & _
              "RestrictionID int NOT NULL CONSTRAINT DF_AutoTransactions_RestrictionID DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    ''' <summary>
    ''' Compares every restriction with every auto transaction, so the work grows with the product
    ''' of the two list sizes. All links stay in memory until the single ATL.DBUpdate at the end.
    ''' </summary>
    Private Sub UpgradeVersion336Data(ByRef Database As Database)
        'match up the auto transaction with the correct forever restriction using the matching amount and date end
        Dim ATL As New AutoTransactionList
        ATL.DBFind(AutoTransactionList.DBFindEnum.All)

        Dim RL As New RestrictionList
        RL.dbfind(RestrictionList.DBFindEnum.All)

        For Each R As Restriction In RL
            For Each A As AutoTransaction In ATL
                ' An auto transaction qualifies only if it is unlinked, ends after 1 January 2050,
                ' and its SecEntityID, Amount and Comment equal the restriction's fund ID, amount
                ' and comment. Once it is linked to a nonzero RestrictionID it fails the first
                ' test, so the earliest matching restriction in RL order wins. Example: Amount
                ' 500, SecEntityID 7, Comment 'Dues' and an end date in 2099 link to the first
                ' restriction with fund 7, amount 500 and comment 'Dues'. The same row ending in
                ' 2049 stays at 0.
                If (
                    (A.RestrictionID = 0) And
                    (A.DateEnd > CDate("01/01/2050")) And
                    (R.AutoBillingFundID = A.SecEntityID) And
                    (R.AutoBillingFundAmount = A.Amount) And
                    (R.AutoBillingFundComment = A.Comment)
                ) Then
                    A.RestrictionID = R.RestrictionID
                End If
            Next
        Next

        'update transactions
        ATL.DBUpdate()

    End Sub

    ''' <summary>
    ''' Creates PaymentPlans, PaymentPlanDetails and PaymentPlanSchedule with IDENTITY clustered
    ''' keys. UpgradeVersion357DataStructure drops all three and rebuilds only PaymentPlans with a
    ''' different layout, so these layouts exist only between versions 337 and 357.
    ''' </summary>
    Private Function UpgradeVersion337DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' IsActive, AuthFormPath, AgreementFormPath, MonthlyPaymentAmount and Notes have no
        ' default, so every insert into this table must supply them.
        SQL = "CREATE TABLE [dbo].[PaymentPlans] (" &
              "[PaymentPlanID] [int] IDENTITY (1, 1) NOT NULL PRIMARY KEY CLUSTERED," &
              "[EntityID] [int] NOT NULL DEFAULT 0," &
              "[IsActive] [bit] NOT NULL," &
              "[DateCreated] datetime NOT NULL DEFAULT '1/1/1900'," &
              "[FirstPayDate] datetime NOT NULL DEFAULT '1/1/1900'," &
              "[AuthFormPath] [varchar] (75) NOT NULL," &
              "[AgreementFormPath] [varchar] (75) NOT NULL," &
              "[MonthlyPaymentAmount] [int] NOT NULL ," &
              "[Notes] [varchar] (1000) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL" &
              ")"
        Database.SQLNonQueryNoTimeout(SQL)
        SQL = "CREATE TABLE [dbo].[PaymentPlanDetails] (" &
              "[PaymentPlanDetailID] [int] IDENTITY (1, 1) NOT NULL PRIMARY KEY CLUSTERED," &
              "[PaymentPlanID] [int] NOT NULL DEFAULT 0," &
              "[DatePosted] datetime NOT NULL DEFAULT '1/1/1900'," &
              "[ModifiedPayDate] datetime NOT NULL DEFAULT '1/1/1900'," &
              "[PayPlanDetailAction] [int] NOT NULL DEFAULT 0," &
              "[Comment] [varchar] (75) NOT NULL DEFAULT ''," &
              "[PostAmount] [int] NOT NULL DEFAULT 0," &
              "[PaymentScheduleID] [int] NOT NULL DEFAULT 0," &
              "[TransactionID] [int] NOT NULL DEFAULT 0," &
              "[UserID] [int] NOT NULL DEFAULT 0," &
              "[Exported] [bit] NOT NULL DEFAULT 0," &
              ")"
        Database.SQLNonQueryNoTimeout(SQL)
        SQL = "CREATE TABLE [dbo].[PaymentPlanSchedule] (" &
              "[PaymentPlanScheduleID] [int] IDENTITY (1, 1) NOT NULL PRIMARY KEY CLUSTERED," &
              "[PaymentPlanID] [int] NOT NULL DEFAULT 0," &
              "[DateDue] datetime NOT NULL DEFAULT '1/1/1900'," &
              "[DateCurrent] datetime NOT NULL DEFAULT '1/1/1900'," &
              "[PostAmount] [int] NOT NULL DEFAULT 0," &
              "[IsCompleted] [bit] NOT NULL DEFAULT 0," &
              ")"
        Database.SQLNonQueryNoTimeout(SQL)

    End Function

    ''' <summary>
    ''' Adds FacilityID to FinancialInterfaces. Every existing row starts at 1 until
    ''' UpgradeVersion338Data reassigns the incomplete ones.
    ''' </summary>
    Private Function UpgradeVersion338DataStructure(ByRef Database As Database)
        Dim SQL As String

        SQL = "ALTER TABLE FinancialInterfaces ADD " & _
              "FacilityID int NOT NULL CONSTRAINT DF_FinancialInterfaces_FacilityID DEFAULT 1"
        Database.SQLNonQueryNoTimeout(SQL)

    End Function

    ''' <summary>
    ''' Only interfaces whose complete flag is False are moved; completed ones keep the default 1.
    ''' If no facility is active, the step changes nothing. Example: if the active facilities come
    ''' back as 4 then 9, every incomplete interface gets FacilityID 4, because FL(0) is the first
    ''' entry in the order DBFind returns.
    ''' </summary>
    Private Sub UpgradeVersion338Data(ByRef Database As Database)
        'set existing financialinterfaces to the lowest facilityID if we have a facilitylist
        Dim FL As New FacilityList
        FL.DBFind(FacilityList.DBFindEnum.AllActive)
        If (FL.Count > 0) Then
            Dim FIL As New FinancialInterfaceList
            FIL.DBFind(True, FinancialInterfaceList.DBFindEnum.ByCompleteFlag, False)
            For Each FI As FinancialInterface In FIL
                FI.FacilityID = FL(0).FacilityID
                FI.DBUpdate()
            Next
        End If

    End Sub

    Private Sub UpgradeVersion339DataStructure(ByRef Database As Database)
        Dim SQL As String

        SQL = "ALTER TABLE dbo.AutoTransactions ADD " & _
              "PeriodLength int NOT NULL CONSTRAINT DF_AutoTransactions_PeriodLength DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    ''' <summary>
    ''' Rows with PeriodType 3 get PeriodLength 2. The version 340 step sets PeriodType 1 rows to 1,
    ''' and every other period type keeps the default 0 from UpgradeVersion339DataStructure.
    ''' </summary>
    Private Sub UpgradeVersion339Data(ByRef Database As Database)
        Dim SQL As String

        SQL = "UPDATE dbo.AutoTransactions SET PeriodLength = 2 WHERE PeriodType = 3"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    ''' <summary>
    ''' Only PeriodType 1 rows change. The rows that 339 set to 2 keep that value because their
    ''' PeriodType is 3.
    ''' </summary>
    Private Sub UpgradeVersion340Data(ByRef Database As Database)
        Dim SQL As String

        SQL = "UPDATE dbo.AutoTransactions SET PeriodLength = 1 WHERE PeriodType = 1"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    ''' <summary>
    ''' FeeAchFundID is overwritten only when a commission fund with a positive ID is configured;
    ''' otherwise it keeps its current value. Only the in-memory UserOptions object is changed.
    ''' </summary>
    Private Sub UpgradeVersion341Data(ByRef Database As Database)
        'set achfundid to commission fund id for ease of implementation
        If GlobalSettings.UserOptions.CommissionFundID > 0 Then
            GlobalSettings.UserOptions.FeeAchFundID = GlobalSettings.UserOptions.CommissionFundID
        End If
    End Sub

    ''' <summary>
    ''' Extends ResidentProperty, PropertyGroup and RestrictionLimits for property tracking. These
    ''' defaults are declared without a CONSTRAINT name, so SQL Server generates the names, and
    ''' dropping any of these columns later means looking up the generated name first, unlike the
    ''' named constraints dropped in version 354. Existing RestrictionLimits rows get QtyMaxActive
    ''' -1, and existing groups get IsGivenResidentOnRelease 1.
    ''' </summary>
    Private Sub UpgradeVersion342DataStructure(ByRef Database As Database)
        Dim SQL As String

        'ownership
        SQL = "ALTER TABLE ResidentProperty ADD VendorEntityID INT NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)
        'original purchase price
        SQL = "ALTER TABLE ResidentProperty ADD OriginalValue INT NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)
        'date the property is taken out of use and retired
        SQL = "ALTER TABLE ResidentProperty ADD DateRetired DATETIME NOT NULL DEFAULT '1/1/1900'"
        Database.SQLNonQueryNoTimeout(SQL)
        'sign in date
        SQL = "ALTER TABLE ResidentProperty ADD DateFacilityReceived DATETIME NOT NULL DEFAULT '1/1/1900'"
        Database.SQLNonQueryNoTimeout(SQL)
        'sign in person
        SQL = "ALTER TABLE ResidentProperty ADD UserIDFacilityReceived INT NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)
        'sign out person
        SQL = "ALTER TABLE ResidentProperty ADD UserIDRetired INT NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)
        'retired property flag
        SQL = "ALTER TABLE ResidentProperty ADD IsRetired bit NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)
        'propertygroup

        'zero value upon assignment flag
        SQL = "ALTER TABLE PropertyGroup ADD IsZeroValueUponAssign bit NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)
        'can be given to residents on release
        SQL = "ALTER TABLE PropertyGroup ADD IsGivenResidentOnRelease bit NOT NULL DEFAULT 1"
        Database.SQLNonQueryNoTimeout(SQL)
        'number of days equal to return property (for replacement)
        SQL = "ALTER TABLE PropertyGroup ADD ReplacementDays INT NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)
        'restrictions
        'propertygroup
        SQL = "ALTER TABLE RestrictionLimits ADD PropertyGroupID INT NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)
        'the number of said group (max number allowed at once)
        SQL = "ALTER TABLE RestrictionLimits ADD QtyMaxActive INT NOT NULL DEFAULT -1"
        Database.SQLNonQueryNoTimeout(SQL)
        'ProductGroup
        SQL = "ALTER TABLE PropertyGroup ADD IsFacilityProvided bit NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

        'renaming type to propertygroup to avoid confusion
        SQL = "sp_rename 'ResidentProperty.Type', 'PropertyGroupID', 'COLUMN'"
        ' sp_rename keeps the data: each existing Type value now sits under PropertyGroupID, so
        ' any code that still reads Type fails after this step.
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    ''' <summary>
    ''' Adds the IsDeleted flag that the version 344 step renames, so 343 has to run before 344.
    ''' </summary>
    Private Sub UpgradeVersion343DataStructure(ByRef Database As Database)
        Dim SQL As String

        'deleted property flag for legacy purposes (property deleted when released).. but want to keep that reference
        '    for error correction and reporting purposes
        SQL = "ALTER TABLE ResidentProperty ADD IsDeleted bit NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)
        'date the changes to the property are actually made (when it is received for assignment)
        SQL = "ALTER TABLE ResidentProperty ADD DatePosted DATETIME NOT NULL DEFAULT '1/1/1900'"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Private Sub UpgradeVersion344DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' sp_rename fails if ResidentProperty has no IsDeleted column, which version 343 adds.
        SQL = "sp_rename 'ResidentProperty.IsDeleted', 'IsPropertyDeleted', 'COLUMN'"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    ''' <summary>
    ''' NEWID() as a column default is evaluated once per row, so each existing ResidentProperty row
    ''' gets its own distinct GUIDReference rather than one shared value.
    ''' </summary>
    Private Sub UpgradeVersion345DataStructure(ByRef Database As Database)
        Dim SQL As String

        SQL = "ALTER TABLE dbo.ResidentProperty ADD " & _
            "GUIDReference char(36) NOT NULL DEFAULT NEWID()"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Private Sub UpgradeVersion346DataStructure(ByRef Database As Database)
        Dim SQL As String

        'inventory location of property
        SQL = "ALTER TABLE ResidentProperty ADD InventoryEntityID INT NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    ''' <summary>
    ''' Sets InventoryEntityID on existing property rows to the EntityID of the first entry that
    ''' LoadInventoryLocations places in InventoryLocations. Example: an EntityID of 12 produces
    ''' UPDATE ResidentProperty SET InventoryEntityID = 12 WHERE ResidentPropertyID &gt; 0.
    ''' </summary>
    Private Sub UpgradeVersion346Data(ByRef Database As Database)
        'load inventory locations and set to main facility
        Dim SQL As String

        GlobalSettings.LoadInventoryLocations()
        ' LoadInventoryLocations has to run first so that InventoryLocations is populated before
        ' index 0 is read. CInt turns the EntityID into an Integer for the SQL text.
        Dim id As Integer = CInt(GlobalSettings.InventoryLocations(0).EntityID)

        ' The WHERE clause leaves out only rows whose ResidentPropertyID is 0 or below.
        SQL = "UPDATE ResidentProperty SET InventoryEntityID = " & id & " WHERE ResidentPropertyID > 0"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Private Sub UpgradeVersion347DataStructure(ByRef Database As Database)
        Dim SQL As String

        SQL = "ALTER TABLE PropertyGroup ADD IsInventoryTracked bit NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Private Sub UpgradeVersion348DataStructure(ByRef Database As Database)
        Dim SQL As String

        'date returned 
        SQL = "ALTER TABLE ResidentProperty ADD DateReturned DATETIME NOT NULL DEFAULT '1/1/1900'"
        Database.SQLNonQueryNoTimeout(SQL)
        'return flag
        SQL = "ALTER TABLE ResidentProperty ADD IsReturned bit NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Private Sub UpgradeVersion349DataStructure(ByRef Database As Database)
        Dim SQL As String

        'user returned 
        SQL = "ALTER TABLE ResidentProperty ADD UserIDReturned INT NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    Private Sub UpgradeVersion350DataStructure(ByRef Database As Database)
        Dim SQL As String

        'corresponding group for a returned property, for release of multiple like items in a group (none = none)
        SQL = "ALTER TABLE PropertyGroup ADD ReturnPropertyGroupID INT NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    ''' <summary>
    ''' As with GUIDReference, NEWID() gives each existing row its own value.
    ''' </summary>
    Private Sub UpgradeVersion351DataStructure(ByRef Database As Database)
        Dim SQL As String

        'facility receive batch action
        SQL = "ALTER TABLE dbo.ResidentProperty ADD " & _
            "GUIDFacilityReceiveBatch char(36) NOT NULL DEFAULT NEWID()"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    ''' <summary>
    ''' Adds four more batch GUID columns, each filled per row by NEWID(). Existing rows therefore
    ''' start with distinct, unrelated batch values rather than a shared one.
    ''' </summary>
    Private Sub UpgradeVersion352DataStructure(ByRef Database As Database)
        Dim SQL As String

        'receive batch action
        SQL = "ALTER TABLE dbo.ResidentProperty ADD " & _
            "GUIDReceiveBatch char(36) NOT NULL DEFAULT NEWID()"
        Database.SQLNonQueryNoTimeout(SQL)
        'release batch action
        SQL = "ALTER TABLE dbo.ResidentProperty ADD " & _
            "GUIDReleaseBatch char(36) NOT NULL DEFAULT NEWID()"
        Database.SQLNonQueryNoTimeout(SQL)
        'return batch action
        SQL = "ALTER TABLE dbo.ResidentProperty ADD " & _
            "GUIDReturnBatch char(36) NOT NULL DEFAULT NEWID()"
        Database.SQLNonQueryNoTimeout(SQL)
        'retire batch action
        SQL = "ALTER TABLE dbo.ResidentProperty ADD " & _
            "GUIDRetireBatch char(36) NOT NULL DEFAULT NEWID()"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    ''' <summary>
    ''' Each ALTER COLUMN restates NOT NULL because SQL Server takes a column's nullability from the
    ''' ALTER statement itself; leaving it out could make the column nullable.
    ''' </summary>
    Private Sub UpgradeVersion353DataStructure(ByRef Database As Database)
        Dim SQL As String

        'description char length increased
        SQL = "ALTER TABLE dbo.ResidentProperty ALTER COLUMN " & _
            "Comment varchar(2000) NOT NULL "
        Database.SQLNonQueryNoTimeout(SQL)
        SQL = "ALTER TABLE dbo.ResidentProperty ALTER COLUMN " & _
            "ItemDescription varchar(100) NOT NULL "
        Database.SQLNonQueryNoTimeout(SQL)
        SQL = "ALTER TABLE dbo.PropertyGroup ALTER COLUMN " & _
            "GroupName varchar(100) NOT NULL "
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    ''' <summary>
    ''' Removes the two signature columns added in version 334. SQL Server refuses to drop a column
    ''' while a default constraint is bound to it, so each DROP CONSTRAINT, using the name given in
    ''' 334, has to come before its DROP COLUMN.
    ''' </summary>
    Private Sub UpgradeVersion354DataStructure(ByRef Database As Database)
        Dim SQL As String

        'signatureGUID fields not used
        SQL = "ALTER TABLE dbo.ResidentProperty DROP CONSTRAINT DF_ResidentProperty_SignInSignatureGUID"
        Database.SQLNonQuery(SQL)
        SQL = "ALTER TABLE dbo.ResidentProperty DROP COLUMN SignInSignatureGUID"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE dbo.ResidentProperty DROP CONSTRAINT DF_ResidentProperty_SignOutSignatureGUID"
        Database.SQLNonQuery(SQL)
        SQL = "ALTER TABLE dbo.ResidentProperty DROP COLUMN SignOutSignatureGUID"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    ''' <summary>
    ''' After these renames, code has to use UserIDReleased and UserIDReceived, because LastUser and
    ''' UserID no longer exist on ResidentProperty.
    ''' </summary>
    Private Sub UpgradeVersion355DataStructure(ByRef Database As Database)
        Dim SQL As String

        'rename release user to properly named field
        SQL = "sp_rename 'ResidentProperty.LastUser', 'UserIDReleased', 'COLUMN'"
        Database.SQLNonQueryNoTimeout(SQL)
        'rename and create update user (old to create, new to avoid overwriting create info.)
        SQL = "sp_rename 'ResidentProperty.UserID', 'UserIDReceived', 'COLUMN'"
        Database.SQLNonQueryNoTimeout(SQL)
        SQL = "ALTER TABLE ResidentProperty ADD UserIDUpdate INT NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    ''' <summary>
    ''' Repeats the version 332 PhonePinReports mirroring for every user and group and grants
    ''' ModifyInmatesOnVisit to admins and managers. Unlike version 332, the changes stay in memory
    ''' and are written by one L.DBUpdate on the whole list after the loop.
    ''' </summary>
    Private Sub UpgradeVersion356Data(ByRef Database As Database)

        Dim L As New UserList
        L.DBFind(UserList.DBFindEnum.AllUsersAndGroups)
        For Each u As User In L
            'set the phone pin reports security to true for all users that have phone pin resets
            u.SetSecurity(User.UserAccessFlag.PhonePinReports, u.IsPersonalAllowed(User.UserAccessFlag.ResetPhonePins))

            'managers & admins can now modify inmates on a visit.. allow it be default for those people.
            If (u.IsPersonalAllowed(User.UserAccessFlag.IsAdmin) OrElse u.IsPersonalAllowed(User.UserAccessFlag.IsManager)) Then
                u.SetSecurity(User.UserAccessFlag.ModifyInmatesOnVisit, True)
            End If
        Next
        L.DBUpdate()

    End Sub

    ''' <summary>
    ''' Replaces the version 337 payment plan tables. DROP TABLE fails on a missing table, so this
    ''' step needs all three tables from 337 to exist. PaymentPlanDetails and PaymentPlanSchedule
    ''' are not recreated here.
    ''' </summary>
    Private Sub UpgradeVersion357DataStructure(ByRef Database As Database)
        Dim SQL As String

        'delete & redo the paymentplan structures from scratch
        'only builds tables needed for now
        SQL = "DROP TABLE [dbo].[PaymentPlanDetails]"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "DROP TABLE [dbo].[PaymentPlans]"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "DROP TABLE [dbo].[PaymentPlanSchedule]"
        Database.SQLNonQueryNoTimeout(SQL)

        ' PaymentPlans is created without a key, and the next statement adds its clustered key
        ' under the explicit name PK_PaymentPlans. Every column has a named default, so an insert
        ' may leave any of them out.
        SQL = "CREATE TABLE dbo.PaymentPlans ( " _
            & "PaymentPlanID int NOT NULL IDENTITY (1, 1), " _
            & "DatePosted datetime NOT NULL CONSTRAINT DF_PaymentPlans_DatePosted DEFAULT '1/1/1900', " _
            & "UserOpened int NOT NULL CONSTRAINT DF_PaymentPlans_UserOpened DEFAULT 0, " _
            & "EntityID int NOT NULL CONSTRAINT DF_PaymentPlans_EntityID DEFAULT 0, " _
            & "AgreementFormGUID char(36) NOT NULL CONSTRAINT DF_PaymentPlans_AgreementFormGUID DEFAULT '" & System.Guid.Empty.ToString() & "', " _
            & "DatePlanStart datetime NOT NULL CONSTRAINT DF_PaymentPlans_DatePlanStart DEFAULT '1/1/1900', " _
            & "Comment varchar(1000) NOT NULL CONSTRAINT DF_PaymentPlans_Comment DEFAULT '', " _
            & "PaymentAmount int NOT NULL CONSTRAINT DF_PaymentPlans_PaymentAmount DEFAULT 0, " _
            & "DayDue int NOT NULL CONSTRAINT DF_PaymentPlans_DayDue DEFAULT 0, " _
            & "IsActive bit NOT NULL CONSTRAINT DF_PaymentPlans_IsActive DEFAULT 0, " _
            & "IsConfirmed bit NOT NULL CONSTRAINT DF_PaymentPlans_IsConfirmed DEFAULT 0, " _
            & "DateClosed datetime NOT NULL CONSTRAINT DF_PaymentPlans_DateClosed DEFAULT '1/1/1900', " _
            & "UserClosed int NOT NULL CONSTRAINT DF_PaymentPlans_UserClosed DEFAULT 0, " _
            & "InmateContactID int NOT NULL CONSTRAINT DF_PaymentPlans_InmateContactID DEFAULT 0, " _
            & "EmployerContactID int NOT NULL CONSTRAINT DF_PaymentPlans_EmployerContactID DEFAULT 0, " _
            & "InitialDebtAmount int NOT NULL CONSTRAINT DF_PaymentPlans_InitialDebtAmount DEFAULT 0" _
            & " ) " _
            & " ON [PRIMARY]"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE dbo.PaymentPlans ADD CONSTRAINT PK_PaymentPlans PRIMARY KEY CLUSTERED " _
            & "( " _
            & "PaymentPlanID " _
            & ") WITH( STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]"
        Database.SQLNonQueryNoTimeout(SQL)


        'make a new table for paymentplan events
        SQL = "CREATE TABLE dbo.ResidentEvents ( " _
            & "EventID int NOT NULL IDENTITY (1, 1), " _
            & "ParentEventID int NOT NULL CONSTRAINT DF_ResidentEvents_ParentEventID DEFAULT 0, " _
            & "EntityID int NOT NULL CONSTRAINT DF_ResidentEvents_EntityID DEFAULT 0, " _
            & "DatePosted datetime NOT NULL CONSTRAINT DF_ResidentEvents_Date DEFAULT '1/1/1900', " _
            & "Action int NOT NULL CONSTRAINT DF_ResidentEvents_Action DEFAULT 0, " _
            & "UserID int NOT NULL CONSTRAINT DF_ResidentEvents_UserID DEFAULT 0, " _
            & "Comment varchar(1000) NOT NULL CONSTRAINT DF_ResidentEvents_Comment DEFAULT '', " _
            & "DocGUID char(36) NOT NULL CONSTRAINT DF_ResidentEvents_DocGUID DEFAULT '" & System.Guid.Empty.ToString() & "'" _
            & " ) " _
            & " ON [PRIMARY] "
        ' ResidentEvents follows the same pattern: its key is added later as PK_ResidentEvents,
        ' and PaymentPlanID is appended by a separate ALTER.
        Database.SQLNonQueryNoTimeout(SQL)

        ' Add reference to paymentplan to events
        SQL = "ALTER TABLE dbo.ResidentEvents ADD PaymentPlanID int NOT NULL CONSTRAINT DF_ResidentEvents_PaymentPlanID DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

        'add paymentplanID to transaction details (same reasons as above)
        SQL = "ALTER TABLE dbo.TransactionDetails ADD PaymentPlanID int NOT NULL CONSTRAINT DF_TransactionDetails_PaymentPlanID DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)

        'add active field to contacts for deleting/reactivating contacts
        SQL = "ALTER TABLE dbo.Contacts ADD IsActive bit NOT NULL CONSTRAINT DF_Contacts_IsActive DEFAULT 0"
        ' Existing contacts get IsActive 0 from this default. UpgradeVersion357Data then sets
        ' every contact to 1, while new rows inserted without a value still start at 0.
        Database.SQLNonQueryNoTimeout(SQL)
        'for data migration (run immediately after structural changes)
        SQL = "ALTER TABLE dbo.Contacts ADD SupervisorName varchar(100) NOT NULL CONSTRAINT DF_Contacts_SupervisorName DEFAULT ''"
        Database.SQLNonQueryNoTimeout(SQL)
        SQL = "ALTER TABLE dbo.Contacts ADD Income int NOT NULL CONSTRAINT DF_Contacts_Income DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)
        SQL = "ALTER TABLE dbo.Contacts ADD DateOfBirth datetime NOT NULL CONSTRAINT DF_Contacts_DateOfBirth DEFAULT '1/1/1900'"
        Database.SQLNonQueryNoTimeout(SQL)

        'add primary key to events
        SQL = "ALTER TABLE dbo.ResidentEvents ADD CONSTRAINT PK_ResidentEvents PRIMARY KEY CLUSTERED " _
            & " ( " _
            & "EventID " _
            & ") WITH( STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY] "
        Database.SQLNonQueryNoTimeout(SQL)

        'add foreign keys 
        SQL = "ALTER TABLE dbo.ResidentEvents ADD CONSTRAINT " _
            & "FK_ResidentEvents_Entities FOREIGN KEY " _
            & "( " _
            & "EntityID " _
            & ") REFERENCES dbo.Entities " _
            & "( " _
            & "EntityID " _
            & ") ON UPDATE  NO ACTION  ON DELETE  NO ACTION  "
        ' Each foreign key requires Entities.EntityID to be a primary key or unique column. Both
        ' new tables are still empty, so no existing row can violate the keys. NO ACTION blocks
        ' deleting an Entities row, or changing its EntityID, while an event or plan refers to it.
        ' An insert that leaves EntityID at its default of 0 is rejected unless Entities has a row
        ' with EntityID 0.
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE dbo.PaymentPlans ADD CONSTRAINT " _
            & "FK_PaymentPlans_Entities FOREIGN KEY " _
            & "( " _
            & "EntityID " _
            & ") REFERENCES dbo.Entities " _
            & "( " _
            & "EntityID " _
            & ") ON UPDATE  NO ACTION  ON DELETE  NO ACTION  "
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    ''' <summary>
    ''' The UPDATE has no WHERE clause, so every contact ends active, including any that already
    ''' were.
    ''' </summary>
    Private Sub UpgradeVersion357Data(ByRef Database As Database)
        Dim SQL As String

        'set all existing contacts active
        SQL = "UPDATE dbo.Contacts SET IsActive = 1"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    ''' <summary>
    ''' Adds GUIDRef to PaymentPlans, ResidentEvents and Contacts, with the Guid.Empty text as a
    ''' shared default. UpgradeVersion358Data then replaces that default row by row with new GUIDs.
    ''' </summary>
    Private Sub UpgradeVersion358DataStructure(ByRef Database As Database)
        Dim SQL As String

        'add guid to payment plans (for transaction referencing)
        SQL = "ALTER TABLE dbo.PaymentPlans ADD GUIDRef char(36) NOT NULL CONSTRAINT DF_PaymentPlans_GUIDRef DEFAULT '" & System.Guid.Empty.ToString() & "'"
        Database.SQLNonQueryNoTimeout(SQL)
        'add guid to resident events (for transaction referencing)
        SQL = "ALTER TABLE dbo.ResidentEvents ADD GUIDRef char(36) NOT NULL CONSTRAINT DF_ResidentEvents_GUIDRef DEFAULT '" & System.Guid.Empty.ToString() & "'"
        Database.SQLNonQueryNoTimeout(SQL)
        'add guid to contacts (for transaction referencing)
        SQL = "ALTER TABLE dbo.Contacts ADD GUIDRef char(36) NOT NULL CONSTRAINT DF_Contacts_GUIDRef DEFAULT '" & System.Guid.Empty.ToString() & "'"
        Database.SQLNonQueryNoTimeout(SQL)

    End Sub

    ''' <summary>
    ''' Gives each existing payment plan, resident event and contact its own GUIDRef and saves each
    ''' object on its own. Rows created later without an explicit GUIDRef keep the shared default
    ''' from the structure step.
    ''' </summary>
    Private Sub UpgradeVersion358Data(ByRef Database As Database)
        Dim SQL As String
        Dim PPL As New PaymentPlanList
        Dim REL As New ResidentEventList
        Dim CTL As New ContactList

        'add guid to payment plans (for transaction referencing)
        PPL.DBFind(True, PaymentPlanList.DBFindEnum.All)
        For Each PP As PaymentPlan In PPL
            PP.GUIDRef = System.Guid.NewGuid.ToString
            PP.DBUpdate()
        Next
        'add guid to resident events (for transaction referencing)
        REL.DBFind(True, ResidentEventList.DBFindEnum.All)
        For Each RE As ResidentEvent In REL
            ' ResidentEvent.GUIDRef is assigned a Guid value directly, while PaymentPlan and
            ' Contact receive the string from ToString.
            RE.GUIDRef = System.Guid.NewGuid
            RE.DBUpdate()
        Next

        'add guid to contacts (for transaction referencing)
        CTL.DBFind(True, ContactList.DBFindEnum.All)
        For Each C As Contact In CTL
            C.GUIDRef = System.Guid.NewGuid.ToString
            C.DBUpdate()
        Next


    End Sub

End Class
