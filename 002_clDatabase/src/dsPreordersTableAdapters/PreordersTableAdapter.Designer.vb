Option Strict Off
Option Explicit On

Namespace dsPreordersTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class PreordersTableAdapter
        Inherits Global.System.ComponentModel.Component
        Implements ITableAdapter
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        Public ReadOnly Property DataAdapter() As Global.System.Data.SqlClient.SqlDataAdapter Implements ITableAdapter.DataAdapter
            Get
                Dim adapterInstance As Global.System.Data.SqlClient.SqlDataAdapter = Me.Adapter
                If adapterInstance.SelectCommand Is Nothing Then adapterInstance.SelectCommand = Me.CommandCollection(0)
                Return adapterInstance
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Preorders"
            tableMapping.ColumnMappings.Add("LineID", "LineID")
            tableMapping.ColumnMappings.Add("SaleEntityID", "SaleEntityID")
            tableMapping.ColumnMappings.Add("OrderEntityID", "OrderEntityID")
            tableMapping.ColumnMappings.Add("ProductID", "ProductID")
            tableMapping.ColumnMappings.Add("Quantity", "Quantity")
            tableMapping.ColumnMappings.Add("IsPosted", "IsPosted")
            tableMapping.ColumnMappings.Add("InvoiceID", "InvoiceID")
            tableMapping.ColumnMappings.Add("CreditInvoiceID", "CreditInvoiceID")
            tableMapping.ColumnMappings.Add("QtyOrdered", "QtyOrdered")
            tableMapping.ColumnMappings.Add("LineMessage", "LineMessage")
            tableMapping.ColumnMappings.Add("HandheldLineID", "HandheldLineID")
            tableMapping.ColumnMappings.Add("CustomerSiteID", "CustomerSiteID")
            tableMapping.ColumnMappings.Add("DateCreated", "DateCreated")
            tableMapping.ColumnMappings.Add("DateUpdated", "DateUpdated")
            tableMapping.ColumnMappings.Add("UserUpdated", "UserUpdated")
            tableMapping.ColumnMappings.Add("IsWebOrder", "IsWebOrder")
            tableMapping.ColumnMappings.Add("RemoteEntityID", "RemoteEntityID")
            tableMapping.ColumnMappings.Add("VendingMachineID", "VendingMachineID")
            tableMapping.ColumnMappings.Add("PostingID", "PostingID")
            tableMapping.ColumnMappings.Add("WebPricePaid", "WebPricePaid")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[Preorders] WHERE (([LineID] = @Original_LineID) AND ([SaleEnt"& _ 
                "ityID] = @Original_SaleEntityID) AND ([OrderEntityID] = @Original_OrderEntityID"& _ 
                ") AND ([ProductID] = @Original_ProductID) AND ([Quantity] = @Original_Quantity)"& _ 
                " AND ([IsPosted] = @Original_IsPosted) AND ([InvoiceID] = @Original_InvoiceID) A"& _ 
                "ND ([CreditInvoiceID] = @Original_CreditInvoiceID) AND ([QtyOrdered] = @Original"& _ 
                "_QtyOrdered) AND ([LineMessage] = @Original_LineMessage) AND ([HandheldLineID] ="& _ 
                " @Original_HandheldLineID) AND ([CustomerSiteID] = @Original_CustomerSiteID) AND"& _ 
                " ([DateCreated] = @Original_DateCreated) AND ([DateUpdated] = @Original_DateUpda"& _ 
                "ted) AND ([UserUpdated] = @Original_UserUpdated) AND ([IsWebOrder] = @Original_I"& _ 
                "sWebOrder) AND ([RemoteEntityID] = @Original_RemoteEntityID) AND ([VendingMachin"& _ 
                "eID] = @Original_VendingMachineID) AND ((@IsNull_PostingID = 1 AND [PostingID] I"& _ 
                "S NULL) OR ([PostingID] = @Original_PostingID)) AND ((@IsNull_WebPricePaid = 1 A"& _ 
                "ND [WebPricePaid] IS NULL) OR ([WebPricePaid] = @Original_WebPricePaid)))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LineID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LineID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SaleEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SaleEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OrderEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OrderEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Quantity", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Quantity", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPosted", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPosted", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InvoiceID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CreditInvoiceID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditInvoiceID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QtyOrdered", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyOrdered", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LineMessage", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LineMessage", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HandheldLineID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HandheldLineID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CustomerSiteID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerSiteID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateCreated", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateCreated", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateUpdated", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateUpdated", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserUpdated", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserUpdated", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsWebOrder", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsWebOrder", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RemoteEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RemoteEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VendingMachineID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendingMachineID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_PostingID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PostingID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PostingID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PostingID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_WebPricePaid", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebPricePaid", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebPricePaid", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebPricePaid", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[Preorders] ([SaleEntityID], [OrderEntityID], [ProductID], [Qu"& _ 
                "antity], [IsPosted], [InvoiceID], [CreditInvoiceID], [QtyOrdered], [LineMessage]"& _ 
                ", [HandheldLineID], [CustomerSiteID], [DateCreated], [DateUpdated], [UserUpdated"& _ 
                "], [IsWebOrder], [RemoteEntityID], [VendingMachineID], [PostingID], [WebPricePai"& _ 
                "d]) VALUES (@SaleEntityID, @OrderEntityID, @ProductID, @Quantity, @IsPosted, @In"& _ 
                "voiceID, @CreditInvoiceID, @QtyOrdered, @LineMessage, @HandheldLineID, @Customer"& _ 
                "SiteID, @DateCreated, @DateUpdated, @UserUpdated, @IsWebOrder, @RemoteEntityID, "& _ 
                "@VendingMachineID, @PostingID, @WebPricePaid);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT LineID, SaleEntityID, OrderE"& _ 
                "ntityID, ProductID, Quantity, IsPosted, InvoiceID, CreditInvoiceID, QtyOrdered, "& _ 
                "LineMessage, HandheldLineID, CustomerSiteID, DateCreated, DateUpdated, UserUpdat"& _ 
                "ed, IsWebOrder, RemoteEntityID, VendingMachineID, PostingID, WebPricePaid FROM P"& _ 
                "reorders WHERE (LineID = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SaleEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SaleEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OrderEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OrderEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Quantity", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Quantity", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPosted", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPosted", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InvoiceID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CreditInvoiceID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditInvoiceID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtyOrdered", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyOrdered", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LineMessage", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LineMessage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HandheldLineID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HandheldLineID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerSiteID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerSiteID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateCreated", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateCreated", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateUpdated", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateUpdated", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserUpdated", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserUpdated", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsWebOrder", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsWebOrder", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RemoteEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RemoteEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VendingMachineID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendingMachineID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PostingID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PostingID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebPricePaid", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebPricePaid", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[Preorders] SET [SaleEntityID] = @SaleEntityID, [OrderEntityID] = @"& _ 
                "OrderEntityID, [ProductID] = @ProductID, [Quantity] = @Quantity, [IsPosted] = @I"& _ 
                "sPosted, [InvoiceID] = @InvoiceID, [CreditInvoiceID] = @CreditInvoiceID, [QtyOrde"& _ 
                "red] = @QtyOrdered, [LineMessage] = @LineMessage, [HandheldLineID] = @HandheldLi"& _ 
                "neID, [CustomerSiteID] = @CustomerSiteID, [DateCreated] = @DateCreated, [DateUpda"& _ 
                "ted] = @DateUpdated, [UserUpdated] = @UserUpdated, [IsWebOrder] = @IsWebOrder, ["& _ 
                "RemoteEntityID] = @RemoteEntityID, [VendingMachineID] = @VendingMachineID, [Posti"& _ 
                "ngID] = @PostingID, [WebPricePaid] = @WebPricePaid WHERE (([LineID] = @Original_"& _ 
                "LineID) AND ([SaleEntityID] = @Original_SaleEntityID) AND ([OrderEntityID] = @Or"& _ 
                "iginal_OrderEntityID) AND ([ProductID] = @Original_ProductID) AND ([Quantity] = "& _ 
                "@Original_Quantity) AND ([IsPosted] = @Original_IsPosted) AND ([InvoiceID] = @Or"& _ 
                "iginal_InvoiceID) AND ([CreditInvoiceID] = @Original_CreditInvoiceID) AND ([QtyO"& _ 
                "rdered] = @Original_QtyOrdered) AND ([LineMessage] = @Original_LineMessage) AND ("& _ 
                "[HandheldLineID] = @Original_HandheldLineID) AND ([CustomerSiteID] = @Original_C"& _ 
                "ustomerSiteID) AND ([DateCreated] = @Original_DateCreated) AND ([DateUpdated] = "& _ 
                "@Original_DateUpdated) AND ([UserUpdated] = @Original_UserUpdated) AND ([IsWebOr"& _ 
                "der] = @Original_IsWebOrder) AND ([RemoteEntityID] = @Original_RemoteEntityID) AN"& _ 
                "D ([VendingMachineID] = @Original_VendingMachineID) AND ((@IsNull_PostingID = 1 A"& _ 
                "ND [PostingID] IS NULL) OR ([PostingID] = @Original_PostingID)) AND ((@IsNull_Web"& _ 
                "PricePaid = 1 AND [WebPricePaid] IS NULL) OR ([WebPricePaid] = @Original_WebPric"& _ 
                "ePaid)));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT LineID, SaleEntityID, OrderEntityID, ProductID, Qu"& _ 
                "antity, IsPosted, InvoiceID, CreditInvoiceID, QtyOrdered, LineMessage, HandheldLi"& _ 
                "neID, CustomerSiteID, DateCreated, DateUpdated, UserUpdated, IsWebOrder, RemoteEn"& _ 
                "tityID, VendingMachineID, PostingID, WebPricePaid FROM Preorders WHERE (LineID ="& _ 
                " @LineID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SaleEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SaleEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OrderEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OrderEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Quantity", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Quantity", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPosted", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPosted", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InvoiceID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CreditInvoiceID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditInvoiceID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtyOrdered", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyOrdered", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LineMessage", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LineMessage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HandheldLineID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HandheldLineID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerSiteID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerSiteID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateCreated", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateCreated", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateUpdated", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateUpdated", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserUpdated", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserUpdated", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsWebOrder", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsWebOrder", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RemoteEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RemoteEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VendingMachineID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendingMachineID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PostingID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PostingID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebPricePaid", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebPricePaid", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LineID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LineID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SaleEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SaleEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OrderEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OrderEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Quantity", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Quantity", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPosted", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPosted", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InvoiceID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CreditInvoiceID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditInvoiceID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QtyOrdered", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyOrdered", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LineMessage", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LineMessage", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HandheldLineID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HandheldLineID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CustomerSiteID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerSiteID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateCreated", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateCreated", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateUpdated", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateUpdated", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserUpdated", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserUpdated", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsWebOrder", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsWebOrder", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RemoteEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RemoteEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VendingMachineID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendingMachineID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_PostingID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PostingID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PostingID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PostingID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_WebPricePaid", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebPricePaid", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebPricePaid", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebPricePaid", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LineID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LineID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.clDatabase.My.MySettings.Default.PelnoLioDB5ConnectionString1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT LineID, SaleEntityID, OrderEntityID, ProductID, Quantity, IsPosted, Invoic"& _ 
                "eID, CreditInvoiceID, QtyOrdered, LineMessage, HandheldLineID, CustomerSiteID, D"& _ 
                "ateCreated, DateUpdated, UserUpdated, IsWebOrder, RemoteEntityID, VendingMachine"& _ 
                "ID, PostingID, WebPricePaid FROM dbo.Preorders"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsPreorders.PreordersDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As dsPreorders.PreordersDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsPreorders.PreordersDataTable = New dsPreorders.PreordersDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsPreorders.PreordersDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsPreorders) As Integer
            Return Me.Adapter.Update(dataSet, "Preorders")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete( _
                    ByVal Original_LineID As Integer,  _
                    ByVal Original_SaleEntityID As Integer,  _
                    ByVal Original_OrderEntityID As Integer,  _
                    ByVal Original_ProductID As Integer,  _
                    ByVal Original_Quantity As Integer,  _
                    ByVal Original_IsPosted As Boolean,  _
                    ByVal Original_InvoiceID As Integer,  _
                    ByVal Original_CreditInvoiceID As Integer,  _
                    ByVal Original_QtyOrdered As Integer,  _
                    ByVal Original_LineMessage As String,  _
                    ByVal Original_HandheldLineID As Integer,  _
                    ByVal Original_CustomerSiteID As Integer,  _
                    ByVal Original_DateCreated As Date,  _
                    ByVal Original_DateUpdated As Date,  _
                    ByVal Original_UserUpdated As Integer,  _
                    ByVal Original_IsWebOrder As Boolean,  _
                    ByVal Original_RemoteEntityID As Integer,  _
                    ByVal Original_VendingMachineID As Integer,  _
                    ByVal Original_PostingID As Global.System.Nullable(Of Integer),  _
                    ByVal Original_WebPricePaid As Global.System.Nullable(Of Integer)) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_LineID,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_SaleEntityID,Integer)
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_OrderEntityID,Integer)
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_ProductID,Integer)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_Quantity,Integer)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_IsPosted,Boolean)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_InvoiceID,Integer)
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_CreditInvoiceID,Integer)
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_QtyOrdered,Integer)
            If (Original_LineMessage Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_LineMessage")
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_LineMessage,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_HandheldLineID,Integer)
            Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_CustomerSiteID,Integer)
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_DateCreated,Date)
            Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_DateUpdated,Date)
            Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_UserUpdated,Integer)
            Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_IsWebOrder,Boolean)
            Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_RemoteEntityID,Integer)
            Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_VendingMachineID,Integer)
            If (Original_PostingID.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_PostingID.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (Original_WebPricePaid.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_WebPricePaid.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(21).Value = Global.System.DBNull.Value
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert( _
                    ByVal SaleEntityID As Integer,  _
                    ByVal OrderEntityID As Integer,  _
                    ByVal ProductID As Integer,  _
                    ByVal Quantity As Integer,  _
                    ByVal IsPosted As Boolean,  _
                    ByVal InvoiceID As Integer,  _
                    ByVal CreditInvoiceID As Integer,  _
                    ByVal QtyOrdered As Integer,  _
                    ByVal LineMessage As String,  _
                    ByVal HandheldLineID As Integer,  _
                    ByVal CustomerSiteID As Integer,  _
                    ByVal DateCreated As Date,  _
                    ByVal DateUpdated As Date,  _
                    ByVal UserUpdated As Integer,  _
                    ByVal IsWebOrder As Boolean,  _
                    ByVal RemoteEntityID As Integer,  _
                    ByVal VendingMachineID As Integer,  _
                    ByVal PostingID As Global.System.Nullable(Of Integer),  _
                    ByVal WebPricePaid As Global.System.Nullable(Of Integer)) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(SaleEntityID,Integer)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(OrderEntityID,Integer)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(ProductID,Integer)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(Quantity,Integer)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(IsPosted,Boolean)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(InvoiceID,Integer)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(CreditInvoiceID,Integer)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(QtyOrdered,Integer)
            If (LineMessage Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LineMessage")
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(LineMessage,String)
            End If
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(HandheldLineID,Integer)
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(CustomerSiteID,Integer)
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(DateCreated,Date)
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(DateUpdated,Date)
            Me.Adapter.InsertCommand.Parameters(13).Value = CType(UserUpdated,Integer)
            Me.Adapter.InsertCommand.Parameters(14).Value = CType(IsWebOrder,Boolean)
            Me.Adapter.InsertCommand.Parameters(15).Value = CType(RemoteEntityID,Integer)
            Me.Adapter.InsertCommand.Parameters(16).Value = CType(VendingMachineID,Integer)
            If (PostingID.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(PostingID.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (WebPricePaid.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(WebPricePaid.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update( _
                    ByVal SaleEntityID As Integer,  _
                    ByVal OrderEntityID As Integer,  _
                    ByVal ProductID As Integer,  _
                    ByVal Quantity As Integer,  _
                    ByVal IsPosted As Boolean,  _
                    ByVal InvoiceID As Integer,  _
                    ByVal CreditInvoiceID As Integer,  _
                    ByVal QtyOrdered As Integer,  _
                    ByVal LineMessage As String,  _
                    ByVal HandheldLineID As Integer,  _
                    ByVal CustomerSiteID As Integer,  _
                    ByVal DateCreated As Date,  _
                    ByVal DateUpdated As Date,  _
                    ByVal UserUpdated As Integer,  _
                    ByVal IsWebOrder As Boolean,  _
                    ByVal RemoteEntityID As Integer,  _
                    ByVal VendingMachineID As Integer,  _
                    ByVal PostingID As Global.System.Nullable(Of Integer),  _
                    ByVal WebPricePaid As Global.System.Nullable(Of Integer),  _
                    ByVal Original_LineID As Integer,  _
                    ByVal Original_SaleEntityID As Integer,  _
                    ByVal Original_OrderEntityID As Integer,  _
                    ByVal Original_ProductID As Integer,  _
                    ByVal Original_Quantity As Integer,  _
                    ByVal Original_IsPosted As Boolean,  _
                    ByVal Original_InvoiceID As Integer,  _
                    ByVal Original_CreditInvoiceID As Integer,  _
                    ByVal Original_QtyOrdered As Integer,  _
                    ByVal Original_LineMessage As String,  _
                    ByVal Original_HandheldLineID As Integer,  _
                    ByVal Original_CustomerSiteID As Integer,  _
                    ByVal Original_DateCreated As Date,  _
                    ByVal Original_DateUpdated As Date,  _
                    ByVal Original_UserUpdated As Integer,  _
                    ByVal Original_IsWebOrder As Boolean,  _
                    ByVal Original_RemoteEntityID As Integer,  _
                    ByVal Original_VendingMachineID As Integer,  _
                    ByVal Original_PostingID As Global.System.Nullable(Of Integer),  _
                    ByVal Original_WebPricePaid As Global.System.Nullable(Of Integer),  _
                    ByVal LineID As Integer) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(SaleEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(OrderEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(ProductID,Integer)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Quantity,Integer)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(IsPosted,Boolean)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(InvoiceID,Integer)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(CreditInvoiceID,Integer)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(QtyOrdered,Integer)
            If (LineMessage Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LineMessage")
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(LineMessage,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(HandheldLineID,Integer)
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(CustomerSiteID,Integer)
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(DateCreated,Date)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(DateUpdated,Date)
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(UserUpdated,Integer)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(IsWebOrder,Boolean)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(RemoteEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(VendingMachineID,Integer)
            If (PostingID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(PostingID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (WebPricePaid.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(WebPricePaid.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_LineID,Integer)
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_SaleEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_OrderEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_ProductID,Integer)
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Original_Quantity,Integer)
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_IsPosted,Boolean)
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Original_InvoiceID,Integer)
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_CreditInvoiceID,Integer)
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Original_QtyOrdered,Integer)
            If (Original_LineMessage Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_LineMessage")
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Original_LineMessage,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Original_HandheldLineID,Integer)
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_CustomerSiteID,Integer)
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Original_DateCreated,Date)
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Original_DateUpdated,Date)
            Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Original_UserUpdated,Integer)
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_IsWebOrder,Boolean)
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_RemoteEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_VendingMachineID,Integer)
            If (Original_PostingID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Original_PostingID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (Original_WebPricePaid.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Original_WebPricePaid.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(41).Value = CType(LineID,Integer)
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update( _
                    ByVal SaleEntityID As Integer,  _
                    ByVal OrderEntityID As Integer,  _
                    ByVal ProductID As Integer,  _
                    ByVal Quantity As Integer,  _
                    ByVal IsPosted As Boolean,  _
                    ByVal InvoiceID As Integer,  _
                    ByVal CreditInvoiceID As Integer,  _
                    ByVal QtyOrdered As Integer,  _
                    ByVal LineMessage As String,  _
                    ByVal HandheldLineID As Integer,  _
                    ByVal CustomerSiteID As Integer,  _
                    ByVal DateCreated As Date,  _
                    ByVal DateUpdated As Date,  _
                    ByVal UserUpdated As Integer,  _
                    ByVal IsWebOrder As Boolean,  _
                    ByVal RemoteEntityID As Integer,  _
                    ByVal VendingMachineID As Integer,  _
                    ByVal PostingID As Global.System.Nullable(Of Integer),  _
                    ByVal WebPricePaid As Global.System.Nullable(Of Integer),  _
                    ByVal Original_LineID As Integer,  _
                    ByVal Original_SaleEntityID As Integer,  _
                    ByVal Original_OrderEntityID As Integer,  _
                    ByVal Original_ProductID As Integer,  _
                    ByVal Original_Quantity As Integer,  _
                    ByVal Original_IsPosted As Boolean,  _
                    ByVal Original_InvoiceID As Integer,  _
                    ByVal Original_CreditInvoiceID As Integer,  _
                    ByVal Original_QtyOrdered As Integer,  _
                    ByVal Original_LineMessage As String,  _
                    ByVal Original_HandheldLineID As Integer,  _
                    ByVal Original_CustomerSiteID As Integer,  _
                    ByVal Original_DateCreated As Date,  _
                    ByVal Original_DateUpdated As Date,  _
                    ByVal Original_UserUpdated As Integer,  _
                    ByVal Original_IsWebOrder As Boolean,  _
                    ByVal Original_RemoteEntityID As Integer,  _
                    ByVal Original_VendingMachineID As Integer,  _
                    ByVal Original_PostingID As Global.System.Nullable(Of Integer),  _
                    ByVal Original_WebPricePaid As Global.System.Nullable(Of Integer)) As Integer
            Return Me.Update(SaleEntityID, OrderEntityID, ProductID, Quantity, IsPosted, InvoiceID, CreditInvoiceID, QtyOrdered, LineMessage, HandheldLineID, CustomerSiteID, DateCreated, DateUpdated, UserUpdated, IsWebOrder, RemoteEntityID, VendingMachineID, PostingID, WebPricePaid, Original_LineID, Original_SaleEntityID, Original_OrderEntityID, Original_ProductID, Original_Quantity, Original_IsPosted, Original_InvoiceID, Original_CreditInvoiceID, Original_QtyOrdered, Original_LineMessage, Original_HandheldLineID, Original_CustomerSiteID, Original_DateCreated, Original_DateUpdated, Original_UserUpdated, Original_IsWebOrder, Original_RemoteEntityID, Original_VendingMachineID, Original_PostingID, Original_WebPricePaid, Original_LineID)
        End Function
    End Class
    
End Namespace
