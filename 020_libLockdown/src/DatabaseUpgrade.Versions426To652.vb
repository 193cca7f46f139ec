' Schema and data upgrade steps for the database, one method per version, all taking the shared
' Database object. The DataStructure methods run SQL Server DDL text through SQLNonQuery or
' SQLNonQueryNoTimeout. The Data methods either load lists of business objects, change them and
' save them with DBUpdate, or rewrite options in GlobalSettings.UserOptions and the registry. Some
' steps need earlier ones to have run: 4.4.0 adds columns to EntityReleases, which 4.3.7 creates,
' and 4.5.0 alters EntityReleaseActions, which 4.4.0 creates.
Imports System.Windows.Forms
Imports clDatabase
Imports Xceed.Compression
Imports Xceed.Zip
Imports Xceed.FileSystem
Imports Xceed.Zip.ZipArchiveEntry
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System
Imports Microsoft.VisualBasic
Imports System.Collections.ObjectModel
Imports System.Text.RegularExpressions

Partial Public Class DatabaseUpgrade

    'Version 4.2.6
    Private Function UpgradeVersion426Data(ByRef Database As Database)
        'We need to add the posting fields
        'If Collect is enabled, we need to move the old collection to the appropriate posting
        Dim currentres As Restriction
        ' The list is filled with every posting restriction before the option check, so the query
        ' runs even when the copy below is skipped.
        Dim reslist As New RestrictionList
        reslist.dbfind(True, RestrictionList.DBFindEnum.AllPostingRestrictions, 0)

        ' Only when the collect option is on, each restriction's seven active-day flags are set to
        ' its auto-post flags, day for day. Each record is saved on its own, so a failure partway
        ' leaves the earlier restrictions already updated.
        If GlobalSettings.UserOptions.CollectCommissaryEnabled = True Then
            For Each currentres In reslist
                currentres.IsActiveMonday = currentres.AutoPostMonday
                currentres.IsActiveTuesday = currentres.AutoPostTuesday
                currentres.IsActiveWednesday = currentres.AutoPostWednesday
                currentres.IsActiveThursday = currentres.AutoPostThursday
                currentres.IsActiveFriday = currentres.AutoPostFriday
                currentres.IsActiveSaturday = currentres.AutoPostSaturday
                currentres.IsActiveSunday = currentres.AutoPostSunday

                currentres.DBUpdate()
            Next
        End If
    End Function

    'Version 4.2.7
    Public Function UpgradeVersion427Data(ByRef Database As Database)
        'We need to update security for all personal users without personal changes
        Dim BaseUser As User
        ' Users, groups and internal accounts are all loaded, so groups get the same hold rights
        ' as people.
        Dim UserList As New UserList

        UserList.DBFind(UserList.DBFindEnum.AllUsersAndGroupsPlusInternal, 0)
        ' The branches are checked in order and the first personal right that matches wins. The
        ' four rights tested (admin, manager, restrictions, receive money) all lead to the same
        ' grant, so any one of them is enough. A user with none of them has both hold rights
        ' turned off, even if they were set before.
        For Each BaseUser In UserList
            If BaseUser.IsPersonalAllowed(User.UserAccessFlag.IsAdmin) Then
                BaseUser.SetSecurity(User.UserAccessFlag.CreateHolds, True)
                BaseUser.SetSecurity(User.UserAccessFlag.RemoveHolds, True)
            ElseIf BaseUser.IsPersonalAllowed(User.UserAccessFlag.IsManager) Then
                BaseUser.SetSecurity(User.UserAccessFlag.CreateHolds, True)
                BaseUser.SetSecurity(User.UserAccessFlag.RemoveHolds, True)
            ElseIf BaseUser.IsPersonalAllowed(User.UserAccessFlag.Restrictions) Then
                BaseUser.SetSecurity(User.UserAccessFlag.CreateHolds, True)
                BaseUser.SetSecurity(User.UserAccessFlag.RemoveHolds, True)
            ElseIf BaseUser.IsPersonalAllowed(User.UserAccessFlag.ReceiveMoney) Then
                BaseUser.SetSecurity(User.UserAccessFlag.CreateHolds, True)
                BaseUser.SetSecurity(User.UserAccessFlag.RemoveHolds, True)
            Else
                BaseUser.SetSecurity(User.UserAccessFlag.CreateHolds, False)
                BaseUser.SetSecurity(User.UserAccessFlag.RemoveHolds, False)
            End If

            ' Each user is saved after both hold flags are set, whichever branch ran.
            BaseUser.DBUpdate()
        Next
    End Function


    'Version 4.2.8
    Private Function UpgradeVersion428Data(ByRef Database As Database)
        ' Collects a text list of restriction pairs that auto-post on the same weekday; nothing in
        ' this step resolves those clashes.
        Dim ResList As RestrictionList
        Dim ConflictedRestrictions As String
        Dim firstloop As Integer
        Dim secondloop As Integer


        If GlobalSettings.UserOptions.CollectCommissaryEnabled = True Then
            ResList = New RestrictionList
            ConflictedRestrictions = String.Empty
            firstloop = 0

            ResList.dbfind(True, RestrictionList.DBFindEnum.AllPostingRestrictions, 0)

            ' secondloop is the last valid index. firstloop is one past the current item's index,
            ' so each restriction is compared only with those after it and each pair is checked
            ' once. With A, B and C: A is checked against indices 1 to 2 (B and C), B against 2
            ' (C), and for C firstloop becomes 3, which is past 2, so it is skipped. This depends
            ' on For Each visiting items in index order.
            secondloop = ResList.Count - 1
            For Each res In ResList
                ' Manual assign is cleared and saved for every posting restriction before the
                ' conflict checks, whether or not it conflicts.
                res.IsManualAssign = False
                res.DBUpdate()

                firstloop += 1
                If Not firstloop > secondloop Then
                    For x As Integer = firstloop To secondloop
                        ' Each weekday where both restrictions auto-post adds one line. A and B
                        ' clashing on Monday and Friday gives "A and B: Monday", then CRLF, then
                        ' "A and B: Friday".
                        If res.AutoPostMonday = True Then
                            If ResList(x).AutoPostMonday = True Then
                                ' The CRLF separator is added only after the first entry, so the
                                ' text never starts with a blank line.
                                If ConflictedRestrictions.Length > 0 Then
                                    ConflictedRestrictions += vbCrLf & res.Name & " and " & ResList(x).Name & ": Monday"
                                Else
                                    ConflictedRestrictions = res.Name & " and " & ResList(x).Name & ": Monday"
                                End If
                            End If
                        End If

                        If res.AutoPostTuesday = True Then
                            If ResList(x).AutoPostTuesday = True Then
                                If ConflictedRestrictions.Length > 0 Then
                                    ConflictedRestrictions += vbCrLf & res.Name & " and " & ResList(x).Name & ": Tuesday"
                                Else
                                    ConflictedRestrictions = res.Name & " and " & ResList(x).Name & ": Tuesday"
                                End If
                            End If
                        End If

                        If res.AutoPostWednesday = True Then
                            If ResList(x).AutoPostWednesday = True Then
                                If ConflictedRestrictions.Length > 0 Then
                                    ConflictedRestrictions += vbCrLf & res.Name & " and " & ResList(x).Name & ": Wednesday"
                                Else
                                    ConflictedRestrictions = res.Name & " and " & ResList(x).Name & ": Wednesday"
                                End If
                            End If
                        End If

                        If res.AutoPostThursday = True Then
                            If ResList(x).AutoPostThursday = True Then
                                If ConflictedRestrictions.Length > 0 Then
                                    ConflictedRestrictions += vbCrLf & res.Name & " and " & ResList(x).Name & ": Thursday"
                                Else
                                    ConflictedRestrictions = res.Name & " and " & ResList(x).Name & ": Thursday"
                                End If
                            End If
                        End If

                        If res.AutoPostFriday = True Then
                            If ResList(x).AutoPostFriday = True Then
                                If ConflictedRestrictions.Length > 0 Then
                                    ConflictedRestrictions += vbCrLf & res.Name & " and " & ResList(x).Name & ": Friday"
                                Else
                                    ConflictedRestrictions = res.Name & " and " & ResList(x).Name & ": Friday"
                                End If
                            End If
                        End If

                        If res.AutoPostSaturday = True Then
                            If ResList(x).AutoPostSaturday = True Then
                                If ConflictedRestrictions.Length > 0 Then
                                    ConflictedRestrictions += vbCrLf & res.Name & " and " & ResList(x).Name & ": Saturday"
                                Else
                                    ConflictedRestrictions = res.Name & " and " & ResList(x).Name & ": Saturday"
                                End If
                            End If
                        End If

                        If res.AutoPostSunday = True Then
                            If ResList(x).AutoPostSunday = True Then
                                If ConflictedRestrictions.Length > 0 Then
                                    ConflictedRestrictions += vbCrLf & res.Name & " and " & ResList(x).Name & ": Sunday"
                                Else
                                    ConflictedRestrictions = res.Name & " and " & ResList(x).Name & ": Sunday"
                                End If
                            End If
                        End If
                    Next
                End If

            Next

            ' The option is written even when no pairs clash. It is then an empty string, which
            ' replaces any earlier list.
            GlobalSettings.UserOptions.ConflictedAutoPostRestrictions = ConflictedRestrictions
        End If
    End Function

    Private Function UpgradeVersion430DataStructure(ByRef Database As Database)
        Dim SQL As String
        ' The indigent email choice table gets an identity key. EffectiveDate is nullable, but its
        ' default fills in a fixed date when no value is given.
        SQL = "CREATE TABLE [dbo].[IndigentEmailChoices]" & _
                "([IndigentEmailChoiceID] [int] IDENTITY(1,1) NOT NULL," & _
                "[ResidentGUID] [uniqueidentifier] NOT NULL," & _
                "[ChoseEmail] [bit] NOT NULL," & _
                "[ChoiceDate] [datetime] NOT NULL," & _
                "[EffectiveDate] [datetime] NULL DEFAULT ('1900-01-01 00:00:00.000')," & _
                "PRIMARY KEY CLUSTERED" & _
                "([IndigentEmailChoiceID] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY])" & _
                " ON [PRIMARY]"
        Database.SQLNonQueryNoTimeout(SQL)


        ' Each new RestrictionRules column is NOT NULL with a default, so SQL Server fills
        ' existing rows with that default and the ALTER succeeds on a table that already holds
        ' data. The four columns are added in separate statements.
        SQL = "ALTER TABLE RestrictionRules ADD [NotOrdered] [varchar](200) NOT NULL DEFAULT ('*')"
        Database.SQLNonQueryNoTimeout(SQL)
        SQL = "ALTER TABLE RestrictionRules ADD [NODays] [int] NOT NULL DEFAULT ((-1))"
        Database.SQLNonQueryNoTimeout(SQL)
        SQL = "ALTER TABLE RestrictionRules ADD [IndigentEmail] [bit] NOT NULL DEFAULT ((0))"
        Database.SQLNonQueryNoTimeout(SQL)
        SQL = "ALTER TABLE RestrictionRules ADD [IEDays] [int] NOT NULL DEFAULT ((-1))"
        Database.SQLNonQueryNoTimeout(SQL)

    End Function

    Private Function UpgradeVersion431Data(ByRef Datebase As Database)
        ' More than one bank account turns off the option that makes the savings drawer the same
        ' as the user drawer. With zero or one account the savings split display is hidden
        ' instead. Only one of the two options changes.
        Dim baclist As New BankAccountList
        baclist.DBFind(BankAccountList.DBFindEnum.All, "")
        If baclist.Count > 1 Then
            GlobalSettings.UserOptions.SavingsDrawerSameAsUserDrawer = False
        Else
            GlobalSettings.UserOptions.ShowSavingsSplit = False
        End If
    End Function

    ''' <summary>
    ''' Works in two ordered steps. Duplicates must be gone before the unique constraint is added,
    ''' because WITH CHECK validates existing rows and would fail on them.
    ''' </summary>
    Private Function UpgradeVersion432Data(ByRef Database As Database)
        'clean up duplicate data
        Dim SQL As String = "Delete FROM InterfaceTransactionDetails FROM InterfaceTransactionDetails o " & _
                            "INNER JOIN ( SELECT InterfaceTransactionID, InterfaceCode FROM InterfaceTransactionDetails " & _
                            "GROUP BY InterfaceTransactionID, InterfaceCode HAVING COUNT(*) > 1) f " & _
                            "ON o.InterfaceTransactionID = f.InterfaceTransactionID And o.InterfaceCode = f.InterfaceCode " & _
                            "LEFT OUTER JOIN ( SELECT [TransactionID] = MIN(TransactionID) FROM InterfaceTransactionDetails " & _
                            "GROUP BY  InterfaceTransactionID, InterfaceCode HAVING COUNT(*) > 1 ) g ON o.TransactionID = g.TransactionID " & _
                            "WHERE(g.TransactionID Is NULL)"

        ' Among rows that share InterfaceTransactionID and InterfaceCode, only the row whose
        ' TransactionID is that group's lowest is kept, through the left join on
        ' MIN(TransactionID). If a group holds TransactionIDs 5, 7 and 9, rows 7 and 9 are deleted
        ' and 5 remains. Groups with a single row are left alone, because of HAVING COUNT(*) > 1.
        Database.SQLNonQueryNoTimeout(SQL)

        'add unique constraint
        SQL = "ALTER TABLE [dbo].[InterfaceTransactionDetails] WITH CHECK ADD CONSTRAINT [UQ_InterfaceTransactionDetails] UNIQUE ([InterfaceTransactionID],[InterfaceCode])  ON [PRIMARY]"
        Database.SQLNonQueryNoTimeout(SQL)
    End Function

    Private Function UpgradeVersion434Data(ByRef Database As Database)
        'open all credit orders and add payment if they are not already cleared
        Dim Invoices As New InvoiceList
        Dim Invoice As Invoice

        Invoices.DBFind(InvoiceList.DBFindEnum.AllCollectOrders, Nothing)

        For Each Invoice In Invoices
            ' Only finalized, non-credit collect orders are handled. Credit or unfinalized orders
            ' keep their transactions as they are.
            If Invoice.IsCredit = False And Invoice.IsFinalized = True Then
                Dim txcollection As New TransactionList
                txcollection.DBFind(True, TransactionList.DBFindEnum.InvoiceTransByInvoiceID, Invoice.InvoiceID)

                ' Only the first transaction found for the invoice is looked at. Invoices with
                ' none are skipped, and an already cleared transaction is left as it is.
                If txcollection.Count > 0 Then
                    Dim tx As Transaction = txcollection.Item(0)
                    If tx.IsCleared = False Then
                        ' Both the written and the cleared amount are set to the invoice total, so
                        ' an invoice totalling 12.50 ends with a cleared transaction of 12.50 on
                        ' both fields.
                        tx.WriteAmount = Invoice.TotalAmount
                        tx.ClrAmount = Invoice.TotalAmount
                        tx.IsCleared = True
                        tx.DBUpdate()
                    End If
                End If
            End If
        Next
    End Function

    Private Function UpgradeVersion433DataStructure(ByRef Database As Database)
        ' NOT NULL with a default of 0 lets the column be added to a table that already has rows;
        ' those rows get 0.
        Dim SQL As Object = "ALTER TABLE AutoTransactions ADD FixedRateDays TINYINT NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(SQL)
    End Function

    Private Function UpgradeVersion435DataStructure(ByRef Database As Database)
        Dim SQL As Object = "CREATE TABLE [dbo].[RestrictionOverrides](" & _
                "[RestrictionOverrideID] [int] IDENTITY(1,1) NOT NULL," & _
                "[OverrideRestrictionID] [int] NOT NULL," & _
                "[OverriddenRestrictionID] [int] NOT NULL," & _
                "CONSTRAINT [PK_RestrictionOverrides] PRIMARY KEY CLUSTERED " & _
                "(" & vbTab & "[RestrictionOverrideID] ASC))"
        Database.SQLNonQueryNoTimeout(SQL)

        ' The unique index stops the same override/overridden pair from being stored twice.
        ' Storing (3,5) a second time fails, but (5,3) is a different pair and is allowed.
        SQL = "CREATE UNIQUE NONCLUSTERED INDEX [UQ_OverrideOverridden] ON [dbo].[RestrictionOverrides](" & _
                vbTab & "[OverrideRestrictionID] ASC," & _
                "[OverriddenRestrictionID] ASC)"
        Database.SQLNonQueryNoTimeout(SQL)

    End Function

    Private Function UpgradeVersion436Data(ByRef Database As Database)
        'If old bonding jmsbonding set, then import those settings
        If GlobalSettings.UserOptions.JailTrackerBondImportFolder.Trim.Length > 0 Then
            ' Runs only with a non-blank JailTracker bond folder and a JailTracker or
            ' JailTrackerV2 LANDAVEL interface. The old settings are copied, not cleared.
            If GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.JailTracker OrElse _
                GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.JailTrackerV2 Then
                GlobalSettings.UserOptions.BondInterfaceFileImportFolder = GlobalSettings.UserOptions.JailTrackerBondImportFolder
                GlobalSettings.UserOptions.BondInterfaceFileDefaultBondAgency = GlobalSettings.UserOptions.JailTrackerDefaultBondingAgency
                GlobalSettings.UserOptions.CurrentBondingInterface = TFFileIOBase.BondingInterfaces.JailTracker
            End If
        End If
    End Function

    Private Function UpgradeVersion437DataStructure(ByRef Database As Database)
        ' The UNIQUE constraint on EntityID allows at most one release row per entity. The
        ' timestamp column is a SQL Server rowversion that changes by itself whenever the row is
        ' updated.
        Dim SQL As Object = "CREATE TABLE [dbo].[EntityReleases](" & _
                                vbTab & "[EntityReleaseID] [int] IDENTITY(1,1) NOT NULL," & _
                                vbTab & "[EntityID] [int] NOT NULL,   " & _
                                "[LastUpdated] [datetime] NOT NULL," & _
                                vbTab & "[ReleaseStep] [int] NOT NULL," & _
                                vbTab & "[EntityReleaseVersion] [timestamp] NOT NULL," & _
                                vbTab & "CONSTRAINT UC_EntityReleases_EntityID UNIQUE (EntityID), " & _
                                "CONSTRAINT [PK_EntityReleases] PRIMARY KEY CLUSTERED" & _
                                "(" & vbTab & "[EntityReleaseID] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY]"
        Database.SQLNonQueryNoTimeout(SQL)

        ' Runs after the table exists. From then on an EntityID that has no row in Entities cannot
        ' be inserted.
        SQL = "ALTER TABLE EntityReleases WITH CHECK ADD CONSTRAINT FK_EntityReleases_EntitiesResdidentEntityID FOREIGN KEY (EntityID)  REFERENCES Entities(EntityID)"
        Database.SQLNonQueryNoTimeout(SQL)

    End Function

    Private Function UpgradeVersion438Data(ByRef Database As Database)
        ' Adds a plain, non-unique index on TransactionDetails for lookups by disburse
        ' transaction, bond refund amount and bond status.
        Dim SQL As Object = "CREATE  INDEX [IX_DisburseTranIDRefundAmountStatus] ON [dbo].[TransactionDetails] ([DisburseTransactionID],[BondRefundAmount],[BondStatus]) ON [PRIMARY]"
        Database.SQLNonQueryNoTimeout(SQL)
    End Function

    Private Function UpgradeVersion439DataStructure(ByRef Database As Database)
        ' Existing bank accounts get the default date, since the column is NOT NULL. This step
        ' runs through SQLNonQuery, not the no-timeout variant.
        Dim SQL As Object = "ALTER TABLE BankAccounts ADD DateLocked datetime NOT NULL DEFAULT '1900-01-01 00:00:00.000'"
        Database.SQLNonQuery(SQL)
    End Function

    Private Function UpgradeVersion440DataStructure(ByRef Database As Database)
        Dim SQL As String = ""
        ' The three new EntityReleases columns are nullable, so existing release rows simply hold
        ' NULL there.
        SQL = "ALTER TABLE EntityReleases ADD StationID int NULL"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE EntityReleases ADD StationType int NULL"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "ALTER TABLE EntityReleases ADD UserID int NULL"
        Database.SQLNonQueryNoTimeout(SQL)

        ' Release actions point at EntityReleaseID and conditions point at EntityReleaseActionID,
        ' but these statements add no foreign keys, so the database does not enforce either link.
        SQL = "CREATE TABLE [dbo].[EntityReleaseActions](" & _
                vbTab & "[EntityReleaseActionID] [int] IDENTITY(1,1) NOT NULL," & _
                vbTab & "[EntityReleaseID] [int] NOT NULL," & _
                vbTab & "[ActionType] [varchar](100) NOT NULL," & _
                vbTab & "[IsProcessed] [bit] NOT NULL," & _
                vbTab & "[ActionName] [varchar](100) NOT NULL," & _
                vbTab & "[DataType] [varchar](200) NOT NULL," & _
                vbTab & "[DataValue1] [varchar](2000) NOT NULL," & _
                vbTab & "[DataValue2] [varchar](2000) NOT NULL," & _
                " CONSTRAINT [PK_EntityReleaseActions] PRIMARY KEY CLUSTERED " & _
                "( " & _
                "[EntityReleaseActionID] " & _
                ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON)" & _
                ")"
        Database.SQLNonQueryNoTimeout(SQL)

        SQL = "CREATE TABLE [dbo].[ReleaseActionConditions](" & _
                vbTab & "[ReleaseActionConditionID] [int] IDENTITY(1,1) NOT NULL," & _
                vbTab & "[EntityReleaseActionID] [int] NOT NULL," & _
                vbTab & "[ConditionType] [varchar](100) NOT NULL," & _
                vbTab & "[MatchValues] [varchar](100) NOT NULL," & _
                vbTab & "[MultiValueFieldIndex] [int] NOT NULL," & _
                vbTab & "[HasMultiValueFieldIndex] [bit] NOT NULL," & _
                vbTab & "[ContinuationType] [tinyint] NOT NULL," & _
                vbTab & "[HasContinuation] [bit] NOT NULL," & _
                vbTab & "[InvertResult] [bit] NOT NULL," & _
                vbTab & "[PropertyName] [varchar](100) NOT NULL," & _
                vbTab & "[DataType] [varchar](200) NOT NULL," & _
                vbTab & "[IgnoreCase] [bit] NOT NULL," & _
                vbTab & "[DateTimeSpan] [varchar](100) NOT NULL," & _
                vbTab & "[BaseDate] [varchar](100) NOT NULL," & _
                vbTab & "[DateMatchType] [tinyint] NOT NULL," & _
                vbTab & "[HasDateMatchType] [bit] NOT NULL," & _
                " CONSTRAINT [PK_ReleaseActionConditions] PRIMARY KEY CLUSTERED " & _
                "( " & _
                "[ReleaseActionConditionID] " & _
                ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON)" & _
                ")"
        Database.SQLNonQueryNoTimeout(SQL)
    End Function

    Public Sub UpgradeVersion441DataStructure(ByVal database As Database)
        'This entire block is so we can change the type of a field that is defined as an index which cannot be dropped inside of using a transaction. Separate statements are needed here instead of one, large statement
        Dim SQL As String = "DROP INDEX [dbo].[EntityHistory].[IX_SSN]"
        ' The drop, alter and recreate must run in this order, because a column used by an index
        ' cannot change type while the index exists. If the ALTER fails, the index stays dropped.
        database.SQLNonQuery(SQL)
        SQL = "ALTER TABLE EntityHistory ALTER COLUMN SSN varchar(32) NOT NULL"
        database.SQLNonQueryNoTimeout(SQL)
        ' The index is recreated under its old name on the resized column, so queries that name
        ' IX_SSN keep working.
        SQL = "CREATE  INDEX [IX_SSN] ON [dbo].[EntityHistory]([SSN]) ON [PRIMARY]"
        database.SQLNonQuery(SQL)
    End Sub

    'Upgrades version 442 to 443
    Public Sub UpgradeVersion442Data(ByVal database As Database)
        Dim emailfund As FinancialEntity
        Dim productfund As FinancialEntity
        Dim phonecardfund As FinancialEntity
        ' Find is given each configured fund ID. A fund that is not found comes back as Nothing
        ' and is skipped below, so an unset option does not stop the other funds from being
        ' flagged.
        emailfund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.EmailFundID)
        productfund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.TimedProductFundID)
        phonecardfund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund)
        If IsNothing(emailfund) = False Then
            emailfund.CashOnlySales = True
        End If
        If IsNothing(productfund) = False Then
            productfund.CashOnlySales = True
        End If
        If IsNothing(phonecardfund) = False Then
            phonecardfund.CashOnlySales = True
        End If
        ' One DBUpdate on the fund collection saves the flags set above, instead of saving each
        ' fund separately.
        GlobalSettings.SiteFunds.DBUpdate()
    End Sub

    Public Sub UpgradeVersion443Data(ByVal database As Database)
        Dim check As String

        ' The current value is read before the registry priority is set, then assigned again, so
        ' the same text is stored after the setting becomes global. Without the read-back the
        ' value would not be written again after the priority change.
        check = GlobalSettings.UserOptions.CheckPrintingCustomTextControls

        GlobalSettings.Registry.SaveSettingPriorityDB("CheckPrintingCustomTextControls", clDatabase.Registry.Priority.Global, database)

        GlobalSettings.UserOptions.CheckPrintingCustomTextControls = check

        ' Same read, reprioritize and write-back sequence as above, for the removed-controls
        ' setting.
        check = GlobalSettings.UserOptions.CheckPrintingRemovedControls

        GlobalSettings.Registry.SaveSettingPriorityDB("CheckPrintingRemovedControls", clDatabase.Registry.Priority.Global, database)

        GlobalSettings.UserOptions.CheckPrintingRemovedControls = check
    End Sub

    Public Sub UpgradeVersion444DataStructure(ByVal Database As Database)
        Dim SQL As String = ""
        SQL = "CREATE TABLE [dbo].[InterfaceMappings]( " &
                "[InterfaceMappingID] [int] IDENTITY(1,1) Not NULL, " &
                "[InterfaceType] [int] Not NULL," &
                "[Mapping1ID] [int] NULL," &
                "[Mapping2ID] [int] NULL," &
                "[ExportID] [varchar](100) NOT NULL," &
                "CONSTRAINT [PK_InterfaceMapping] PRIMARY KEY CLUSTERED " &
                "([InterfaceMappingID] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY]"

        Database.SQLNonQueryNoTimeout(SQL)
    End Sub

    Public Sub UpgradeVersion444Data(ByVal Database As Database)
        Dim invs As New InvoiceList
        ' Finds the latest order with a total above zero, then its first transaction, then that
        ' transaction's child bills. The first child bill returned sets the next export ID to its
        ' TransactionID plus one. If that TransactionID is 120, the next export ID becomes 121.
        invs.DBFind(InvoiceList.DBFindEnum.LatestOrderAndTotalGreaterThanZero, Nothing)
        Dim trans As New TransactionList

        If invs.Count > 0 Then
            trans.DBFind(True, TransactionList.DBFindEnum.InvoiceTransByInvoiceID, invs.Item(0).InvoiceID)

            If trans.Count > 0 Then
                ' The same list object is refilled with the child bills, so trans(0) now means the
                ' first child bill, not the invoice transaction.
                trans.DBFind(True, TransactionList.DBFindEnum.ChildBillsDesc, trans(0).TransactionID)

                If trans.Count > 0 Then
                    Dim id As Integer = trans.Item(0).TransactionID

                    GlobalSettings.UserOptions.NextSyvoniaExportID = id + 1
                End If
            End If

            ' Set even when the invoice has no transaction. In that case NextSyvoniaExportID keeps
            ' its current value.
            GlobalSettings.UserOptions.InitialSyvoniaExportID = invs.Item(0).InvoiceID
        Else
            ' With no matching order, both export IDs start at 1.
            GlobalSettings.UserOptions.NextSyvoniaExportID = 1
            GlobalSettings.UserOptions.InitialSyvoniaExportID = 1
        End If
    End Sub

    Public Sub UpgradeVersion445Data(ByVal database As Database)
        ' Only DebitCardLibrary 0 gets the CaldenexReleaseVerbiage text. Every other value sets the
        ' generic ReleaseVerbiage. As in the check printing step, the priority is set before the
        ' text is stored.
        If GlobalSettings.UserOptions.DebitCardLibrary = libDebitCards.ModGeneral.DebitLibrary.Caldenex Then
            ' The release wording is a fixed two-paragraph text, with a blank line between
            ' paragraphs from the two CRLF pairs.
            Dim mystring As String = "I hereby authorize and request the return of my funds on the Caldenex Prestige Prepaid Mastercard and confirm receipt of the Cardholder Agreement.  I understand the Card is active and there may be fees associated with the use of the Card. Those fees are listed in the Cardholder Agreement. I further understand that I may choose not to use the card and can request a check be mailed to me in accordance with the terms set forth in the Cardholder Agreement." & vbCrLf & vbCrLf &
                "There is no purchase price for the prepaid Card. This Card is active and ready for use.  No fee was charged for activating the Card. By accepting and using this card, I acknowledge that I authorized and requested the return of my funds on this Caldenex Prestige Prepaid Mastercard. I further understand that I may choose not to use the card and can request a check be mailed to me in accordance with the terms set forth in this Cardholder Agreement."

            GlobalSettings.Registry.SaveSettingPriorityDB("CaldenexReleaseVerbiage", clDatabase.Registry.Priority.Global, database)

            GlobalSettings.UserOptions.CaldenexReleaseVerbiage = mystring
        Else
            Dim mystring As String = "I understand and agree that I have received my funds on a Prepaid Debit Card and have also received the Cardholder Agreement containing the terms of use for the Prepaid Debit Card. I understand that use of this Card constitutes acceptance of all the terms and conditions set forth in the Cardholder Agreement and that I can immediately remove my funds from the Prepaid Debit Card without charge as written in the Cardholder Agreement."

            GlobalSettings.Registry.SaveSettingPriorityDB("ReleaseVerbiage", clDatabase.Registry.Priority.Global, database)

            GlobalSettings.UserOptions.ReleaseVerbiage = mystring
        End If
    End Sub

    Public Sub UpgradeVersion446Data(ByVal Database As Database)
        ' A fund ID of 0 or less means no phone card fund is set, and nothing is changed.
        If GlobalSettings.UserOptions.PhoneCardFund > 0 Then
            Dim trans As New TransactionList
            ' The search takes the phone card fund ID and a write amount of 0, so only uncleared
            ' bills for that fund with that amount are loaded.
            trans.DBFind(True, TransactionList.DBFindEnum.UnclearedBillsByPrimaryEntityIDAndWriteAmount, GlobalSettings.UserOptions.PhoneCardFund, 0, Nothing)

            ' Flags are changed in memory only; the single DBUpdate on the list below saves them
            ' all together.
            For Each tran In trans
                tran.IsCleared = True
            Next

            trans.DBUpdate()
        End If
    End Sub

    Public Sub UpgradeVersion447DataStructure(ByVal Database As Database)
        Dim SQL As String = ""

        ' PreBookings is created first, because PreBookingDetails gets a foreign key to it below.
        ' Date columns default to 1/1/1900 and Status to 0 when no value is given.
        SQL = "CREATE TABLE [dbo].[PreBookings]( " & _
                    "[PreBookingID] [int] IDENTITY(1,1) Not NULL, " &
                    "[FirstName] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," &
                    "[MiddleName] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," &
                    "[LastName] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," &
                    "[Suffix] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ," &
                    "[DateOfBirth] [datetime] Not NULL DEFAULT '1/1/1900', " &
                    "[Status] [int] NOT NULL DEFAULT 0, " &
                    "[DateCreated] [datetime] Not NULL DEFAULT '1/1/1900', " &
                    "[ID] [char] (20) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " &
                    "CONSTRAINT [PK_PreBooking] PRIMARY KEY CLUSTERED " &
                    "(" &
                    "[PreBookingID] ASC" &
                    ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY]"
        Database.SQLNonQueryNoTimeout(SQL)


        SQL = "CREATE TABLE [dbo].[PreBookingDetails]( " &
                    "[PreBookingDetailID] [int] IDENTITY(1,1) Not NULL, " &
                    "[PreBookingID] [int] Not NULL DEFAULT 0, " &
                    "[TransactionID] [int] Not NULL DEFAULT 0, " &
                    "CONSTRAINT [PK_PreBookingDetail] PRIMARY KEY CLUSTERED " &
                    "(" &
                    "[PreBookingDetailID] ASC" &
                    ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY]"
        Database.SQLNonQueryNoTimeout(SQL)

        ' The foreign keys are added only after both tables exist. From then on a detail row must
        ' name an existing transaction and an existing pre-booking.
        SQL = "ALTER TABLE PreBookingDetails WITH CHECK ADD CONSTRAINT fk_PreBookingDetails_TransactionID FOREIGN KEY (TransactionID)  REFERENCES Transactions(TransactionID)"
        Database.SQLNonQuery(SQL)

        SQL = "ALTER TABLE PreBookingDetails WITH CHECK ADD CONSTRAINT fk_PreBookingDetails_PreBookingID FOREIGN KEY (PreBookingID)  REFERENCES PreBookings(PreBookingID)"
        Database.SQLNonQuery(SQL)

    End Sub

    Public Sub UpgradeVersion448Data(ByVal Database As Database)
    End Sub

    Public Sub UpgradeVersion449Data(ByVal Database As Database)
        Dim SQL As String

        ' All the deletes go to the server as one batch, one statement per line, removing every
        ' RegistryHistory row for each listed setting name. A name with no rows simply deletes
        ' nothing.
        SQL = "delete from RegistryHistory where name = 'ICSRefundTransID'" & vbCrLf &
              "                delete from RegistryHistory where name = 'FileTransferLast'" & vbCrLf &
              "                delete from RegistryHistory where name = 'AddNumberSite' " & vbCrLf &
              "                delete from RegistryHistory where name = 'DefaultCashReceiptType' " & vbCrLf &
              "                delete from RegistryHistory where name = 'SiteFundLedgerRefSite'" & vbCrLf &
              "                delete from RegistryHistory where name = 'SiteInvoiceReference' " & vbCrLf &
              "                delete from RegistryHistory where name = 'LastAtmFeeReportAttempt' " & vbCrLf &
              "                delete from RegistryHistory where name = 'ACHImportError' " & vbCrLf &
              "                delete from RegistryHistory where name = 'AutoTransactionDateTimeFailed' " & vbCrLf &
              "                delete from RegistryHistory where name = 'LastCheckNumber'" & vbCrLf &
              "                delete from RegistryHistory where name = 'LastCheckComment' " & vbCrLf &
              "                delete from RegistryHistory where name = 'LastMoneyOrderNumber' " & vbCrLf &
              "                delete from RegistryHistory where name = 'LastMoneyOrderComment'" & vbCrLf &
              "                delete from RegistryHistory where name = 'PostingRestrictionID'" & vbCrLf &
              "                delete from RegistryHistory where name = 'LastAtmFeeReport'" & vbCrLf &
              "                delete from RegistryHistory where name = 'LastCustInvcNum'" & vbCrLf &
              "                delete from RegistryHistory where name = 'WarehousePassword'"

        Database.SQLNonQuery(SQL)
    End Sub

    Public Sub UpgradeVersion450DataStructure(ByVal Database As Database)
        Dim SQL As String = ""

        ' NOT NULL with default 0 gives every existing release action ProcessType 0.
        SQL = "Alter Table EntityReleaseActions ADD ProcessType tinyint not null default 0"
        Database.SQLNonQuery(SQL)
    End Sub

    Public Sub UpgradeVersion651DataStructure(ByVal Database As Database)
        Dim SQL As String = ""
        ' The IF NOT EXISTS check on sys.tables makes the statement do nothing when the table is
        ' already there, so running the step twice does not fail.
        SQL = "if not exists(select * from sys.tables " &
            vbTab & vbTab & vbTab & "where name = N'TransactionDupeProtections') begin " &
            vbTab & "CREATE TABLE [dbo].[TransactionDupeProtections](" &
            vbTab & vbTab & "[TransactionDupeProtectionID] [int] IDENTITY(1,1) NOT NULL," &
            vbTab & vbTab & "[EntityID] [int] NOT NULL," &
            vbTab & vbTab & "[SecEntityID] [int] NOT NULL," &
            vbTab & vbTab & "[ThirdEntityID] [int] NOT NULL," &
            vbTab & vbTab & "[RowVersion] [timestamp] NOT NULL," &
            vbTab & vbTab & "[TransType] [int] NOT NULL," &
            vbTab & vbTab & "[TransSubType] [int] NOT NULL," &
            vbTab & vbTab & "[StepStatus] [int] NOT NULL," &
            vbTab & vbTab & "[LastUpdated] [datetime2](7) NOT NULL," &
            vbTab & " CONSTRAINT [PK_TransactionDupeProtections] PRIMARY KEY CLUSTERED " &
            vbTab & "(" &
            vbTab & vbTab & "[TransactionDupeProtectionID] ASC" &
            vbTab & ")," &
            vbTab & " CONSTRAINT [UC_TransactionDupeProtections] UNIQUE NONCLUSTERED " &
            vbTab & "(" &
            vbTab & vbTab & "[EntityID],[SecEntityID],[ThirdEntityID],[TransType],[TransSubType]" &
            vbTab & ") WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" &
            vbTab & ") ON [PRIMARY]" &
            " end"

        Database.SQLNonQuery(SQL)
    End Sub

    Private Sub UpgradeVersion652Data(ByRef Database As Database)
        'set TRIPMergeUpgradeDate to current date
        If GlobalSettings.UserOptions.TRIPMergeUpgradeDate = #1/1/1900# Then
            GlobalSettings.UserOptions.TRIPMergeUpgradeDate = DateNow()
        End If
    End Sub

End Class
