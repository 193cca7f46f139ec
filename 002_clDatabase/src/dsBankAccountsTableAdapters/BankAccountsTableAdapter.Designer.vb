Namespace dsBankAccountsTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class BankAccountsTableAdapter
        Inherits Global.System.ComponentModel.Component
        Implements ITableAdapter
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        Public ReadOnly Property DataAdapter() As Global.System.Data.SqlClient.SqlDataAdapter Implements ITableAdapter.DataAdapter
            Get
                Dim dataAdapterValue As Global.System.Data.SqlClient.SqlDataAdapter = Me.Adapter
                If (dataAdapterValue.SelectCommand Is Nothing) Then
                    dataAdapterValue.SelectCommand = Me.CommandCollection(0)
                End If
                Return dataAdapterValue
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
            tableMapping.DataSetTable = "BankAccounts"
            tableMapping.ColumnMappings.Add("BankAccountID", "BankAccountID")
            tableMapping.ColumnMappings.Add("BankAccountNumber", "BankAccountNumber")
            tableMapping.ColumnMappings.Add("BankAccountName", "BankAccountName")
            tableMapping.ColumnMappings.Add("LedgerReference", "LedgerReference")
            tableMapping.ColumnMappings.Add("AllowedUserID", "AllowedUserID")
            tableMapping.ColumnMappings.Add("InterestFundID", "InterestFundID")
            tableMapping.ColumnMappings.Add("InterestDistributionType", "InterestDistributionType")
            tableMapping.ColumnMappings.Add("InterestDonationFundID", "InterestDonationFundID")
            tableMapping.ColumnMappings.Add("ACHOnly", "ACHOnly")
            tableMapping.ColumnMappings.Add("Routing", "Routing")
            tableMapping.ColumnMappings.Add("FacilityCheckPrintInfo", "FacilityCheckPrintInfo")
            tableMapping.ColumnMappings.Add("BankCheckPrintInfo", "BankCheckPrintInfo")
            tableMapping.ColumnMappings.Add("MicrAccount", "MicrAccount")
            tableMapping.ColumnMappings.Add("DateLocked", "DateLocked")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[BankAccounts] WHERE (([BankAccountID] = @Original_BankAccount"& _ 
                "ID) AND ([BankAccountNumber] = @Original_BankAccountNumber) AND ([BankAccountNam"& _ 
                "e] = @Original_BankAccountName) AND ([LedgerReference] = @Original_LedgerReferen"& _ 
                "ce) AND ([AllowedUserID] = @Original_AllowedUserID) AND ([InterestFundID] = @Ori"& _ 
                "ginal_InterestFundID) AND ([InterestDistributionType] = @Original_InterestDistri"& _ 
                "butionType) AND ([InterestDonationFundID] = @Original_InterestDonationFundID) AN"& _ 
                "D ([ACHOnly] = @Original_ACHOnly) AND ([Routing] = @Original_Routing) AND ([Facil"& _ 
                "ityCheckPrintInfo] = @Original_FacilityCheckPrintInfo) AND ([BankCheckPrintInfo]"& _ 
                " = @Original_BankCheckPrintInfo) AND ([MicrAccount] = @Original_MicrAccount) AND "& _ 
                "([DateLocked] = @Original_DateLocked))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BankAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BankAccountNumber", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountNumber", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BankAccountName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LedgerReference", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LedgerReference", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AllowedUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AllowedUserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InterestFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InterestFundID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InterestDistributionType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InterestDistributionType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InterestDonationFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InterestDonationFundID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ACHOnly", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ACHOnly", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Routing", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Routing", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FacilityCheckPrintInfo", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FacilityCheckPrintInfo", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BankCheckPrintInfo", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankCheckPrintInfo", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MicrAccount", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MicrAccount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateLocked", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateLocked", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[BankAccounts] ([BankAccountNumber], [BankAccountName], [Ledger"& _ 
                "Reference], [AllowedUserID], [InterestFundID], [InterestDistributionType], [Inte"& _ 
                "restDonationFundID], [ACHOnly], [Routing], [FacilityCheckPrintInfo], [BankCheckP"& _ 
                "rintInfo], [MicrAccount], [DateLocked]) VALUES (@BankAccountNumber, @BankAccount"& _ 
                "Name, @LedgerReference, @AllowedUserID, @InterestFundID, @InterestDistributionTy"& _ 
                "pe, @InterestDonationFundID, @ACHOnly, @Routing, @FacilityCheckPrintInfo, @BankC"& _ 
                "heckPrintInfo, @MicrAccount, @DateLocked);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT BankAccountID, BankAccountNumb"& _ 
                "er, BankAccountName, LedgerReference, AllowedUserID, InterestFundID, InterestDis"& _ 
                "tributionType, InterestDonationFundID, ACHOnly, Routing, FacilityCheckPrintInfo,"& _ 
                " BankCheckPrintInfo, MicrAccount, DateLocked FROM BankAccounts WHERE (BankAccoun"& _ 
                "tID = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankAccountNumber", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankAccountName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LedgerReference", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LedgerReference", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AllowedUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AllowedUserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InterestFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InterestFundID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InterestDistributionType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InterestDistributionType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InterestDonationFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InterestDonationFundID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ACHOnly", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ACHOnly", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Routing", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Routing", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FacilityCheckPrintInfo", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FacilityCheckPrintInfo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankCheckPrintInfo", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankCheckPrintInfo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MicrAccount", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MicrAccount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateLocked", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateLocked", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[BankAccounts] SET [BankAccountNumber] = @BankAccountNumber, [BankAc"& _ 
                "countName] = @BankAccountName, [LedgerReference] = @LedgerReference, [AllowedUse"& _ 
                "rID] = @AllowedUserID, [InterestFundID] = @InterestFundID, [InterestDistribution"& _ 
                "Type] = @InterestDistributionType, [InterestDonationFundID] = @InterestDonationF"& _ 
                "undID, [ACHOnly] = @ACHOnly, [Routing] = @Routing, [FacilityCheckPrintInfo] = @Fa"& _ 
                "cilityCheckPrintInfo, [BankCheckPrintInfo] = @BankCheckPrintInfo, [MicrAccount] ="& _ 
                " @MicrAccount, [DateLocked] = @DateLocked WHERE (([BankAccountID] = @Original_Ban"& _ 
                "kAccountID) AND ([BankAccountNumber] = @Original_BankAccountNumber) AND ([BankAc"& _ 
                "countName] = @Original_BankAccountName) AND ([LedgerReference] = @Original_Ledger"& _ 
                "Reference) AND ([AllowedUserID] = @Original_AllowedUserID) AND ([InterestFundID]"& _ 
                " = @Original_InterestFundID) AND ([InterestDistributionType] = @Original_Interest"& _ 
                "DistributionType) AND ([InterestDonationFundID] = @Original_InterestDonationFund"& _ 
                "ID) AND ([ACHOnly] = @Original_ACHOnly) AND ([Routing] = @Original_Routing) AND ("& _ 
                "[FacilityCheckPrintInfo] = @Original_FacilityCheckPrintInfo) AND ([BankCheckPrin"& _ 
                "tInfo] = @Original_BankCheckPrintInfo) AND ([MicrAccount] = @Original_MicrAccount"& _ 
                ") AND ([DateLocked] = @Original_DateLocked));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT BankAccountID, Bank"& _ 
                "AccountNumber, BankAccountName, LedgerReference, AllowedUserID, InterestFundID, "& _ 
                "InterestDistributionType, InterestDonationFundID, ACHOnly, Routing, FacilityChec"& _ 
                "kPrintInfo, BankCheckPrintInfo, MicrAccount, DateLocked FROM BankAccounts WHERE "& _ 
                "(BankAccountID = @BankAccountID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankAccountNumber", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankAccountName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LedgerReference", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LedgerReference", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AllowedUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AllowedUserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InterestFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InterestFundID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InterestDistributionType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InterestDistributionType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InterestDonationFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InterestDonationFundID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ACHOnly", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ACHOnly", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Routing", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Routing", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FacilityCheckPrintInfo", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FacilityCheckPrintInfo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankCheckPrintInfo", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankCheckPrintInfo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MicrAccount", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MicrAccount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateLocked", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateLocked", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BankAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BankAccountNumber", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountNumber", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BankAccountName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LedgerReference", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LedgerReference", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AllowedUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AllowedUserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InterestFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InterestFundID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InterestDistributionType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InterestDistributionType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InterestDonationFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InterestDonationFundID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ACHOnly", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ACHOnly", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Routing", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Routing", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FacilityCheckPrintInfo", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FacilityCheckPrintInfo", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BankCheckPrintInfo", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankCheckPrintInfo", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MicrAccount", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MicrAccount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateLocked", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateLocked", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankAccountID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = "Data Source=(local)\SQLEXPRESS;Initial Catalog=PelnoLioDB1;Integrated Security=True"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT BankAccountID, BankAccountNumber, BankAccountName, LedgerReference, Allowe"& _ 
                "dUserID, InterestFundID, InterestDistributionType, InterestDonationFundID, ACHOn"& _ 
                "ly, Routing, FacilityCheckPrintInfo, BankCheckPrintInfo, MicrAccount, DateLocked"& _ 
                " FROM dbo.BankAccounts"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsBankAccounts.BankAccountsDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As dsBankAccounts.BankAccountsDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsBankAccounts.BankAccountsDataTable = New dsBankAccounts.BankAccountsDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsBankAccounts.BankAccountsDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsBankAccounts) As Integer
            Return Me.Adapter.Update(dataSet, "BankAccounts")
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
        Public Overloads Overridable Function Delete(ByVal Original_BankAccountID As Integer, ByVal Original_BankAccountNumber As String, ByVal Original_BankAccountName As String, ByVal Original_LedgerReference As Integer, ByVal Original_AllowedUserID As Integer, ByVal Original_InterestFundID As Integer, ByVal Original_InterestDistributionType As Integer, ByVal Original_InterestDonationFundID As Integer, ByVal Original_ACHOnly As Boolean, ByVal Original_Routing As String, ByVal Original_FacilityCheckPrintInfo As String, ByVal Original_BankCheckPrintInfo As String, ByVal Original_MicrAccount As String, ByVal Original_DateLocked As Date) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_BankAccountID,Integer)
            If (Original_BankAccountNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BankAccountNumber")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_BankAccountNumber,String)
            End If
            If (Original_BankAccountName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BankAccountName")
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_BankAccountName,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_LedgerReference,Integer)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_AllowedUserID,Integer)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_InterestFundID,Integer)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_InterestDistributionType,Integer)
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_InterestDonationFundID,Integer)
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_ACHOnly,Boolean)
            If (Original_Routing Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Routing")
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_Routing,String)
            End If
            If (Original_FacilityCheckPrintInfo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_FacilityCheckPrintInfo")
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_FacilityCheckPrintInfo,String)
            End If
            If (Original_BankCheckPrintInfo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BankCheckPrintInfo")
            Else
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_BankCheckPrintInfo,String)
            End If
            If (Original_MicrAccount Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_MicrAccount")
            Else
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_MicrAccount,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_DateLocked,Date)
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
        Public Overloads Overridable Function Insert(ByVal BankAccountNumber As String, ByVal BankAccountName As String, ByVal LedgerReference As Integer, ByVal AllowedUserID As Integer, ByVal InterestFundID As Integer, ByVal InterestDistributionType As Integer, ByVal InterestDonationFundID As Integer, ByVal ACHOnly As Boolean, ByVal Routing As String, ByVal FacilityCheckPrintInfo As String, ByVal BankCheckPrintInfo As String, ByVal MicrAccount As String, ByVal DateLocked As Date) As Integer
            If (BankAccountNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BankAccountNumber")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(BankAccountNumber,String)
            End If
            If (BankAccountName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BankAccountName")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(BankAccountName,String)
            End If
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(LedgerReference,Integer)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(AllowedUserID,Integer)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(InterestFundID,Integer)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(InterestDistributionType,Integer)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(InterestDonationFundID,Integer)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(ACHOnly,Boolean)
            If (Routing Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Routing")
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(Routing,String)
            End If
            If (FacilityCheckPrintInfo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("FacilityCheckPrintInfo")
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(FacilityCheckPrintInfo,String)
            End If
            If (BankCheckPrintInfo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BankCheckPrintInfo")
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(BankCheckPrintInfo,String)
            End If
            If (MicrAccount Is Nothing) Then
                Throw New Global.System.ArgumentNullException("MicrAccount")
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(MicrAccount,String)
            End If
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(DateLocked,Date)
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
        Public Overloads Overridable Function Update(ByVal BankAccountNumber As String, ByVal BankAccountName As String, ByVal LedgerReference As Integer, ByVal AllowedUserID As Integer, ByVal InterestFundID As Integer, ByVal InterestDistributionType As Integer, ByVal InterestDonationFundID As Integer, ByVal ACHOnly As Boolean, ByVal Routing As String, ByVal FacilityCheckPrintInfo As String, ByVal BankCheckPrintInfo As String, ByVal MicrAccount As String, ByVal DateLocked As Date, ByVal Original_BankAccountID As Integer, ByVal Original_BankAccountNumber As String, ByVal Original_BankAccountName As String, ByVal Original_LedgerReference As Integer, ByVal Original_AllowedUserID As Integer, ByVal Original_InterestFundID As Integer, ByVal Original_InterestDistributionType As Integer, ByVal Original_InterestDonationFundID As Integer, ByVal Original_ACHOnly As Boolean, ByVal Original_Routing As String, ByVal Original_FacilityCheckPrintInfo As String, ByVal Original_BankCheckPrintInfo As String, ByVal Original_MicrAccount As String, ByVal Original_DateLocked As Date, ByVal BankAccountID As Integer) As Integer
            If (BankAccountNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BankAccountNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(BankAccountNumber,String)
            End If
            If (BankAccountName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BankAccountName")
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(BankAccountName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(LedgerReference,Integer)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(AllowedUserID,Integer)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(InterestFundID,Integer)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(InterestDistributionType,Integer)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(InterestDonationFundID,Integer)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(ACHOnly,Boolean)
            If (Routing Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Routing")
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Routing,String)
            End If
            If (FacilityCheckPrintInfo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("FacilityCheckPrintInfo")
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(FacilityCheckPrintInfo,String)
            End If
            If (BankCheckPrintInfo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BankCheckPrintInfo")
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(BankCheckPrintInfo,String)
            End If
            If (MicrAccount Is Nothing) Then
                Throw New Global.System.ArgumentNullException("MicrAccount")
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(MicrAccount,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(DateLocked,Date)
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Original_BankAccountID,Integer)
            If (Original_BankAccountNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BankAccountNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Original_BankAccountNumber,String)
            End If
            If (Original_BankAccountName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BankAccountName")
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_BankAccountName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_LedgerReference,Integer)
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Original_AllowedUserID,Integer)
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_InterestFundID,Integer)
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_InterestDistributionType,Integer)
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_InterestDonationFundID,Integer)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_ACHOnly,Boolean)
            If (Original_Routing Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Routing")
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_Routing,String)
            End If
            If (Original_FacilityCheckPrintInfo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_FacilityCheckPrintInfo")
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Original_FacilityCheckPrintInfo,String)
            End If
            If (Original_BankCheckPrintInfo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BankCheckPrintInfo")
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_BankCheckPrintInfo,String)
            End If
            If (Original_MicrAccount Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_MicrAccount")
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Original_MicrAccount,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_DateLocked,Date)
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(BankAccountID,Integer)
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
        Public Overloads Overridable Function Update(ByVal BankAccountNumber As String, ByVal BankAccountName As String, ByVal LedgerReference As Integer, ByVal AllowedUserID As Integer, ByVal InterestFundID As Integer, ByVal InterestDistributionType As Integer, ByVal InterestDonationFundID As Integer, ByVal ACHOnly As Boolean, ByVal Routing As String, ByVal FacilityCheckPrintInfo As String, ByVal BankCheckPrintInfo As String, ByVal MicrAccount As String, ByVal DateLocked As Date, ByVal Original_BankAccountID As Integer, ByVal Original_BankAccountNumber As String, ByVal Original_BankAccountName As String, ByVal Original_LedgerReference As Integer, ByVal Original_AllowedUserID As Integer, ByVal Original_InterestFundID As Integer, ByVal Original_InterestDistributionType As Integer, ByVal Original_InterestDonationFundID As Integer, ByVal Original_ACHOnly As Boolean, ByVal Original_Routing As String, ByVal Original_FacilityCheckPrintInfo As String, ByVal Original_BankCheckPrintInfo As String, ByVal Original_MicrAccount As String, ByVal Original_DateLocked As Date) As Integer
            Return Me.Update(BankAccountNumber, BankAccountName, LedgerReference, AllowedUserID, InterestFundID, InterestDistributionType, InterestDonationFundID, ACHOnly, Routing, FacilityCheckPrintInfo, BankCheckPrintInfo, MicrAccount, DateLocked, Original_BankAccountID, Original_BankAccountNumber, Original_BankAccountName, Original_LedgerReference, Original_AllowedUserID, Original_InterestFundID, Original_InterestDistributionType, Original_InterestDonationFundID, Original_ACHOnly, Original_Routing, Original_FacilityCheckPrintInfo, Original_BankCheckPrintInfo, Original_MicrAccount, Original_DateLocked, Original_BankAccountID)
        End Function
    End Class
    
End Namespace
