Namespace dsEntitiesTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class EntitiesTableAdapter
        Inherits Global.System.ComponentModel.Component
        Implements ITableAdapter
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        Public ReadOnly Property DataAdapter() As Global.System.Data.SqlClient.SqlDataAdapter Implements ITableAdapter.DataAdapter
            Get
                Dim sqlAdapter As Global.System.Data.SqlClient.SqlDataAdapter = Me.Adapter
                If (sqlAdapter.SelectCommand Is Nothing) Then
                    sqlAdapter.SelectCommand = Me.CommandCollection(0)
                End If
                Return sqlAdapter
            End Get
        End Property
        
        Private Property ITableAdapter_Connection() As Global.System.Data.SqlClient.SqlConnection Implements ITableAdapter.Connection
            Get
                Return Me.Connection
            End Get
            Set(ByVal value As Global.System.Data.SqlClient.SqlConnection)
                Me.Connection = value
            End Set
        End Property
        
        Private Property ITableAdapter_Transaction() As Global.System.Data.SqlClient.SqlTransaction Implements ITableAdapter.Transaction
            Get
                Return Me.Transaction
            End Get
            Set(ByVal value As Global.System.Data.SqlClient.SqlTransaction)
                Me.Transaction = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                Return Me._transaction
            End Get
            Set
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    Me.Adapter.DeleteCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    Me.Adapter.InsertCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    Me.Adapter.UpdateCommand.Transaction = Me._transaction
                End If
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Entities"
            tableMapping.ColumnMappings.Add("EntityID", "EntityID")
            tableMapping.ColumnMappings.Add("Name", "Name")
            tableMapping.ColumnMappings.Add("SSN", "SSN")
            tableMapping.ColumnMappings.Add("SSNString", "SSNString")
            tableMapping.ColumnMappings.Add("BookingID", "BookingID")
            tableMapping.ColumnMappings.Add("IsActive", "IsActive")
            tableMapping.ColumnMappings.Add("DateOpened", "DateOpened")
            tableMapping.ColumnMappings.Add("DateClosed", "DateClosed")
            tableMapping.ColumnMappings.Add("Comment", "Comment")
            tableMapping.ColumnMappings.Add("FirstName", "FirstName")
            tableMapping.ColumnMappings.Add("MiddleName", "MiddleName")
            tableMapping.ColumnMappings.Add("LastName", "LastName")
            tableMapping.ColumnMappings.Add("SurName", "SurName")
            tableMapping.ColumnMappings.Add("Location1", "Location1")
            tableMapping.ColumnMappings.Add("Location2", "Location2")
            tableMapping.ColumnMappings.Add("Location3", "Location3")
            tableMapping.ColumnMappings.Add("Location4", "Location4")
            tableMapping.ColumnMappings.Add("Race", "Race")
            tableMapping.ColumnMappings.Add("Birthday", "Birthday")
            tableMapping.ColumnMappings.Add("Gender", "Gender")
            tableMapping.ColumnMappings.Add("SoundexLastName", "SoundexLastName")
            tableMapping.ColumnMappings.Add("EntityGroup", "EntityGroup")
            tableMapping.ColumnMappings.Add("LedgerReference", "LedgerReference")
            tableMapping.ColumnMappings.Add("CheckPayTo", "CheckPayTo")
            tableMapping.ColumnMappings.Add("CollectPercent", "CollectPercent")
            tableMapping.ColumnMappings.Add("CollectPriority", "CollectPriority")
            tableMapping.ColumnMappings.Add("CashOnlySales", "CashOnlySales")
            tableMapping.ColumnMappings.Add("PrivilegeLevel", "PrivilegeLevel")
            tableMapping.ColumnMappings.Add("EthnicCode", "EthnicCode")
            tableMapping.ColumnMappings.Add("DetailID", "DetailID")
            tableMapping.ColumnMappings.Add("SavingsEnabled", "SavingsEnabled")
            tableMapping.ColumnMappings.Add("PerDiemCustomerID", "PerDiemCustomerID")
            tableMapping.ColumnMappings.Add("BookInDate", "BookInDate")
            tableMapping.ColumnMappings.Add("PIN", "PIN")
            tableMapping.ColumnMappings.Add("SSNPrefix", "SSNPrefix")
            tableMapping.ColumnMappings.Add("CollectSalesTax", "CollectSalesTax")
            tableMapping.ColumnMappings.Add("SalesTaxPercent", "SalesTaxPercent")
            tableMapping.ColumnMappings.Add("SalesTaxInPrice", "SalesTaxInPrice")
            tableMapping.ColumnMappings.Add("CollectPercentInit", "CollectPercentInit")
            tableMapping.ColumnMappings.Add("MergeEntityID", "MergeEntityID")
            tableMapping.ColumnMappings.Add("IsBondFund", "IsBondFund")
            tableMapping.ColumnMappings.Add("DebtWriteOffDays", "DebtWriteOffDays")
            tableMapping.ColumnMappings.Add("TaxCollectionFundID", "TaxCollectionFundID")
            tableMapping.ColumnMappings.Add("BankAccountID", "BankAccountID")
            tableMapping.ColumnMappings.Add("MinDiscretionaryBalance", "MinDiscretionaryBalance")
            tableMapping.ColumnMappings.Add("AllowedUserID", "AllowedUserID")
            tableMapping.ColumnMappings.Add("SocialSecurityID", "SocialSecurityID")
            tableMapping.ColumnMappings.Add("DOCNumber", "DOCNumber")
            tableMapping.ColumnMappings.Add("DriversLicense", "DriversLicense")
            tableMapping.ColumnMappings.Add("IndividualBondSweepChecks", "IndividualBondSweepChecks")
            tableMapping.ColumnMappings.Add("EntitySubGroup", "EntitySubGroup")
            tableMapping.ColumnMappings.Add("PhotoFile", "PhotoFile")
            tableMapping.ColumnMappings.Add("AllowNegativeBalance", "AllowNegativeBalance")
            tableMapping.ColumnMappings.Add("MinimumShippingBalance", "MinimumShippingBalance")
            tableMapping.ColumnMappings.Add("InventoryID", "InventoryID")
            tableMapping.ColumnMappings.Add("CustomerID", "CustomerID")
            tableMapping.ColumnMappings.Add("PayrollCollectionPercent", "PayrollCollectionPercent")
            tableMapping.ColumnMappings.Add("PrimarySavingsBankAccountID", "PrimarySavingsBankAccountID")
            tableMapping.ColumnMappings.Add("IgnoreCheckDisbNSF", "IgnoreCheckDisbNSF")
            tableMapping.ColumnMappings.Add("FederalID", "FederalID")
            tableMapping.ColumnMappings.Add("ScheduledReleaseDate", "ScheduledReleaseDate")
            tableMapping.ColumnMappings.Add("HeldForAgency", "HeldForAgency")
            tableMapping.ColumnMappings.Add("EntityVersion", "EntityVersion")
            tableMapping.ColumnMappings.Add("InitCollectAvgDays", "InitCollectAvgDays")
            tableMapping.ColumnMappings.Add("AvgBalancePayrollCollection", "AvgBalancePayrollCollection")
            tableMapping.ColumnMappings.Add("AutoTransWriteOffDebt", "AutoTransWriteOffDebt")
            tableMapping.ColumnMappings.Add("GUIDRef", "GUIDRef")
            tableMapping.ColumnMappings.Add("ReleaseDisposition", "ReleaseDisposition")
            tableMapping.ColumnMappings.Add("PhoneOrderID", "PhoneOrderID")
            tableMapping.ColumnMappings.Add("AllowMedSavingsBillCollect", "AllowMedSavingsBillCollect")
            tableMapping.ColumnMappings.Add("OPUSID", "OPUSID")
            tableMapping.ColumnMappings.Add("CollectOnlyWhileClosed", "CollectOnlyWhileClosed")
            tableMapping.ColumnMappings.Add("AllowNegativeCashDisbursements", "AllowNegativeCashDisbursements")
            tableMapping.ColumnMappings.Add("OldDebtWriteOffEnabled", "OldDebtWriteOffEnabled")
            tableMapping.ColumnMappings.Add("Tax2CollectionFundID", "Tax2CollectionFundID")
            tableMapping.ColumnMappings.Add("Tax3CollectionFundID", "Tax3CollectionFundID")
            tableMapping.ColumnMappings.Add("Tax4CollectionFundID", "Tax4CollectionFundID")
            tableMapping.ColumnMappings.Add("IsLANDAVELActive", "IsLANDAVELActive")
            tableMapping.ColumnMappings.Add("WriteOffReleaseDebt", "WriteOffReleaseDebt")
            tableMapping.ColumnMappings.Add("AssignedUserID", "AssignedUserID")
            tableMapping.ColumnMappings.Add("Jurisdiction", "Jurisdiction")
            tableMapping.ColumnMappings.Add("EMType", "EMType")
            tableMapping.ColumnMappings.Add("District", "District")
            tableMapping.ColumnMappings.Add("BillingCode", "BillingCode")
            tableMapping.ColumnMappings.Add("CollectInitialPercentBill", "CollectInitialPercentBill")
            tableMapping.ColumnMappings.Add("CollectOnRelease", "CollectOnRelease")
            tableMapping.ColumnMappings.Add("CollectionAmountThreshold", "CollectionAmountThreshold")
            tableMapping.ColumnMappings.Add("FundGroupID", "FundGroupID")
            tableMapping.ColumnMappings.Add("IsOnsiteCommissaryFund", "IsOnsiteCommissaryFund")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[Entities] WHERE (([EntityID] = @Original_EntityID) AND ([Entit"& _ 
                "yVersion] = @Original_EntityVersion))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityVersion", Global.System.Data.SqlDbType.Timestamp, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityVersion", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[Entities] ([Name], [SSN], [SSNString], [BookingID], [IsActive]"& _ 
                ", [DateOpened], [DateClosed], [Comment], [FirstName], [MiddleName], [LastName], "& _ 
                "[SurName], [Location1], [Location2], [Location3], [Location4], [Race], [Birthday"& _ 
                "], [Gender], [SoundexLastName], [EntityGroup], [LedgerReference], [CheckPayTo], "& _ 
                "[CollectPercent], [CollectPriority], [CashOnlySales], [PrivilegeLevel], [EthnicC"& _ 
                "ode], [DetailID], [SavingsEnabled], [PerDiemCustomerID], [BookInDate], [PIN], [S"& _ 
                "SNPrefix], [CollectSalesTax], [SalesTaxPercent], [SalesTaxInPrice], [CollectPerc"& _ 
                "entInit], [MergeEntityID], [IsBondFund], [DebtWriteOffDays], [TaxCollectionFundI"& _ 
                "D], [BankAccountID], [MinDiscretionaryBalance], [AllowedUserID], [SocialSecurity"& _ 
                "ID], [DOCNumber], [DriversLicense], [IndividualBondSweepChecks], [EntitySubGroup"& _ 
                "], [PhotoFile], [AllowNegativeBalance], [MinimumShippingBalance], [InventoryID],"& _ 
                " [CustomerID], [PayrollCollectionPercent], [PrimarySavingsBankAccountID], [Ignor"& _ 
                "eCheckDisbNSF], [FederalID], [ScheduledReleaseDate], [HeldForAgency], [InitColle"& _ 
                "ctAvgDays], [AvgBalancePayrollCollection], [AutoTransWriteOffDebt], [GUIDRef], ["& _ 
                "ReleaseDisposition], [PhoneOrderID], [AllowMedSavingsBillCollect], [OPUSID], [Co"& _ 
                "llectOnlyWhileClosed], [AllowNegativeCashDisbursements], [OldDebtWriteOffEnabled"& _ 
                "], [Tax2CollectionFundID], [Tax3CollectionFundID], [Tax4CollectionFundID], [IsLANDAVEL"& _ 
                "Active], [WriteOffReleaseDebt], [AssignedUserID], [Jurisdiction], [EMType], [Di"& _ 
                "strict], [BillingCode], [CollectInitialPercentBill], [CollectOnRelease], [Collect"& _ 
                "ionAmountThreshold], [FundGroupID], [IsOnsiteCommissaryFund]) VALUES (@Name, @SS"& _ 
                "N, @SSNString, @BookingID, @IsActive, @DateOpened, @DateClosed, @Comment, @First"& _ 
                "Name, @MiddleName, @LastName, @SurName, @Location1, @Location2, @Location3, @Loc"& _ 
                "ation4, @Race, @Birthday, @Gender, @SoundexLastName, @EntityGroup, @LedgerRefere"& _ 
                "nce, @CheckPayTo, @CollectPercent, @CollectPriority, @CashOnlySales, @PrivilegeL"& _ 
                "evel, @EthnicCode, @DetailID, @SavingsEnabled, @PerDiemCustomerID, @BookInDate, "& _ 
                "@PIN, @SSNPrefix, @CollectSalesTax, @SalesTaxPercent, @SalesTaxInPrice, @Collect"& _ 
                "PercentInit, @MergeEntityID, @IsBondFund, @DebtWriteOffDays, @TaxCollectionFundI"& _ 
                "D, @BankAccountID, @MinDiscretionaryBalance, @AllowedUserID, @SocialSecurityID, "& _ 
                "@DOCNumber, @DriversLicense, @IndividualBondSweepChecks, @EntitySubGroup, @PhotoF"& _ 
                "ile, @AllowNegativeBalance, @MinimumShippingBalance, @InventoryID, @CustomerID, "& _ 
                "@PayrollCollectionPercent, @PrimarySavingsBankAccountID, @IgnoreCheckDisbNSF, @Fe"& _ 
                "deralID, @ScheduledReleaseDate, @HeldForAgency, @InitColl"& _ 
                "ectAvgDays, @AvgBalancePayrollCollection, @AutoTransWriteOffDebt, @GUIDRef, @Rele"& _ 
                "aseDisposition, @PhoneOrderID, @AllowMedSavingsBillCollect, @OPUSID, @CollectOnl"& _ 
                "yWhileClosed, @AllowNegativeCashDisbursements, @OldDebtWriteOffEnabled, @Tax2Coll"& _ 
                "ectionFundID, @Tax3CollectionFundID, @Tax4CollectionFundID, @IsLANDAVELActive, @WriteO"& _ 
                "ffReleaseDebt, @AssignedUserID, @Jurisdiction, @EMType, @District, @BillingCode, "& _ 
                "@CollectInitialPercentBill, @CollectOnRelease, @CollectionAmountThreshold, @FundG"& _ 
                "roupID, @IsOnsiteCommissaryFund);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT EntityID, Name, S"& _ 
                "SN, SSNString, BookingID, IsActive, DateOpened, DateClosed, Comment, FirstName, "& _ 
                "MiddleName, LastName, SurName, Location1, Location2, Location3, Location4, Race,"& _ 
                " Birthday, Gender, SoundexLastName, EntityGroup, LedgerReference, CheckPayTo, Co"& _ 
                "llectPercent, CollectPriority, CashOnlySales, PrivilegeLevel, EthnicCode, DetailI"& _ 
                "D, SavingsEnabled, PerDiemCustomerID, BookInDate, PIN, SSNPrefix, CollectSalesTa"& _ 
                "x, SalesTaxPercent, SalesTaxInPrice, CollectPercentInit, MergeEntityID, IsBondFun"& _ 
                "d, DebtWriteOffDays, TaxCollectionFundID, BankAccountID, MinDiscretionaryBalance"& _ 
                ", AllowedUserID, SocialSecurityID, DOCNumber, DriversLicense, IndividualBondSwee"& _ 
                "pChecks, EntitySubGroup, PhotoFile, AllowNegativeBalance, MinimumShippingBalance"& _ 
                ", InventoryID, CustomerID, PayrollCollectionPercent, PrimarySavingsBankAccountID"& _ 
                ", IgnoreCheckDisbNSF, FederalID, ScheduledReleaseDate, HeldForAgency, EntityVers"& _ 
                "ion, InitCollectAvgDays, AvgBalancePayrollCollection, AutoTransWriteOffDebt, GUI"& _ 
                "DRef, ReleaseDisposition, PhoneOrderID, AllowMedSavingsBillCollect, OPUSID, Coll"& _ 
                "ectOnlyWhileClosed, AllowNegativeCashDisbursements, OldDebtWriteOffEnabled, Tax2"& _ 
                "CollectionFundID, Tax3CollectionFundID, Tax4CollectionFundID, IsLANDAVELActive, WriteO"& _ 
                "ffReleaseDebt, AssignedUserID, Jurisdiction, EMType, District, BillingCode, Coll"& _ 
                "ectInitialPercentBill, CollectOnRelease, CollectionAmountThreshold, FundGroupID, "& _ 
                "IsOnsiteCommissaryFund FROM Entities WHERE (EntityID = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SSN", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SSN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SSNString", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SSNString", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BookingID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BookingID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateOpened", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateOpened", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateClosed", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateClosed", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Comment", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Comment", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FirstName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FirstName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MiddleName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MiddleName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LastName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SurName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SurName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location3", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location4", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Race", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Race", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Birthday", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Birthday", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gender", Global.System.Data.SqlDbType.Char, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gender", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SoundexLastName", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SoundexLastName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntityGroup", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityGroup", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LedgerReference", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LedgerReference", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CheckPayTo", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CheckPayTo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CollectPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectPercent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CollectPriority", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectPriority", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CashOnlySales", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CashOnlySales", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PrivilegeLevel", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PrivilegeLevel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EthnicCode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EthnicCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DetailID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DetailID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SavingsEnabled", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SavingsEnabled", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PerDiemCustomerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PerDiemCustomerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BookInDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BookInDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PIN", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PIN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SSNPrefix", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SSNPrefix", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CollectSalesTax", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectSalesTax", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SalesTaxPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SalesTaxPercent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SalesTaxInPrice", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SalesTaxInPrice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CollectPercentInit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectPercentInit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MergeEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MergeEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsBondFund", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsBondFund", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DebtWriteOffDays", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DebtWriteOffDays", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxCollectionFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxCollectionFundID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinDiscretionaryBalance", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinDiscretionaryBalance", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AllowedUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AllowedUserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SocialSecurityID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SocialSecurityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DOCNumber", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DOCNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DriversLicense", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DriversLicense", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IndividualBondSweepChecks", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IndividualBondSweepChecks", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntitySubGroup", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntitySubGroup", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PhotoFile", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PhotoFile", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AllowNegativeBalance", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AllowNegativeBalance", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinimumShippingBalance", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinimumShippingBalance", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InventoryID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InventoryID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PayrollCollectionPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PayrollCollectionPercent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PrimarySavingsBankAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PrimarySavingsBankAccountID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IgnoreCheckDisbNSF", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IgnoreCheckDisbNSF", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FederalID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FederalID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ScheduledReleaseDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ScheduledReleaseDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HeldForAgency", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HeldForAgency", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InitCollectAvgDays", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InitCollectAvgDays", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AvgBalancePayrollCollection", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AvgBalancePayrollCollection", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AutoTransWriteOffDebt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AutoTransWriteOffDebt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GUIDRef", Global.System.Data.SqlDbType.UniqueIdentifier, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GUIDRef", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReleaseDisposition", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReleaseDisposition", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PhoneOrderID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PhoneOrderID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AllowMedSavingsBillCollect", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AllowMedSavingsBillCollect", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OPUSID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OPUSID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CollectOnlyWhileClosed", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectOnlyWhileClosed", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AllowNegativeCashDisbursements", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AllowNegativeCashDisbursements", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OldDebtWriteOffEnabled", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OldDebtWriteOffEnabled", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Tax2CollectionFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Tax2CollectionFundID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Tax3CollectionFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Tax3CollectionFundID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Tax4CollectionFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Tax4CollectionFundID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsLANDAVELActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsLANDAVELActive", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WriteOffReleaseDebt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WriteOffReleaseDebt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AssignedUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AssignedUserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Jurisdiction", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Jurisdiction", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EMType", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EMType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@District", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "District", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BillingCode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BillingCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CollectInitialPercentBill", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectInitialPercentBill", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CollectOnRelease", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectOnRelease", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CollectionAmountThreshold", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectionAmountThreshold", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FundGroupID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FundGroupID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsOnsiteCommissaryFund", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsOnsiteCommissaryFund", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[Entities] SET [Name] = @Name, [SSN] = @SSN, [SSNString] = @SSNStrin"& _ 
                "g, [BookingID] = @BookingID, [IsActive] = @IsActive, [DateOpened] = @DateOpened,"& _ 
                " [DateClosed] = @DateClosed, [Comment] = @Comment, [FirstName] = @FirstName, [Mi"& _ 
                "ddleName] = @MiddleName, [LastName] = @LastName, [SurName] = @SurName, [Location"& _ 
                "1] = @Location1, [Location2] = @Location2, [Location3] = @Location3, [Location4]"& _ 
                " = @Location4, [Race] = @Race, [Birthday] = @Birthday, [Gender] = @Gender, [Soun"& _ 
                "dexLastName] = @SoundexLastName, [EntityGroup] = @EntityGroup, [LedgerReference]"& _ 
                " = @LedgerReference, [CheckPayTo] = @CheckPayTo, [CollectPercent] = @CollectPerc"& _ 
                "ent, [CollectPriority] = @CollectPriority, [CashOnlySales] = @CashOnlySales, [Pr"& _ 
                "ivilegeLevel] = @PrivilegeLevel, [EthnicCode] = @EthnicCode, [DetailID] = @Detail"& _ 
                "ID, [SavingsEnabled] = @SavingsEnabled, [PerDiemCustomerID] = @PerDiemCustomerID"& _ 
                ", [BookInDate] = @BookInDate, [PIN] = @PIN, [SSNPrefix] = @SSNPrefix, [CollectSa"& _ 
                "lesTax] = @CollectSalesTax, [SalesTaxPercent] = @SalesTaxPercent, [SalesTaxInPric"& _ 
                "e] = @SalesTaxInPrice, [CollectPercentInit] = @CollectPercentInit, [MergeEntityI"& _ 
                "D] = @MergeEntityID, [IsBondFund] = @IsBondFund, [DebtWriteOffDays] = @DebtWriteO"& _ 
                "ffDays, [TaxCollectionFundID] = @TaxCollectionFundID, [BankAccountID] = @BankAcco"& _ 
                "untID, [MinDiscretionaryBalance] = @MinDiscretionaryBalance, [AllowedUserID] = @A"& _ 
                "llowedUserID, [SocialSecurityID] = @SocialSecurityID, [DOCNumber] = @DOCNumber, ["& _ 
                "DriversLicense] = @DriversLicense, [IndividualBondSweepChecks] = @IndividualBondS"& _ 
                "weepChecks, [EntitySubGroup] = @EntitySubGroup, [PhotoFile] = @PhotoFile, [Allow"& _ 
                "NegativeBalance] = @AllowNegativeBalance, [MinimumShippingBalance] = @MinimumShi"& _ 
                "ppingBalance, [InventoryID] = @InventoryID, [CustomerID] = @CustomerID, [PayrollC"& _ 
                "ollectionPercent] = @PayrollCollectionPercent, [PrimarySavingsBankAccountID] = @P"& _ 
                "rimarySavingsBankAccountID, [IgnoreCheckDisbNSF] = @IgnoreCheckDisbNSF, [FederalI"& _ 
                "D] = @FederalID, [ScheduledReleaseDate] = @ScheduledReleaseDate, [HeldForAgency]"& _ 
                " = @HeldForAgency, [InitCollectAvgDays] = @InitCollectAvgDays, [AvgBalancePayrol"& _ 
                "lCollection] = @AvgBalancePayrollCollection, [AutoTransWriteOffDebt] = @AutoTrans"& _ 
                "WriteOffDebt, [GUIDRef] = @GUIDRef, [ReleaseDisposition] = @ReleaseDisposition, ["& _ 
                "PhoneOrderID] = @PhoneOrderID, [AllowMedSavingsBillCollect] = @AllowMedSavingsBil"& _ 
                "lCollect, [OPUSID] = @OPUSID, [CollectOnlyWhileClosed] = @CollectOnlyWhileClosed,"& _ 
                " [AllowNegativeCashDisbursements] = @AllowNegativeCashDisbursements, [OldDebtWrit"& _ 
                "eOffEnabled] = @OldDebtWriteOffEnabled, [Tax2CollectionFundID] = @Tax2CollectionF"& _ 
                "undID, [Tax3CollectionFundID] = @Tax3CollectionFundID, [Tax4CollectionFundID] = @"& _ 
                "Tax4CollectionFundID, [IsLANDAVELActive] = @IsLANDAVELActive, [WriteOffReleaseDebt] = @Writ"& _ 
                "eOffReleaseDebt, [AssignedUserID] = @AssignedUserID, [Jurisdiction] = @Jurisdicti"& _ 
                "on, [EMType] = @EMType, [District] = @District, [BillingCode] = @BillingCode, [Co"& _ 
                "llectInitialPercentBill] = @CollectInitialPercentBill, [CollectOnRelease] = @Coll"& _ 
                "ectOnRelease, [CollectionAmountThreshold] = @CollectionAmountThreshold, [FundGro"& _ 
                "upID] = @FundGroupID, [IsOnsiteCommissaryFund] = @IsOnsiteCommissaryFund WHERE (("& _ 
                "[EntityID] = @Original_EntityID) AND ([EntityVersion] = @Original_EntityVersion"& _ 
                "));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT EntityID, Name, SSN, SSNString, BookingID, IsAc"& _ 
                "tive, DateOpened, DateClosed, Comment, FirstName, MiddleName, LastName, SurName,"& _ 
                " Location1, Location2, Location3, Location4, Race, Birthday, Gender, SoundexLast"& _ 
                "Name, EntityGroup, LedgerReference, CheckPayTo, CollectPercent, CollectPriority,"& _ 
                " CashOnlySales, PrivilegeLevel, EthnicCode, DetailID, SavingsEnabled, PerDiemCust"& _ 
                "omerID, BookInDate, PIN, SSNPrefix, CollectSalesTax, SalesTaxPercent, SalesTaxInP"& _ 
                "rice, CollectPercentInit, MergeEntityID, IsBondFund, DebtWriteOffDays, TaxCollect"& _ 
                "ionFundID, BankAccountID, MinDiscretionaryBalance, AllowedUserID, SocialSecurityI"& _ 
                "D, DOCNumber, DriversLicense, IndividualBondSweepChecks, EntitySubGroup, PhotoFil"& _ 
                "e, AllowNegativeBalance, MinimumShippingBalance, InventoryID, CustomerID, Payroll"& _ 
                "CollectionPercent, PrimarySavingsBankAccountID, IgnoreCheckDisbNSF, FederalID, Sc"& _ 
                "heduledReleaseDate, HeldForAgency, EntityVersion, InitCollectAvgDays, AvgBalanceP"& _ 
                "ayrollCollection, AutoTransWriteOffDebt, GUIDRef, ReleaseDisposition, PhoneOrderI"& _ 
                "D, AllowMedSavingsBillCollect, OPUSID, CollectOnlyWhileClosed, AllowNegativeCashD"& _ 
                "isbursements, OldDebtWriteOffEnabled, Tax2CollectionFundID, Tax3CollectionFundID,"& _ 
                " Tax4CollectionFundID, IsLANDAVELActive, WriteOffReleaseDebt, AssignedUserID, Jurisdic"& _ 
                "tion, EMType, District, BillingCode, CollectInitialPercentBill, CollectOnRelease,"& _ 
                " CollectionAmountThreshold, FundGroupID, IsOnsiteCommissaryFund FROM Entities WHE"& _ 
                "RE (EntityID = @EntityID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SSN", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SSN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SSNString", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SSNString", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BookingID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BookingID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateOpened", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateOpened", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateClosed", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateClosed", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Comment", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Comment", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FirstName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FirstName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MiddleName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MiddleName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LastName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SurName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SurName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location3", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location4", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Race", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Race", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Birthday", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Birthday", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gender", Global.System.Data.SqlDbType.Char, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gender", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SoundexLastName", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SoundexLastName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntityGroup", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityGroup", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LedgerReference", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LedgerReference", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CheckPayTo", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CheckPayTo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CollectPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectPercent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CollectPriority", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectPriority", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CashOnlySales", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CashOnlySales", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PrivilegeLevel", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PrivilegeLevel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EthnicCode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EthnicCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DetailID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DetailID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SavingsEnabled", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SavingsEnabled", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PerDiemCustomerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PerDiemCustomerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BookInDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BookInDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PIN", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PIN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SSNPrefix", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SSNPrefix", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CollectSalesTax", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectSalesTax", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SalesTaxPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SalesTaxPercent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SalesTaxInPrice", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SalesTaxInPrice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CollectPercentInit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectPercentInit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MergeEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MergeEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsBondFund", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsBondFund", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DebtWriteOffDays", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DebtWriteOffDays", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxCollectionFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxCollectionFundID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinDiscretionaryBalance", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinDiscretionaryBalance", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AllowedUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AllowedUserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SocialSecurityID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SocialSecurityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DOCNumber", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DOCNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DriversLicense", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DriversLicense", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IndividualBondSweepChecks", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IndividualBondSweepChecks", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntitySubGroup", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntitySubGroup", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PhotoFile", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PhotoFile", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AllowNegativeBalance", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AllowNegativeBalance", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinimumShippingBalance", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinimumShippingBalance", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InventoryID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InventoryID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PayrollCollectionPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PayrollCollectionPercent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PrimarySavingsBankAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PrimarySavingsBankAccountID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IgnoreCheckDisbNSF", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IgnoreCheckDisbNSF", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FederalID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FederalID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ScheduledReleaseDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ScheduledReleaseDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HeldForAgency", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HeldForAgency", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InitCollectAvgDays", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InitCollectAvgDays", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AvgBalancePayrollCollection", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AvgBalancePayrollCollection", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AutoTransWriteOffDebt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AutoTransWriteOffDebt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GUIDRef", Global.System.Data.SqlDbType.UniqueIdentifier, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GUIDRef", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReleaseDisposition", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReleaseDisposition", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PhoneOrderID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PhoneOrderID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AllowMedSavingsBillCollect", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AllowMedSavingsBillCollect", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OPUSID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OPUSID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CollectOnlyWhileClosed", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectOnlyWhileClosed", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AllowNegativeCashDisbursements", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AllowNegativeCashDisbursements", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OldDebtWriteOffEnabled", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OldDebtWriteOffEnabled", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Tax2CollectionFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Tax2CollectionFundID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Tax3CollectionFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Tax3CollectionFundID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Tax4CollectionFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Tax4CollectionFundID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsLANDAVELActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsLANDAVELActive", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WriteOffReleaseDebt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WriteOffReleaseDebt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AssignedUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AssignedUserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Jurisdiction", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Jurisdiction", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EMType", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EMType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@District", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "District", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BillingCode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BillingCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CollectInitialPercentBill", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectInitialPercentBill", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CollectOnRelease", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectOnRelease", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CollectionAmountThreshold", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectionAmountThreshold", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FundGroupID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FundGroupID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsOnsiteCommissaryFund", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsOnsiteCommissaryFund", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityVersion", Global.System.Data.SqlDbType.Timestamp, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityVersion", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntityID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.TormeVikConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT EntityID, Name, SSN, SSNString, BookingID, IsActive, DateOpened, DateClose"& _ 
                "d, Comment, FirstName, MiddleName, LastName, SurName, Location1, Location2, Loca"& _ 
                "tion3, Location4, Race, Birthday, Gender, SoundexLastName, EntityGroup, LedgerRe"& _ 
                "ference, CheckPayTo, CollectPercent, CollectPriority, CashOnlySales, PrivilegeLe"& _ 
                "vel, EthnicCode, DetailID, SavingsEnabled, PerDiemCustomerID, BookInDate, PIN, S"& _ 
                "SNPrefix, CollectSalesTax, SalesTaxPercent, SalesTaxInPrice, CollectPercentInit,"& _ 
                " MergeEntityID, IsBondFund, DebtWriteOffDays, TaxCollectionFundID, BankAccountID"& _ 
                ", MinDiscretionaryBalance, AllowedUserID, SocialSecurityID, DOCNumber, DriversLi"& _ 
                "cense, IndividualBondSweepChecks, EntitySubGroup, PhotoFile, AllowNegativeBalanc"& _ 
                "e, MinimumShippingBalance, InventoryID, CustomerID, PayrollCollectionPercent, Pri"& _ 
                "marySavingsBankAccountID, IgnoreCheckDisbNSF, FederalID, ScheduledReleaseDate, H"& _ 
                "eldForAgency, EntityVersion, InitCollectAvgDays, AvgBalancePayrollCollection, Aut"& _ 
                "oTransWriteOffDebt, GUIDRef, ReleaseDisposition, PhoneOrderID, AllowMedSavingsBi"& _ 
                "llCollect, OPUSID, CollectOnlyWhileClosed, AllowNegativeCashDisbursements, OldDeb"& _ 
                "tWriteOffEnabled, Tax2CollectionFundID, Tax3CollectionFundID, Tax4CollectionFund"& _ 
                "ID, IsLANDAVELActive, WriteOffReleaseDebt, AssignedUserID, Jurisdiction, EMType, Distr"& _ 
                "ict, BillingCode, CollectInitialPercentBill, CollectOnRelease, CollectionAmountTh"& _ 
                "reshold, FundGroupID, IsOnsiteCommissaryFund FROM dbo.Entities"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsEntities.EntitiesDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As dsEntities.EntitiesDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsEntities.EntitiesDataTable = New dsEntities.EntitiesDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsEntities.EntitiesDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsEntities) As Integer
            Return Me.Adapter.Update(dataSet, "Entities")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_EntityID As Integer, ByVal Original_EntityVersion() As Byte) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_EntityID,Integer)
            If (Original_EntityVersion Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_EntityVersion")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_EntityVersion,Byte())
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert( _
                    ByVal Name As String,  _
                    ByVal SSN As Long,  _
                    ByVal SSNString As String,  _
                    ByVal BookingID As String,  _
                    ByVal IsActive As Boolean,  _
                    ByVal DateOpened As Date,  _
                    ByVal DateClosed As Date,  _
                    ByVal Comment As String,  _
                    ByVal FirstName As String,  _
                    ByVal MiddleName As String,  _
                    ByVal LastName As String,  _
                    ByVal SurName As String,  _
                    ByVal Location1 As String,  _
                    ByVal Location2 As String,  _
                    ByVal Location3 As String,  _
                    ByVal Location4 As String,  _
                    ByVal Race As String,  _
                    ByVal Birthday As Date,  _
                    ByVal Gender As String,  _
                    ByVal SoundexLastName As String,  _
                    ByVal EntityGroup As Integer,  _
                    ByVal LedgerReference As Integer,  _
                    ByVal CheckPayTo As String,  _
                    ByVal CollectPercent As Integer,  _
                    ByVal CollectPriority As Integer,  _
                    ByVal CashOnlySales As Boolean,  _
                    ByVal PrivilegeLevel As Integer,  _
                    ByVal EthnicCode As Integer,  _
                    ByVal DetailID As Integer,  _
                    ByVal SavingsEnabled As Boolean,  _
                    ByVal PerDiemCustomerID As Integer,  _
                    ByVal BookInDate As Date,  _
                    ByVal PIN As Integer,  _
                    ByVal SSNPrefix As String,  _
                    ByVal CollectSalesTax As Boolean,  _
                    ByVal SalesTaxPercent As Integer,  _
                    ByVal SalesTaxInPrice As Boolean,  _
                    ByVal CollectPercentInit As Integer,  _
                    ByVal MergeEntityID As Integer,  _
                    ByVal IsBondFund As Boolean,  _
                    ByVal DebtWriteOffDays As Integer,  _
                    ByVal TaxCollectionFundID As Integer,  _
                    ByVal BankAccountID As Integer,  _
                    ByVal MinDiscretionaryBalance As Integer,  _
                    ByVal AllowedUserID As Integer,  _
                    ByVal SocialSecurityID As String,  _
                    ByVal DOCNumber As String,  _
                    ByVal DriversLicense As String,  _
                    ByVal IndividualBondSweepChecks As Boolean,  _
                    ByVal EntitySubGroup As Integer,  _
                    ByVal PhotoFile As String,  _
                    ByVal AllowNegativeBalance As Boolean,  _
                    ByVal MinimumShippingBalance As Integer,  _
                    ByVal InventoryID As Integer,  _
                    ByVal CustomerID As Integer,  _
                    ByVal PayrollCollectionPercent As Integer,  _
                    ByVal PrimarySavingsBankAccountID As Integer,  _
                    ByVal IgnoreCheckDisbNSF As Boolean,  _
                    ByVal FederalID As String,  _
                    ByVal ScheduledReleaseDate As Date,  _
                    ByVal HeldForAgency As String,  _
                    ByVal InitCollectAvgDays As Integer,  _
                    ByVal AvgBalancePayrollCollection As Integer,  _
                    ByVal AutoTransWriteOffDebt As Boolean,  _
                    ByVal GUIDRef As Global.System.Guid,  _
                    ByVal ReleaseDisposition As String,  _
                    ByVal PhoneOrderID As String,  _
                    ByVal AllowMedSavingsBillCollect As Boolean,  _
                    ByVal OPUSID As String,  _
                    ByVal CollectOnlyWhileClosed As Boolean,  _
                    ByVal AllowNegativeCashDisbursements As Boolean,  _
                    ByVal OldDebtWriteOffEnabled As Boolean,  _
                    ByVal Tax2CollectionFundID As Integer,  _
                    ByVal Tax3CollectionFundID As Integer,  _
                    ByVal Tax4CollectionFundID As Integer,  _
                    ByVal IsLANDAVELActive As Boolean,  _
                    ByVal WriteOffReleaseDebt As Boolean,  _
                    ByVal AssignedUserID As Integer,  _
                    ByVal Jurisdiction As String,  _
                    ByVal EMType As String,  _
                    ByVal District As String,  _
                    ByVal BillingCode As String,  _
                    ByVal CollectInitialPercentBill As Boolean,  _
                    ByVal CollectOnRelease As Boolean,  _
                    ByVal CollectionAmountThreshold As Integer,  _
                    ByVal FundGroupID As Global.System.Nullable(Of Integer),  _
                    ByVal IsOnsiteCommissaryFund As Global.System.Nullable(Of Boolean)) As Integer
            If (Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Name")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(Name,String)
            End If
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(SSN,Long)
            If (SSNString Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SSNString")
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(SSNString,String)
            End If
            If (BookingID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BookingID")
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(BookingID,String)
            End If
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(IsActive,Boolean)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(DateOpened,Date)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(DateClosed,Date)
            If (Comment Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(Comment,String)
            End If
            If (FirstName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("FirstName")
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(FirstName,String)
            End If
            If (MiddleName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("MiddleName")
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(MiddleName,String)
            End If
            If (LastName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LastName")
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(LastName,String)
            End If
            If (SurName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SurName")
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(SurName,String)
            End If
            If (Location1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location1")
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(Location1,String)
            End If
            If (Location2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location2")
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(Location2,String)
            End If
            If (Location3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location3")
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(Location3,String)
            End If
            If (Location4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location4")
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(Location4,String)
            End If
            If (Race Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Race")
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(Race,String)
            End If
            Me.Adapter.InsertCommand.Parameters(17).Value = CType(Birthday,Date)
            If (Gender Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Gender")
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(Gender,String)
            End If
            If (SoundexLastName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SoundexLastName")
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(SoundexLastName,String)
            End If
            Me.Adapter.InsertCommand.Parameters(20).Value = CType(EntityGroup,Integer)
            Me.Adapter.InsertCommand.Parameters(21).Value = CType(LedgerReference,Integer)
            If (CheckPayTo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CheckPayTo")
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(CheckPayTo,String)
            End If
            Me.Adapter.InsertCommand.Parameters(23).Value = CType(CollectPercent,Integer)
            Me.Adapter.InsertCommand.Parameters(24).Value = CType(CollectPriority,Integer)
            Me.Adapter.InsertCommand.Parameters(25).Value = CType(CashOnlySales,Boolean)
            Me.Adapter.InsertCommand.Parameters(26).Value = CType(PrivilegeLevel,Integer)
            Me.Adapter.InsertCommand.Parameters(27).Value = CType(EthnicCode,Integer)
            Me.Adapter.InsertCommand.Parameters(28).Value = CType(DetailID,Integer)
            Me.Adapter.InsertCommand.Parameters(29).Value = CType(SavingsEnabled,Boolean)
            Me.Adapter.InsertCommand.Parameters(30).Value = CType(PerDiemCustomerID,Integer)
            Me.Adapter.InsertCommand.Parameters(31).Value = CType(BookInDate,Date)
            Me.Adapter.InsertCommand.Parameters(32).Value = CType(PIN,Integer)
            If (SSNPrefix Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SSNPrefix")
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(SSNPrefix,String)
            End If
            Me.Adapter.InsertCommand.Parameters(34).Value = CType(CollectSalesTax,Boolean)
            Me.Adapter.InsertCommand.Parameters(35).Value = CType(SalesTaxPercent,Integer)
            Me.Adapter.InsertCommand.Parameters(36).Value = CType(SalesTaxInPrice,Boolean)
            Me.Adapter.InsertCommand.Parameters(37).Value = CType(CollectPercentInit,Integer)
            Me.Adapter.InsertCommand.Parameters(38).Value = CType(MergeEntityID,Integer)
            Me.Adapter.InsertCommand.Parameters(39).Value = CType(IsBondFund,Boolean)
            Me.Adapter.InsertCommand.Parameters(40).Value = CType(DebtWriteOffDays,Integer)
            Me.Adapter.InsertCommand.Parameters(41).Value = CType(TaxCollectionFundID,Integer)
            Me.Adapter.InsertCommand.Parameters(42).Value = CType(BankAccountID,Integer)
            Me.Adapter.InsertCommand.Parameters(43).Value = CType(MinDiscretionaryBalance,Integer)
            Me.Adapter.InsertCommand.Parameters(44).Value = CType(AllowedUserID,Integer)
            If (SocialSecurityID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SocialSecurityID")
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(SocialSecurityID,String)
            End If
            If (DOCNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DOCNumber")
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(DOCNumber,String)
            End If
            If (DriversLicense Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DriversLicense")
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(DriversLicense,String)
            End If
            Me.Adapter.InsertCommand.Parameters(48).Value = CType(IndividualBondSweepChecks,Boolean)
            Me.Adapter.InsertCommand.Parameters(49).Value = CType(EntitySubGroup,Integer)
            If (PhotoFile Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PhotoFile")
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(PhotoFile,String)
            End If
            Me.Adapter.InsertCommand.Parameters(51).Value = CType(AllowNegativeBalance,Boolean)
            Me.Adapter.InsertCommand.Parameters(52).Value = CType(MinimumShippingBalance,Integer)
            Me.Adapter.InsertCommand.Parameters(53).Value = CType(InventoryID,Integer)
            Me.Adapter.InsertCommand.Parameters(54).Value = CType(CustomerID,Integer)
            Me.Adapter.InsertCommand.Parameters(55).Value = CType(PayrollCollectionPercent,Integer)
            Me.Adapter.InsertCommand.Parameters(56).Value = CType(PrimarySavingsBankAccountID,Integer)
            Me.Adapter.InsertCommand.Parameters(57).Value = CType(IgnoreCheckDisbNSF,Boolean)
            If (FederalID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("FederalID")
            Else
                Me.Adapter.InsertCommand.Parameters(58).Value = CType(FederalID,String)
            End If
            Me.Adapter.InsertCommand.Parameters(59).Value = CType(ScheduledReleaseDate,Date)
            If (HeldForAgency Is Nothing) Then
                Throw New Global.System.ArgumentNullException("HeldForAgency")
            Else
                Me.Adapter.InsertCommand.Parameters(60).Value = CType(HeldForAgency,String)
            End If
            Me.Adapter.InsertCommand.Parameters(61).Value = CType(InitCollectAvgDays,Integer)
            Me.Adapter.InsertCommand.Parameters(62).Value = CType(AvgBalancePayrollCollection,Integer)
            Me.Adapter.InsertCommand.Parameters(63).Value = CType(AutoTransWriteOffDebt,Boolean)
            Me.Adapter.InsertCommand.Parameters(64).Value = CType(GUIDRef,Global.System.Guid)
            If (ReleaseDisposition Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ReleaseDisposition")
            Else
                Me.Adapter.InsertCommand.Parameters(65).Value = CType(ReleaseDisposition,String)
            End If
            If (PhoneOrderID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PhoneOrderID")
            Else
                Me.Adapter.InsertCommand.Parameters(66).Value = CType(PhoneOrderID,String)
            End If
            Me.Adapter.InsertCommand.Parameters(67).Value = CType(AllowMedSavingsBillCollect,Boolean)
            If (OPUSID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("OPUSID")
            Else
                Me.Adapter.InsertCommand.Parameters(68).Value = CType(OPUSID,String)
            End If
            Me.Adapter.InsertCommand.Parameters(69).Value = CType(CollectOnlyWhileClosed,Boolean)
            Me.Adapter.InsertCommand.Parameters(70).Value = CType(AllowNegativeCashDisbursements,Boolean)
            Me.Adapter.InsertCommand.Parameters(71).Value = CType(OldDebtWriteOffEnabled,Boolean)
            Me.Adapter.InsertCommand.Parameters(72).Value = CType(Tax2CollectionFundID,Integer)
            Me.Adapter.InsertCommand.Parameters(73).Value = CType(Tax3CollectionFundID,Integer)
            Me.Adapter.InsertCommand.Parameters(74).Value = CType(Tax4CollectionFundID,Integer)
            Me.Adapter.InsertCommand.Parameters(75).Value = CType(IsLANDAVELActive,Boolean)
            Me.Adapter.InsertCommand.Parameters(76).Value = CType(WriteOffReleaseDebt,Boolean)
            Me.Adapter.InsertCommand.Parameters(77).Value = CType(AssignedUserID,Integer)
            If (Jurisdiction Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Jurisdiction")
            Else
                Me.Adapter.InsertCommand.Parameters(78).Value = CType(Jurisdiction,String)
            End If
            If (EMType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("EMType")
            Else
                Me.Adapter.InsertCommand.Parameters(79).Value = CType(EMType,String)
            End If
            If (District Is Nothing) Then
                Throw New Global.System.ArgumentNullException("District")
            Else
                Me.Adapter.InsertCommand.Parameters(80).Value = CType(District,String)
            End If
            If (BillingCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BillingCode")
            Else
                Me.Adapter.InsertCommand.Parameters(81).Value = CType(BillingCode,String)
            End If
            Me.Adapter.InsertCommand.Parameters(82).Value = CType(CollectInitialPercentBill,Boolean)
            Me.Adapter.InsertCommand.Parameters(83).Value = CType(CollectOnRelease,Boolean)
            Me.Adapter.InsertCommand.Parameters(84).Value = CType(CollectionAmountThreshold,Integer)
            If (FundGroupID.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(85).Value = CType(FundGroupID.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(85).Value = Global.System.DBNull.Value
            End If
            If (IsOnsiteCommissaryFund.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(86).Value = CType(IsOnsiteCommissaryFund.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(86).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update( _
                    ByVal Name As String,  _
                    ByVal SSN As Long,  _
                    ByVal SSNString As String,  _
                    ByVal BookingID As String,  _
                    ByVal IsActive As Boolean,  _
                    ByVal DateOpened As Date,  _
                    ByVal DateClosed As Date,  _
                    ByVal Comment As String,  _
                    ByVal FirstName As String,  _
                    ByVal MiddleName As String,  _
                    ByVal LastName As String,  _
                    ByVal SurName As String,  _
                    ByVal Location1 As String,  _
                    ByVal Location2 As String,  _
                    ByVal Location3 As String,  _
                    ByVal Location4 As String,  _
                    ByVal Race As String,  _
                    ByVal Birthday As Date,  _
                    ByVal Gender As String,  _
                    ByVal SoundexLastName As String,  _
                    ByVal EntityGroup As Integer,  _
                    ByVal LedgerReference As Integer,  _
                    ByVal CheckPayTo As String,  _
                    ByVal CollectPercent As Integer,  _
                    ByVal CollectPriority As Integer,  _
                    ByVal CashOnlySales As Boolean,  _
                    ByVal PrivilegeLevel As Integer,  _
                    ByVal EthnicCode As Integer,  _
                    ByVal DetailID As Integer,  _
                    ByVal SavingsEnabled As Boolean,  _
                    ByVal PerDiemCustomerID As Integer,  _
                    ByVal BookInDate As Date,  _
                    ByVal PIN As Integer,  _
                    ByVal SSNPrefix As String,  _
                    ByVal CollectSalesTax As Boolean,  _
                    ByVal SalesTaxPercent As Integer,  _
                    ByVal SalesTaxInPrice As Boolean,  _
                    ByVal CollectPercentInit As Integer,  _
                    ByVal MergeEntityID As Integer,  _
                    ByVal IsBondFund As Boolean,  _
                    ByVal DebtWriteOffDays As Integer,  _
                    ByVal TaxCollectionFundID As Integer,  _
                    ByVal BankAccountID As Integer,  _
                    ByVal MinDiscretionaryBalance As Integer,  _
                    ByVal AllowedUserID As Integer,  _
                    ByVal SocialSecurityID As String,  _
                    ByVal DOCNumber As String,  _
                    ByVal DriversLicense As String,  _
                    ByVal IndividualBondSweepChecks As Boolean,  _
                    ByVal EntitySubGroup As Integer,  _
                    ByVal PhotoFile As String,  _
                    ByVal AllowNegativeBalance As Boolean,  _
                    ByVal MinimumShippingBalance As Integer,  _
                    ByVal InventoryID As Integer,  _
                    ByVal CustomerID As Integer,  _
                    ByVal PayrollCollectionPercent As Integer,  _
                    ByVal PrimarySavingsBankAccountID As Integer,  _
                    ByVal IgnoreCheckDisbNSF As Boolean,  _
                    ByVal FederalID As String,  _
                    ByVal ScheduledReleaseDate As Date,  _
                    ByVal HeldForAgency As String,  _
                    ByVal InitCollectAvgDays As Integer,  _
                    ByVal AvgBalancePayrollCollection As Integer,  _
                    ByVal AutoTransWriteOffDebt As Boolean,  _
                    ByVal GUIDRef As Global.System.Guid,  _
                    ByVal ReleaseDisposition As String,  _
                    ByVal PhoneOrderID As String,  _
                    ByVal AllowMedSavingsBillCollect As Boolean,  _
                    ByVal OPUSID As String,  _
                    ByVal CollectOnlyWhileClosed As Boolean,  _
                    ByVal AllowNegativeCashDisbursements As Boolean,  _
                    ByVal OldDebtWriteOffEnabled As Boolean,  _
                    ByVal Tax2CollectionFundID As Integer,  _
                    ByVal Tax3CollectionFundID As Integer,  _
                    ByVal Tax4CollectionFundID As Integer,  _
                    ByVal IsLANDAVELActive As Boolean,  _
                    ByVal WriteOffReleaseDebt As Boolean,  _
                    ByVal AssignedUserID As Integer,  _
                    ByVal Jurisdiction As String,  _
                    ByVal EMType As String,  _
                    ByVal District As String,  _
                    ByVal BillingCode As String,  _
                    ByVal CollectInitialPercentBill As Boolean,  _
                    ByVal CollectOnRelease As Boolean,  _
                    ByVal CollectionAmountThreshold As Integer,  _
                    ByVal FundGroupID As Global.System.Nullable(Of Integer),  _
                    ByVal IsOnsiteCommissaryFund As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_EntityID As Integer,  _
                    ByVal Original_EntityVersion() As Byte,  _
                    ByVal EntityID As Integer) As Integer
            If (Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Name")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Name,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(SSN,Long)
            If (SSNString Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SSNString")
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(SSNString,String)
            End If
            If (BookingID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BookingID")
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(BookingID,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(IsActive,Boolean)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(DateOpened,Date)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(DateClosed,Date)
            If (Comment Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Comment,String)
            End If
            If (FirstName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("FirstName")
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(FirstName,String)
            End If
            If (MiddleName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("MiddleName")
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(MiddleName,String)
            End If
            If (LastName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LastName")
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(LastName,String)
            End If
            If (SurName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SurName")
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(SurName,String)
            End If
            If (Location1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location1")
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Location1,String)
            End If
            If (Location2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location2")
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Location2,String)
            End If
            If (Location3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location3")
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Location3,String)
            End If
            If (Location4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location4")
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Location4,String)
            End If
            If (Race Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Race")
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Race,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Birthday,Date)
            If (Gender Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Gender")
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Gender,String)
            End If
            If (SoundexLastName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SoundexLastName")
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(SoundexLastName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(EntityGroup,Integer)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(LedgerReference,Integer)
            If (CheckPayTo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CheckPayTo")
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(CheckPayTo,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(CollectPercent,Integer)
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(CollectPriority,Integer)
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(CashOnlySales,Boolean)
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(PrivilegeLevel,Integer)
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(EthnicCode,Integer)
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(DetailID,Integer)
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(SavingsEnabled,Boolean)
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(PerDiemCustomerID,Integer)
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(BookInDate,Date)
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(PIN,Integer)
            If (SSNPrefix Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SSNPrefix")
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(SSNPrefix,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(CollectSalesTax,Boolean)
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(SalesTaxPercent,Integer)
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(SalesTaxInPrice,Boolean)
            Me.Adapter.UpdateCommand.Parameters(37).Value = CType(CollectPercentInit,Integer)
            Me.Adapter.UpdateCommand.Parameters(38).Value = CType(MergeEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(39).Value = CType(IsBondFund,Boolean)
            Me.Adapter.UpdateCommand.Parameters(40).Value = CType(DebtWriteOffDays,Integer)
            Me.Adapter.UpdateCommand.Parameters(41).Value = CType(TaxCollectionFundID,Integer)
            Me.Adapter.UpdateCommand.Parameters(42).Value = CType(BankAccountID,Integer)
            Me.Adapter.UpdateCommand.Parameters(43).Value = CType(MinDiscretionaryBalance,Integer)
            Me.Adapter.UpdateCommand.Parameters(44).Value = CType(AllowedUserID,Integer)
            If (SocialSecurityID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SocialSecurityID")
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(SocialSecurityID,String)
            End If
            If (DOCNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DOCNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(DOCNumber,String)
            End If
            If (DriversLicense Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DriversLicense")
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(DriversLicense,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(48).Value = CType(IndividualBondSweepChecks,Boolean)
            Me.Adapter.UpdateCommand.Parameters(49).Value = CType(EntitySubGroup,Integer)
            If (PhotoFile Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PhotoFile")
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(PhotoFile,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(51).Value = CType(AllowNegativeBalance,Boolean)
            Me.Adapter.UpdateCommand.Parameters(52).Value = CType(MinimumShippingBalance,Integer)
            Me.Adapter.UpdateCommand.Parameters(53).Value = CType(InventoryID,Integer)
            Me.Adapter.UpdateCommand.Parameters(54).Value = CType(CustomerID,Integer)
            Me.Adapter.UpdateCommand.Parameters(55).Value = CType(PayrollCollectionPercent,Integer)
            Me.Adapter.UpdateCommand.Parameters(56).Value = CType(PrimarySavingsBankAccountID,Integer)
            Me.Adapter.UpdateCommand.Parameters(57).Value = CType(IgnoreCheckDisbNSF,Boolean)
            If (FederalID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("FederalID")
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(FederalID,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(59).Value = CType(ScheduledReleaseDate,Date)
            If (HeldForAgency Is Nothing) Then
                Throw New Global.System.ArgumentNullException("HeldForAgency")
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(HeldForAgency,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(61).Value = CType(InitCollectAvgDays,Integer)
            Me.Adapter.UpdateCommand.Parameters(62).Value = CType(AvgBalancePayrollCollection,Integer)
            Me.Adapter.UpdateCommand.Parameters(63).Value = CType(AutoTransWriteOffDebt,Boolean)
            Me.Adapter.UpdateCommand.Parameters(64).Value = CType(GUIDRef,Global.System.Guid)
            If (ReleaseDisposition Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ReleaseDisposition")
            Else
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(ReleaseDisposition,String)
            End If
            If (PhoneOrderID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PhoneOrderID")
            Else
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(PhoneOrderID,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(67).Value = CType(AllowMedSavingsBillCollect,Boolean)
            If (OPUSID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("OPUSID")
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(OPUSID,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(69).Value = CType(CollectOnlyWhileClosed,Boolean)
            Me.Adapter.UpdateCommand.Parameters(70).Value = CType(AllowNegativeCashDisbursements,Boolean)
            Me.Adapter.UpdateCommand.Parameters(71).Value = CType(OldDebtWriteOffEnabled,Boolean)
            Me.Adapter.UpdateCommand.Parameters(72).Value = CType(Tax2CollectionFundID,Integer)
            Me.Adapter.UpdateCommand.Parameters(73).Value = CType(Tax3CollectionFundID,Integer)
            Me.Adapter.UpdateCommand.Parameters(74).Value = CType(Tax4CollectionFundID,Integer)
            Me.Adapter.UpdateCommand.Parameters(75).Value = CType(IsLANDAVELActive,Boolean)
            Me.Adapter.UpdateCommand.Parameters(76).Value = CType(WriteOffReleaseDebt,Boolean)
            Me.Adapter.UpdateCommand.Parameters(77).Value = CType(AssignedUserID,Integer)
            If (Jurisdiction Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Jurisdiction")
            Else
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(Jurisdiction,String)
            End If
            If (EMType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("EMType")
            Else
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(EMType,String)
            End If
            If (District Is Nothing) Then
                Throw New Global.System.ArgumentNullException("District")
            Else
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(District,String)
            End If
            If (BillingCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BillingCode")
            Else
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(BillingCode,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(82).Value = CType(CollectInitialPercentBill,Boolean)
            Me.Adapter.UpdateCommand.Parameters(83).Value = CType(CollectOnRelease,Boolean)
            Me.Adapter.UpdateCommand.Parameters(84).Value = CType(CollectionAmountThreshold,Integer)
            If (FundGroupID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(FundGroupID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(85).Value = Global.System.DBNull.Value
            End If
            If (IsOnsiteCommissaryFund.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(IsOnsiteCommissaryFund.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(86).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(87).Value = CType(Original_EntityID,Integer)
            If (Original_EntityVersion Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_EntityVersion")
            Else
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(Original_EntityVersion,Byte())
            End If
            Me.Adapter.UpdateCommand.Parameters(89).Value = CType(EntityID,Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update( _
                    ByVal Name As String,  _
                    ByVal SSN As Long,  _
                    ByVal SSNString As String,  _
                    ByVal BookingID As String,  _
                    ByVal IsActive As Boolean,  _
                    ByVal DateOpened As Date,  _
                    ByVal DateClosed As Date,  _
                    ByVal Comment As String,  _
                    ByVal FirstName As String,  _
                    ByVal MiddleName As String,  _
                    ByVal LastName As String,  _
                    ByVal SurName As String,  _
                    ByVal Location1 As String,  _
                    ByVal Location2 As String,  _
                    ByVal Location3 As String,  _
                    ByVal Location4 As String,  _
                    ByVal Race As String,  _
                    ByVal Birthday As Date,  _
                    ByVal Gender As String,  _
                    ByVal SoundexLastName As String,  _
                    ByVal EntityGroup As Integer,  _
                    ByVal LedgerReference As Integer,  _
                    ByVal CheckPayTo As String,  _
                    ByVal CollectPercent As Integer,  _
                    ByVal CollectPriority As Integer,  _
                    ByVal CashOnlySales As Boolean,  _
                    ByVal PrivilegeLevel As Integer,  _
                    ByVal EthnicCode As Integer,  _
                    ByVal DetailID As Integer,  _
                    ByVal SavingsEnabled As Boolean,  _
                    ByVal PerDiemCustomerID As Integer,  _
                    ByVal BookInDate As Date,  _
                    ByVal PIN As Integer,  _
                    ByVal SSNPrefix As String,  _
                    ByVal CollectSalesTax As Boolean,  _
                    ByVal SalesTaxPercent As Integer,  _
                    ByVal SalesTaxInPrice As Boolean,  _
                    ByVal CollectPercentInit As Integer,  _
                    ByVal MergeEntityID As Integer,  _
                    ByVal IsBondFund As Boolean,  _
                    ByVal DebtWriteOffDays As Integer,  _
                    ByVal TaxCollectionFundID As Integer,  _
                    ByVal BankAccountID As Integer,  _
                    ByVal MinDiscretionaryBalance As Integer,  _
                    ByVal AllowedUserID As Integer,  _
                    ByVal SocialSecurityID As String,  _
                    ByVal DOCNumber As String,  _
                    ByVal DriversLicense As String,  _
                    ByVal IndividualBondSweepChecks As Boolean,  _
                    ByVal EntitySubGroup As Integer,  _
                    ByVal PhotoFile As String,  _
                    ByVal AllowNegativeBalance As Boolean,  _
                    ByVal MinimumShippingBalance As Integer,  _
                    ByVal InventoryID As Integer,  _
                    ByVal CustomerID As Integer,  _
                    ByVal PayrollCollectionPercent As Integer,  _
                    ByVal PrimarySavingsBankAccountID As Integer,  _
                    ByVal IgnoreCheckDisbNSF As Boolean,  _
                    ByVal FederalID As String,  _
                    ByVal ScheduledReleaseDate As Date,  _
                    ByVal HeldForAgency As String,  _
                    ByVal InitCollectAvgDays As Integer,  _
                    ByVal AvgBalancePayrollCollection As Integer,  _
                    ByVal AutoTransWriteOffDebt As Boolean,  _
                    ByVal GUIDRef As Global.System.Guid,  _
                    ByVal ReleaseDisposition As String,  _
                    ByVal PhoneOrderID As String,  _
                    ByVal AllowMedSavingsBillCollect As Boolean,  _
                    ByVal OPUSID As String,  _
                    ByVal CollectOnlyWhileClosed As Boolean,  _
                    ByVal AllowNegativeCashDisbursements As Boolean,  _
                    ByVal OldDebtWriteOffEnabled As Boolean,  _
                    ByVal Tax2CollectionFundID As Integer,  _
                    ByVal Tax3CollectionFundID As Integer,  _
                    ByVal Tax4CollectionFundID As Integer,  _
                    ByVal IsLANDAVELActive As Boolean,  _
                    ByVal WriteOffReleaseDebt As Boolean,  _
                    ByVal AssignedUserID As Integer,  _
                    ByVal Jurisdiction As String,  _
                    ByVal EMType As String,  _
                    ByVal District As String,  _
                    ByVal BillingCode As String,  _
                    ByVal CollectInitialPercentBill As Boolean,  _
                    ByVal CollectOnRelease As Boolean,  _
                    ByVal CollectionAmountThreshold As Integer,  _
                    ByVal FundGroupID As Global.System.Nullable(Of Integer),  _
                    ByVal IsOnsiteCommissaryFund As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_EntityID As Integer,  _
                    ByVal Original_EntityVersion() As Byte) As Integer
            Return Me.Update(Name, SSN, SSNString, BookingID, IsActive, DateOpened, DateClosed, Comment, FirstName, MiddleName, LastName, SurName, Location1, Location2, Location3, Location4, Race, Birthday, Gender, SoundexLastName, EntityGroup, LedgerReference, CheckPayTo, CollectPercent, CollectPriority, CashOnlySales, PrivilegeLevel, EthnicCode, DetailID, SavingsEnabled, PerDiemCustomerID, BookInDate, PIN, SSNPrefix, CollectSalesTax, SalesTaxPercent, SalesTaxInPrice, CollectPercentInit, MergeEntityID, IsBondFund, DebtWriteOffDays, TaxCollectionFundID, BankAccountID, MinDiscretionaryBalance, AllowedUserID, SocialSecurityID, DOCNumber, DriversLicense, IndividualBondSweepChecks, EntitySubGroup, PhotoFile, AllowNegativeBalance, MinimumShippingBalance, InventoryID, CustomerID, PayrollCollectionPercent, PrimarySavingsBankAccountID, IgnoreCheckDisbNSF, FederalID, ScheduledReleaseDate, HeldForAgency, InitCollectAvgDays, AvgBalancePayrollCollection, AutoTransWriteOffDebt, GUIDRef, ReleaseDisposition, PhoneOrderID, AllowMedSavingsBillCollect, OPUSID, CollectOnlyWhileClosed, AllowNegativeCashDisbursements, OldDebtWriteOffEnabled, Tax2CollectionFundID, Tax3CollectionFundID, Tax4CollectionFundID, IsLANDAVELActive, WriteOffReleaseDebt, AssignedUserID, Jurisdiction, EMType, District, BillingCode, CollectInitialPercentBill, CollectOnRelease, CollectionAmountThreshold, FundGroupID, IsOnsiteCommissaryFund, Original_EntityID, Original_EntityVersion, Original_EntityID)
        End Function
    End Class
    
End Namespace
