Option Strict Off
Option Explicit On

Namespace dsInventoryDetailsTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Partial Public Class InventoryDetailsTableAdapter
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
                If sqlAdapter.SelectCommand Is Nothing Then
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
            tableMapping.DataSetTable = "InventoryDetails"
            tableMapping.ColumnMappings.Add("InventoryDetailID", "InventoryDetailID")
            tableMapping.ColumnMappings.Add("CustomerSiteID", "CustomerSiteID")
            tableMapping.ColumnMappings.Add("TransactionID", "TransactionID")
            tableMapping.ColumnMappings.Add("CustomerEntityID", "CustomerEntityID")
            tableMapping.ColumnMappings.Add("VendorProductID", "VendorProductID")
            tableMapping.ColumnMappings.Add("ProductID", "ProductID")
            tableMapping.ColumnMappings.Add("Type", "Type")
            tableMapping.ColumnMappings.Add("UnitsReceived", "UnitsReceived")
            tableMapping.ColumnMappings.Add("UnitsOrdered", "UnitsOrdered")
            tableMapping.ColumnMappings.Add("UnitRcvTotalAmount", "UnitRcvTotalAmount")
            tableMapping.ColumnMappings.Add("UnitOrderTotalAmount", "UnitOrderTotalAmount")
            tableMapping.ColumnMappings.Add("QtyReceived", "QtyReceived")
            tableMapping.ColumnMappings.Add("QtyOrdered", "QtyOrdered")
            tableMapping.ColumnMappings.Add("ResidentPrice", "ResidentPrice")
            tableMapping.ColumnMappings.Add("VendorPrice", "VendorPrice")
            tableMapping.ColumnMappings.Add("UnitPrice", "UnitPrice")
            tableMapping.ColumnMappings.Add("SubTotalAmount", "SubTotalAmount")
            tableMapping.ColumnMappings.Add("TaxAmount", "TaxAmount")
            tableMapping.ColumnMappings.Add("TotalAmount", "TotalAmount")
            tableMapping.ColumnMappings.Add("LineMessage", "LineMessage")
            tableMapping.ColumnMappings.Add("ProductOrderCode", "ProductOrderCode")
            tableMapping.ColumnMappings.Add("PurchaseName", "PurchaseName")
            tableMapping.ColumnMappings.Add("SKU", "SKU")
            tableMapping.ColumnMappings.Add("PurchaseUnit", "PurchaseUnit")
            tableMapping.ColumnMappings.Add("SalePiecesPerUnit", "SalePiecesPerUnit")
            tableMapping.ColumnMappings.Add("TaxRate", "TaxRate")
            tableMapping.ColumnMappings.Add("DateOrdered", "DateOrdered")
            tableMapping.ColumnMappings.Add("DateReceived", "DateReceived")
            tableMapping.ColumnMappings.Add("PurchaseGroupName", "PurchaseGroupName")
            tableMapping.ColumnMappings.Add("PurchaseGroupCode", "PurchaseGroupCode")
            tableMapping.ColumnMappings.Add("PurchaseNameSpanish", "PurchaseNameSpanish")
            tableMapping.ColumnMappings.Add("ResidentQtyRequested", "ResidentQtyRequested")
            tableMapping.ColumnMappings.Add("RequestQty", "RequestQty")
            tableMapping.ColumnMappings.Add("QtyShipped", "QtyShipped")
            tableMapping.ColumnMappings.Add("QtyScanShipped", "QtyScanShipped")
            tableMapping.ColumnMappings.Add("CreditReference", "CreditReference")
            tableMapping.ColumnMappings.Add("AccountNumber", "AccountNumber")
            tableMapping.ColumnMappings.Add("SubAccount", "SubAccount")
            tableMapping.ColumnMappings.Add("BlanketAward", "BlanketAward")
            tableMapping.ColumnMappings.Add("ExpiryDate", "ExpiryDate")
            tableMapping.ColumnMappings.Add("TaxRate2", "TaxRate2")
            tableMapping.ColumnMappings.Add("TaxRate3", "TaxRate3")
            tableMapping.ColumnMappings.Add("TaxRate4", "TaxRate4")
            tableMapping.ColumnMappings.Add("TaxAmount2", "TaxAmount2")
            tableMapping.ColumnMappings.Add("TaxAmount3", "TaxAmount3")
            tableMapping.ColumnMappings.Add("TaxAmount4", "TaxAmount4")
            tableMapping.ColumnMappings.Add("TaxAmountShipped", "TaxAmountShipped")
            tableMapping.ColumnMappings.Add("TaxAmountPriority", "TaxAmountPriority")
            tableMapping.ColumnMappings.Add("CreditReason", "CreditReason")
            tableMapping.ColumnMappings.Add("VendingMachineID", "VendingMachineID")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[InventoryDetails] WHERE (([InventoryDetailID] = @Original_Inv"& _ 
                "entoryDetailID) AND ([CustomerSiteID] = @Original_CustomerSiteID) AND ([Transact"& _ 
                "ionID] = @Original_TransactionID) AND ([CustomerEntityID] = @Original_CustomerEn"& _ 
                "tityID) AND ([VendorProductID] = @Original_VendorProductID) AND ([ProductID] = @"& _ 
                "Original_ProductID) AND ([Type] = @Original_Type) AND ([UnitsReceived] = @Origin"& _ 
                "al_UnitsReceived) AND ([UnitsOrdered] = @Original_UnitsOrdered) AND ([UnitRcvTot"& _ 
                "alAmount] = @Original_UnitRcvTotalAmount) AND ([UnitOrderTotalAmount] = @Origina"& _ 
                "l_UnitOrderTotalAmount) AND ([QtyReceived] = @Original_QtyReceived) AND ([QtyOrd"& _ 
                "ered] = @Original_QtyOrdered) AND ([ResidentPrice] = @Original_ResidentPrice) AN"& _ 
                "D ([VendorPrice] = @Original_VendorPrice) AND ([UnitPrice] = @Original_UnitPrice"& _ 
                ") AND ([SubTotalAmount] = @Original_SubTotalAmount) AND ([TaxAmount] = @Original"& _ 
                "_TaxAmount) AND ([TotalAmount] = @Original_TotalAmount) AND ([LineMessage] = @Or"& _ 
                "iginal_LineMessage) AND ([ProductOrderCode] = @Original_ProductOrderCode) AND (["& _ 
                "PurchaseName] = @Original_PurchaseName) AND ([SKU] = @Original_SKU) AND ([Purcha"& _ 
                "seUnit] = @Original_PurchaseUnit) AND ([SalePiecesPerUnit] = @Original_SalePiece"& _ 
                "sPerUnit) AND ([TaxRate] = @Original_TaxRate) AND ([DateOrdered] = @Original_Dat"& _ 
                "eOrdered) AND ([DateReceived] = @Original_DateReceived) AND ([PurchaseGroupName]"& _ 
                " = @Original_PurchaseGroupName) AND ([PurchaseGroupCode] = @Original_PurchaseGro"& _ 
                "upCode) AND ([PurchaseNameSpanish] = @Original_PurchaseNameSpanish) AND ([Reside"& _ 
                "ntQtyRequested] = @Original_ResidentQtyRequested) AND ([RequestQty] = @Original_"& _ 
                "RequestQty) AND ([QtyShipped] = @Original_QtyShipped) AND ([QtyScanShipped] = @O"& _ 
                "riginal_QtyScanShipped) AND ([CreditReference] = @Original_CreditReference) AND "& _ 
                "([AccountNumber] = @Original_AccountNumber) AND ([SubAccount] = @Original_SubAcc"& _ 
                "ount) AND ([BlanketAward] = @Original_BlanketAward) AND ([ExpiryDate] = @Origina"& _ 
                "l_ExpiryDate) AND ([TaxRate2] = @Original_TaxRate2) AND ([TaxRate3] = @Original_"& _ 
                "TaxRate3) AND ([TaxRate4] = @Original_TaxRate4) AND ([TaxAmount2] = @Original_Ta"& _ 
                "xAmount2) AND ([TaxAmount3] = @Original_TaxAmount3) AND ([TaxAmount4] = @Origina"& _ 
                "l_TaxAmount4) AND ((@IsNull_TaxAmountShipped = 1 AND [TaxAmountShipped] IS NULL)"& _ 
                " OR ([TaxAmountShipped] = @Original_TaxAmountShipped)) AND ((@IsNull_TaxAmountPr"& _ 
                "iority = 1 AND [TaxAmountPriority] IS NULL) OR ([TaxAmountPriority] = @Original_"& _ 
                "TaxAmountPriority)) AND ((@IsNull_CreditReason = 1 AND [CreditReason] IS NULL) O"& _ 
                "R ([CreditReason] = @Original_CreditReason)) AND ((@IsNull_VendingMachineID = 1 "& _ 
                "AND [VendingMachineID] IS NULL) OR ([VendingMachineID] = @Original_VendingMachin"& _ 
                "eID)))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InventoryDetailID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InventoryDetailID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CustomerSiteID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerSiteID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransactionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CustomerEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VendorProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendorProductID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Type", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Type", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnitsReceived", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 9, 2, "UnitsReceived", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnitsOrdered", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 9, 2, "UnitsOrdered", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnitRcvTotalAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitRcvTotalAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnitOrderTotalAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitOrderTotalAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QtyReceived", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyReceived", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QtyOrdered", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyOrdered", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ResidentPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentPrice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VendorPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendorPrice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnitPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SubTotalAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SubTotalAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TotalAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TotalAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LineMessage", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LineMessage", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductOrderCode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductOrderCode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PurchaseName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PurchaseName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SKU", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SKU", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PurchaseUnit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PurchaseUnit", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SalePiecesPerUnit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SalePiecesPerUnit", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateOrdered", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateOrdered", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateReceived", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateReceived", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PurchaseGroupName", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PurchaseGroupName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PurchaseGroupCode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PurchaseGroupCode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PurchaseNameSpanish", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PurchaseNameSpanish", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ResidentQtyRequested", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentQtyRequested", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RequestQty", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RequestQty", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QtyShipped", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyShipped", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QtyScanShipped", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyScanShipped", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CreditReference", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditReference", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AccountNumber", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AccountNumber", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SubAccount", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SubAccount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BlanketAward", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BlanketAward", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ExpiryDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ExpiryDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate4", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate4", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmount2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmount3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmount4", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount4", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TaxAmountShipped", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmountShipped", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmountShipped", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmountShipped", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TaxAmountPriority", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmountPriority", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmountPriority", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmountPriority", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_CreditReason", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditReason", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CreditReason", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditReason", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_VendingMachineID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendingMachineID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VendingMachineID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendingMachineID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[InventoryDetails] ([CustomerSiteID], [TransactionID], [Custome"& _ 
                "rEntityID], [VendorProductID], [ProductID], [Type], [UnitsReceived], [UnitsOrder"& _ 
                "ed], [UnitRcvTotalAmount], [UnitOrderTotalAmount], [QtyReceived], [QtyOrdered], "& _ 
                "[ResidentPrice], [VendorPrice], [UnitPrice], [SubTotalAmount], [TaxAmount], [Tot"& _ 
                "alAmount], [LineMessage], [ProductOrderCode], [PurchaseName], [SKU], [PurchaseUn"& _ 
                "it], [SalePiecesPerUnit], [TaxRate], [DateOrdered], [DateReceived], [PurchaseGro"& _ 
                "upName], [PurchaseGroupCode], [PurchaseNameSpanish], [ResidentQtyRequested], [Re"& _ 
                "questQty], [QtyShipped], [QtyScanShipped], [CreditReference], [AccountNumber], ["& _ 
                "SubAccount], [BlanketAward], [ExpiryDate], [TaxRate2], [TaxRate3], [TaxRate4], ["& _ 
                "TaxAmount2], [TaxAmount3], [TaxAmount4], [TaxAmountShipped], [TaxAmountPriority]"& _ 
                ", [CreditReason], [VendingMachineID]) VALUES (@CustomerSiteID, @TransactionID, @"& _ 
                "CustomerEntityID, @VendorProductID, @ProductID, @Type, @UnitsReceived, @UnitsOrd"& _ 
                "ered, @UnitRcvTotalAmount, @UnitOrderTotalAmount, @QtyReceived, @QtyOrdered, @Re"& _ 
                "sidentPrice, @VendorPrice, @UnitPrice, @SubTotalAmount, @TaxAmount, @TotalAmount"& _ 
                ", @LineMessage, @ProductOrderCode, @PurchaseName, @SKU, @PurchaseUnit, @SalePiec"& _ 
                "esPerUnit, @TaxRate, @DateOrdered, @DateReceived, @PurchaseGroupName, @PurchaseG"& _ 
                "roupCode, @PurchaseNameSpanish, @ResidentQtyRequested, @RequestQty, @QtyShipped,"& _ 
                " @QtyScanShipped, @CreditReference, @AccountNumber, @SubAccount, @BlanketAward, "& _ 
                "@ExpiryDate, @TaxRate2, @TaxRate3, @TaxRate4, @TaxAmount2, @TaxAmount3, @TaxAmou"& _ 
                "nt4, @TaxAmountShipped, @TaxAmountPriority, @CreditReason, @VendingMachineID);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT InventoryDetailID, CustomerSiteID, Tran"& _ 
                "sactionID, CustomerEntityID, VendorProductID, ProductID, Type, UnitsReceived, Un"& _ 
                "itsOrdered, UnitRcvTotalAmount, UnitOrderTotalAmount, QtyReceived, QtyOrdered, R"& _ 
                "esidentPrice, VendorPrice, UnitPrice, SubTotalAmount, TaxAmount, TotalAmount, Li"& _ 
                "neMessage, ProductOrderCode, PurchaseName, SKU, PurchaseUnit, SalePiecesPerUnit,"& _ 
                " TaxRate, DateOrdered, DateReceived, PurchaseGroupName, PurchaseGroupCode, Purch"& _ 
                "aseNameSpanish, ResidentQtyRequested, RequestQty, QtyShipped, QtyScanShipped, Cr"& _ 
                "editReference, AccountNumber, SubAccount, BlanketAward, ExpiryDate, TaxRate2, Ta"& _ 
                "xRate3, TaxRate4, TaxAmount2, TaxAmount3, TaxAmount4, TaxAmountShipped, TaxAmoun"& _ 
                "tPriority, CreditReason, VendingMachineID FROM InventoryDetails WHERE (Inventory"& _ 
                "DetailID = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerSiteID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerSiteID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransactionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VendorProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendorProductID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Type", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Type", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnitsReceived", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 9, 2, "UnitsReceived", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnitsOrdered", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 9, 2, "UnitsOrdered", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnitRcvTotalAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitRcvTotalAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnitOrderTotalAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitOrderTotalAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtyReceived", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyReceived", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtyOrdered", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyOrdered", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ResidentPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentPrice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VendorPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendorPrice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnitPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SubTotalAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SubTotalAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TotalAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TotalAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LineMessage", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LineMessage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductOrderCode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductOrderCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PurchaseName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PurchaseName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SKU", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SKU", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PurchaseUnit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PurchaseUnit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SalePiecesPerUnit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SalePiecesPerUnit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateOrdered", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateOrdered", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateReceived", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateReceived", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PurchaseGroupName", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PurchaseGroupName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PurchaseGroupCode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PurchaseGroupCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PurchaseNameSpanish", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PurchaseNameSpanish", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ResidentQtyRequested", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentQtyRequested", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RequestQty", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RequestQty", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtyShipped", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyShipped", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtyScanShipped", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyScanShipped", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CreditReference", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditReference", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AccountNumber", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AccountNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SubAccount", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SubAccount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BlanketAward", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BlanketAward", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ExpiryDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ExpiryDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate4", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmount2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmount3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmount4", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmountShipped", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmountShipped", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmountPriority", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmountPriority", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CreditReason", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditReason", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VendingMachineID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendingMachineID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[InventoryDetails] SET [CustomerSiteID] = @CustomerSiteID, [Transact"& _ 
                "ionID] = @TransactionID, [CustomerEntityID] = @CustomerEntityID, [VendorProductI"& _ 
                "D] = @VendorProductID, [ProductID] = @ProductID, [Type] = @Type, [UnitsReceived]"& _ 
                " = @UnitsReceived, [UnitsOrdered] = @UnitsOrdered, [UnitRcvTotalAmount] = @UnitR"& _ 
                "cvTotalAmount, [UnitOrderTotalAmount] = @UnitOrderTotalAmount, [QtyReceived] = @"& _ 
                "QtyReceived, [QtyOrdered] = @QtyOrdered, [ResidentPrice] = @ResidentPrice, [Vend"& _ 
                "orPrice] = @VendorPrice, [UnitPrice] = @UnitPrice, [SubTotalAmount] = @SubTotalA"& _ 
                "mount, [TaxAmount] = @TaxAmount, [TotalAmount] = @TotalAmount, [LineMessage] = @"& _ 
                "LineMessage, [ProductOrderCode] = @ProductOrderCode, [PurchaseName] = @PurchaseN"& _ 
                "ame, [SKU] = @SKU, [PurchaseUnit] = @PurchaseUnit, [SalePiecesPerUnit] = @SalePie"& _ 
                "cesPerUnit, [TaxRate] = @TaxRate, [DateOrdered] = @DateOrdered, [DateReceived] ="& _ 
                " @DateReceived, [PurchaseGroupName] = @PurchaseGroupName, [PurchaseGroupCode] = @"& _ 
                "PurchaseGroupCode, [PurchaseNameSpanish] = @PurchaseNameSpanish, [ResidentQtyReq"& _ 
                "uested] = @ResidentQtyRequested, [RequestQty] = @RequestQty, [QtyShipped] = @Qty"& _ 
                "Shipped, [QtyScanShipped] = @QtyScanShipped, [CreditReference] = @CreditReferenc"& _ 
                "e, [AccountNumber] = @AccountNumber, [SubAccount] = @SubAccount, [BlanketAward] "& _ 
                "= @BlanketAward, [ExpiryDate] = @ExpiryDate, [TaxRate2] = @TaxRate2, [TaxRate3] "& _ 
                "= @TaxRate3, [TaxRate4] = @TaxRate4, [TaxAmount2] = @TaxAmount2, [TaxAmount3] = "& _ 
                "@TaxAmount3, [TaxAmount4] = @TaxAmount4, [TaxAmountShipped] = @TaxAmountShipped,"& _ 
                " [TaxAmountPriority] = @TaxAmountPriority, [CreditReason] = @CreditReason, [Vendi"& _ 
                "ngMachineID] = @VendingMachineID WHERE (([InventoryDetailID] = @Original_Inventor"& _ 
                "yDetailID) AND ([CustomerSiteID] = @Original_CustomerSiteID) AND ([TransactionID"& _ 
                "] = @Original_TransactionID) AND ([CustomerEntityID] = @Original_CustomerEntityI"& _ 
                "D) AND ([VendorProductID] = @Original_VendorProductID) AND ([ProductID] = @Origi"& _ 
                "nal_ProductID) AND ([Type] = @Original_Type) AND ([UnitsReceived] = @Original_Un"& _ 
                "itsReceived) AND ([UnitsOrdered] = @Original_UnitsOrdered) AND ([UnitRcvTotalAmo"& _ 
                "unt] = @Original_UnitRcvTotalAmount) AND ([UnitOrderTotalAmount] = @Original_Unit"& _ 
                "OrderTotalAmount) AND ([QtyReceived] = @Original_QtyReceived) AND ([QtyOrdered] "& _ 
                "= @Original_QtyOrdered) AND ([ResidentPrice] = @Original_ResidentPrice) AND ([Ve"& _ 
                "ndorPrice] = @Original_VendorPrice) AND ([UnitPrice] = @Original_UnitPrice) AND "& _ 
                "([SubTotalAmount] = @Original_SubTotalAmount) AND ([TaxAmount] = @Original_TaxAm"& _ 
                "ount) AND ([TotalAmount] = @Original_TotalAmount) AND ([LineMessage] = @Original"& _ 
                "_LineMessage) AND ([ProductOrderCode] = @Original_ProductOrderCode) AND ([Purcha"& _ 
                "seName] = @Original_PurchaseName) AND ([SKU] = @Original_SKU) AND ([PurchaseUnit"& _ 
                "] = @Original_PurchaseUnit) AND ([SalePiecesPerUnit] = @Original_SalePiecesPerUn"& _ 
                "it) AND ([TaxRate] = @Original_TaxRate) AND ([DateOrdered] = @Original_DateOrder"& _ 
                "ed) AND ([DateReceived] = @Original_DateReceived) AND ([PurchaseGroupName] = @Or"& _ 
                "iginal_PurchaseGroupName) AND ([PurchaseGroupCode] = @Original_PurchaseGroupCode"& _ 
                ") AND ([PurchaseNameSpanish] = @Original_PurchaseNameSpanish) AND ([ResidentQtyR"& _ 
                "equested] = @Original_ResidentQtyRequested) AND ([RequestQty] = @Original_Reques"& _ 
                "tQty) AND ([QtyShipped] = @Original_QtyShipped) AND ([QtyScanShipped] = @Origina"& _ 
                "l_QtyScanShipped) AND ([CreditReference] = @Original_CreditReference) AND ([Acco"& _ 
                "untNumber] = @Original_AccountNumber) AND ([SubAccount] = @Original_SubAccount) "& _ 
                "AND ([BlanketAward] = @Original_BlanketAward) AND ([ExpiryDate] = @Original_Expi"& _ 
                "ryDate) AND ([TaxRate2] = @Original_TaxRate2) AND ([TaxRate3] = @Original_TaxRat"& _ 
                "e3) AND ([TaxRate4] = @Original_TaxRate4) AND ([TaxAmount2] = @Original_TaxAmoun"& _ 
                "t2) AND ([TaxAmount3] = @Original_TaxAmount3) AND ([TaxAmount4] = @Original_TaxA"& _ 
                "mount4) AND ((@IsNull_TaxAmountShipped = 1 AND [TaxAmountShipped] IS NULL) OR (["& _ 
                "TaxAmountShipped] = @Original_TaxAmountShipped)) AND ((@IsNull_TaxAmountPriority "& _ 
                "= 1 AND [TaxAmountPriority] IS NULL) OR ([TaxAmountPriority] = @Original_TaxAmoun"& _ 
                "tPriority)) AND ((@IsNull_CreditReason = 1 AND [CreditReason] IS NULL) OR ([Credi"& _ 
                "tReason] = @Original_CreditReason)) AND ((@IsNull_VendingMachineID = 1 AND [Vendi"& _ 
                "ngMachineID] IS NULL) OR ([VendingMachineID] = @Original_VendingMachineID)));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT Inventory"& _ 
                "DetailID, CustomerSiteID, TransactionID, CustomerEntityID, VendorProductID, Prod"& _ 
                "uctID, Type, UnitsReceived, UnitsOrdered, UnitRcvTotalAmount, UnitOrderTotalAmou"& _ 
                "nt, QtyReceived, QtyOrdered, ResidentPrice, VendorPrice, UnitPrice, SubTotalAmou"& _ 
                "nt, TaxAmount, TotalAmount, LineMessage, ProductOrderCode, PurchaseName, SKU, Pu"& _ 
                "rchaseUnit, SalePiecesPerUnit, TaxRate, DateOrdered, DateReceived, PurchaseGroup"& _ 
                "Name, PurchaseGroupCode, PurchaseNameSpanish, ResidentQtyRequested, RequestQty, "& _ 
                "QtyShipped, QtyScanShipped, CreditReference, AccountNumber, SubAccount, BlanketA"& _ 
                "ward, ExpiryDate, TaxRate2, TaxRate3, TaxRate4, TaxAmount2, TaxAmount3, TaxAmoun"& _ 
                "t4, TaxAmountShipped, TaxAmountPriority, CreditReason, VendingMachineID FROM Inv"& _ 
                "entoryDetails WHERE (InventoryDetailID = @InventoryDetailID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerSiteID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerSiteID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransactionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VendorProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendorProductID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Type", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Type", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnitsReceived", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 9, 2, "UnitsReceived", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnitsOrdered", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 9, 2, "UnitsOrdered", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnitRcvTotalAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitRcvTotalAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnitOrderTotalAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitOrderTotalAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtyReceived", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyReceived", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtyOrdered", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyOrdered", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ResidentPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentPrice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VendorPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendorPrice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnitPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SubTotalAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SubTotalAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TotalAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TotalAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LineMessage", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LineMessage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductOrderCode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductOrderCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PurchaseName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PurchaseName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SKU", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SKU", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PurchaseUnit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PurchaseUnit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SalePiecesPerUnit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SalePiecesPerUnit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateOrdered", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateOrdered", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateReceived", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateReceived", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PurchaseGroupName", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PurchaseGroupName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PurchaseGroupCode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PurchaseGroupCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PurchaseNameSpanish", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PurchaseNameSpanish", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ResidentQtyRequested", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentQtyRequested", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RequestQty", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RequestQty", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtyShipped", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyShipped", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtyScanShipped", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyScanShipped", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CreditReference", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditReference", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AccountNumber", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AccountNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SubAccount", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SubAccount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BlanketAward", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BlanketAward", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ExpiryDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ExpiryDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate4", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmount2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmount3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmount4", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmountShipped", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmountShipped", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmountPriority", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmountPriority", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CreditReason", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditReason", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VendingMachineID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendingMachineID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InventoryDetailID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InventoryDetailID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CustomerSiteID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerSiteID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransactionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CustomerEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VendorProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendorProductID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Type", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Type", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnitsReceived", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 9, 2, "UnitsReceived", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnitsOrdered", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 9, 2, "UnitsOrdered", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnitRcvTotalAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitRcvTotalAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnitOrderTotalAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitOrderTotalAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QtyReceived", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyReceived", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QtyOrdered", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyOrdered", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ResidentPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentPrice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VendorPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendorPrice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnitPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnitPrice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SubTotalAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SubTotalAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TotalAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TotalAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LineMessage", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LineMessage", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductOrderCode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductOrderCode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PurchaseName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PurchaseName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SKU", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SKU", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PurchaseUnit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PurchaseUnit", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SalePiecesPerUnit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SalePiecesPerUnit", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateOrdered", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateOrdered", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateReceived", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateReceived", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PurchaseGroupName", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PurchaseGroupName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PurchaseGroupCode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PurchaseGroupCode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PurchaseNameSpanish", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PurchaseNameSpanish", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ResidentQtyRequested", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentQtyRequested", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RequestQty", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RequestQty", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QtyShipped", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyShipped", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QtyScanShipped", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyScanShipped", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CreditReference", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditReference", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AccountNumber", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AccountNumber", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SubAccount", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SubAccount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BlanketAward", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BlanketAward", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ExpiryDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ExpiryDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate4", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate4", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmount2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmount3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmount4", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount4", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TaxAmountShipped", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmountShipped", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmountShipped", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmountShipped", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TaxAmountPriority", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmountPriority", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmountPriority", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmountPriority", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_CreditReason", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditReason", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CreditReason", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditReason", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_VendingMachineID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendingMachineID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VendingMachineID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendingMachineID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InventoryDetailID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "InventoryDetailID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = ""
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT InventoryDetailID, CustomerSiteID, TransactionID, CustomerEntityID, Vendo"& _ 
                "rProductID, ProductID, Type, UnitsReceived, UnitsOrdered, UnitRcvTotalAmount, Un"& _ 
                "itOrderTotalAmount, QtyReceived, QtyOrdered, ResidentPrice, VendorPrice, UnitPri"& _ 
                "ce, SubTotalAmount, TaxAmount, TotalAmount, LineMessage, ProductOrderCode, Purch"& _ 
                "aseName, SKU, PurchaseUnit, SalePiecesPerUnit, TaxRate, DateOrdered, DateReceive"& _ 
                "d, PurchaseGroupName, PurchaseGroupCode, PurchaseNameSpanish, ResidentQtyRequest"& _ 
                "ed, RequestQty, QtyShipped, QtyScanShipped, CreditReference, AccountNumber, SubA"& _ 
                "ccount, BlanketAward, ExpiryDate, TaxRate2, TaxRate3, TaxRate4, TaxAmount2, TaxA"& _ 
                "mount3, TaxAmount4, TaxAmountShipped, TaxAmountPriority, CreditReason, VendingMa"& _ 
                "chineID FROM dbo.InventoryDetails"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsInventoryDetails.InventoryDetailsDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As dsInventoryDetails.InventoryDetailsDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsInventoryDetails.InventoryDetailsDataTable = New dsInventoryDetails.InventoryDetailsDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsInventoryDetails.InventoryDetailsDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsInventoryDetails) As Integer
            Return Me.Adapter.Update(dataSet, "InventoryDetails")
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
                    ByVal Original_InventoryDetailID As Integer,  _
                    ByVal Original_CustomerSiteID As Integer,  _
                    ByVal Original_TransactionID As Integer,  _
                    ByVal Original_CustomerEntityID As Integer,  _
                    ByVal Original_VendorProductID As Integer,  _
                    ByVal Original_ProductID As Integer,  _
                    ByVal Original_Type As Integer,  _
                    ByVal Original_UnitsReceived As Decimal,  _
                    ByVal Original_UnitsOrdered As Decimal,  _
                    ByVal Original_UnitRcvTotalAmount As Integer,  _
                    ByVal Original_UnitOrderTotalAmount As Integer,  _
                    ByVal Original_QtyReceived As Integer,  _
                    ByVal Original_QtyOrdered As Integer,  _
                    ByVal Original_ResidentPrice As Integer,  _
                    ByVal Original_VendorPrice As Integer,  _
                    ByVal Original_UnitPrice As Integer,  _
                    ByVal Original_SubTotalAmount As Integer,  _
                    ByVal Original_TaxAmount As Integer,  _
                    ByVal Original_TotalAmount As Integer,  _
                    ByVal Original_LineMessage As String,  _
                    ByVal Original_ProductOrderCode As Integer,  _
                    ByVal Original_PurchaseName As String,  _
                    ByVal Original_SKU As String,  _
                    ByVal Original_PurchaseUnit As Integer,  _
                    ByVal Original_SalePiecesPerUnit As Integer,  _
                    ByVal Original_TaxRate As Integer,  _
                    ByVal Original_DateOrdered As Date,  _
                    ByVal Original_DateReceived As Date,  _
                    ByVal Original_PurchaseGroupName As String,  _
                    ByVal Original_PurchaseGroupCode As Integer,  _
                    ByVal Original_PurchaseNameSpanish As String,  _
                    ByVal Original_ResidentQtyRequested As Integer,  _
                    ByVal Original_RequestQty As Integer,  _
                    ByVal Original_QtyShipped As Integer,  _
                    ByVal Original_QtyScanShipped As Integer,  _
                    ByVal Original_CreditReference As String,  _
                    ByVal Original_AccountNumber As String,  _
                    ByVal Original_SubAccount As String,  _
                    ByVal Original_BlanketAward As String,  _
                    ByVal Original_ExpiryDate As Date,  _
                    ByVal Original_TaxRate2 As Integer,  _
                    ByVal Original_TaxRate3 As Integer,  _
                    ByVal Original_TaxRate4 As Integer,  _
                    ByVal Original_TaxAmount2 As Integer,  _
                    ByVal Original_TaxAmount3 As Integer,  _
                    ByVal Original_TaxAmount4 As Integer,  _
                    ByVal Original_TaxAmountShipped As Global.System.Nullable(Of Integer),  _
                    ByVal Original_TaxAmountPriority As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_CreditReason As Global.System.Nullable(Of Integer),  _
                    ByVal Original_VendingMachineID As Global.System.Nullable(Of Integer)) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_InventoryDetailID,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_CustomerSiteID,Integer)
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_TransactionID,Integer)
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_CustomerEntityID,Integer)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_VendorProductID,Integer)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_ProductID,Integer)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_Type,Integer)
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_UnitsReceived,Decimal)
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_UnitsOrdered,Decimal)
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_UnitRcvTotalAmount,Integer)
            Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_UnitOrderTotalAmount,Integer)
            Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_QtyReceived,Integer)
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_QtyOrdered,Integer)
            Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_ResidentPrice,Integer)
            Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_VendorPrice,Integer)
            Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_UnitPrice,Integer)
            Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_SubTotalAmount,Integer)
            Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_TaxAmount,Integer)
            Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_TotalAmount,Integer)
            If (Original_LineMessage Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_LineMessage")
            Else
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_LineMessage,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_ProductOrderCode,Integer)
            If (Original_PurchaseName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_PurchaseName")
            Else
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_PurchaseName,String)
            End If
            If (Original_SKU Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SKU")
            Else
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_SKU,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(23).Value = CType(Original_PurchaseUnit,Integer)
            Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_SalePiecesPerUnit,Integer)
            Me.Adapter.DeleteCommand.Parameters(25).Value = CType(Original_TaxRate,Integer)
            Me.Adapter.DeleteCommand.Parameters(26).Value = CType(Original_DateOrdered,Date)
            Me.Adapter.DeleteCommand.Parameters(27).Value = CType(Original_DateReceived,Date)
            If (Original_PurchaseGroupName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_PurchaseGroupName")
            Else
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(Original_PurchaseGroupName,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(29).Value = CType(Original_PurchaseGroupCode,Integer)
            If (Original_PurchaseNameSpanish Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_PurchaseNameSpanish")
            Else
                Me.Adapter.DeleteCommand.Parameters(30).Value = CType(Original_PurchaseNameSpanish,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(31).Value = CType(Original_ResidentQtyRequested,Integer)
            Me.Adapter.DeleteCommand.Parameters(32).Value = CType(Original_RequestQty,Integer)
            Me.Adapter.DeleteCommand.Parameters(33).Value = CType(Original_QtyShipped,Integer)
            Me.Adapter.DeleteCommand.Parameters(34).Value = CType(Original_QtyScanShipped,Integer)
            If (Original_CreditReference Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CreditReference")
            Else
                Me.Adapter.DeleteCommand.Parameters(35).Value = CType(Original_CreditReference,String)
            End If
            If (Original_AccountNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_AccountNumber")
            Else
                Me.Adapter.DeleteCommand.Parameters(36).Value = CType(Original_AccountNumber,String)
            End If
            If (Original_SubAccount Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SubAccount")
            Else
                Me.Adapter.DeleteCommand.Parameters(37).Value = CType(Original_SubAccount,String)
            End If
            If (Original_BlanketAward Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BlanketAward")
            Else
                Me.Adapter.DeleteCommand.Parameters(38).Value = CType(Original_BlanketAward,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(39).Value = CType(Original_ExpiryDate,Date)
            Me.Adapter.DeleteCommand.Parameters(40).Value = CType(Original_TaxRate2,Integer)
            Me.Adapter.DeleteCommand.Parameters(41).Value = CType(Original_TaxRate3,Integer)
            Me.Adapter.DeleteCommand.Parameters(42).Value = CType(Original_TaxRate4,Integer)
            Me.Adapter.DeleteCommand.Parameters(43).Value = CType(Original_TaxAmount2,Integer)
            Me.Adapter.DeleteCommand.Parameters(44).Value = CType(Original_TaxAmount3,Integer)
            Me.Adapter.DeleteCommand.Parameters(45).Value = CType(Original_TaxAmount4,Integer)
            If (Original_TaxAmountShipped.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(46).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(47).Value = CType(Original_TaxAmountShipped.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(46).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (Original_TaxAmountPriority.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(48).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(49).Value = CType(Original_TaxAmountPriority.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(48).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(49).Value = Global.System.DBNull.Value
            End If
            If (Original_CreditReason.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(50).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(51).Value = CType(Original_CreditReason.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(50).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(51).Value = Global.System.DBNull.Value
            End If
            If (Original_VendingMachineID.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(52).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(53).Value = CType(Original_VendingMachineID.Value,Integer)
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
        Public Overloads Overridable Function Insert( _
                    ByVal CustomerSiteID As Integer,  _
                    ByVal TransactionID As Integer,  _
                    ByVal CustomerEntityID As Integer,  _
                    ByVal VendorProductID As Integer,  _
                    ByVal ProductID As Integer,  _
                    ByVal Type As Integer,  _
                    ByVal UnitsReceived As Decimal,  _
                    ByVal UnitsOrdered As Decimal,  _
                    ByVal UnitRcvTotalAmount As Integer,  _
                    ByVal UnitOrderTotalAmount As Integer,  _
                    ByVal QtyReceived As Integer,  _
                    ByVal QtyOrdered As Integer,  _
                    ByVal ResidentPrice As Integer,  _
                    ByVal VendorPrice As Integer,  _
                    ByVal UnitPrice As Integer,  _
                    ByVal SubTotalAmount As Integer,  _
                    ByVal TaxAmount As Integer,  _
                    ByVal TotalAmount As Integer,  _
                    ByVal LineMessage As String,  _
                    ByVal ProductOrderCode As Integer,  _
                    ByVal PurchaseName As String,  _
                    ByVal SKU As String,  _
                    ByVal PurchaseUnit As Integer,  _
                    ByVal SalePiecesPerUnit As Integer,  _
                    ByVal TaxRate As Integer,  _
                    ByVal DateOrdered As Date,  _
                    ByVal DateReceived As Date,  _
                    ByVal PurchaseGroupName As String,  _
                    ByVal PurchaseGroupCode As Integer,  _
                    ByVal PurchaseNameSpanish As String,  _
                    ByVal ResidentQtyRequested As Integer,  _
                    ByVal RequestQty As Integer,  _
                    ByVal QtyShipped As Integer,  _
                    ByVal QtyScanShipped As Integer,  _
                    ByVal CreditReference As String,  _
                    ByVal AccountNumber As String,  _
                    ByVal SubAccount As String,  _
                    ByVal BlanketAward As String,  _
                    ByVal ExpiryDate As Date,  _
                    ByVal TaxRate2 As Integer,  _
                    ByVal TaxRate3 As Integer,  _
                    ByVal TaxRate4 As Integer,  _
                    ByVal TaxAmount2 As Integer,  _
                    ByVal TaxAmount3 As Integer,  _
                    ByVal TaxAmount4 As Integer,  _
                    ByVal TaxAmountShipped As Global.System.Nullable(Of Integer),  _
                    ByVal TaxAmountPriority As Global.System.Nullable(Of Boolean),  _
                    ByVal CreditReason As Global.System.Nullable(Of Integer),  _
                    ByVal VendingMachineID As Global.System.Nullable(Of Integer)) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(CustomerSiteID,Integer)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(TransactionID,Integer)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(CustomerEntityID,Integer)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(VendorProductID,Integer)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(ProductID,Integer)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(Type,Integer)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(UnitsReceived,Decimal)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(UnitsOrdered,Decimal)
            Me.Adapter.InsertCommand.Parameters(8).Value = CType(UnitRcvTotalAmount,Integer)
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(UnitOrderTotalAmount,Integer)
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(QtyReceived,Integer)
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(QtyOrdered,Integer)
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(ResidentPrice,Integer)
            Me.Adapter.InsertCommand.Parameters(13).Value = CType(VendorPrice,Integer)
            Me.Adapter.InsertCommand.Parameters(14).Value = CType(UnitPrice,Integer)
            Me.Adapter.InsertCommand.Parameters(15).Value = CType(SubTotalAmount,Integer)
            Me.Adapter.InsertCommand.Parameters(16).Value = CType(TaxAmount,Integer)
            Me.Adapter.InsertCommand.Parameters(17).Value = CType(TotalAmount,Integer)
            If (LineMessage Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LineMessage")
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(LineMessage,String)
            End If
            Me.Adapter.InsertCommand.Parameters(19).Value = CType(ProductOrderCode,Integer)
            If (PurchaseName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PurchaseName")
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(PurchaseName,String)
            End If
            If (SKU Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SKU")
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(SKU,String)
            End If
            Me.Adapter.InsertCommand.Parameters(22).Value = CType(PurchaseUnit,Integer)
            Me.Adapter.InsertCommand.Parameters(23).Value = CType(SalePiecesPerUnit,Integer)
            Me.Adapter.InsertCommand.Parameters(24).Value = CType(TaxRate,Integer)
            Me.Adapter.InsertCommand.Parameters(25).Value = CType(DateOrdered,Date)
            Me.Adapter.InsertCommand.Parameters(26).Value = CType(DateReceived,Date)
            If (PurchaseGroupName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PurchaseGroupName")
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(PurchaseGroupName,String)
            End If
            Me.Adapter.InsertCommand.Parameters(28).Value = CType(PurchaseGroupCode,Integer)
            If (PurchaseNameSpanish Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PurchaseNameSpanish")
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(PurchaseNameSpanish,String)
            End If
            Me.Adapter.InsertCommand.Parameters(30).Value = CType(ResidentQtyRequested,Integer)
            Me.Adapter.InsertCommand.Parameters(31).Value = CType(RequestQty,Integer)
            Me.Adapter.InsertCommand.Parameters(32).Value = CType(QtyShipped,Integer)
            Me.Adapter.InsertCommand.Parameters(33).Value = CType(QtyScanShipped,Integer)
            If (CreditReference Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CreditReference")
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(CreditReference,String)
            End If
            If (AccountNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AccountNumber")
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(AccountNumber,String)
            End If
            If (SubAccount Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SubAccount")
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(SubAccount,String)
            End If
            If (BlanketAward Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BlanketAward")
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(BlanketAward,String)
            End If
            Me.Adapter.InsertCommand.Parameters(38).Value = CType(ExpiryDate,Date)
            Me.Adapter.InsertCommand.Parameters(39).Value = CType(TaxRate2,Integer)
            Me.Adapter.InsertCommand.Parameters(40).Value = CType(TaxRate3,Integer)
            Me.Adapter.InsertCommand.Parameters(41).Value = CType(TaxRate4,Integer)
            Me.Adapter.InsertCommand.Parameters(42).Value = CType(TaxAmount2,Integer)
            Me.Adapter.InsertCommand.Parameters(43).Value = CType(TaxAmount3,Integer)
            Me.Adapter.InsertCommand.Parameters(44).Value = CType(TaxAmount4,Integer)
            If (TaxAmountShipped.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(TaxAmountShipped.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (TaxAmountPriority.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(TaxAmountPriority.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (CreditReason.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(CreditReason.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (VendingMachineID.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(VendingMachineID.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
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
                    ByVal CustomerSiteID As Integer,  _
                    ByVal TransactionID As Integer,  _
                    ByVal CustomerEntityID As Integer,  _
                    ByVal VendorProductID As Integer,  _
                    ByVal ProductID As Integer,  _
                    ByVal Type As Integer,  _
                    ByVal UnitsReceived As Decimal,  _
                    ByVal UnitsOrdered As Decimal,  _
                    ByVal UnitRcvTotalAmount As Integer,  _
                    ByVal UnitOrderTotalAmount As Integer,  _
                    ByVal QtyReceived As Integer,  _
                    ByVal QtyOrdered As Integer,  _
                    ByVal ResidentPrice As Integer,  _
                    ByVal VendorPrice As Integer,  _
                    ByVal UnitPrice As Integer,  _
                    ByVal SubTotalAmount As Integer,  _
                    ByVal TaxAmount As Integer,  _
                    ByVal TotalAmount As Integer,  _
                    ByVal LineMessage As String,  _
                    ByVal ProductOrderCode As Integer,  _
                    ByVal PurchaseName As String,  _
                    ByVal SKU As String,  _
                    ByVal PurchaseUnit As Integer,  _
                    ByVal SalePiecesPerUnit As Integer,  _
                    ByVal TaxRate As Integer,  _
                    ByVal DateOrdered As Date,  _
                    ByVal DateReceived As Date,  _
                    ByVal PurchaseGroupName As String,  _
                    ByVal PurchaseGroupCode As Integer,  _
                    ByVal PurchaseNameSpanish As String,  _
                    ByVal ResidentQtyRequested As Integer,  _
                    ByVal RequestQty As Integer,  _
                    ByVal QtyShipped As Integer,  _
                    ByVal QtyScanShipped As Integer,  _
                    ByVal CreditReference As String,  _
                    ByVal AccountNumber As String,  _
                    ByVal SubAccount As String,  _
                    ByVal BlanketAward As String,  _
                    ByVal ExpiryDate As Date,  _
                    ByVal TaxRate2 As Integer,  _
                    ByVal TaxRate3 As Integer,  _
                    ByVal TaxRate4 As Integer,  _
                    ByVal TaxAmount2 As Integer,  _
                    ByVal TaxAmount3 As Integer,  _
                    ByVal TaxAmount4 As Integer,  _
                    ByVal TaxAmountShipped As Global.System.Nullable(Of Integer),  _
                    ByVal TaxAmountPriority As Global.System.Nullable(Of Boolean),  _
                    ByVal CreditReason As Global.System.Nullable(Of Integer),  _
                    ByVal VendingMachineID As Global.System.Nullable(Of Integer),  _
                    ByVal Original_InventoryDetailID As Integer,  _
                    ByVal Original_CustomerSiteID As Integer,  _
                    ByVal Original_TransactionID As Integer,  _
                    ByVal Original_CustomerEntityID As Integer,  _
                    ByVal Original_VendorProductID As Integer,  _
                    ByVal Original_ProductID As Integer,  _
                    ByVal Original_Type As Integer,  _
                    ByVal Original_UnitsReceived As Decimal,  _
                    ByVal Original_UnitsOrdered As Decimal,  _
                    ByVal Original_UnitRcvTotalAmount As Integer,  _
                    ByVal Original_UnitOrderTotalAmount As Integer,  _
                    ByVal Original_QtyReceived As Integer,  _
                    ByVal Original_QtyOrdered As Integer,  _
                    ByVal Original_ResidentPrice As Integer,  _
                    ByVal Original_VendorPrice As Integer,  _
                    ByVal Original_UnitPrice As Integer,  _
                    ByVal Original_SubTotalAmount As Integer,  _
                    ByVal Original_TaxAmount As Integer,  _
                    ByVal Original_TotalAmount As Integer,  _
                    ByVal Original_LineMessage As String,  _
                    ByVal Original_ProductOrderCode As Integer,  _
                    ByVal Original_PurchaseName As String,  _
                    ByVal Original_SKU As String,  _
                    ByVal Original_PurchaseUnit As Integer,  _
                    ByVal Original_SalePiecesPerUnit As Integer,  _
                    ByVal Original_TaxRate As Integer,  _
                    ByVal Original_DateOrdered As Date,  _
                    ByVal Original_DateReceived As Date,  _
                    ByVal Original_PurchaseGroupName As String,  _
                    ByVal Original_PurchaseGroupCode As Integer,  _
                    ByVal Original_PurchaseNameSpanish As String,  _
                    ByVal Original_ResidentQtyRequested As Integer,  _
                    ByVal Original_RequestQty As Integer,  _
                    ByVal Original_QtyShipped As Integer,  _
                    ByVal Original_QtyScanShipped As Integer,  _
                    ByVal Original_CreditReference As String,  _
                    ByVal Original_AccountNumber As String,  _
                    ByVal Original_SubAccount As String,  _
                    ByVal Original_BlanketAward As String,  _
                    ByVal Original_ExpiryDate As Date,  _
                    ByVal Original_TaxRate2 As Integer,  _
                    ByVal Original_TaxRate3 As Integer,  _
                    ByVal Original_TaxRate4 As Integer,  _
                    ByVal Original_TaxAmount2 As Integer,  _
                    ByVal Original_TaxAmount3 As Integer,  _
                    ByVal Original_TaxAmount4 As Integer,  _
                    ByVal Original_TaxAmountShipped As Global.System.Nullable(Of Integer),  _
                    ByVal Original_TaxAmountPriority As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_CreditReason As Global.System.Nullable(Of Integer),  _
                    ByVal Original_VendingMachineID As Global.System.Nullable(Of Integer)) As Integer
            Return Me.Update(CustomerSiteID, TransactionID, CustomerEntityID, VendorProductID, ProductID, Type, UnitsReceived, UnitsOrdered, UnitRcvTotalAmount, UnitOrderTotalAmount, QtyReceived, QtyOrdered, ResidentPrice, VendorPrice, UnitPrice, SubTotalAmount, TaxAmount, TotalAmount, LineMessage, ProductOrderCode, PurchaseName, SKU, PurchaseUnit, SalePiecesPerUnit, TaxRate, DateOrdered, DateReceived, PurchaseGroupName, PurchaseGroupCode, PurchaseNameSpanish, ResidentQtyRequested, RequestQty, QtyShipped, QtyScanShipped, CreditReference, AccountNumber, SubAccount, BlanketAward, ExpiryDate, TaxRate2, TaxRate3, TaxRate4, TaxAmount2, TaxAmount3, TaxAmount4, TaxAmountShipped, TaxAmountPriority, CreditReason, VendingMachineID, Original_InventoryDetailID, Original_CustomerSiteID, Original_TransactionID, Original_CustomerEntityID, Original_VendorProductID, Original_ProductID, Original_Type, Original_UnitsReceived, Original_UnitsOrdered, Original_UnitRcvTotalAmount, Original_UnitOrderTotalAmount, Original_QtyReceived, Original_QtyOrdered, Original_ResidentPrice, Original_VendorPrice, Original_UnitPrice, Original_SubTotalAmount, Original_TaxAmount, Original_TotalAmount, Original_LineMessage, Original_ProductOrderCode, Original_PurchaseName, Original_SKU, Original_PurchaseUnit, Original_SalePiecesPerUnit, Original_TaxRate, Original_DateOrdered, Original_DateReceived, Original_PurchaseGroupName, Original_PurchaseGroupCode, Original_PurchaseNameSpanish, Original_ResidentQtyRequested, Original_RequestQty, Original_QtyShipped, Original_QtyScanShipped, Original_CreditReference, Original_AccountNumber, Original_SubAccount, Original_BlanketAward, Original_ExpiryDate, Original_TaxRate2, Original_TaxRate3, Original_TaxRate4, Original_TaxAmount2, Original_TaxAmount3, Original_TaxAmount4, Original_TaxAmountShipped, Original_TaxAmountPriority, Original_CreditReason, Original_VendingMachineID, Original_InventoryDetailID)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update( _
                    ByVal CustomerSiteID As Integer,  _
                    ByVal TransactionID As Integer,  _
                    ByVal CustomerEntityID As Integer,  _
                    ByVal VendorProductID As Integer,  _
                    ByVal ProductID As Integer,  _
                    ByVal Type As Integer,  _
                    ByVal UnitsReceived As Decimal,  _
                    ByVal UnitsOrdered As Decimal,  _
                    ByVal UnitRcvTotalAmount As Integer,  _
                    ByVal UnitOrderTotalAmount As Integer,  _
                    ByVal QtyReceived As Integer,  _
                    ByVal QtyOrdered As Integer,  _
                    ByVal ResidentPrice As Integer,  _
                    ByVal VendorPrice As Integer,  _
                    ByVal UnitPrice As Integer,  _
                    ByVal SubTotalAmount As Integer,  _
                    ByVal TaxAmount As Integer,  _
                    ByVal TotalAmount As Integer,  _
                    ByVal LineMessage As String,  _
                    ByVal ProductOrderCode As Integer,  _
                    ByVal PurchaseName As String,  _
                    ByVal SKU As String,  _
                    ByVal PurchaseUnit As Integer,  _
                    ByVal SalePiecesPerUnit As Integer,  _
                    ByVal TaxRate As Integer,  _
                    ByVal DateOrdered As Date,  _
                    ByVal DateReceived As Date,  _
                    ByVal PurchaseGroupName As String,  _
                    ByVal PurchaseGroupCode As Integer,  _
                    ByVal PurchaseNameSpanish As String,  _
                    ByVal ResidentQtyRequested As Integer,  _
                    ByVal RequestQty As Integer,  _
                    ByVal QtyShipped As Integer,  _
                    ByVal QtyScanShipped As Integer,  _
                    ByVal CreditReference As String,  _
                    ByVal AccountNumber As String,  _
                    ByVal SubAccount As String,  _
                    ByVal BlanketAward As String,  _
                    ByVal ExpiryDate As Date,  _
                    ByVal TaxRate2 As Integer,  _
                    ByVal TaxRate3 As Integer,  _
                    ByVal TaxRate4 As Integer,  _
                    ByVal TaxAmount2 As Integer,  _
                    ByVal TaxAmount3 As Integer,  _
                    ByVal TaxAmount4 As Integer,  _
                    ByVal TaxAmountShipped As Global.System.Nullable(Of Integer),  _
                    ByVal TaxAmountPriority As Global.System.Nullable(Of Boolean),  _
                    ByVal CreditReason As Global.System.Nullable(Of Integer),  _
                    ByVal VendingMachineID As Global.System.Nullable(Of Integer),  _
                    ByVal Original_InventoryDetailID As Integer,  _
                    ByVal Original_CustomerSiteID As Integer,  _
                    ByVal Original_TransactionID As Integer,  _
                    ByVal Original_CustomerEntityID As Integer,  _
                    ByVal Original_VendorProductID As Integer,  _
                    ByVal Original_ProductID As Integer,  _
                    ByVal Original_Type As Integer,  _
                    ByVal Original_UnitsReceived As Decimal,  _
                    ByVal Original_UnitsOrdered As Decimal,  _
                    ByVal Original_UnitRcvTotalAmount As Integer,  _
                    ByVal Original_UnitOrderTotalAmount As Integer,  _
                    ByVal Original_QtyReceived As Integer,  _
                    ByVal Original_QtyOrdered As Integer,  _
                    ByVal Original_ResidentPrice As Integer,  _
                    ByVal Original_VendorPrice As Integer,  _
                    ByVal Original_UnitPrice As Integer,  _
                    ByVal Original_SubTotalAmount As Integer,  _
                    ByVal Original_TaxAmount As Integer,  _
                    ByVal Original_TotalAmount As Integer,  _
                    ByVal Original_LineMessage As String,  _
                    ByVal Original_ProductOrderCode As Integer,  _
                    ByVal Original_PurchaseName As String,  _
                    ByVal Original_SKU As String,  _
                    ByVal Original_PurchaseUnit As Integer,  _
                    ByVal Original_SalePiecesPerUnit As Integer,  _
                    ByVal Original_TaxRate As Integer,  _
                    ByVal Original_DateOrdered As Date,  _
                    ByVal Original_DateReceived As Date,  _
                    ByVal Original_PurchaseGroupName As String,  _
                    ByVal Original_PurchaseGroupCode As Integer,  _
                    ByVal Original_PurchaseNameSpanish As String,  _
                    ByVal Original_ResidentQtyRequested As Integer,  _
                    ByVal Original_RequestQty As Integer,  _
                    ByVal Original_QtyShipped As Integer,  _
                    ByVal Original_QtyScanShipped As Integer,  _
                    ByVal Original_CreditReference As String,  _
                    ByVal Original_AccountNumber As String,  _
                    ByVal Original_SubAccount As String,  _
                    ByVal Original_BlanketAward As String,  _
                    ByVal Original_ExpiryDate As Date,  _
                    ByVal Original_TaxRate2 As Integer,  _
                    ByVal Original_TaxRate3 As Integer,  _
                    ByVal Original_TaxRate4 As Integer,  _
                    ByVal Original_TaxAmount2 As Integer,  _
                    ByVal Original_TaxAmount3 As Integer,  _
                    ByVal Original_TaxAmount4 As Integer,  _
                    ByVal Original_TaxAmountShipped As Global.System.Nullable(Of Integer),  _
                    ByVal Original_TaxAmountPriority As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_CreditReason As Global.System.Nullable(Of Integer),  _
                    ByVal Original_VendingMachineID As Global.System.Nullable(Of Integer),  _
                    ByVal InventoryDetailID As Integer) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(CustomerSiteID,Integer)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(TransactionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(CustomerEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(VendorProductID,Integer)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(ProductID,Integer)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Type,Integer)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(UnitsReceived,Decimal)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(UnitsOrdered,Decimal)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(UnitRcvTotalAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(UnitOrderTotalAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(QtyReceived,Integer)
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(QtyOrdered,Integer)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(ResidentPrice,Integer)
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(VendorPrice,Integer)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(UnitPrice,Integer)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(SubTotalAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(TaxAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(TotalAmount,Integer)
            If (LineMessage Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LineMessage")
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(LineMessage,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(ProductOrderCode,Integer)
            If (PurchaseName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PurchaseName")
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(PurchaseName,String)
            End If
            If (SKU Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SKU")
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(SKU,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(PurchaseUnit,Integer)
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(SalePiecesPerUnit,Integer)
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(TaxRate,Integer)
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(DateOrdered,Date)
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(DateReceived,Date)
            If (PurchaseGroupName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PurchaseGroupName")
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(PurchaseGroupName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(PurchaseGroupCode,Integer)
            If (PurchaseNameSpanish Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PurchaseNameSpanish")
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(PurchaseNameSpanish,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(ResidentQtyRequested,Integer)
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(RequestQty,Integer)
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(QtyShipped,Integer)
            Me.Adapter.UpdateCommand.Parameters(33).Value = CType(QtyScanShipped,Integer)
            If (CreditReference Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CreditReference")
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(CreditReference,String)
            End If
            If (AccountNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AccountNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(AccountNumber,String)
            End If
            If (SubAccount Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SubAccount")
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(SubAccount,String)
            End If
            If (BlanketAward Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BlanketAward")
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(BlanketAward,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(38).Value = CType(ExpiryDate,Date)
            Me.Adapter.UpdateCommand.Parameters(39).Value = CType(TaxRate2,Integer)
            Me.Adapter.UpdateCommand.Parameters(40).Value = CType(TaxRate3,Integer)
            Me.Adapter.UpdateCommand.Parameters(41).Value = CType(TaxRate4,Integer)
            Me.Adapter.UpdateCommand.Parameters(42).Value = CType(TaxAmount2,Integer)
            Me.Adapter.UpdateCommand.Parameters(43).Value = CType(TaxAmount3,Integer)
            Me.Adapter.UpdateCommand.Parameters(44).Value = CType(TaxAmount4,Integer)
            If (TaxAmountShipped.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(TaxAmountShipped.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (TaxAmountPriority.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(TaxAmountPriority.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (CreditReason.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(CreditReason.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (VendingMachineID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(VendingMachineID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(49).Value = CType(Original_InventoryDetailID,Integer)
            Me.Adapter.UpdateCommand.Parameters(50).Value = CType(Original_CustomerSiteID,Integer)
            Me.Adapter.UpdateCommand.Parameters(51).Value = CType(Original_TransactionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(52).Value = CType(Original_CustomerEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(53).Value = CType(Original_VendorProductID,Integer)
            Me.Adapter.UpdateCommand.Parameters(54).Value = CType(Original_ProductID,Integer)
            Me.Adapter.UpdateCommand.Parameters(55).Value = CType(Original_Type,Integer)
            Me.Adapter.UpdateCommand.Parameters(56).Value = CType(Original_UnitsReceived,Decimal)
            Me.Adapter.UpdateCommand.Parameters(57).Value = CType(Original_UnitsOrdered,Decimal)
            Me.Adapter.UpdateCommand.Parameters(58).Value = CType(Original_UnitRcvTotalAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(59).Value = CType(Original_UnitOrderTotalAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(60).Value = CType(Original_QtyReceived,Integer)
            Me.Adapter.UpdateCommand.Parameters(61).Value = CType(Original_QtyOrdered,Integer)
            Me.Adapter.UpdateCommand.Parameters(62).Value = CType(Original_ResidentPrice,Integer)
            Me.Adapter.UpdateCommand.Parameters(63).Value = CType(Original_VendorPrice,Integer)
            Me.Adapter.UpdateCommand.Parameters(64).Value = CType(Original_UnitPrice,Integer)
            Me.Adapter.UpdateCommand.Parameters(65).Value = CType(Original_SubTotalAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(66).Value = CType(Original_TaxAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(67).Value = CType(Original_TotalAmount,Integer)
            If (Original_LineMessage Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_LineMessage")
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(Original_LineMessage,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(69).Value = CType(Original_ProductOrderCode,Integer)
            If (Original_PurchaseName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_PurchaseName")
            Else
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(Original_PurchaseName,String)
            End If
            If (Original_SKU Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SKU")
            Else
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(Original_SKU,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(72).Value = CType(Original_PurchaseUnit,Integer)
            Me.Adapter.UpdateCommand.Parameters(73).Value = CType(Original_SalePiecesPerUnit,Integer)
            Me.Adapter.UpdateCommand.Parameters(74).Value = CType(Original_TaxRate,Integer)
            Me.Adapter.UpdateCommand.Parameters(75).Value = CType(Original_DateOrdered,Date)
            Me.Adapter.UpdateCommand.Parameters(76).Value = CType(Original_DateReceived,Date)
            If (Original_PurchaseGroupName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_PurchaseGroupName")
            Else
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(Original_PurchaseGroupName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(78).Value = CType(Original_PurchaseGroupCode,Integer)
            If (Original_PurchaseNameSpanish Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_PurchaseNameSpanish")
            Else
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(Original_PurchaseNameSpanish,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(80).Value = CType(Original_ResidentQtyRequested,Integer)
            Me.Adapter.UpdateCommand.Parameters(81).Value = CType(Original_RequestQty,Integer)
            Me.Adapter.UpdateCommand.Parameters(82).Value = CType(Original_QtyShipped,Integer)
            Me.Adapter.UpdateCommand.Parameters(83).Value = CType(Original_QtyScanShipped,Integer)
            If (Original_CreditReference Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CreditReference")
            Else
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(Original_CreditReference,String)
            End If
            If (Original_AccountNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_AccountNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(Original_AccountNumber,String)
            End If
            If (Original_SubAccount Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SubAccount")
            Else
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(Original_SubAccount,String)
            End If
            If (Original_BlanketAward Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BlanketAward")
            Else
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(Original_BlanketAward,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(88).Value = CType(Original_ExpiryDate,Date)
            Me.Adapter.UpdateCommand.Parameters(89).Value = CType(Original_TaxRate2,Integer)
            Me.Adapter.UpdateCommand.Parameters(90).Value = CType(Original_TaxRate3,Integer)
            Me.Adapter.UpdateCommand.Parameters(91).Value = CType(Original_TaxRate4,Integer)
            Me.Adapter.UpdateCommand.Parameters(92).Value = CType(Original_TaxAmount2,Integer)
            Me.Adapter.UpdateCommand.Parameters(93).Value = CType(Original_TaxAmount3,Integer)
            Me.Adapter.UpdateCommand.Parameters(94).Value = CType(Original_TaxAmount4,Integer)
            If (Original_TaxAmountShipped.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(Original_TaxAmountShipped.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(96).Value = Global.System.DBNull.Value
            End If
            If (Original_TaxAmountPriority.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(Original_TaxAmountPriority.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(98).Value = Global.System.DBNull.Value
            End If
            If (Original_CreditReason.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(Original_CreditReason.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(100).Value = Global.System.DBNull.Value
            End If
            If (Original_VendingMachineID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(Original_VendingMachineID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(102).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(103).Value = CType(InventoryDetailID,Integer)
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
    End Class
    
End Namespace
