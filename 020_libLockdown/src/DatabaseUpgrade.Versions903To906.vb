' Applies the schema and data changes for database versions 903 through 906, plus a helper that
' removes a column's default constraint. Each structural change is T-SQL wrapped in an IF NOT
' EXISTS check against the system catalog, so running a step against a database that already has
' the object leaves it unchanged. Steps that depend on one another are issued in sequence on the
' same Database object: a table is created before the foreign keys and index that reference it.
' The 903 step changes data rather than schema: it recalculates the onsite tax rate for
' customer-site entities.
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports clDatabase
Imports ICSharpCode.SharpZipLib.Zip
Imports Microsoft.PointOfService
Imports Newtonsoft.Json
Imports Xceed.Ftp

Partial Public Class DatabaseUpgrade
    ''' <summary>
    ''' Callback signature that upgrade code can use to report a progress or status message as text.
    ''' </summary>
    Public Delegate Sub UpgradeMessageEventHandler(Message As String)
    ''' <summary>
    ''' Parameterless callback signature for signalling that a restart is wanted after an upgrade.
    ''' </summary>
    Public Delegate Sub UpgradeRestartEventHandler()

    ''' <summary>
    ''' Loads the financial entities matched by the ActiveGroup search in the CustomerSite group,
    ''' then has each entity's customer detail recompute its onsite tax rate; an empty result list
    ''' makes this a no-op.
    ''' </summary>
    Private Sub UpgradeVersion903Data(ByRef Database As Database)
        Dim FinancialEntityList As New FinancialEntityList
        Dim FinancialEntity As FinancialEntity

        FinancialEntityList.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.CustomerSite)

        For Each FinancialEntity In FinancialEntityList
            FinancialEntity.GetCustomerDetail.UpdateOnsiteTaxRate()
        Next
    End Sub

    ''' <summary>
    ''' Creates the link table between kiosk transactions and bond transactions, then its two
    ''' foreign keys and an index on KioskTransactionID.
    ''' </summary>
    Private Sub UpgradeVersion904DataStructure(ByRef Database As Database)
        Const constCreateKioskTransactionBondRelationshipsTableSql = "IF NOT EXISTS (SELECT * FROM sys.Tables WHERE Name = N'KioskTransactionBondRelationships')
                BEGIN
                    CREATE TABLE KioskTransactionBondRelationships (
	                    KioskTransactionBondRelationhipID INT IDENTITY (1, 1) NOT NULL PRIMARY KEY,
	                    KioskTransactionID INT NOT NULL,
	                    BondTransactionID INT NOT NULL
                    );
                END"

        Const constCreateKioskTransactionBondRelationshipsKeySql = "If Not EXISTS( SELECT  name From sys.foreign_keys Where name = 'FK_KioskTransactionBondRelationships_KioskTransactionID' ) 
                Begin
                    ALTER TABLE KioskTransactionBondRelationships ADD CONSTRAINT FK_KioskTransactionBondRelationships_KioskTransactionID FOREIGN KEY (KioskTransactionID) REFERENCES KioskTransactions(KioskTransactionID);
                End"

        Const constCreateKioskTransactionBondRelationshipsBondKeySql = "If Not EXISTS( SELECT  name From sys.foreign_keys Where name = 'FK_KioskTransactionBondRelationships_BondTransactionID' ) 
                Begin
                    ALTER TABLE KioskTransactionBondRelationships ADD CONSTRAINT FK_KioskTransactionBondRelationships_BondTransactionID FOREIGN KEY (BondTransactionID) REFERENCES Transactions(TransactionID);
                End"

        Const constCreateKioskTransactionBondRelationshipsIndexSql = "If Not Exists( Select * from sys.Indexes where Name = N'IX_KioskTransactionBondRelationships_KioskTransactionID' and Object_ID = Object_ID(N'KioskTransactionBondRelationships')) 
                Begin
                   CREATE NONCLUSTERED INDEX [IX_KioskTransactionBondRelationships_KioskTransactionID] ON [dbo].[KioskTransactionBondRelationships]
                   (
                       [KioskTransactionID] ASC
                   )
                   WITH (STATISTICS_NORECOMPUTE = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]
                End"

        ' The table must exist before the next three statements, since each of them references it.
        Database.SQLNonQuery(constCreateKioskTransactionBondRelationshipsTableSql)
        Database.SQLNonQuery(constCreateKioskTransactionBondRelationshipsKeySql)
        Database.SQLNonQuery(constCreateKioskTransactionBondRelationshipsBondKeySql)
        ' The index build runs without a command timeout, so a large table does not abort the
        ' upgrade partway through.
        Database.SQLNonQueryNoTimeout(constCreateKioskTransactionBondRelationshipsIndexSql)
    End Sub

    ''' <summary>
    ''' Adds the fund-assignment table for inventory products and a nullable onsite-commissary flag
    ''' column on Entities; both checks make repeat runs harmless.
    ''' </summary>
    Private Sub UpgradeVersion905DataStructure(ByRef Database As Database)
        Const constCreateInventoryProductFundAssignmentTableSql = "IF NOT EXISTS (SELECT * FROM sys.Tables WHERE Name = N'InventoryProductFundAssignments')
                              BEGIN
                                  CREATE TABLE InventoryProductFundAssignments (
	                                  InventoryProductFundAssignmentID INT IDENTITY (1, 1) NOT NULL PRIMARY KEY,
	                                  FundID INT NOT NULL,
	                                  InventoryProductID INT NOT NULL,
	                                  FacilityID INT NOT NULL
                                  )
                              END"

        Const constAddOnsiteCommissaryFundFlagToEntityTableSql = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'IsOnsiteCommissaryFund' AND object_id = object_id(N'Entities'))
                BEGIN
                    ALTER TABLE Entities ADD IsOnsiteCommissaryFund [bit] NULL
                END"

        Database.SQLNonQuery(constCreateInventoryProductFundAssignmentTableSql)
        Database.SQLNonQuery(constAddOnsiteCommissaryFundFlagToEntityTableSql)
    End Sub

    ''' <summary>
    ''' Adds a nullable Attempts column to FinancialInterfaces, so existing rows read as NULL until
    ''' something writes a count.
    ''' </summary>
    Private Sub UpgradeVersion906DataStructure(ByRef Database As Database)
        Const constCreateFinancialInterfacesRetryLimitSql = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'Attempts' AND object_id = object_id(N'FinancialInterfaces'))
                              BEGIN
                                  ALTER TABLE FinancialInterfaces ADD Attempts INTEGER NULL
                              END"

        Database.SQLNonQuery(constCreateFinancialInterfacesRetryLimitSql)
    End Sub

    ''' <summary>
    ''' Finds the default constraint bound to the given column through sys.default_constraints and
    ''' drops it by name, using dynamic SQL, because that constraint name is not known ahead of
    ''' time.
    ''' </summary>
    Private Sub DropDefaultColumn(ByRef Database As Database, ByVal TableName As String, ByVal ColumnName As String)
        Dim Sql As String = ""
        ' The match is case-insensitive, so "dbo.Entities" and "DBO.Entities" both become
        ' "Entities", which is the form sys.tables.name holds.
        If TableName.ToUpper.StartsWith("DBO.") Then
            TableName = TableName.Substring(4)
        End If

        ' Single quotes in both names are doubled so that each name stays inside its N'...'
        ' literal.
        Sql = "declare @table_name nvarchar(256) declare @col_name nvarchar(256) declare @Command  nvarchar(1000) set @table_name = N'" & TableName.Replace("'", "''") & "' set @col_name = N'" & ColumnName.Replace("'", "''") & "' select @Command = 'ALTER TABLE ' + @table_name + ' drop constraint ' + d.name from sys.tables t     join    sys.default_constraints d          on d.parent_object_id = t.object_id    join    sys.columns c         on c.object_id = t.object_id          and c.column_id = d.parent_column_id where t.name = @table_name  and c.name = @col_name  execute (@Command)"

        Database.SQLNonQueryNoTimeout(Sql)
    End Sub
End Class
