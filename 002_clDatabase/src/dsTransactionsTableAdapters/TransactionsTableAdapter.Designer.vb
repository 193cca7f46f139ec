Namespace dsTransactionsTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class TransactionsTableAdapter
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
            tableMapping.DataSetTable = "Transactions"
            tableMapping.ColumnMappings.Add("TransactionID", "TransactionID")
            tableMapping.ColumnMappings.Add("UserID", "UserID")
            tableMapping.ColumnMappings.Add("StationID", "StationID")
            tableMapping.ColumnMappings.Add("GUIDReference", "GUIDReference")
            tableMapping.ColumnMappings.Add("ParentTransactionID", "ParentTransactionID")
            tableMapping.ColumnMappings.Add("OrigTransactionID", "OrigTransactionID")
            tableMapping.ColumnMappings.Add("ReissueNumber", "ReissueNumber")
            tableMapping.ColumnMappings.Add("CashDrawerID", "CashDrawerID")
            tableMapping.ColumnMappings.Add("TransactionType", "TransactionType")
            tableMapping.ColumnMappings.Add("WriteAmount", "WriteAmount")
            tableMapping.ColumnMappings.Add("ClrAmount", "ClrAmount")
            tableMapping.ColumnMappings.Add("DateWritten", "DateWritten")
            tableMapping.ColumnMappings.Add("DateCleared", "DateCleared")
            tableMapping.ColumnMappings.Add("IsCleared", "IsCleared")
            tableMapping.ColumnMappings.Add("IsVoided", "IsVoided")
            tableMapping.ColumnMappings.Add("DateVoided", "DateVoided")
            tableMapping.ColumnMappings.Add("CommentOrig", "CommentOrig")
            tableMapping.ColumnMappings.Add("AddNumber", "AddNumber")
            tableMapping.ColumnMappings.Add("AddType", "AddType")
            tableMapping.ColumnMappings.Add("DatePosted", "DatePosted")
            tableMapping.ColumnMappings.Add("CheckPayableTo", "CheckPayableTo")
            tableMapping.ColumnMappings.Add("CheckNumber", "CheckNumber")
            tableMapping.ColumnMappings.Add("BankAccountID", "BankAccountID")
            tableMapping.ColumnMappings.Add("MoneyCountID", "MoneyCountID")
            tableMapping.ColumnMappings.Add("IsReclaimed", "IsReclaimed")
            tableMapping.ColumnMappings.Add("DateReclaimed", "DateReclaimed")
            tableMapping.ColumnMappings.Add("IsActive", "IsActive")
            tableMapping.ColumnMappings.Add("DaysActive", "DaysActive")
            tableMapping.ColumnMappings.Add("PrimaryEntityID", "PrimaryEntityID")
            tableMapping.ColumnMappings.Add("SecEntityID", "SecEntityID")
            tableMapping.ColumnMappings.Add("CollectPriority", "CollectPriority")
            tableMapping.ColumnMappings.Add("CollectPercent", "CollectPercent")
            tableMapping.ColumnMappings.Add("InvoiceID", "InvoiceID")
            tableMapping.ColumnMappings.Add("DepositID", "DepositID")
            tableMapping.ColumnMappings.Add("ReconcileID", "ReconcileID")
            tableMapping.ColumnMappings.Add("IsPosted", "IsPosted")
            tableMapping.ColumnMappings.Add("DBAccountID", "DBAccountID")
            tableMapping.ColumnMappings.Add("CRAccountID", "CRAccountID")
            tableMapping.ColumnMappings.Add("AutoTransactionID", "AutoTransactionID")
            tableMapping.ColumnMappings.Add("CreditOrigTransID", "CreditOrigTransID")
            tableMapping.ColumnMappings.Add("ProductID", "ProductID")
            tableMapping.ColumnMappings.Add("Qty", "Qty")
            tableMapping.ColumnMappings.Add("ThirdEntityID", "ThirdEntityID")
            tableMapping.ColumnMappings.Add("PaymentID", "PaymentID")
            tableMapping.ColumnMappings.Add("TagUser", "TagUser")
            tableMapping.ColumnMappings.Add("TagDate", "TagDate")
            tableMapping.ColumnMappings.Add("Tag", "Tag")
            tableMapping.ColumnMappings.Add("InventoryDetailID", "InventoryDetailID")
            tableMapping.ColumnMappings.Add("InventoryID", "InventoryID")
            tableMapping.ColumnMappings.Add("JobAssignmentID", "JobAssignmentID")
            tableMapping.ColumnMappings.Add("IsBankCleared", "IsBankCleared")
            tableMapping.ColumnMappings.Add("CollectionAmountThreshold", "CollectionAmountThreshold")
            tableMapping.ColumnMappings.Add("SweepAmountChanged", "SweepAmountChanged")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[Transactions] WHERE (([TransactionID] = @Original_Transactio"& _ 
                "nID) AND ([UserID] = @Original_UserID) AND ([StationID] = @Original_StationID) A"& _ 
                "ND ([GUIDReference] = @Original_GUIDReference) AND ([ParentTransactionID] = @Ori"& _ 
                "ginal_ParentTransactionID) AND ([OrigTransactionID] = @Original_OrigTransactionI"& _ 
                "D) AND ([ReissueNumber] = @Original_ReissueNumber) AND ([CashDrawerID] = @Origina"& _ 
                "l_CashDrawerID) AND ([TransactionType] = @Original_TransactionType) AND ([WriteA"& _ 
                "mount] = @Original_WriteAmount) AND ([ClrAmount] = @Original_ClrAmount) AND ([Da"& _ 
                "teWritten] = @Original_DateWritten) AND ([DateCleared] = @Original_DateCleared) "& _ 
                "AND ([IsCleared] = @Original_IsCleared) AND ([IsVoided] = @Original_IsVoided) AND"& _ 
                " ([DateVoided] = @Original_DateVoided) AND ([CommentOrig] = @Original_CommentOrig"& _ 
                ") AND ([AddNumber] = @Original_AddNumber) AND ([AddType] = @Original_AddType) AN"& _ 
                "D ([DatePosted] = @Original_DatePosted) AND ([CheckPayableTo] = @Original_CheckP"& _ 
                "ayableTo) AND ([CheckNumber] = @Original_CheckNumber) AND ([BankAccountID] = @Or"& _ 
                "iginal_BankAccountID) AND ([MoneyCountID] = @Original_MoneyCountID) AND ([IsRecl"& _ 
                "aimed] = @Original_IsReclaimed) AND ([DateReclaimed] = @Original_DateReclaimed) A"& _ 
                "ND ([IsActive] = @Original_IsActive) AND ([DaysActive] = @Original_DaysActive) A"& _ 
                "ND ([PrimaryEntityID] = @Original_PrimaryEntityID) AND ([SecEntityID] = @Original"& _ 
                "_SecEntityID) AND ([CollectPriority] = @Original_CollectPriority) AND ([CollectP"& _ 
                "ercent] = @Original_CollectPercent) AND ([InvoiceID] = @Original_InvoiceID) AND ("& _ 
                "[DepositID] = @Original_DepositID) AND ([ReconcileID] = @Original_ReconcileID) AN"& _ 
                "D ([IsPosted] = @Original_IsPosted) AND ([DBAccountID] = @Original_DBAccountID) A"& _ 
                "ND ([CRAccountID] = @Original_CRAccountID) AND ([AutoTransactionID] = @Original_A"& _ 
                "utoTransactionID) AND ([CreditOrigTransID] = @Original_CreditOrigTransID) AND ([P"& _ 
                "roductID] = @Original_ProductID) AND ([Qty] = @Original_Qty) AND ([ThirdEntityID]"& _ 
                " = @Original_ThirdEntityID) AND ([PaymentID] = @Original_PaymentID) AND ([TagUser"& _ 
                "] = @Original_TagUser) AND ([TagDate] = @Original_TagDate) AND ([Tag] = @Original"& _ 
                "_Tag) AND ([InventoryDetailID] = @Original_InventoryDetailID) AND ([InventoryID]"& _ 
                " = @Original_InventoryID) AND ([JobAssignmentID] = @Original_JobAssignmentID) AND"& _ 
                " ([IsBankCleared] = @Original_IsBankCleared) AND ([CollectionAmountThreshold] = "& _ 
                "@Original_CollectionAmountThreshold) AND ((@IsNull_SweepAmountChanged = 1 AND [S"& _ 
                "weepAmountChanged] IS NULL) OR ([SweepAmountChanged] = @Original_SweepAmountChan"& _ 
                "ged)))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransactionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_StationID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StationID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GUIDReference", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GUIDReference", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ParentTransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ParentTransactionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OrigTransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OrigTransactionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReissueNumber", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReissueNumber", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CashDrawerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CashDrawerID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TransactionType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransactionType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WriteAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WriteAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ClrAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ClrAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateWritten", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateWritten", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateCleared", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateCleared", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsCleared", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsCleared", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsVoided", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsVoided", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateVoided", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateVoided", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CommentOrig", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CommentOrig", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AddNumber", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AddNumber", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AddType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AddType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DatePosted", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DatePosted", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CheckPayableTo", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CheckPayableTo", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CheckNumber", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CheckNumber", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BankAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MoneyCountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MoneyCountID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsReclaimed", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsReclaimed", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateReclaimed", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateReclaimed", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DaysActive", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DaysActive", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PrimaryEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PrimaryEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SecEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SecEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CollectPriority", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectPriority", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CollectPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectPercent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InvoiceID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DepositID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DepositID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReconcileID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReconcileID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPosted", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPosted", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DBAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DBAccountID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CRAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CRAccountID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AutoTransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AutoTransactionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CreditOrigTransID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditOrigTransID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ThirdEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ThirdEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PaymentID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PaymentID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TagUser", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TagUser", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TagDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TagDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Tag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Tag", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InventoryDetailID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InventoryDetailID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InventoryID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InventoryID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_JobAssignmentID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "JobAssignmentID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsBankCleared", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsBankCleared", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CollectionAmountThreshold", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectionAmountThreshold", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SweepAmountChanged", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SweepAmountChanged", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SweepAmountChanged", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SweepAmountChanged", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[Transactions] ([UserID], [StationID], [GUIDReference], [Paren"& _ 
                "tTransactionID], [OrigTransactionID], [ReissueNumber], [CashDrawerID], [Transact"& _ 
                "ionType], [WriteAmount], [ClrAmount], [DateWritten], [DateCleared], [IsCleared],"& _ 
                " [IsVoided], [DateVoided], [CommentOrig], [AddNumber], [AddType], [DatePosted], "& _ 
                "[CheckPayableTo], [CheckNumber], [BankAccountID], [MoneyCountID], [IsReclaimed],"& _ 
                " [DateReclaimed], [IsActive], [DaysActive], [PrimaryEntityID], [SecEntityID], [C"& _ 
                "ollectPriority], [CollectPercent], [InvoiceID], [DepositID], [ReconcileID], [IsP"& _ 
                "osted], [DBAccountID], [CRAccountID], [AutoTransactionID], [CreditOrigTransID], "& _ 
                "[ProductID], [Qty], [ThirdEntityID], [PaymentID], [TagUser], [TagDate], [Tag], ["& _ 
                "InventoryDetailID], [InventoryID], [JobAssignmentID], [IsBankCleared], [Collectio"& _ 
                "nAmountThreshold], [SweepAmountChanged]) VALUES (@UserID, @StationID, @GUIDRefer"& _ 
                "ence, @ParentTransactionID, @OrigTransactionID, @ReissueNumber, @CashDrawerID, @"& _ 
                "TransactionType, @WriteAmount, @ClrAmount, @DateWritten, @DateCleared, @IsCleare"& _ 
                "d, @IsVoided, @DateVoided, @CommentOrig, @AddNumber, @AddType, @DatePosted, @Che"& _ 
                "ckPayableTo, @CheckNumber, @BankAccountID, @MoneyCountID, @IsReclaimed, @DateRec"& _ 
                "laimed, @IsActive, @DaysActive, @PrimaryEntityID, @SecEntityID, @CollectPriority"& _ 
                ", @CollectPercent, @InvoiceID, @DepositID, @ReconcileID, @IsPosted, @DBAccountID"& _ 
                ", @CRAccountID, @AutoTransactionID, @CreditOrigTransID, @ProductID, @Qty, @Third"& _ 
                "EntityID, @PaymentID, @TagUser, @TagDate, @Tag, @InventoryDetailID, @InventoryID"& _ 
                ", @JobAssignmentID, @IsBankCleared, @CollectionAmountThreshold, @SweepAmountChan"& _ 
                "ged);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT TransactionID, UserID, StationID, GUIDReferen"& _ 
                "ce, ParentTransactionID, OrigTransactionID, ReissueNumber, CashDrawerID, Transact"& _ 
                "ionType, WriteAmount, ClrAmount, DateWritten, DateCleared, IsCleared, IsVoided, "& _ 
                "DateVoided, CommentOrig, AddNumber, AddType, DatePosted, CheckPayableTo, CheckNu"& _ 
                "mber, BankAccountID, MoneyCountID, IsReclaimed, DateReclaimed, IsActive, DaysActi"& _ 
                "ve, PrimaryEntityID, SecEntityID, CollectPriority, CollectPercent, InvoiceID, Dep"& _ 
                "ositID, ReconcileID, IsPosted, DBAccountID, CRAccountID, AutoTransactionID, Credi"& _ 
                "tOrigTransID, ProductID, Qty, ThirdEntityID, PaymentID, TagUser, TagDate, Tag, In"& _ 
                "ventoryDetailID, InventoryID, JobAssignmentID, IsBankCleared, CollectionAmountThr"& _ 
                "eshold, SweepAmountChanged FROM Transactions WHERE (TransactionID = SCOPE_IDENTI"& _ 
                "TY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StationID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StationID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GUIDReference", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GUIDReference", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ParentTransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ParentTransactionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OrigTransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OrigTransactionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReissueNumber", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReissueNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CashDrawerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CashDrawerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TransactionType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransactionType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WriteAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WriteAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ClrAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ClrAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateWritten", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateWritten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateCleared", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateCleared", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsCleared", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsCleared", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsVoided", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsVoided", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateVoided", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateVoided", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CommentOrig", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CommentOrig", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AddNumber", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AddNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AddType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AddType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DatePosted", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DatePosted", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CheckPayableTo", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CheckPayableTo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CheckNumber", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CheckNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MoneyCountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MoneyCountID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsReclaimed", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsReclaimed", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateReclaimed", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateReclaimed", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DaysActive", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DaysActive", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PrimaryEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PrimaryEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SecEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SecEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CollectPriority", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectPriority", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CollectPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectPercent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InvoiceID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DepositID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DepositID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReconcileID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReconcileID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPosted", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPosted", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DBAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DBAccountID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CRAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CRAccountID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AutoTransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AutoTransactionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CreditOrigTransID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditOrigTransID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ThirdEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ThirdEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PaymentID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PaymentID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TagUser", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TagUser", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TagDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TagDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Tag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Tag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InventoryDetailID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InventoryDetailID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InventoryID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InventoryID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@JobAssignmentID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "JobAssignmentID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsBankCleared", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsBankCleared", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CollectionAmountThreshold", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectionAmountThreshold", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SweepAmountChanged", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SweepAmountChanged", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[Transactions] SET [UserID] = @UserID, [StationID] = @StationID, [G"& _ 
                "UIDReference] = @GUIDReference, [ParentTransactionID] = @ParentTransactionID, [O"& _ 
                "rigTransactionID] = @OrigTransactionID, [ReissueNumber] = @ReissueNumber, [CashD"& _ 
                "rawerID] = @CashDrawerID, [TransactionType] = @TransactionType, [WriteAmount] = "& _ 
                "@WriteAmount, [ClrAmount] = @ClrAmount, [DateWritten] = @DateWritten, [DateClear"& _ 
                "ed] = @DateCleared, [IsCleared] = @IsCleared, [IsVoided] = @IsVoided, [DateVoide"& _ 
                "d] = @DateVoided, [CommentOrig] = @CommentOrig, [AddNumber] = @AddNumber, [AddTy"& _ 
                "pe] = @AddType, [DatePosted] = @DatePosted, [CheckPayableTo] = @CheckPayableTo, "& _ 
                "[CheckNumber] = @CheckNumber, [BankAccountID] = @BankAccountID, [MoneyCountID] ="& _ 
                " @MoneyCountID, [IsReclaimed] = @IsReclaimed, [DateReclaimed] = @DateReclaimed, "& _ 
                "[IsActive] = @IsActive, [DaysActive] = @DaysActive, [PrimaryEntityID] = @Primary"& _ 
                "EntityID, [SecEntityID] = @SecEntityID, [CollectPriority] = @CollectPriority, [Co"& _ 
                "llectPercent] = @CollectPercent, [InvoiceID] = @InvoiceID, [DepositID] = @Deposi"& _ 
                "tID, [ReconcileID] = @ReconcileID, [IsPosted] = @IsPosted, [DBAccountID] = @DBAc"& _ 
                "countID, [CRAccountID] = @CRAccountID, [AutoTransactionID] = @AutoTransactionID,"& _ 
                " [CreditOrigTransID] = @CreditOrigTransID, [ProductID] = @ProductID, [Qty] = @Qt"& _ 
                "y, [ThirdEntityID] = @ThirdEntityID, [PaymentID] = @PaymentID, [TagUser] = @TagUs"& _ 
                "er, [TagDate] = @TagDate, [Tag] = @Tag, [InventoryDetailID] = @InventoryDetailID,"& _ 
                " [InventoryID] = @InventoryID, [JobAssignmentID] = @JobAssignmentID, [IsBankClear"& _ 
                "ed] = @IsBankCleared, [CollectionAmountThreshold] = @CollectionAmountThreshold, ["& _ 
                "SweepAmountChanged] = @SweepAmountChanged WHERE (([TransactionID] = @Original_Tr"& _ 
                "ansactionID) AND ([UserID] = @Original_UserID) AND ([StationID] = @Original_Stati"& _ 
                "onID) AND ([GUIDReference] = @Original_GUIDReference) AND ([ParentTransactionID]"& _ 
                " = @Original_ParentTransactionID) AND ([OrigTransactionID] = @Original_OrigTrans"& _ 
                "actionID) AND ([ReissueNumber] = @Original_ReissueNumber) AND ([CashDrawerID] = "& _ 
                "@Original_CashDrawerID) AND ([TransactionType] = @Original_TransactionType) AND "& _ 
                "([WriteAmount] = @Original_WriteAmount) AND ([ClrAmount] = @Original_ClrAmount) "& _ 
                "AND ([DateWritten] = @Original_DateWritten) AND ([DateCleared] = @Original_DateC"& _ 
                "leared) AND ([IsCleared] = @Original_IsCleared) AND ([IsVoided] = @Original_IsVo"& _ 
                "ided) AND ([DateVoided] = @Original_DateVoided) AND ([CommentOrig] = @Original_C"& _ 
                "ommentOrig) AND ([AddNumber] = @Original_AddNumber) AND ([AddType] = @Original_A"& _ 
                "ddType) AND ([DatePosted] = @Original_DatePosted) AND ([CheckPayableTo] = @Origi"& _ 
                "nal_CheckPayableTo) AND ([CheckNumber] = @Original_CheckNumber) AND ([BankAccoun"& _ 
                "tID] = @Original_BankAccountID) AND ([MoneyCountID] = @Original_MoneyCountID) AND"& _ 
                " ([IsReclaimed] = @Original_IsReclaimed) AND ([DateReclaimed] = @Original_DateRec"& _ 
                "laimed) AND ([IsActive] = @Original_IsActive) AND ([DaysActive] = @Original_DaysA"& _ 
                "ctive) AND ([PrimaryEntityID] = @Original_PrimaryEntityID) AND ([SecEntityID] = @"& _ 
                "Original_SecEntityID) AND ([CollectPriority] = @Original_CollectPriority) AND (["& _ 
                "CollectPercent] = @Original_CollectPercent) AND ([InvoiceID] = @Original_InvoiceI"& _ 
                "D) AND ([DepositID] = @Original_DepositID) AND ([ReconcileID] = @Original_Reconci"& _ 
                "leID) AND ([IsPosted] = @Original_IsPosted) AND ([DBAccountID] = @Original_DBAcco"& _ 
                "untID) AND ([CRAccountID] = @Original_CRAccountID) AND ([AutoTransactionID] = @Or"& _ 
                "iginal_AutoTransactionID) AND ([CreditOrigTransID] = @Original_CreditOrigTransID)"& _ 
                " AND ([ProductID] = @Original_ProductID) AND ([Qty] = @Original_Qty) AND ([ThirdE"& _ 
                "ntityID] = @Original_ThirdEntityID) AND ([PaymentID] = @Original_PaymentID) AND ("& _ 
                "[TagUser] = @Original_TagUser) AND ([TagDate] = @Original_TagDate) AND ([Tag] = @"& _ 
                "Original_Tag) AND ([InventoryDetailID] = @Original_InventoryDetailID) AND ([Inven"& _ 
                "toryID] = @Original_InventoryID) AND ([JobAssignmentID] = @Original_JobAssignment"& _ 
                "ID) AND ([IsBankCleared] = @Original_IsBankCleared) AND ([CollectionAmountThresh"& _ 
                "old] = @Original_CollectionAmountThreshold) AND ((@IsNull_SweepAmountChanged = 1"& _ 
                " AND [SweepAmountChanged] IS NULL) OR ([SweepAmountChanged] = @Original_SweepAmo"& _ 
                "untChanged)));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT TransactionID, UserID, StationID, GUIDRe"& _ 
                "ference, ParentTransactionID, OrigTransactionID, ReissueNumber, CashDrawerID, Tr"& _ 
                "ansactionType, WriteAmount, ClrAmount, DateWritten, DateCleared, IsCleared, IsVo"& _ 
                "ided, DateVoided, CommentOrig, AddNumber, AddType, DatePosted, CheckPayableTo, C"& _ 
                "heckNumber, BankAccountID, MoneyCountID, IsReclaimed, DateReclaimed, IsActive, Da"& _ 
                "ysActive, PrimaryEntityID, SecEntityID, CollectPriority, CollectPercent, InvoiceI"& _ 
                "D, DepositID, ReconcileID, IsPosted, DBAccountID, CRAccountID, AutoTransactionID,"& _ 
                " CreditOrigTransID, ProductID, Qty, ThirdEntityID, PaymentID, TagUser, TagDate, T"& _ 
                "ag, InventoryDetailID, InventoryID, JobAssignmentID, IsBankCleared, CollectionAmo"& _ 
                "untThreshold, SweepAmountChanged FROM Transactions WHERE (TransactionID = @Trans"& _ 
                "actionID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StationID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StationID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GUIDReference", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GUIDReference", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ParentTransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ParentTransactionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OrigTransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OrigTransactionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReissueNumber", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReissueNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CashDrawerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CashDrawerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TransactionType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransactionType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WriteAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WriteAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ClrAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ClrAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateWritten", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateWritten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateCleared", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateCleared", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsCleared", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsCleared", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsVoided", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsVoided", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateVoided", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateVoided", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CommentOrig", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CommentOrig", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AddNumber", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AddNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AddType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AddType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DatePosted", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DatePosted", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CheckPayableTo", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CheckPayableTo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CheckNumber", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CheckNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MoneyCountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MoneyCountID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsReclaimed", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsReclaimed", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateReclaimed", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateReclaimed", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DaysActive", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DaysActive", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PrimaryEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PrimaryEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SecEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SecEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CollectPriority", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectPriority", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CollectPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectPercent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InvoiceID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DepositID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DepositID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReconcileID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReconcileID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPosted", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPosted", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DBAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DBAccountID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CRAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CRAccountID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AutoTransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AutoTransactionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CreditOrigTransID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditOrigTransID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ThirdEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ThirdEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PaymentID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PaymentID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TagUser", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TagUser", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TagDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TagDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Tag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Tag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InventoryDetailID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InventoryDetailID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InventoryID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InventoryID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@JobAssignmentID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "JobAssignmentID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsBankCleared", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsBankCleared", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CollectionAmountThreshold", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectionAmountThreshold", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SweepAmountChanged", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SweepAmountChanged", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransactionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_StationID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StationID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GUIDReference", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GUIDReference", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ParentTransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ParentTransactionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OrigTransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OrigTransactionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReissueNumber", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReissueNumber", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CashDrawerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CashDrawerID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TransactionType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransactionType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WriteAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WriteAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ClrAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ClrAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateWritten", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateWritten", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateCleared", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateCleared", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsCleared", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsCleared", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsVoided", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsVoided", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateVoided", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateVoided", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CommentOrig", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CommentOrig", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AddNumber", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AddNumber", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AddType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AddType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DatePosted", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DatePosted", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CheckPayableTo", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CheckPayableTo", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CheckNumber", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CheckNumber", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BankAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MoneyCountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MoneyCountID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsReclaimed", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsReclaimed", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateReclaimed", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateReclaimed", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DaysActive", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DaysActive", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PrimaryEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PrimaryEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SecEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SecEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CollectPriority", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectPriority", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CollectPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectPercent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InvoiceID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DepositID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DepositID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReconcileID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReconcileID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPosted", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPosted", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DBAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DBAccountID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CRAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CRAccountID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AutoTransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AutoTransactionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CreditOrigTransID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditOrigTransID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ThirdEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ThirdEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PaymentID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PaymentID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TagUser", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TagUser", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TagDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TagDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Tag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Tag", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InventoryDetailID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InventoryDetailID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InventoryID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InventoryID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_JobAssignmentID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "JobAssignmentID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsBankCleared", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsBankCleared", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CollectionAmountThreshold", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CollectionAmountThreshold", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SweepAmountChanged", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SweepAmountChanged", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SweepAmountChanged", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SweepAmountChanged", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TransactionID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TransactionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.clDatabase.My.MySettings.Default.PelnoLioDB12020ConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT TransactionID, UserID, StationID, GUIDReference, ParentTransactionID, Ori"& _ 
                "gTransactionID, ReissueNumber, CashDrawerID, TransactionType, WriteAmount, ClrAm"& _ 
                "ount, DateWritten, DateCleared, IsCleared, IsVoided, DateVoided, CommentOrig, Ad"& _ 
                "dNumber, AddType, DatePosted, CheckPayableTo, CheckNumber, BankAccountID, MoneyC"& _ 
                "ountID, IsReclaimed, DateReclaimed, IsActive, DaysActive, PrimaryEntityID, SecEn"& _ 
                "tityID, CollectPriority, CollectPercent, InvoiceID, DepositID, ReconcileID, IsPos"& _ 
                "ted, DBAccountID, CRAccountID, AutoTransactionID, CreditOrigTransID, ProductID, Q"& _ 
                "ty, ThirdEntityID, PaymentID, TagUser, TagDate, Tag, InventoryDetailID, Inventory"& _ 
                "ID, JobAssignmentID, IsBankCleared, CollectionAmountThreshold, SweepAmountChange"& _ 
                "d FROM dbo.Transactions"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsTransactions.TransactionsDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As dsTransactions.TransactionsDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsTransactions.TransactionsDataTable = New dsTransactions.TransactionsDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsTransactions.TransactionsDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsTransactions) As Integer
            Return Me.Adapter.Update(dataSet, "Transactions")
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
        Public Overloads Overridable Function Delete(ByVal Original_TransactionID As Integer, ByVal Original_UserID As Integer, ByVal Original_StationID As Integer, ByVal Original_GUIDReference As String, ByVal Original_ParentTransactionID As Integer, ByVal Original_OrigTransactionID As Integer, ByVal Original_ReissueNumber As Integer, ByVal Original_CashDrawerID As Integer, ByVal Original_TransactionType As Integer, ByVal Original_WriteAmount As Integer, ByVal Original_ClrAmount As Integer, ByVal Original_DateWritten As Date, ByVal Original_DateCleared As Date, ByVal Original_IsCleared As Boolean, ByVal Original_IsVoided As Boolean, ByVal Original_DateVoided As Date, ByVal Original_CommentOrig As String, ByVal Original_AddNumber As Integer, ByVal Original_AddType As Integer, ByVal Original_DatePosted As Date, ByVal Original_CheckPayableTo As String, ByVal Original_CheckNumber As Integer, ByVal Original_BankAccountID As Integer, ByVal Original_MoneyCountID As Integer, ByVal Original_IsReclaimed As Boolean, ByVal Original_DateReclaimed As Date, ByVal Original_IsActive As Boolean, ByVal Original_DaysActive As Integer, ByVal Original_PrimaryEntityID As Integer, ByVal Original_SecEntityID As Integer, ByVal Original_CollectPriority As Integer, ByVal Original_CollectPercent As Integer, ByVal Original_InvoiceID As Integer, ByVal Original_DepositID As Integer, ByVal Original_ReconcileID As Integer, ByVal Original_IsPosted As Boolean, ByVal Original_DBAccountID As Integer, ByVal Original_CRAccountID As Integer, ByVal Original_AutoTransactionID As Integer, ByVal Original_CreditOrigTransID As Integer, ByVal Original_ProductID As Integer, ByVal Original_Qty As Integer, ByVal Original_ThirdEntityID As Integer, ByVal Original_PaymentID As Integer, ByVal Original_TagUser As Integer, ByVal Original_TagDate As Date, ByVal Original_Tag As Integer, ByVal Original_InventoryDetailID As Integer, ByVal Original_InventoryID As Integer, ByVal Original_JobAssignmentID As Integer, ByVal Original_IsBankCleared As Boolean, ByVal Original_CollectionAmountThreshold As Integer, ByVal Original_SweepAmountChanged As Global.System.Nullable(Of Boolean)) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_TransactionID,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_UserID,Integer)
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_StationID,Integer)
            If (Original_GUIDReference Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_GUIDReference")
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_GUIDReference,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_ParentTransactionID,Integer)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_OrigTransactionID,Integer)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_ReissueNumber,Integer)
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_CashDrawerID,Integer)
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_TransactionType,Integer)
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_WriteAmount,Integer)
            Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_ClrAmount,Integer)
            Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_DateWritten,Date)
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_DateCleared,Date)
            Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_IsCleared,Boolean)
            Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_IsVoided,Boolean)
            Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_DateVoided,Date)
            If (Original_CommentOrig Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CommentOrig")
            Else
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_CommentOrig,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_AddNumber,Integer)
            Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_AddType,Integer)
            Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_DatePosted,Date)
            If (Original_CheckPayableTo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CheckPayableTo")
            Else
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_CheckPayableTo,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_CheckNumber,Integer)
            Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_BankAccountID,Integer)
            Me.Adapter.DeleteCommand.Parameters(23).Value = CType(Original_MoneyCountID,Integer)
            Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_IsReclaimed,Boolean)
            Me.Adapter.DeleteCommand.Parameters(25).Value = CType(Original_DateReclaimed,Date)
            Me.Adapter.DeleteCommand.Parameters(26).Value = CType(Original_IsActive,Boolean)
            Me.Adapter.DeleteCommand.Parameters(27).Value = CType(Original_DaysActive,Integer)
            Me.Adapter.DeleteCommand.Parameters(28).Value = CType(Original_PrimaryEntityID,Integer)
            Me.Adapter.DeleteCommand.Parameters(29).Value = CType(Original_SecEntityID,Integer)
            Me.Adapter.DeleteCommand.Parameters(30).Value = CType(Original_CollectPriority,Integer)
            Me.Adapter.DeleteCommand.Parameters(31).Value = CType(Original_CollectPercent,Integer)
            Me.Adapter.DeleteCommand.Parameters(32).Value = CType(Original_InvoiceID,Integer)
            Me.Adapter.DeleteCommand.Parameters(33).Value = CType(Original_DepositID,Integer)
            Me.Adapter.DeleteCommand.Parameters(34).Value = CType(Original_ReconcileID,Integer)
            Me.Adapter.DeleteCommand.Parameters(35).Value = CType(Original_IsPosted,Boolean)
            Me.Adapter.DeleteCommand.Parameters(36).Value = CType(Original_DBAccountID,Integer)
            Me.Adapter.DeleteCommand.Parameters(37).Value = CType(Original_CRAccountID,Integer)
            Me.Adapter.DeleteCommand.Parameters(38).Value = CType(Original_AutoTransactionID,Integer)
            Me.Adapter.DeleteCommand.Parameters(39).Value = CType(Original_CreditOrigTransID,Integer)
            Me.Adapter.DeleteCommand.Parameters(40).Value = CType(Original_ProductID,Integer)
            Me.Adapter.DeleteCommand.Parameters(41).Value = CType(Original_Qty,Integer)
            Me.Adapter.DeleteCommand.Parameters(42).Value = CType(Original_ThirdEntityID,Integer)
            Me.Adapter.DeleteCommand.Parameters(43).Value = CType(Original_PaymentID,Integer)
            Me.Adapter.DeleteCommand.Parameters(44).Value = CType(Original_TagUser,Integer)
            Me.Adapter.DeleteCommand.Parameters(45).Value = CType(Original_TagDate,Date)
            Me.Adapter.DeleteCommand.Parameters(46).Value = CType(Original_Tag,Integer)
            Me.Adapter.DeleteCommand.Parameters(47).Value = CType(Original_InventoryDetailID,Integer)
            Me.Adapter.DeleteCommand.Parameters(48).Value = CType(Original_InventoryID,Integer)
            Me.Adapter.DeleteCommand.Parameters(49).Value = CType(Original_JobAssignmentID,Integer)
            Me.Adapter.DeleteCommand.Parameters(50).Value = CType(Original_IsBankCleared,Boolean)
            Me.Adapter.DeleteCommand.Parameters(51).Value = CType(Original_CollectionAmountThreshold,Integer)
            If (Original_SweepAmountChanged.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(52).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(53).Value = CType(Original_SweepAmountChanged.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(52).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(53).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function Insert(ByVal UserID As Integer, ByVal StationID As Integer, ByVal GUIDReference As String, ByVal ParentTransactionID As Integer, ByVal OrigTransactionID As Integer, ByVal ReissueNumber As Integer, ByVal CashDrawerID As Integer, ByVal TransactionType As Integer, ByVal WriteAmount As Integer, ByVal ClrAmount As Integer, ByVal DateWritten As Date, ByVal DateCleared As Date, ByVal IsCleared As Boolean, ByVal IsVoided As Boolean, ByVal DateVoided As Date, ByVal CommentOrig As String, ByVal AddNumber As Integer, ByVal AddType As Integer, ByVal DatePosted As Date, ByVal CheckPayableTo As String, ByVal CheckNumber As Integer, ByVal BankAccountID As Integer, ByVal MoneyCountID As Integer, ByVal IsReclaimed As Boolean, ByVal DateReclaimed As Date, ByVal IsActive As Boolean, ByVal DaysActive As Integer, ByVal PrimaryEntityID As Integer, ByVal SecEntityID As Integer, ByVal CollectPriority As Integer, ByVal CollectPercent As Integer, ByVal InvoiceID As Integer, ByVal DepositID As Integer, ByVal ReconcileID As Integer, ByVal IsPosted As Boolean, ByVal DBAccountID As Integer, ByVal CRAccountID As Integer, ByVal AutoTransactionID As Integer, ByVal CreditOrigTransID As Integer, ByVal ProductID As Integer, ByVal Qty As Integer, ByVal ThirdEntityID As Integer, ByVal PaymentID As Integer, ByVal TagUser As Integer, ByVal TagDate As Date, ByVal Tag As Integer, ByVal InventoryDetailID As Integer, ByVal InventoryID As Integer, ByVal JobAssignmentID As Integer, ByVal IsBankCleared As Boolean, ByVal CollectionAmountThreshold As Integer, ByVal SweepAmountChanged As Global.System.Nullable(Of Boolean)) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(UserID,Integer)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(StationID,Integer)
            If (GUIDReference Is Nothing) Then
                Throw New Global.System.ArgumentNullException("GUIDReference")
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(GUIDReference,String)
            End If
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(ParentTransactionID,Integer)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(OrigTransactionID,Integer)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(ReissueNumber,Integer)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(CashDrawerID,Integer)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(TransactionType,Integer)
            Me.Adapter.InsertCommand.Parameters(8).Value = CType(WriteAmount,Integer)
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(ClrAmount,Integer)
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(DateWritten,Date)
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(DateCleared,Date)
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(IsCleared,Boolean)
            Me.Adapter.InsertCommand.Parameters(13).Value = CType(IsVoided,Boolean)
            Me.Adapter.InsertCommand.Parameters(14).Value = CType(DateVoided,Date)
            If (CommentOrig Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CommentOrig")
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(CommentOrig,String)
            End If
            Me.Adapter.InsertCommand.Parameters(16).Value = CType(AddNumber,Integer)
            Me.Adapter.InsertCommand.Parameters(17).Value = CType(AddType,Integer)
            Me.Adapter.InsertCommand.Parameters(18).Value = CType(DatePosted,Date)
            If (CheckPayableTo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CheckPayableTo")
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(CheckPayableTo,String)
            End If
            Me.Adapter.InsertCommand.Parameters(20).Value = CType(CheckNumber,Integer)
            Me.Adapter.InsertCommand.Parameters(21).Value = CType(BankAccountID,Integer)
            Me.Adapter.InsertCommand.Parameters(22).Value = CType(MoneyCountID,Integer)
            Me.Adapter.InsertCommand.Parameters(23).Value = CType(IsReclaimed,Boolean)
            Me.Adapter.InsertCommand.Parameters(24).Value = CType(DateReclaimed,Date)
            Me.Adapter.InsertCommand.Parameters(25).Value = CType(IsActive,Boolean)
            Me.Adapter.InsertCommand.Parameters(26).Value = CType(DaysActive,Integer)
            Me.Adapter.InsertCommand.Parameters(27).Value = CType(PrimaryEntityID,Integer)
            Me.Adapter.InsertCommand.Parameters(28).Value = CType(SecEntityID,Integer)
            Me.Adapter.InsertCommand.Parameters(29).Value = CType(CollectPriority,Integer)
            Me.Adapter.InsertCommand.Parameters(30).Value = CType(CollectPercent,Integer)
            Me.Adapter.InsertCommand.Parameters(31).Value = CType(InvoiceID,Integer)
            Me.Adapter.InsertCommand.Parameters(32).Value = CType(DepositID,Integer)
            Me.Adapter.InsertCommand.Parameters(33).Value = CType(ReconcileID,Integer)
            Me.Adapter.InsertCommand.Parameters(34).Value = CType(IsPosted,Boolean)
            Me.Adapter.InsertCommand.Parameters(35).Value = CType(DBAccountID,Integer)
            Me.Adapter.InsertCommand.Parameters(36).Value = CType(CRAccountID,Integer)
            Me.Adapter.InsertCommand.Parameters(37).Value = CType(AutoTransactionID,Integer)
            Me.Adapter.InsertCommand.Parameters(38).Value = CType(CreditOrigTransID,Integer)
            Me.Adapter.InsertCommand.Parameters(39).Value = CType(ProductID,Integer)
            Me.Adapter.InsertCommand.Parameters(40).Value = CType(Qty,Integer)
            Me.Adapter.InsertCommand.Parameters(41).Value = CType(ThirdEntityID,Integer)
            Me.Adapter.InsertCommand.Parameters(42).Value = CType(PaymentID,Integer)
            Me.Adapter.InsertCommand.Parameters(43).Value = CType(TagUser,Integer)
            Me.Adapter.InsertCommand.Parameters(44).Value = CType(TagDate,Date)
            Me.Adapter.InsertCommand.Parameters(45).Value = CType(Tag,Integer)
            Me.Adapter.InsertCommand.Parameters(46).Value = CType(InventoryDetailID,Integer)
            Me.Adapter.InsertCommand.Parameters(47).Value = CType(InventoryID,Integer)
            Me.Adapter.InsertCommand.Parameters(48).Value = CType(JobAssignmentID,Integer)
            Me.Adapter.InsertCommand.Parameters(49).Value = CType(IsBankCleared,Boolean)
            Me.Adapter.InsertCommand.Parameters(50).Value = CType(CollectionAmountThreshold,Integer)
            If (SweepAmountChanged.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(SweepAmountChanged.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function Update(ByVal UserID As Integer, ByVal StationID As Integer, ByVal GUIDReference As String, ByVal ParentTransactionID As Integer, ByVal OrigTransactionID As Integer, ByVal ReissueNumber As Integer, ByVal CashDrawerID As Integer, ByVal TransactionType As Integer, ByVal WriteAmount As Integer, ByVal ClrAmount As Integer, ByVal DateWritten As Date, ByVal DateCleared As Date, ByVal IsCleared As Boolean, ByVal IsVoided As Boolean, ByVal DateVoided As Date, ByVal CommentOrig As String, ByVal AddNumber As Integer, ByVal AddType As Integer, ByVal DatePosted As Date, ByVal CheckPayableTo As String, ByVal CheckNumber As Integer, ByVal BankAccountID As Integer, ByVal MoneyCountID As Integer, ByVal IsReclaimed As Boolean, ByVal DateReclaimed As Date, ByVal IsActive As Boolean, ByVal DaysActive As Integer, ByVal PrimaryEntityID As Integer, ByVal SecEntityID As Integer, ByVal CollectPriority As Integer, ByVal CollectPercent As Integer, ByVal InvoiceID As Integer, ByVal DepositID As Integer, ByVal ReconcileID As Integer, ByVal IsPosted As Boolean, ByVal DBAccountID As Integer, ByVal CRAccountID As Integer, ByVal AutoTransactionID As Integer, ByVal CreditOrigTransID As Integer, ByVal ProductID As Integer, ByVal Qty As Integer, ByVal ThirdEntityID As Integer, ByVal PaymentID As Integer, ByVal TagUser As Integer, ByVal TagDate As Date, ByVal Tag As Integer, ByVal InventoryDetailID As Integer, ByVal InventoryID As Integer, ByVal JobAssignmentID As Integer, ByVal IsBankCleared As Boolean, ByVal CollectionAmountThreshold As Integer, ByVal SweepAmountChanged As Global.System.Nullable(Of Boolean), ByVal Original_TransactionID As Integer, ByVal Original_UserID As Integer, ByVal Original_StationID As Integer, ByVal Original_GUIDReference As String, ByVal Original_ParentTransactionID As Integer, ByVal Original_OrigTransactionID As Integer, ByVal Original_ReissueNumber As Integer, ByVal Original_CashDrawerID As Integer, ByVal Original_TransactionType As Integer, ByVal Original_WriteAmount As Integer, ByVal Original_ClrAmount As Integer, ByVal Original_DateWritten As Date, ByVal Original_DateCleared As Date, ByVal Original_IsCleared As Boolean, ByVal Original_IsVoided As Boolean, ByVal Original_DateVoided As Date, ByVal Original_CommentOrig As String, ByVal Original_AddNumber As Integer, ByVal Original_AddType As Integer, ByVal Original_DatePosted As Date, ByVal Original_CheckPayableTo As String, ByVal Original_CheckNumber As Integer, ByVal Original_BankAccountID As Integer, ByVal Original_MoneyCountID As Integer, ByVal Original_IsReclaimed As Boolean, ByVal Original_DateReclaimed As Date, ByVal Original_IsActive As Boolean, ByVal Original_DaysActive As Integer, ByVal Original_PrimaryEntityID As Integer, ByVal Original_SecEntityID As Integer, ByVal Original_CollectPriority As Integer, ByVal Original_CollectPercent As Integer, ByVal Original_InvoiceID As Integer, ByVal Original_DepositID As Integer, ByVal Original_ReconcileID As Integer, ByVal Original_IsPosted As Boolean, ByVal Original_DBAccountID As Integer, ByVal Original_CRAccountID As Integer, ByVal Original_AutoTransactionID As Integer, ByVal Original_CreditOrigTransID As Integer, ByVal Original_ProductID As Integer, ByVal Original_Qty As Integer, ByVal Original_ThirdEntityID As Integer, ByVal Original_PaymentID As Integer, ByVal Original_TagUser As Integer, ByVal Original_TagDate As Date, ByVal Original_Tag As Integer, ByVal Original_InventoryDetailID As Integer, ByVal Original_InventoryID As Integer, ByVal Original_JobAssignmentID As Integer, ByVal Original_IsBankCleared As Boolean, ByVal Original_CollectionAmountThreshold As Integer, ByVal Original_SweepAmountChanged As Global.System.Nullable(Of Boolean), ByVal TransactionID As Integer) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(UserID,Integer)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(StationID,Integer)
            If (GUIDReference Is Nothing) Then
                Throw New Global.System.ArgumentNullException("GUIDReference")
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(GUIDReference,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(ParentTransactionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(OrigTransactionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(ReissueNumber,Integer)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(CashDrawerID,Integer)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(TransactionType,Integer)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(WriteAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(ClrAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(DateWritten,Date)
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(DateCleared,Date)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(IsCleared,Boolean)
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(IsVoided,Boolean)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(DateVoided,Date)
            If (CommentOrig Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CommentOrig")
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(CommentOrig,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(AddNumber,Integer)
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(AddType,Integer)
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(DatePosted,Date)
            If (CheckPayableTo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CheckPayableTo")
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(CheckPayableTo,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(CheckNumber,Integer)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(BankAccountID,Integer)
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(MoneyCountID,Integer)
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(IsReclaimed,Boolean)
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(DateReclaimed,Date)
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(IsActive,Boolean)
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(DaysActive,Integer)
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(PrimaryEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(SecEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(CollectPriority,Integer)
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(CollectPercent,Integer)
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(InvoiceID,Integer)
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(DepositID,Integer)
            Me.Adapter.UpdateCommand.Parameters(33).Value = CType(ReconcileID,Integer)
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(IsPosted,Boolean)
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(DBAccountID,Integer)
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(CRAccountID,Integer)
            Me.Adapter.UpdateCommand.Parameters(37).Value = CType(AutoTransactionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(38).Value = CType(CreditOrigTransID,Integer)
            Me.Adapter.UpdateCommand.Parameters(39).Value = CType(ProductID,Integer)
            Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Qty,Integer)
            Me.Adapter.UpdateCommand.Parameters(41).Value = CType(ThirdEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(42).Value = CType(PaymentID,Integer)
            Me.Adapter.UpdateCommand.Parameters(43).Value = CType(TagUser,Integer)
            Me.Adapter.UpdateCommand.Parameters(44).Value = CType(TagDate,Date)
            Me.Adapter.UpdateCommand.Parameters(45).Value = CType(Tag,Integer)
            Me.Adapter.UpdateCommand.Parameters(46).Value = CType(InventoryDetailID,Integer)
            Me.Adapter.UpdateCommand.Parameters(47).Value = CType(InventoryID,Integer)
            Me.Adapter.UpdateCommand.Parameters(48).Value = CType(JobAssignmentID,Integer)
            Me.Adapter.UpdateCommand.Parameters(49).Value = CType(IsBankCleared,Boolean)
            Me.Adapter.UpdateCommand.Parameters(50).Value = CType(CollectionAmountThreshold,Integer)
            If (SweepAmountChanged.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(SweepAmountChanged.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(52).Value = CType(Original_TransactionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(53).Value = CType(Original_UserID,Integer)
            Me.Adapter.UpdateCommand.Parameters(54).Value = CType(Original_StationID,Integer)
            If (Original_GUIDReference Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_GUIDReference")
            Else
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(Original_GUIDReference,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(56).Value = CType(Original_ParentTransactionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(57).Value = CType(Original_OrigTransactionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(58).Value = CType(Original_ReissueNumber,Integer)
            Me.Adapter.UpdateCommand.Parameters(59).Value = CType(Original_CashDrawerID,Integer)
            Me.Adapter.UpdateCommand.Parameters(60).Value = CType(Original_TransactionType,Integer)
            Me.Adapter.UpdateCommand.Parameters(61).Value = CType(Original_WriteAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(62).Value = CType(Original_ClrAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(63).Value = CType(Original_DateWritten,Date)
            Me.Adapter.UpdateCommand.Parameters(64).Value = CType(Original_DateCleared,Date)
            Me.Adapter.UpdateCommand.Parameters(65).Value = CType(Original_IsCleared,Boolean)
            Me.Adapter.UpdateCommand.Parameters(66).Value = CType(Original_IsVoided,Boolean)
            Me.Adapter.UpdateCommand.Parameters(67).Value = CType(Original_DateVoided,Date)
            If (Original_CommentOrig Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CommentOrig")
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(Original_CommentOrig,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(69).Value = CType(Original_AddNumber,Integer)
            Me.Adapter.UpdateCommand.Parameters(70).Value = CType(Original_AddType,Integer)
            Me.Adapter.UpdateCommand.Parameters(71).Value = CType(Original_DatePosted,Date)
            If (Original_CheckPayableTo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CheckPayableTo")
            Else
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(Original_CheckPayableTo,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(73).Value = CType(Original_CheckNumber,Integer)
            Me.Adapter.UpdateCommand.Parameters(74).Value = CType(Original_BankAccountID,Integer)
            Me.Adapter.UpdateCommand.Parameters(75).Value = CType(Original_MoneyCountID,Integer)
            Me.Adapter.UpdateCommand.Parameters(76).Value = CType(Original_IsReclaimed,Boolean)
            Me.Adapter.UpdateCommand.Parameters(77).Value = CType(Original_DateReclaimed,Date)
            Me.Adapter.UpdateCommand.Parameters(78).Value = CType(Original_IsActive,Boolean)
            Me.Adapter.UpdateCommand.Parameters(79).Value = CType(Original_DaysActive,Integer)
            Me.Adapter.UpdateCommand.Parameters(80).Value = CType(Original_PrimaryEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(81).Value = CType(Original_SecEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(82).Value = CType(Original_CollectPriority,Integer)
            Me.Adapter.UpdateCommand.Parameters(83).Value = CType(Original_CollectPercent,Integer)
            Me.Adapter.UpdateCommand.Parameters(84).Value = CType(Original_InvoiceID,Integer)
            Me.Adapter.UpdateCommand.Parameters(85).Value = CType(Original_DepositID,Integer)
            Me.Adapter.UpdateCommand.Parameters(86).Value = CType(Original_ReconcileID,Integer)
            Me.Adapter.UpdateCommand.Parameters(87).Value = CType(Original_IsPosted,Boolean)
            Me.Adapter.UpdateCommand.Parameters(88).Value = CType(Original_DBAccountID,Integer)
            Me.Adapter.UpdateCommand.Parameters(89).Value = CType(Original_CRAccountID,Integer)
            Me.Adapter.UpdateCommand.Parameters(90).Value = CType(Original_AutoTransactionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(91).Value = CType(Original_CreditOrigTransID,Integer)
            Me.Adapter.UpdateCommand.Parameters(92).Value = CType(Original_ProductID,Integer)
            Me.Adapter.UpdateCommand.Parameters(93).Value = CType(Original_Qty,Integer)
            Me.Adapter.UpdateCommand.Parameters(94).Value = CType(Original_ThirdEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(95).Value = CType(Original_PaymentID,Integer)
            Me.Adapter.UpdateCommand.Parameters(96).Value = CType(Original_TagUser,Integer)
            Me.Adapter.UpdateCommand.Parameters(97).Value = CType(Original_TagDate,Date)
            Me.Adapter.UpdateCommand.Parameters(98).Value = CType(Original_Tag,Integer)
            Me.Adapter.UpdateCommand.Parameters(99).Value = CType(Original_InventoryDetailID,Integer)
            Me.Adapter.UpdateCommand.Parameters(100).Value = CType(Original_InventoryID,Integer)
            Me.Adapter.UpdateCommand.Parameters(101).Value = CType(Original_JobAssignmentID,Integer)
            Me.Adapter.UpdateCommand.Parameters(102).Value = CType(Original_IsBankCleared,Boolean)
            Me.Adapter.UpdateCommand.Parameters(103).Value = CType(Original_CollectionAmountThreshold,Integer)
            If (Original_SweepAmountChanged.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(Original_SweepAmountChanged.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(105).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(106).Value = CType(TransactionID,Integer)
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
        Public Overloads Overridable Function Update(ByVal UserID As Integer, ByVal StationID As Integer, ByVal GUIDReference As String, ByVal ParentTransactionID As Integer, ByVal OrigTransactionID As Integer, ByVal ReissueNumber As Integer, ByVal CashDrawerID As Integer, ByVal TransactionType As Integer, ByVal WriteAmount As Integer, ByVal ClrAmount As Integer, ByVal DateWritten As Date, ByVal DateCleared As Date, ByVal IsCleared As Boolean, ByVal IsVoided As Boolean, ByVal DateVoided As Date, ByVal CommentOrig As String, ByVal AddNumber As Integer, ByVal AddType As Integer, ByVal DatePosted As Date, ByVal CheckPayableTo As String, ByVal CheckNumber As Integer, ByVal BankAccountID As Integer, ByVal MoneyCountID As Integer, ByVal IsReclaimed As Boolean, ByVal DateReclaimed As Date, ByVal IsActive As Boolean, ByVal DaysActive As Integer, ByVal PrimaryEntityID As Integer, ByVal SecEntityID As Integer, ByVal CollectPriority As Integer, ByVal CollectPercent As Integer, ByVal InvoiceID As Integer, ByVal DepositID As Integer, ByVal ReconcileID As Integer, ByVal IsPosted As Boolean, ByVal DBAccountID As Integer, ByVal CRAccountID As Integer, ByVal AutoTransactionID As Integer, ByVal CreditOrigTransID As Integer, ByVal ProductID As Integer, ByVal Qty As Integer, ByVal ThirdEntityID As Integer, ByVal PaymentID As Integer, ByVal TagUser As Integer, ByVal TagDate As Date, ByVal Tag As Integer, ByVal InventoryDetailID As Integer, ByVal InventoryID As Integer, ByVal JobAssignmentID As Integer, ByVal IsBankCleared As Boolean, ByVal CollectionAmountThreshold As Integer, ByVal SweepAmountChanged As Global.System.Nullable(Of Boolean), ByVal Original_TransactionID As Integer, ByVal Original_UserID As Integer, ByVal Original_StationID As Integer, ByVal Original_GUIDReference As String, ByVal Original_ParentTransactionID As Integer, ByVal Original_OrigTransactionID As Integer, ByVal Original_ReissueNumber As Integer, ByVal Original_CashDrawerID As Integer, ByVal Original_TransactionType As Integer, ByVal Original_WriteAmount As Integer, ByVal Original_ClrAmount As Integer, ByVal Original_DateWritten As Date, ByVal Original_DateCleared As Date, ByVal Original_IsCleared As Boolean, ByVal Original_IsVoided As Boolean, ByVal Original_DateVoided As Date, ByVal Original_CommentOrig As String, ByVal Original_AddNumber As Integer, ByVal Original_AddType As Integer, ByVal Original_DatePosted As Date, ByVal Original_CheckPayableTo As String, ByVal Original_CheckNumber As Integer, ByVal Original_BankAccountID As Integer, ByVal Original_MoneyCountID As Integer, ByVal Original_IsReclaimed As Boolean, ByVal Original_DateReclaimed As Date, ByVal Original_IsActive As Boolean, ByVal Original_DaysActive As Integer, ByVal Original_PrimaryEntityID As Integer, ByVal Original_SecEntityID As Integer, ByVal Original_CollectPriority As Integer, ByVal Original_CollectPercent As Integer, ByVal Original_InvoiceID As Integer, ByVal Original_DepositID As Integer, ByVal Original_ReconcileID As Integer, ByVal Original_IsPosted As Boolean, ByVal Original_DBAccountID As Integer, ByVal Original_CRAccountID As Integer, ByVal Original_AutoTransactionID As Integer, ByVal Original_CreditOrigTransID As Integer, ByVal Original_ProductID As Integer, ByVal Original_Qty As Integer, ByVal Original_ThirdEntityID As Integer, ByVal Original_PaymentID As Integer, ByVal Original_TagUser As Integer, ByVal Original_TagDate As Date, ByVal Original_Tag As Integer, ByVal Original_InventoryDetailID As Integer, ByVal Original_InventoryID As Integer, ByVal Original_JobAssignmentID As Integer, ByVal Original_IsBankCleared As Boolean, ByVal Original_CollectionAmountThreshold As Integer, ByVal Original_SweepAmountChanged As Global.System.Nullable(Of Boolean)) As Integer
            Return Me.Update(UserID, StationID, GUIDReference, ParentTransactionID, OrigTransactionID, ReissueNumber, CashDrawerID, TransactionType, WriteAmount, ClrAmount, DateWritten, DateCleared, IsCleared, IsVoided, DateVoided, CommentOrig, AddNumber, AddType, DatePosted, CheckPayableTo, CheckNumber, BankAccountID, MoneyCountID, IsReclaimed, DateReclaimed, IsActive, DaysActive, PrimaryEntityID, SecEntityID, CollectPriority, CollectPercent, InvoiceID, DepositID, ReconcileID, IsPosted, DBAccountID, CRAccountID, AutoTransactionID, CreditOrigTransID, ProductID, Qty, ThirdEntityID, PaymentID, TagUser, TagDate, Tag, InventoryDetailID, InventoryID, JobAssignmentID, IsBankCleared, CollectionAmountThreshold, SweepAmountChanged, Original_TransactionID, Original_UserID, Original_StationID, Original_GUIDReference, Original_ParentTransactionID, Original_OrigTransactionID, Original_ReissueNumber, Original_CashDrawerID, Original_TransactionType, Original_WriteAmount, Original_ClrAmount, Original_DateWritten, Original_DateCleared, Original_IsCleared, Original_IsVoided, Original_DateVoided, Original_CommentOrig, Original_AddNumber, Original_AddType, Original_DatePosted, Original_CheckPayableTo, Original_CheckNumber, Original_BankAccountID, Original_MoneyCountID, Original_IsReclaimed, Original_DateReclaimed, Original_IsActive, Original_DaysActive, Original_PrimaryEntityID, Original_SecEntityID, Original_CollectPriority, Original_CollectPercent, Original_InvoiceID, Original_DepositID, Original_ReconcileID, Original_IsPosted, Original_DBAccountID, Original_CRAccountID, Original_AutoTransactionID, Original_CreditOrigTransID, Original_ProductID, Original_Qty, Original_ThirdEntityID, Original_PaymentID, Original_TagUser, Original_TagDate, Original_Tag, Original_InventoryDetailID, Original_InventoryID, Original_JobAssignmentID, Original_IsBankCleared, Original_CollectionAmountThreshold, Original_SweepAmountChanged, Original_TransactionID)
        End Function
    End Class
    
End Namespace
