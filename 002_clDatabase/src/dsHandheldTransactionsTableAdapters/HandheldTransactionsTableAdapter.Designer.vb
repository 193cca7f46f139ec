Option Strict Off
Option Explicit On

Namespace dsHandheldTransactionsTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class HandheldTransactionsTableAdapter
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
            tableMapping.DataSetTable = "HandheldTransactions"
            tableMapping.ColumnMappings.Add("HandheldLineID", "HandheldLineID")
            tableMapping.ColumnMappings.Add("HandheldCode", "HandheldCode")
            tableMapping.ColumnMappings.Add("ProductID", "ProductID")
            tableMapping.ColumnMappings.Add("EntityID", "EntityID")
            tableMapping.ColumnMappings.Add("UserID", "UserID")
            tableMapping.ColumnMappings.Add("QtySold", "QtySold")
            tableMapping.ColumnMappings.Add("QtyPaidFor", "QtyPaidFor")
            tableMapping.ColumnMappings.Add("ResidentPrice", "ResidentPrice")
            tableMapping.ColumnMappings.Add("TaxRate", "TaxRate")
            tableMapping.ColumnMappings.Add("DateSold", "DateSold")
            tableMapping.ColumnMappings.Add("ReceiptNumber", "ReceiptNumber")
            tableMapping.ColumnMappings.Add("IsPosted", "IsPosted")
            tableMapping.ColumnMappings.Add("HHTransactionID", "HHTransactionID")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[HandheldTransactions] WHERE (([HandheldLineID] = @Original_Ha"& _ 
                "ndheldLineID) AND ([HandheldCode] = @Original_HandheldCode) AND ([ProductID] = "& _ 
                "@Original_ProductID) AND ([EntityID] = @Original_EntityID) AND ([UserID] = @Orig"& _ 
                "inal_UserID) AND ([QtySold] = @Original_QtySold) AND ([QtyPaidFor] = @Original_Q"& _ 
                "tyPaidFor) AND ([ResidentPrice] = @Original_ResidentPrice) AND ([TaxRate] = @Ori"& _ 
                "ginal_TaxRate) AND ([DateSold] = @Original_DateSold) AND ([ReceiptNumber] = @Ori"& _ 
                "ginal_ReceiptNumber) AND ([IsPosted] = @Original_IsPosted) AND ([HHTransactionID"& _ 
                "] = @Original_HHTransactionID))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HandheldLineID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HandheldLineID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HandheldCode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HandheldCode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QtySold", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtySold", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QtyPaidFor", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyPaidFor", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ResidentPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentPrice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateSold", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateSold", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReceiptNumber", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReceiptNumber", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPosted", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPosted", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HHTransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HHTransactionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[HandheldTransactions] ([HandheldCode], [ProductID], [EntityID]"& _ 
                ", [UserID], [QtySold], [QtyPaidFor], [ResidentPrice], [TaxRate], [DateSold], [Re"& _ 
                "ceiptNumber], [IsPosted], [HHTransactionID]) VALUES (@HandheldCode, @ProductID,"& _ 
                " @EntityID, @UserID, @QtySold, @QtyPaidFor, @ResidentPrice, @TaxRate, @DateSold,"& _ 
                " @ReceiptNumber, @IsPosted, @HHTransactionID);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT HandheldLin"& _ 
                "eID, HandheldCode, ProductID, EntityID, UserID, QtySold, QtyPaidFor, ResidentPri"& _ 
                "ce, TaxRate, DateSold, ReceiptNumber, IsPosted, HHTransactionID FROM HandheldTra"& _ 
                "nsactions WHERE (HandheldLineID = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HandheldCode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HandheldCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtySold", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtySold", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtyPaidFor", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyPaidFor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ResidentPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentPrice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateSold", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateSold", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReceiptNumber", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReceiptNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPosted", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPosted", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HHTransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HHTransactionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[HandheldTransactions] SET [HandheldCode] = @HandheldCode, [ProductI"& _ 
                "D] = @ProductID, [EntityID] = @EntityID, [UserID] = @UserID, [QtySold] = @QtySol"& _ 
                "d, [QtyPaidFor] = @QtyPaidFor, [ResidentPrice] = @ResidentPrice, [TaxRate] = @Ta"& _ 
                "xRate, [DateSold] = @DateSold, [ReceiptNumber] = @ReceiptNumber, [IsPosted] = @I"& _ 
                "sPosted, [HHTransactionID] = @HHTransactionID WHERE (([HandheldLineID] = @Origin"& _ 
                "al_HandheldLineID) AND ([HandheldCode] = @Original_HandheldCode) AND ([ProductID"& _ 
                "] = @Original_ProductID) AND ([EntityID] = @Original_EntityID) AND ([UserID] = @"& _ 
                "Original_UserID) AND ([QtySold] = @Original_QtySold) AND ([QtyPaidFor] = @Origin"& _ 
                "al_QtyPaidFor) AND ([ResidentPrice] = @Original_ResidentPrice) AND ([TaxRate] = "& _ 
                "@Original_TaxRate) AND ([DateSold] = @Original_DateSold) AND ([ReceiptNumber] = "& _ 
                "@Original_ReceiptNumber) AND ([IsPosted] = @Original_IsPosted) AND ([HHTransacti"& _ 
                "onID] = @Original_HHTransactionID));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT HandheldLineID, HandheldCode, P"& _ 
                "roductID, EntityID, UserID, QtySold, QtyPaidFor, ResidentPrice, TaxRate, DateSol"& _ 
                "d, ReceiptNumber, IsPosted, HHTransactionID FROM HandheldTransactions WHERE (Han"& _ 
                "dheldLineID = @HandheldLineID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HandheldCode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HandheldCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtySold", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtySold", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtyPaidFor", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyPaidFor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ResidentPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentPrice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateSold", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateSold", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReceiptNumber", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReceiptNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPosted", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPosted", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HHTransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HHTransactionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HandheldLineID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HandheldLineID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HandheldCode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HandheldCode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QtySold", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtySold", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QtyPaidFor", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyPaidFor", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ResidentPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentPrice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateSold", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateSold", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReceiptNumber", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReceiptNumber", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPosted", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPosted", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HHTransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HHTransactionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HandheldLineID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "HandheldLineID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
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
            Me._commandCollection(0).CommandText = "SELECT HandheldLineID, HandheldCode, ProductID, EntityID, UserID, QtySold, QtyPaid"& _ 
                "For, ResidentPrice, TaxRate, DateSold, ReceiptNumber, IsPosted, HHTransactionID "& _ 
                "FROM dbo.HandheldTransactions"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsHandheldTransactions.HandheldTransactionsDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As dsHandheldTransactions.HandheldTransactionsDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsHandheldTransactions.HandheldTransactionsDataTable = New dsHandheldTransactions.HandheldTransactionsDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsHandheldTransactions.HandheldTransactionsDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsHandheldTransactions) As Integer
            Return Me.Adapter.Update(dataSet, "HandheldTransactions")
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
        Public Overloads Overridable Function Delete( _
                    ByVal Original_HandheldLineID As Integer,  _
                    ByVal Original_HandheldCode As Integer,  _
                    ByVal Original_ProductID As Integer,  _
                    ByVal Original_EntityID As Integer,  _
                    ByVal Original_UserID As Integer,  _
                    ByVal Original_QtySold As Integer,  _
                    ByVal Original_QtyPaidFor As Integer,  _
                    ByVal Original_ResidentPrice As Integer,  _
                    ByVal Original_TaxRate As Integer,  _
                    ByVal Original_DateSold As Date,  _
                    ByVal Original_ReceiptNumber As Integer,  _
                    ByVal Original_IsPosted As Boolean,  _
                    ByVal Original_HHTransactionID As Integer) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_HandheldLineID,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_HandheldCode,Integer)
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_ProductID,Integer)
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_EntityID,Integer)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_UserID,Integer)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_QtySold,Integer)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_QtyPaidFor,Integer)
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_ResidentPrice,Integer)
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_TaxRate,Integer)
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_DateSold,Date)
            Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_ReceiptNumber,Integer)
            Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_IsPosted,Boolean)
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_HHTransactionID,Integer)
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
                    ByVal HandheldCode As Integer,  _
                    ByVal ProductID As Integer,  _
                    ByVal EntityID As Integer,  _
                    ByVal UserID As Integer,  _
                    ByVal QtySold As Integer,  _
                    ByVal QtyPaidFor As Integer,  _
                    ByVal ResidentPrice As Integer,  _
                    ByVal TaxRate As Integer,  _
                    ByVal DateSold As Date,  _
                    ByVal ReceiptNumber As Integer,  _
                    ByVal IsPosted As Boolean,  _
                    ByVal HHTransactionID As Integer) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(HandheldCode,Integer)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(ProductID,Integer)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(EntityID,Integer)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(UserID,Integer)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(QtySold,Integer)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(QtyPaidFor,Integer)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(ResidentPrice,Integer)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(TaxRate,Integer)
            Me.Adapter.InsertCommand.Parameters(8).Value = CType(DateSold,Date)
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(ReceiptNumber,Integer)
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(IsPosted,Boolean)
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(HHTransactionID,Integer)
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
                    ByVal HandheldCode As Integer,  _
                    ByVal ProductID As Integer,  _
                    ByVal EntityID As Integer,  _
                    ByVal UserID As Integer,  _
                    ByVal QtySold As Integer,  _
                    ByVal QtyPaidFor As Integer,  _
                    ByVal ResidentPrice As Integer,  _
                    ByVal TaxRate As Integer,  _
                    ByVal DateSold As Date,  _
                    ByVal ReceiptNumber As Integer,  _
                    ByVal IsPosted As Boolean,  _
                    ByVal HHTransactionID As Integer,  _
                    ByVal Original_HandheldLineID As Integer,  _
                    ByVal Original_HandheldCode As Integer,  _
                    ByVal Original_ProductID As Integer,  _
                    ByVal Original_EntityID As Integer,  _
                    ByVal Original_UserID As Integer,  _
                    ByVal Original_QtySold As Integer,  _
                    ByVal Original_QtyPaidFor As Integer,  _
                    ByVal Original_ResidentPrice As Integer,  _
                    ByVal Original_TaxRate As Integer,  _
                    ByVal Original_DateSold As Date,  _
                    ByVal Original_ReceiptNumber As Integer,  _
                    ByVal Original_IsPosted As Boolean,  _
                    ByVal Original_HHTransactionID As Integer,  _
                    ByVal HandheldLineID As Integer) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(HandheldCode,Integer)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(ProductID,Integer)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(EntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(UserID,Integer)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(QtySold,Integer)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(QtyPaidFor,Integer)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(ResidentPrice,Integer)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(TaxRate,Integer)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(DateSold,Date)
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(ReceiptNumber,Integer)
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(IsPosted,Boolean)
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(HHTransactionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Original_HandheldLineID,Integer)
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Original_HandheldCode,Integer)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Original_ProductID,Integer)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_EntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_UserID,Integer)
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Original_QtySold,Integer)
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_QtyPaidFor,Integer)
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_ResidentPrice,Integer)
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_TaxRate,Integer)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_DateSold,Date)
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_ReceiptNumber,Integer)
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Original_IsPosted,Boolean)
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_HHTransactionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(HandheldLineID,Integer)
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
                    ByVal UserID As Integer,  _
                    ByVal QtySold As Integer,  _
                    ByVal QtyPaidFor As Integer,  _
                    ByVal ResidentPrice As Integer,  _
                    ByVal TaxRate As Integer,  _
                    ByVal ReceiptNumber As Integer,  _
                    ByVal IsPosted As Boolean,  _
                    ByVal Original_HandheldLineID As Integer,  _
                    ByVal Original_HandheldCode As Integer,  _
                    ByVal Original_ProductID As Integer,  _
                    ByVal Original_EntityID As Integer,  _
                    ByVal Original_UserID As Integer,  _
                    ByVal Original_QtySold As Integer,  _
                    ByVal Original_QtyPaidFor As Integer,  _
                    ByVal Original_ResidentPrice As Integer,  _
                    ByVal Original_TaxRate As Integer,  _
                    ByVal Original_DateSold As Date,  _
                    ByVal Original_ReceiptNumber As Integer,  _
                    ByVal Original_IsPosted As Boolean,  _
                    ByVal Original_HHTransactionID As Integer,  _
                    ByVal HandheldLineID As Integer) As Integer
            Return Me.Update(Original_HandheldCode, Original_ProductID, Original_EntityID, UserID, QtySold, QtyPaidFor, ResidentPrice, TaxRate, Original_DateSold, ReceiptNumber, IsPosted, Original_HHTransactionID, Original_HandheldLineID, Original_HandheldCode, Original_ProductID, Original_EntityID, Original_UserID, Original_QtySold, Original_QtyPaidFor, Original_ResidentPrice, Original_TaxRate, Original_DateSold, Original_ReceiptNumber, Original_IsPosted, Original_HHTransactionID, HandheldLineID)
        End Function
    End Class
    
End Namespace
