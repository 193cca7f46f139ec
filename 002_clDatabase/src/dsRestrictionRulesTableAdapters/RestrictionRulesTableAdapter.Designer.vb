Option Strict Off
Option Explicit On


Namespace dsRestrictionRulesTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class RestrictionRulesTableAdapter
        Inherits Global.System.ComponentModel.Component
        Implements ITableAdapter
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        Public ReadOnly Property DataAdapter() As Global.System.Data.SqlClient.SqlDataAdapter Implements ITableAdapter.DataAdapter
            Get
                Dim result As Global.System.Data.SqlClient.SqlDataAdapter = Me.Adapter
                If (result.SelectCommand Is Nothing) Then
                    result.SelectCommand = Me.CommandCollection(0)
                End If
                Return result
            End Get
        End Property
        
        Private Property ITableAdapter_Connection() As Global.System.Data.SqlClient.SqlConnection Implements ITableAdapter.Connection
            Get
                Return Me.Connection
            End Get
            Set
                Me.Connection = value
            End Set
        End Property
        
        Private Property ITableAdapter_Transaction() As Global.System.Data.SqlClient.SqlTransaction Implements ITableAdapter.Transaction
            Get
                Return Me.Transaction
            End Get
            Set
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
            tableMapping.DataSetTable = "RestrictionRules"
            tableMapping.ColumnMappings.Add("RestrictionRuleID", "RestrictionRuleID")
            tableMapping.ColumnMappings.Add("RestrictionID", "RestrictionID")
            tableMapping.ColumnMappings.Add("IsInclusive", "IsInclusive")
            tableMapping.ColumnMappings.Add("Location1", "Location1")
            tableMapping.ColumnMappings.Add("Location2", "Location2")
            tableMapping.ColumnMappings.Add("Location3", "Location3")
            tableMapping.ColumnMappings.Add("Location4", "Location4")
            tableMapping.ColumnMappings.Add("Gender", "Gender")
            tableMapping.ColumnMappings.Add("AgeMin", "AgeMin")
            tableMapping.ColumnMappings.Add("AgeMax", "AgeMax")
            tableMapping.ColumnMappings.Add("BalanceMin", "BalanceMin")
            tableMapping.ColumnMappings.Add("BalanceMax", "BalanceMax")
            tableMapping.ColumnMappings.Add("BalancePeriodDays", "BalancePeriodDays")
            tableMapping.ColumnMappings.Add("PrivilegeLevelMin", "PrivilegeLevelMin")
            tableMapping.ColumnMappings.Add("PrivilegeLevelMax", "PrivilegeLevelMax")
            tableMapping.ColumnMappings.Add("Weekday", "Weekday")
            tableMapping.ColumnMappings.Add("IndigentStatus", "IndigentStatus")
            tableMapping.ColumnMappings.Add("PropertyGroupID", "PropertyGroupID")
            tableMapping.ColumnMappings.Add("DebtMin", "DebtMin")
            tableMapping.ColumnMappings.Add("DebtMax", "DebtMax")
            tableMapping.ColumnMappings.Add("BillingFundID", "BillingFundID")
            tableMapping.ColumnMappings.Add("BillingPeriod", "BillingPeriod")
            tableMapping.ColumnMappings.Add("MaxBillAmount", "MaxBillAmount")
            tableMapping.ColumnMappings.Add("MinBillAmount", "MinBillAmount")
            tableMapping.ColumnMappings.Add("MaxBillCollectAmount", "MaxBillCollectAmount")
            tableMapping.ColumnMappings.Add("MinBillCollectAmount", "MinBillCollectAmount")
            tableMapping.ColumnMappings.Add("ResidentIsActive", "ResidentIsActive")
            tableMapping.ColumnMappings.Add("BalancePeriodDaysMax", "BalancePeriodDaysMax")
            tableMapping.ColumnMappings.Add("NotOrdered", "NotOrdered")
            tableMapping.ColumnMappings.Add("NODays", "NODays")
            tableMapping.ColumnMappings.Add("IndigentEmail", "IndigentEmail")
            tableMapping.ColumnMappings.Add("IEDays", "IEDays")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[RestrictionRules] WHERE (([RestrictionRuleID] = @Original_Res"& _ 
                "trictionRuleID) AND ([RestrictionID] = @Original_RestrictionID) AND ([IsInclusiv"& _ 
                "e] = @Original_IsInclusive) AND ([Location1] = @Original_Location1) AND ([Locatio"& _ 
                "n2] = @Original_Location2) AND ([Location3] = @Original_Location3) AND ([Locatio"& _ 
                "n4] = @Original_Location4) AND ([Gender] = @Original_Gender) AND ([AgeMin] = @Or"& _ 
                "iginal_AgeMin) AND ([AgeMax] = @Original_AgeMax) AND ([BalanceMin] = @Original_B"& _ 
                "alanceMin) AND ([BalanceMax] = @Original_BalanceMax) AND ([BalancePeriodDays] = "& _ 
                "@Original_BalancePeriodDays) AND ([PrivilegeLevelMin] = @Original_PrivilegeLevel"& _ 
                "Min) AND ([PrivilegeLevelMax] = @Original_PrivilegeLevelMax) AND ([Weekday] = @Or"& _ 
                "iginal_Weekday) AND ([IndigentStatus] = @Original_IndigentStatus) AND ([Property"& _ 
                "GroupID] = @Original_PropertyGroupID) AND ([DebtMin] = @Original_DebtMin) AND ([D"& _ 
                "ebtMax] = @Original_DebtMax) AND ([BillingFundID] = @Original_BillingFundID) AND"& _ 
                " ([BillingPeriod] = @Original_BillingPeriod) AND ([MaxBillAmount] = @Original_Ma"& _ 
                "xBillAmount) AND ([MinBillAmount] = @Original_MinBillAmount) AND ([MaxBillCollec"& _ 
                "tAmount] = @Original_MaxBillCollectAmount) AND ([MinBillCollectAmount] = @Origin"& _ 
                "al_MinBillCollectAmount) AND ([ResidentIsActive] = @Original_ResidentIsActive) A"& _ 
                "ND ([BalancePeriodDaysMax] = @Original_BalancePeriodDaysMax) AND ([NotOrdered] ="& _ 
                " @Original_NotOrdered) AND ([NODays] = @Original_NODays) AND ([IndigentEmail] = @"& _ 
                "Original_IndigentEmail) AND ([IEDays] = @Original_IEDays))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RestrictionRuleID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RestrictionRuleID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RestrictionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RestrictionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsInclusive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsInclusive", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Location1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location1", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Location2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Location3", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Location4", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location4", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Gender", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gender", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AgeMin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AgeMin", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AgeMax", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AgeMax", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BalanceMin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BalanceMin", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BalanceMax", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BalanceMax", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BalancePeriodDays", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BalancePeriodDays", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PrivilegeLevelMin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PrivilegeLevelMin", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PrivilegeLevelMax", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PrivilegeLevelMax", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Weekday", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Weekday", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IndigentStatus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IndigentStatus", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PropertyGroupID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PropertyGroupID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DebtMin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DebtMin", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DebtMax", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DebtMax", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BillingFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BillingFundID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BillingPeriod", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BillingPeriod", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MaxBillAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaxBillAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MinBillAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinBillAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MaxBillCollectAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaxBillCollectAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MinBillCollectAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinBillCollectAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ResidentIsActive", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentIsActive", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BalancePeriodDaysMax", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BalancePeriodDaysMax", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NotOrdered", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NotOrdered", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NODays", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NODays", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IndigentEmail", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IndigentEmail", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IEDays", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IEDays", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[RestrictionRules] ([RestrictionID], [IsInclusive], [Location1]"& _ 
                ", [Location2], [Location3], [Location4], [Gender], [AgeMin], [AgeMax], [BalanceM"& _ 
                "in], [BalanceMax], [BalancePeriodDays], [PrivilegeLevelMin], [PrivilegeLevelMax]"& _ 
                ", [Weekday], [IndigentStatus], [PropertyGroupID], [DebtMin], [DebtMax], [Billing"& _ 
                "FundID], [BillingPeriod], [MaxBillAmount], [MinBillAmount], [MaxBillCollectAmoun"& _ 
                "t], [MinBillCollectAmount], [ResidentIsActive], [BalancePeriodDaysMax], [NotOrde"& _ 
                "red], [NODays], [IndigentEmail], [IEDays]) VALUES (@RestrictionID, @IsInclusive,"& _ 
                " @Location1, @Location2, @Location3, @Location4, @Gender, @AgeMin, @AgeMax, @Bal"& _ 
                "anceMin, @BalanceMax, @BalancePeriodDays, @PrivilegeLevelMin, @PrivilegeLevelMax"& _ 
                ", @Weekday, @IndigentStatus, @PropertyGroupID, @DebtMin, @DebtMax, @BillingFundI"& _ 
                "D, @BillingPeriod, @MaxBillAmount, @MinBillAmount, @MaxBillCollectAmount, @MinBi"& _ 
                "llCollectAmount, @ResidentIsActive, @BalancePeriodDaysMax, @NotOrdered, @NODays,"& _ 
                " @IndigentEmail, @IEDays);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT RestrictionRuleID, RestrictionID, IsIn"& _ 
                "clusive, Location1, Location2, Location3, Location4, Gender, AgeMin, AgeMax, Bal"& _ 
                "anceMin, BalanceMax, BalancePeriodDays, PrivilegeLevelMin, PrivilegeLevelMax, We"& _ 
                "ekday, IndigentStatus, PropertyGroupID, DebtMin, DebtMax, BillingFundID, Billing"& _ 
                "Period, MaxBillAmount, MinBillAmount, MaxBillCollectAmount, MinBillCollectAmount"& _ 
                ", ResidentIsActive, BalancePeriodDaysMax, NotOrdered, NODays, IndigentEmail, IED"& _ 
                "ays FROM RestrictionRules WHERE (RestrictionRuleID = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RestrictionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RestrictionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsInclusive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsInclusive", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location3", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location4", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gender", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gender", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AgeMin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AgeMin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AgeMax", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AgeMax", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BalanceMin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BalanceMin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BalanceMax", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BalanceMax", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BalancePeriodDays", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BalancePeriodDays", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PrivilegeLevelMin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PrivilegeLevelMin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PrivilegeLevelMax", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PrivilegeLevelMax", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Weekday", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Weekday", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IndigentStatus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IndigentStatus", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PropertyGroupID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PropertyGroupID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DebtMin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DebtMin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DebtMax", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DebtMax", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BillingFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BillingFundID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BillingPeriod", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BillingPeriod", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MaxBillAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaxBillAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinBillAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinBillAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MaxBillCollectAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaxBillCollectAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinBillCollectAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinBillCollectAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ResidentIsActive", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentIsActive", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BalancePeriodDaysMax", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BalancePeriodDaysMax", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NotOrdered", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NotOrdered", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NODays", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NODays", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IndigentEmail", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IndigentEmail", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IEDays", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IEDays", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[RestrictionRules] SET [RestrictionID] = @RestrictionID, [IsInclusiv"& _ 
                "e] = @IsInclusive, [Location1] = @Location1, [Location2] = @Location2, [Locatio"& _ 
                "n3] = @Location3, [Location4] = @Location4, [Gender] = @Gender, [AgeMin] = @AgeM"& _ 
                "in, [AgeMax] = @AgeMax, [BalanceMin] = @BalanceMin, [BalanceMax] = @BalanceMax, "& _ 
                "[BalancePeriodDays] = @BalancePeriodDays, [PrivilegeLevelMin] = @PrivilegeLevelM"& _ 
                "in, [PrivilegeLevelMax] = @PrivilegeLevelMax, [Weekday] = @Weekday, [IndigentSta"& _ 
                "tus] = @IndigentStatus, [PropertyGroupID] = @PropertyGroupID, [DebtMin] = @DebtM"& _ 
                "in, [DebtMax] = @DebtMax, [BillingFundID] = @BillingFundID, [BillingPeriod] = @Bi"& _ 
                "llingPeriod, [MaxBillAmount] = @MaxBillAmount, [MinBillAmount] = @MinBillAmount,"& _ 
                " [MaxBillCollectAmount] = @MaxBillCollectAmount, [MinBillCollectAmount] = @MinBil"& _ 
                "lCollectAmount, [ResidentIsActive] = @ResidentIsActive, [BalancePeriodDaysMax] ="& _ 
                " @BalancePeriodDaysMax, [NotOrdered] = @NotOrdered, [NODays] = @NODays, [Indigen"& _ 
                "tEmail] = @IndigentEmail, [IEDays] = @IEDays WHERE (([RestrictionRuleID] = @Orig"& _ 
                "inal_RestrictionRuleID) AND ([RestrictionID] = @Original_RestrictionID) AND ([Is"& _ 
                "Inclusive] = @Original_IsInclusive) AND ([Location1] = @Original_Location1) AND "& _ 
                "([Location2] = @Original_Location2) AND ([Location3] = @Original_Location3) AND "& _ 
                "([Location4] = @Original_Location4) AND ([Gender] = @Original_Gender) AND ([AgeM"& _ 
                "in] = @Original_AgeMin) AND ([AgeMax] = @Original_AgeMax) AND ([BalanceMin] = @O"& _ 
                "riginal_BalanceMin) AND ([BalanceMax] = @Original_BalanceMax) AND ([BalancePerio"& _ 
                "dDays] = @Original_BalancePeriodDays) AND ([PrivilegeLevelMin] = @Original_Privil"& _ 
                "egeLevelMin) AND ([PrivilegeLevelMax] = @Original_PrivilegeLevelMax) AND ([Weekd"& _ 
                "ay] = @Original_Weekday) AND ([IndigentStatus] = @Original_IndigentStatus) AND (["& _ 
                "PropertyGroupID] = @Original_PropertyGroupID) AND ([DebtMin] = @Original_DebtMin"& _ 
                ") AND ([DebtMax] = @Original_DebtMax) AND ([BillingFundID] = @Original_BillingFu"& _ 
                "ndID) AND ([BillingPeriod] = @Original_BillingPeriod) AND ([MaxBillAmount] = @Or"& _ 
                "iginal_MaxBillAmount) AND ([MinBillAmount] = @Original_MinBillAmount) AND ([MaxB"& _ 
                "illCollectAmount] = @Original_MaxBillCollectAmount) AND ([MinBillCollectAmount] "& _ 
                "= @Original_MinBillCollectAmount) AND ([ResidentIsActive] = @Original_ResidentIs"& _ 
                "Active) AND ([BalancePeriodDaysMax] = @Original_BalancePeriodDaysMax) AND ([NotO"& _ 
                "rdered] = @Original_NotOrdered) AND ([NODays] = @Original_NODays) AND ([Indigent"& _ 
                "Email] = @Original_IndigentEmail) AND ([IEDays] = @Original_IEDays));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT RestrictionRu"& _ 
                "leID, RestrictionID, IsInclusive, Location1, Location2, Location3, Location4, Ge"& _ 
                "nder, AgeMin, AgeMax, BalanceMin, BalanceMax, BalancePeriodDays, PrivilegeLevelM"& _ 
                "in, PrivilegeLevelMax, Weekday, IndigentStatus, PropertyGroupID, DebtMin, DebtMa"& _ 
                "x, BillingFundID, BillingPeriod, MaxBillAmount, MinBillAmount, MaxBillCollectAmo"& _ 
                "unt, MinBillCollectAmount, ResidentIsActive, BalancePeriodDaysMax, NotOrdered, N"& _ 
                "ODays, IndigentEmail, IEDays FROM RestrictionRules WHERE (RestrictionRuleID = @R"& _ 
                "estrictionRuleID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RestrictionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RestrictionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsInclusive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsInclusive", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location3", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location4", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gender", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gender", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AgeMin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AgeMin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AgeMax", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AgeMax", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BalanceMin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BalanceMin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BalanceMax", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BalanceMax", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BalancePeriodDays", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BalancePeriodDays", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PrivilegeLevelMin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PrivilegeLevelMin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PrivilegeLevelMax", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PrivilegeLevelMax", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Weekday", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Weekday", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IndigentStatus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IndigentStatus", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PropertyGroupID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PropertyGroupID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DebtMin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DebtMin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DebtMax", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DebtMax", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BillingFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BillingFundID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BillingPeriod", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BillingPeriod", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MaxBillAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaxBillAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinBillAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinBillAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MaxBillCollectAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaxBillCollectAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinBillCollectAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinBillCollectAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ResidentIsActive", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentIsActive", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BalancePeriodDaysMax", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BalancePeriodDaysMax", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NotOrdered", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NotOrdered", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NODays", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NODays", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IndigentEmail", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IndigentEmail", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IEDays", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IEDays", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RestrictionRuleID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RestrictionRuleID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RestrictionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RestrictionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsInclusive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsInclusive", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Location1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location1", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Location2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Location3", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Location4", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location4", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Gender", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gender", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AgeMin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AgeMin", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AgeMax", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AgeMax", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BalanceMin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BalanceMin", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BalanceMax", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BalanceMax", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BalancePeriodDays", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BalancePeriodDays", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PrivilegeLevelMin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PrivilegeLevelMin", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PrivilegeLevelMax", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PrivilegeLevelMax", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Weekday", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Weekday", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IndigentStatus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IndigentStatus", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PropertyGroupID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PropertyGroupID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DebtMin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DebtMin", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DebtMax", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DebtMax", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BillingFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BillingFundID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BillingPeriod", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BillingPeriod", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MaxBillAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaxBillAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MinBillAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinBillAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MaxBillCollectAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaxBillCollectAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MinBillCollectAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinBillCollectAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ResidentIsActive", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentIsActive", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BalancePeriodDaysMax", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BalancePeriodDaysMax", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NotOrdered", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NotOrdered", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NODays", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NODays", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IndigentEmail", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IndigentEmail", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IEDays", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IEDays", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RestrictionRuleID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "RestrictionRuleID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.clDatabase.My.MySettings.Default.PelnoLioDB1ConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT RestrictionRuleID, RestrictionID, IsInclusive, Location1, Location2, Locat"& _ 
                "ion3, Location4, Gender, AgeMin, AgeMax, BalanceMin, BalanceMax, BalancePeriodDa"& _ 
                "ys, PrivilegeLevelMin, PrivilegeLevelMax, Weekday, IndigentStatus, PropertyGroup"& _ 
                "ID, DebtMin, DebtMax, BillingFundID, BillingPeriod, MaxBillAmount, MinBillAmount"& _ 
                ", MaxBillCollectAmount, MinBillCollectAmount, ResidentIsActive, BalancePeriodDay"& _ 
                "sMax, NotOrdered, NODays, IndigentEmail, IEDays FROM dbo.RestrictionRules"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsRestrictionRules.RestrictionRulesDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As dsRestrictionRules.RestrictionRulesDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsRestrictionRules.RestrictionRulesDataTable = New dsRestrictionRules.RestrictionRulesDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsRestrictionRules.RestrictionRulesDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsRestrictionRules) As Integer
            Return Me.Adapter.Update(dataSet, "RestrictionRules")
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
        Public Overloads Overridable Function Delete(ByVal Original_RestrictionRuleID As Integer, ByVal Original_RestrictionID As Integer, ByVal Original_IsInclusive As Boolean, ByVal Original_Location1 As String, ByVal Original_Location2 As String, ByVal Original_Location3 As String, ByVal Original_Location4 As String, ByVal Original_Gender As String, ByVal Original_AgeMin As Integer, ByVal Original_AgeMax As Integer, ByVal Original_BalanceMin As Integer, ByVal Original_BalanceMax As Integer, ByVal Original_BalancePeriodDays As Integer, ByVal Original_PrivilegeLevelMin As Integer, ByVal Original_PrivilegeLevelMax As Integer, ByVal Original_Weekday As Integer, ByVal Original_IndigentStatus As Integer, ByVal Original_PropertyGroupID As Integer, ByVal Original_DebtMin As Integer, ByVal Original_DebtMax As Integer, ByVal Original_BillingFundID As Integer, ByVal Original_BillingPeriod As Integer, ByVal Original_MaxBillAmount As Integer, ByVal Original_MinBillAmount As Integer, ByVal Original_MaxBillCollectAmount As Integer, ByVal Original_MinBillCollectAmount As Integer, ByVal Original_ResidentIsActive As Integer, ByVal Original_BalancePeriodDaysMax As Integer, ByVal Original_NotOrdered As String, ByVal Original_NODays As Integer, ByVal Original_IndigentEmail As Boolean, ByVal Original_IEDays As Integer) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_RestrictionRuleID,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_RestrictionID,Integer)
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_IsInclusive,Boolean)
            If (Original_Location1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Location1")
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_Location1,String)
            End If
            If (Original_Location2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Location2")
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_Location2,String)
            End If
            If (Original_Location3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Location3")
            Else
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_Location3,String)
            End If
            If (Original_Location4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Location4")
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_Location4,String)
            End If
            If (Original_Gender Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Gender")
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_Gender,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_AgeMin,Integer)
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_AgeMax,Integer)
            Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_BalanceMin,Integer)
            Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_BalanceMax,Integer)
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_BalancePeriodDays,Integer)
            Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_PrivilegeLevelMin,Integer)
            Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_PrivilegeLevelMax,Integer)
            Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_Weekday,Integer)
            Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_IndigentStatus,Integer)
            Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_PropertyGroupID,Integer)
            Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_DebtMin,Integer)
            Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_DebtMax,Integer)
            Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_BillingFundID,Integer)
            Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_BillingPeriod,Integer)
            Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_MaxBillAmount,Integer)
            Me.Adapter.DeleteCommand.Parameters(23).Value = CType(Original_MinBillAmount,Integer)
            Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_MaxBillCollectAmount,Integer)
            Me.Adapter.DeleteCommand.Parameters(25).Value = CType(Original_MinBillCollectAmount,Integer)
            Me.Adapter.DeleteCommand.Parameters(26).Value = CType(Original_ResidentIsActive,Integer)
            Me.Adapter.DeleteCommand.Parameters(27).Value = CType(Original_BalancePeriodDaysMax,Integer)
            If (Original_NotOrdered Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_NotOrdered")
            Else
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(Original_NotOrdered,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(29).Value = CType(Original_NODays,Integer)
            Me.Adapter.DeleteCommand.Parameters(30).Value = CType(Original_IndigentEmail,Boolean)
            Me.Adapter.DeleteCommand.Parameters(31).Value = CType(Original_IEDays,Integer)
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
        Public Overloads Overridable Function Insert(ByVal RestrictionID As Integer, ByVal IsInclusive As Boolean, ByVal Location1 As String, ByVal Location2 As String, ByVal Location3 As String, ByVal Location4 As String, ByVal Gender As String, ByVal AgeMin As Integer, ByVal AgeMax As Integer, ByVal BalanceMin As Integer, ByVal BalanceMax As Integer, ByVal BalancePeriodDays As Integer, ByVal PrivilegeLevelMin As Integer, ByVal PrivilegeLevelMax As Integer, ByVal Weekday As Integer, ByVal IndigentStatus As Integer, ByVal PropertyGroupID As Integer, ByVal DebtMin As Integer, ByVal DebtMax As Integer, ByVal BillingFundID As Integer, ByVal BillingPeriod As Integer, ByVal MaxBillAmount As Integer, ByVal MinBillAmount As Integer, ByVal MaxBillCollectAmount As Integer, ByVal MinBillCollectAmount As Integer, ByVal ResidentIsActive As Integer, ByVal BalancePeriodDaysMax As Integer, ByVal NotOrdered As String, ByVal NODays As Integer, ByVal IndigentEmail As Boolean, ByVal IEDays As Integer) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(RestrictionID,Integer)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(IsInclusive,Boolean)
            If (Location1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location1")
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(Location1,String)
            End If
            If (Location2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location2")
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Location2,String)
            End If
            If (Location3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location3")
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Location3,String)
            End If
            If (Location4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location4")
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Location4,String)
            End If
            If (Gender Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Gender")
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(Gender,String)
            End If
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(AgeMin,Integer)
            Me.Adapter.InsertCommand.Parameters(8).Value = CType(AgeMax,Integer)
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(BalanceMin,Integer)
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(BalanceMax,Integer)
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(BalancePeriodDays,Integer)
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(PrivilegeLevelMin,Integer)
            Me.Adapter.InsertCommand.Parameters(13).Value = CType(PrivilegeLevelMax,Integer)
            Me.Adapter.InsertCommand.Parameters(14).Value = CType(Weekday,Integer)
            Me.Adapter.InsertCommand.Parameters(15).Value = CType(IndigentStatus,Integer)
            Me.Adapter.InsertCommand.Parameters(16).Value = CType(PropertyGroupID,Integer)
            Me.Adapter.InsertCommand.Parameters(17).Value = CType(DebtMin,Integer)
            Me.Adapter.InsertCommand.Parameters(18).Value = CType(DebtMax,Integer)
            Me.Adapter.InsertCommand.Parameters(19).Value = CType(BillingFundID,Integer)
            Me.Adapter.InsertCommand.Parameters(20).Value = CType(BillingPeriod,Integer)
            Me.Adapter.InsertCommand.Parameters(21).Value = CType(MaxBillAmount,Integer)
            Me.Adapter.InsertCommand.Parameters(22).Value = CType(MinBillAmount,Integer)
            Me.Adapter.InsertCommand.Parameters(23).Value = CType(MaxBillCollectAmount,Integer)
            Me.Adapter.InsertCommand.Parameters(24).Value = CType(MinBillCollectAmount,Integer)
            Me.Adapter.InsertCommand.Parameters(25).Value = CType(ResidentIsActive,Integer)
            Me.Adapter.InsertCommand.Parameters(26).Value = CType(BalancePeriodDaysMax,Integer)
            If (NotOrdered Is Nothing) Then
                Throw New Global.System.ArgumentNullException("NotOrdered")
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(NotOrdered,String)
            End If
            Me.Adapter.InsertCommand.Parameters(28).Value = CType(NODays,Integer)
            Me.Adapter.InsertCommand.Parameters(29).Value = CType(IndigentEmail,Boolean)
            Me.Adapter.InsertCommand.Parameters(30).Value = CType(IEDays,Integer)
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
        Public Overloads Overridable Function Update(ByVal RestrictionID As Integer, ByVal IsInclusive As Boolean, ByVal Location1 As String, ByVal Location2 As String, ByVal Location3 As String, ByVal Location4 As String, ByVal Gender As String, ByVal AgeMin As Integer, ByVal AgeMax As Integer, ByVal BalanceMin As Integer, ByVal BalanceMax As Integer, ByVal BalancePeriodDays As Integer, ByVal PrivilegeLevelMin As Integer, ByVal PrivilegeLevelMax As Integer, ByVal Weekday As Integer, ByVal IndigentStatus As Integer, ByVal PropertyGroupID As Integer, ByVal DebtMin As Integer, ByVal DebtMax As Integer, ByVal BillingFundID As Integer, ByVal BillingPeriod As Integer, ByVal MaxBillAmount As Integer, ByVal MinBillAmount As Integer, ByVal MaxBillCollectAmount As Integer, ByVal MinBillCollectAmount As Integer, ByVal ResidentIsActive As Integer, ByVal BalancePeriodDaysMax As Integer, ByVal NotOrdered As String, ByVal NODays As Integer, ByVal IndigentEmail As Boolean, ByVal IEDays As Integer, ByVal Original_RestrictionRuleID As Integer, ByVal Original_RestrictionID As Integer, ByVal Original_IsInclusive As Boolean, ByVal Original_Location1 As String, ByVal Original_Location2 As String, ByVal Original_Location3 As String, ByVal Original_Location4 As String, ByVal Original_Gender As String, ByVal Original_AgeMin As Integer, ByVal Original_AgeMax As Integer, ByVal Original_BalanceMin As Integer, ByVal Original_BalanceMax As Integer, ByVal Original_BalancePeriodDays As Integer, ByVal Original_PrivilegeLevelMin As Integer, ByVal Original_PrivilegeLevelMax As Integer, ByVal Original_Weekday As Integer, ByVal Original_IndigentStatus As Integer, ByVal Original_PropertyGroupID As Integer, ByVal Original_DebtMin As Integer, ByVal Original_DebtMax As Integer, ByVal Original_BillingFundID As Integer, ByVal Original_BillingPeriod As Integer, ByVal Original_MaxBillAmount As Integer, ByVal Original_MinBillAmount As Integer, ByVal Original_MaxBillCollectAmount As Integer, ByVal Original_MinBillCollectAmount As Integer, ByVal Original_ResidentIsActive As Integer, ByVal Original_BalancePeriodDaysMax As Integer, ByVal Original_NotOrdered As String, ByVal Original_NODays As Integer, ByVal Original_IndigentEmail As Boolean, ByVal Original_IEDays As Integer, ByVal RestrictionRuleID As Integer) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(RestrictionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(IsInclusive,Boolean)
            If (Location1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location1")
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Location1,String)
            End If
            If (Location2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location2")
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Location2,String)
            End If
            If (Location3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location3")
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Location3,String)
            End If
            If (Location4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location4")
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Location4,String)
            End If
            If (Gender Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Gender")
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Gender,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(AgeMin,Integer)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(AgeMax,Integer)
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(BalanceMin,Integer)
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(BalanceMax,Integer)
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(BalancePeriodDays,Integer)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(PrivilegeLevelMin,Integer)
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(PrivilegeLevelMax,Integer)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Weekday,Integer)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(IndigentStatus,Integer)
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(PropertyGroupID,Integer)
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(DebtMin,Integer)
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(DebtMax,Integer)
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(BillingFundID,Integer)
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(BillingPeriod,Integer)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(MaxBillAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(MinBillAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(MaxBillCollectAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(MinBillCollectAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(ResidentIsActive,Integer)
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(BalancePeriodDaysMax,Integer)
            If (NotOrdered Is Nothing) Then
                Throw New Global.System.ArgumentNullException("NotOrdered")
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(NotOrdered,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(NODays,Integer)
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(IndigentEmail,Boolean)
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(IEDays,Integer)
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Original_RestrictionRuleID,Integer)
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Original_RestrictionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Original_IsInclusive,Boolean)
            If (Original_Location1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Location1")
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_Location1,String)
            End If
            If (Original_Location2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Location2")
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_Location2,String)
            End If
            If (Original_Location3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Location3")
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_Location3,String)
            End If
            If (Original_Location4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Location4")
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(Original_Location4,String)
            End If
            If (Original_Gender Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Gender")
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Original_Gender,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(39).Value = CType(Original_AgeMin,Integer)
            Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Original_AgeMax,Integer)
            Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Original_BalanceMin,Integer)
            Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Original_BalanceMax,Integer)
            Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Original_BalancePeriodDays,Integer)
            Me.Adapter.UpdateCommand.Parameters(44).Value = CType(Original_PrivilegeLevelMin,Integer)
            Me.Adapter.UpdateCommand.Parameters(45).Value = CType(Original_PrivilegeLevelMax,Integer)
            Me.Adapter.UpdateCommand.Parameters(46).Value = CType(Original_Weekday,Integer)
            Me.Adapter.UpdateCommand.Parameters(47).Value = CType(Original_IndigentStatus,Integer)
            Me.Adapter.UpdateCommand.Parameters(48).Value = CType(Original_PropertyGroupID,Integer)
            Me.Adapter.UpdateCommand.Parameters(49).Value = CType(Original_DebtMin,Integer)
            Me.Adapter.UpdateCommand.Parameters(50).Value = CType(Original_DebtMax,Integer)
            Me.Adapter.UpdateCommand.Parameters(51).Value = CType(Original_BillingFundID,Integer)
            Me.Adapter.UpdateCommand.Parameters(52).Value = CType(Original_BillingPeriod,Integer)
            Me.Adapter.UpdateCommand.Parameters(53).Value = CType(Original_MaxBillAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(54).Value = CType(Original_MinBillAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(55).Value = CType(Original_MaxBillCollectAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(56).Value = CType(Original_MinBillCollectAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(57).Value = CType(Original_ResidentIsActive,Integer)
            Me.Adapter.UpdateCommand.Parameters(58).Value = CType(Original_BalancePeriodDaysMax,Integer)
            If (Original_NotOrdered Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_NotOrdered")
            Else
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(Original_NotOrdered,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(60).Value = CType(Original_NODays,Integer)
            Me.Adapter.UpdateCommand.Parameters(61).Value = CType(Original_IndigentEmail,Boolean)
            Me.Adapter.UpdateCommand.Parameters(62).Value = CType(Original_IEDays,Integer)
            Me.Adapter.UpdateCommand.Parameters(63).Value = CType(RestrictionRuleID,Integer)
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
        Public Overloads Overridable Function Update(ByVal RestrictionID As Integer, ByVal IsInclusive As Boolean, ByVal Location1 As String, ByVal Location2 As String, ByVal Location3 As String, ByVal Location4 As String, ByVal Gender As String, ByVal AgeMin As Integer, ByVal AgeMax As Integer, ByVal BalanceMin As Integer, ByVal BalanceMax As Integer, ByVal BalancePeriodDays As Integer, ByVal PrivilegeLevelMin As Integer, ByVal PrivilegeLevelMax As Integer, ByVal Weekday As Integer, ByVal IndigentStatus As Integer, ByVal PropertyGroupID As Integer, ByVal DebtMin As Integer, ByVal DebtMax As Integer, ByVal BillingFundID As Integer, ByVal BillingPeriod As Integer, ByVal MaxBillAmount As Integer, ByVal MinBillAmount As Integer, ByVal MaxBillCollectAmount As Integer, ByVal MinBillCollectAmount As Integer, ByVal ResidentIsActive As Integer, ByVal BalancePeriodDaysMax As Integer, ByVal NotOrdered As String, ByVal NODays As Integer, ByVal IndigentEmail As Boolean, ByVal IEDays As Integer, ByVal Original_RestrictionRuleID As Integer, ByVal Original_RestrictionID As Integer, ByVal Original_IsInclusive As Boolean, ByVal Original_Location1 As String, ByVal Original_Location2 As String, ByVal Original_Location3 As String, ByVal Original_Location4 As String, ByVal Original_Gender As String, ByVal Original_AgeMin As Integer, ByVal Original_AgeMax As Integer, ByVal Original_BalanceMin As Integer, ByVal Original_BalanceMax As Integer, ByVal Original_BalancePeriodDays As Integer, ByVal Original_PrivilegeLevelMin As Integer, ByVal Original_PrivilegeLevelMax As Integer, ByVal Original_Weekday As Integer, ByVal Original_IndigentStatus As Integer, ByVal Original_PropertyGroupID As Integer, ByVal Original_DebtMin As Integer, ByVal Original_DebtMax As Integer, ByVal Original_BillingFundID As Integer, ByVal Original_BillingPeriod As Integer, ByVal Original_MaxBillAmount As Integer, ByVal Original_MinBillAmount As Integer, ByVal Original_MaxBillCollectAmount As Integer, ByVal Original_MinBillCollectAmount As Integer, ByVal Original_ResidentIsActive As Integer, ByVal Original_BalancePeriodDaysMax As Integer, ByVal Original_NotOrdered As String, ByVal Original_NODays As Integer, ByVal Original_IndigentEmail As Boolean, ByVal Original_IEDays As Integer) As Integer
            Return Me.Update(RestrictionID, IsInclusive, Location1, Location2, Location3, Location4, Gender, AgeMin, AgeMax, BalanceMin, BalanceMax, BalancePeriodDays, PrivilegeLevelMin, PrivilegeLevelMax, Weekday, IndigentStatus, PropertyGroupID, DebtMin, DebtMax, BillingFundID, BillingPeriod, MaxBillAmount, MinBillAmount, MaxBillCollectAmount, MinBillCollectAmount, ResidentIsActive, BalancePeriodDaysMax, NotOrdered, NODays, IndigentEmail, IEDays, Original_RestrictionRuleID, Original_RestrictionID, Original_IsInclusive, Original_Location1, Original_Location2, Original_Location3, Original_Location4, Original_Gender, Original_AgeMin, Original_AgeMax, Original_BalanceMin, Original_BalanceMax, Original_BalancePeriodDays, Original_PrivilegeLevelMin, Original_PrivilegeLevelMax, Original_Weekday, Original_IndigentStatus, Original_PropertyGroupID, Original_DebtMin, Original_DebtMax, Original_BillingFundID, Original_BillingPeriod, Original_MaxBillAmount, Original_MinBillAmount, Original_MaxBillCollectAmount, Original_MinBillCollectAmount, Original_ResidentIsActive, Original_BalancePeriodDaysMax, Original_NotOrdered, Original_NODays, Original_IndigentEmail, Original_IEDays, Original_RestrictionRuleID)
        End Function
    End Class
    
End Namespace
