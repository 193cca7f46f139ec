Option Strict Off
Option Explicit On

Namespace dsInvoicesTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class InvoicesTableAdapter
        Inherits Global.System.ComponentModel.Component
        Implements ITableAdapter
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        Public ReadOnly Property DataAdapter() As Global.System.Data.SqlClient.SqlDataAdapter Implements ITableAdapter.DataAdapter
            Get
                Dim selectAdapter As Global.System.Data.SqlClient.SqlDataAdapter = Me.Adapter
                If (selectAdapter.SelectCommand Is Nothing) Then
                    selectAdapter.SelectCommand = Me.CommandCollection(0)
                End If
                Return selectAdapter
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
            tableMapping.DataSetTable = "Invoices"
            tableMapping.ColumnMappings.Add("InvoiceID", "InvoiceID")
            tableMapping.ColumnMappings.Add("SaleEntityID", "SaleEntityID")
            tableMapping.ColumnMappings.Add("DateFinalized", "DateFinalized")
            tableMapping.ColumnMappings.Add("IsFinalized", "IsFinalized")
            tableMapping.ColumnMappings.Add("SubTotalAmount", "SubTotalAmount")
            tableMapping.ColumnMappings.Add("TaxAmount", "TaxAmount")
            tableMapping.ColumnMappings.Add("TotalAmount", "TotalAmount")
            tableMapping.ColumnMappings.Add("Reference", "Reference")
            tableMapping.ColumnMappings.Add("CheckID", "CheckID")
            tableMapping.ColumnMappings.Add("IsPaid", "IsPaid")
            tableMapping.ColumnMappings.Add("DatePaid", "DatePaid")
            tableMapping.ColumnMappings.Add("Comment", "Comment")
            tableMapping.ColumnMappings.Add("IsCredit", "IsCredit")
            tableMapping.ColumnMappings.Add("IsOnsite", "IsOnsite")
            tableMapping.ColumnMappings.Add("IsIndigent", "IsIndigent")
            tableMapping.ColumnMappings.Add("IsHandheld", "IsHandheld")
            tableMapping.ColumnMappings.Add("BankAccountID", "BankAccountID")
            tableMapping.ColumnMappings.Add("CustomerSiteID", "CustomerSiteID")
            tableMapping.ColumnMappings.Add("CommissionPercent", "CommissionPercent")
            tableMapping.ColumnMappings.Add("TaxAmount2", "TaxAmount2")
            tableMapping.ColumnMappings.Add("TaxAmount3", "TaxAmount3")
            tableMapping.ColumnMappings.Add("TaxAmount4", "TaxAmount4")
            tableMapping.ColumnMappings.Add("RestrictionID", "RestrictionID")
            tableMapping.ColumnMappings.Add("IsCollect", "IsCollect")
            tableMapping.ColumnMappings.Add("GUID", "GUID")
            tableMapping.ColumnMappings.Add("PostingID", "PostingID")
            tableMapping.ColumnMappings.Add("IsVending", "IsVending")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM Invoices"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "WHERE        (InvoiceID = @Original_InvoiceID) AND (SaleEntityID = @Original_SaleEntityID) AND (DateFinalized = @Original_DateFinalized) AND (IsFinalized = @Original_IsFinalized) AND (SubTotalAmount = @Original_SubTotalAmount) "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                         AND (TaxAmount = @Original_TaxAmount) AND (TotalAmount = @Original_TotalAmount) AND (Reference = @Original_Reference) AND (CheckID = @Original_CheckID) AND (IsPaid = @Original_IsPaid) AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                         (DatePaid = @Original_DatePaid) AND (Comment = @Original_Comment) AND (IsCredit = @Original_IsCredit) AND (IsOnsite = @Original_IsOnsite) AND (IsIndigent = @Original_IsIndigent) AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                         (IsHandheld = @Original_IsHandheld) AND (BankAccountID = @Original_BankAccountID) AND (CustomerSiteID = @Original_CustomerSiteID) AND (CommissionPercent = @Original_CommissionPercent) AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                         (TaxAmount2 = @Original_TaxAmount2) AND (TaxAmount3 = @Original_TaxAmount3) AND (TaxAmount4 = @Original_TaxAmount4) AND (RestrictionID = @Original_RestrictionID) AND (IsCollect = @Original_IsCollect) AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                         (GUID = @Original_GUID) AND (PostingID = @Original_PostingID) AND (IsVending IS NULL) AND (@IsNull_IsVending = 1) OR"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                         (InvoiceID = @Original_InvoiceID) AND (SaleEntityID = @Original_SaleEntityID) AND (DateFinalized = @Original_DateFinalized) AND (IsFinalized = @Original_IsFinalized) AND (SubTotalAmount = @Original_SubTotalAmount) "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                         AND (TaxAmount = @Original_TaxAmount) AND (TotalAmount = @Original_TotalAmount) AND (Reference = @Original_Reference) AND (CheckID = @Original_CheckID) AND (IsPaid = @Original_IsPaid) AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                         (DatePaid = @Original_DatePaid) AND (Comment = @Original_Comment) AND (IsCredit = @Original_IsCredit) AND (IsOnsite = @Original_IsOnsite) AND (IsIndigent = @Original_IsIndigent) AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                         (IsHandheld = @Original_IsHandheld) AND (BankAccountID = @Original_BankAccountID) AND (CustomerSiteID = @Original_CustomerSiteID) AND (CommissionPercent = @Original_CommissionPercent) AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                         (TaxAmount2 = @Original_TaxAmount2) AND (TaxAmount3 = @Original_TaxAmount3) AND (TaxAmount4 = @Original_TaxAmount4) AND (RestrictionID = @Original_RestrictionID) AND (IsCollect = @Original_IsCollect) AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                         (GUID = @Original_GUID) AND (PostingID = @Original_PostingID) AND (IsVending = @Original_IsVending)"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InvoiceID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SaleEntityID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "SaleEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateFinalized", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "DateFinalized", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsFinalized", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsFinalized", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SubTotalAmount", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "SubTotalAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmount", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TotalAmount", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TotalAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Reference", Global.System.Data.SqlDbType.[Char], 30, Global.System.Data.ParameterDirection.Input, 0, 0, "Reference", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CheckID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CheckID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPaid", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaid", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DatePaid", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "DatePaid", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Comment", Global.System.Data.SqlDbType.VarChar, 2000, Global.System.Data.ParameterDirection.Input, 0, 0, "Comment", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsCredit", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsCredit", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsOnsite", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsOnsite", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsIndigent", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsIndigent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsHandheld", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsHandheld", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BankAccountID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CustomerSiteID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerSiteID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CommissionPercent", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CommissionPercent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmount2", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmount3", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmount4", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount4", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RestrictionID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "RestrictionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsCollect", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsCollect", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GUID", Global.System.Data.SqlDbType.[Char], 36, Global.System.Data.ParameterDirection.Input, 0, 0, "GUID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PostingID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "PostingID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_IsVending", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsVending", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsVending", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsVending", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[Invoices] ([SaleEntityID], [DateFinalized], [IsFinalized], [SubTotalAmount], [TaxAmount], [TotalAmount], [Reference], [CheckID], [IsPaid], [DatePaid], [Comment], [IsCredit], [IsOnsite], [IsIndigent], [IsHandheld], [BankAccountID], [CustomerSiteID], [CommissionPercent], [TaxAmount2], [TaxAmount3], [TaxAmount4], [RestrictionID], [IsCollect], [GUID], [PostingID], [IsVending]) "& _ 
                "VALUES (@SaleEntityID, @DateFinalized, @IsFinalized, @SubTotalAmount, @TaxAmount, @TotalAmount, @Reference, @CheckID, @IsPaid, @DatePaid, @Comment, @IsCredit, @IsOnsite, @IsIndigent, @IsHandheld, @BankAccountID, @CustomerSiteID, @CommissionPercent, @TaxAmount2, @TaxAmount3, @TaxAmount4, @RestrictionID, @IsCollect, @GUID, @PostingID, @IsVending);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "SELECT InvoiceID, SaleEntityID, DateFinalized, IsFinalized, SubTotalAmount, TaxAmount, TotalAmount, Reference, CheckID, IsPaid, DatePaid, Comment, IsCredit, IsOnsite, IsIndigent, IsHandheld, BankAccountID, CustomerSiteID, CommissionPercent, TaxAmount2, TaxAmount3, TaxAmount4, RestrictionID, IsCollect, GUID, PostingID, IsVending FROM Invoices WHERE (InvoiceID = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SaleEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SaleEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateFinalized", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateFinalized", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsFinalized", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsFinalized", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SubTotalAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SubTotalAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TotalAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TotalAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Reference", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Reference", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CheckID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CheckID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPaid", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaid", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DatePaid", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DatePaid", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Comment", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Comment", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsCredit", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsCredit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsOnsite", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsOnsite", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsIndigent", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsIndigent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsHandheld", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsHandheld", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerSiteID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerSiteID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CommissionPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CommissionPercent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmount2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmount3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmount4", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RestrictionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RestrictionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsCollect", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsCollect", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GUID", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GUID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PostingID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PostingID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsVending", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsVending", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE       Invoices"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "SET                SaleEntityID = @SaleEntityID, DateFinalized = @DateFinalized, IsFinalized = @IsFinalized, SubTotalAmount = @SubTotalAmount, TaxAmount = @TaxAmount, TotalAmount = @TotalAmount, Reference = @Reference, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                         CheckID = @CheckID, IsPaid = @IsPaid, DatePaid = @DatePaid, Comment = @Comment, IsCredit = @IsCredit, IsOnsite = @IsOnsite, IsIndigent = @IsIndigent, IsHandheld = @IsHandheld, BankAccountID = @BankAccountID, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                         CustomerSiteID = @CustomerSiteID, CommissionPercent = @CommissionPercent, TaxAmount2 = @TaxAmount2, TaxAmount3 = @TaxAmount3, TaxAmount4 = @TaxAmount4, RestrictionID = @RestrictionID, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                         IsCollect = @IsCollect, GUID = @GUID, PostingID = @PostingID, IsVending = @IsVending"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "WHERE        (InvoiceID = @Original_InvoiceID) AND (SaleEntityID = @Original_SaleEntityID) AND (DateFinalized = @Original_DateFinalized) AND (IsFinalized = @Original_IsFinalized) AND (SubTotalAmount = @Original_SubTotalAmount) "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                         AND (TaxAmount = @Original_TaxAmount) AND (TotalAmount = @Original_TotalAmount) AND (Reference = @Original_Reference) AND (CheckID = @Original_CheckID) AND (IsPaid = @Original_IsPaid) AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                         (DatePaid = @Original_DatePaid) AND (Comment = @Original_Comment) AND (IsCredit = @Original_IsCredit) AND (IsOnsite = @Original_IsOnsite) AND (IsIndigent = @Original_IsIndigent) AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                         (IsHandheld = @Original_IsHandheld) AND (BankAccountID = @Original_BankAccountID) AND (CustomerSiteID = @Original_CustomerSiteID) AND (CommissionPercent = @Original_CommissionPercent) AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                         (TaxAmount2 = @Original_TaxAmount2) AND (TaxAmount3 = @Original_TaxAmount3) AND (TaxAmount4 = @Original_TaxAmount4) AND (RestrictionID = @Original_RestrictionID) AND (IsCollect = @Original_IsCollect) AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                         (GUID = @Original_GUID) AND (PostingID = @Original_PostingID) AND (IsVending IS NULL) AND (@IsNull_IsVending = 1) OR"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                         (InvoiceID = @Original_InvoiceID) AND (SaleEntityID = @Original_SaleEntityID) AND (DateFinalized = @Original_DateFinalized) AND (IsFinalized = @Original_IsFinalized) AND (SubTotalAmount = @Original_SubTotalAmount) "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                         AND (TaxAmount = @Original_TaxAmount) AND (TotalAmount = @Original_TotalAmount) AND (Reference = @Original_Reference) AND (CheckID = @Original_CheckID) AND (IsPaid = @Original_IsPaid) AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                         (DatePaid = @Original_DatePaid) AND (Comment = @Original_Comment) AND (IsCredit = @Original_IsCredit) AND (IsOnsite = @Original_IsOnsite) AND (IsIndigent = @Original_IsIndigent) AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                         (IsHandheld = @Original_IsHandheld) AND (BankAccountID = @Original_BankAccountID) AND (CustomerSiteID = @Original_CustomerSiteID) AND (CommissionPercent = @Original_CommissionPercent) AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                         (TaxAmount2 = @Original_TaxAmount2) AND (TaxAmount3 = @Original_TaxAmount3) AND (TaxAmount4 = @Original_TaxAmount4) AND (RestrictionID = @Original_RestrictionID) AND (IsCollect = @Original_IsCollect) AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                         (GUID = @Original_GUID) AND (PostingID = @Original_PostingID) AND (IsVending = @Original_IsVending); "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "SELECT InvoiceID, SaleEntityID, DateFinalized, IsFinalized, SubTotalAmount, TaxAmount, TotalAmount, Reference, CheckID, IsPaid, DatePaid, Comment, IsCredit, IsOnsite, IsIndigent, IsHandheld, BankAccountID, CustomerSiteID, CommissionPercent, TaxAmount2, TaxAmount3, TaxAmount4, RestrictionID, IsCollect, GUID, PostingID, IsVending FROM Invoices WHERE (InvoiceID = @InvoiceID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SaleEntityID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "SaleEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateFinalized", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "DateFinalized", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsFinalized", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsFinalized", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SubTotalAmount", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "SubTotalAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmount", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TotalAmount", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TotalAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Reference", Global.System.Data.SqlDbType.[Char], 30, Global.System.Data.ParameterDirection.Input, 0, 0, "Reference", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CheckID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CheckID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPaid", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaid", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DatePaid", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "DatePaid", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Comment", Global.System.Data.SqlDbType.VarChar, 2000, Global.System.Data.ParameterDirection.Input, 0, 0, "Comment", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsCredit", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsCredit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsOnsite", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsOnsite", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsIndigent", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsIndigent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsHandheld", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsHandheld", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankAccountID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerSiteID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerSiteID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CommissionPercent", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CommissionPercent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmount2", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmount3", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmount4", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RestrictionID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "RestrictionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsCollect", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsCollect", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GUID", Global.System.Data.SqlDbType.[Char], 36, Global.System.Data.ParameterDirection.Input, 0, 0, "GUID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PostingID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "PostingID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsVending", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsVending", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InvoiceID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SaleEntityID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "SaleEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateFinalized", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "DateFinalized", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsFinalized", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsFinalized", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SubTotalAmount", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "SubTotalAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmount", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TotalAmount", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TotalAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Reference", Global.System.Data.SqlDbType.[Char], 30, Global.System.Data.ParameterDirection.Input, 0, 0, "Reference", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CheckID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CheckID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPaid", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaid", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DatePaid", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "DatePaid", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Comment", Global.System.Data.SqlDbType.VarChar, 2000, Global.System.Data.ParameterDirection.Input, 0, 0, "Comment", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsCredit", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsCredit", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsOnsite", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsOnsite", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsIndigent", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsIndigent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsHandheld", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsHandheld", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BankAccountID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CustomerSiteID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerSiteID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CommissionPercent", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CommissionPercent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmount2", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmount3", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmount4", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount4", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RestrictionID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "RestrictionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsCollect", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsCollect", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GUID", Global.System.Data.SqlDbType.[Char], 36, Global.System.Data.ParameterDirection.Input, 0, 0, "GUID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PostingID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "PostingID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_IsVending", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsVending", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsVending", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsVending", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InvoiceID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.Settings.PelnoLioDB48ConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT InvoiceID, SaleEntityID, DateFinalized, IsFinalized, SubTotalAmount, TaxAmount, TotalAmount, Reference, CheckID, IsPaid, DatePaid, Comment, IsCredit, IsOnsite, IsIndigent, IsHandheld, BankAccountID, CustomerSiteID, CommissionPercent, "& _ 
                "TaxAmount2, TaxAmount3, TaxAmount4, RestrictionID, IsCollect, GUID, PostingID, IsVending FROM dbo.Invoices"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsInvoices.InvoicesDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As dsInvoices.InvoicesDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsInvoices.InvoicesDataTable = New dsInvoices.InvoicesDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsInvoices.InvoicesDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsInvoices) As Integer
            Return Me.Adapter.Update(dataSet, "Invoices")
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
        Public Overloads Overridable Function Delete(ByVal Original_InvoiceID As Integer, ByVal Original_SaleEntityID As Integer, ByVal Original_DateFinalized As Date, ByVal Original_IsFinalized As Boolean, ByVal Original_SubTotalAmount As Integer, ByVal Original_TaxAmount As Integer, ByVal Original_TotalAmount As Integer, ByVal Original_Reference As String, ByVal Original_CheckID As Integer, ByVal Original_IsPaid As Boolean, ByVal Original_DatePaid As Date, ByVal Original_Comment As String, ByVal Original_IsCredit As Boolean, ByVal Original_IsOnsite As Boolean, ByVal Original_IsIndigent As Boolean, ByVal Original_IsHandheld As Boolean, ByVal Original_BankAccountID As Integer, ByVal Original_CustomerSiteID As Integer, ByVal Original_CommissionPercent As Integer, ByVal Original_TaxAmount2 As Integer, ByVal Original_TaxAmount3 As Integer, ByVal Original_TaxAmount4 As Integer, ByVal Original_RestrictionID As Integer, ByVal Original_IsCollect As Boolean, ByVal Original_GUID As String, ByVal Original_PostingID As Integer, ByVal Original_IsVending As Boolean) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_InvoiceID,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_SaleEntityID,Integer)
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_DateFinalized,Date)
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_IsFinalized,Boolean)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_SubTotalAmount,Integer)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_TaxAmount,Integer)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_TotalAmount,Integer)
            If (Original_Reference Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Reference")
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_Reference,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_CheckID,Integer)
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_IsPaid,Boolean)
            Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_DatePaid,Date)
            If (Original_Comment Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Comment")
            Else
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_Comment,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_IsCredit,Boolean)
            Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_IsOnsite,Boolean)
            Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_IsIndigent,Boolean)
            Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_IsHandheld,Boolean)
            Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_BankAccountID,Integer)
            Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_CustomerSiteID,Integer)
            Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_CommissionPercent,Integer)
            Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_TaxAmount2,Integer)
            Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_TaxAmount3,Integer)
            Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_TaxAmount4,Integer)
            Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_RestrictionID,Integer)
            Me.Adapter.DeleteCommand.Parameters(23).Value = CType(Original_IsCollect,Boolean)
            If (Original_GUID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_GUID")
            Else
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_GUID,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(25).Value = CType(Original_PostingID,Integer)
            Me.Adapter.DeleteCommand.Parameters(26).Value = CType(0,Object)
            Me.Adapter.DeleteCommand.Parameters(27).Value = CType(Original_IsVending,Boolean)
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
        Public Overloads Overridable Function Insert(ByVal SaleEntityID As Integer, ByVal DateFinalized As Date, ByVal IsFinalized As Boolean, ByVal SubTotalAmount As Integer, ByVal TaxAmount As Integer, ByVal TotalAmount As Integer, ByVal Reference As String, ByVal CheckID As Integer, ByVal IsPaid As Boolean, ByVal DatePaid As Date, ByVal Comment As String, ByVal IsCredit As Boolean, ByVal IsOnsite As Boolean, ByVal IsIndigent As Boolean, ByVal IsHandheld As Boolean, ByVal BankAccountID As Integer, ByVal CustomerSiteID As Integer, ByVal CommissionPercent As Integer, ByVal TaxAmount2 As Integer, ByVal TaxAmount3 As Integer, ByVal TaxAmount4 As Integer, ByVal RestrictionID As Integer, ByVal IsCollect As Boolean, ByVal GUID As String, ByVal PostingID As Integer, ByVal IsVending As Global.System.Nullable(Of Boolean)) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(SaleEntityID,Integer)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(DateFinalized,Date)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(IsFinalized,Boolean)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(SubTotalAmount,Integer)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(TaxAmount,Integer)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(TotalAmount,Integer)
            If (Reference Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Reference")
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(Reference,String)
            End If
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(CheckID,Integer)
            Me.Adapter.InsertCommand.Parameters(8).Value = CType(IsPaid,Boolean)
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(DatePaid,Date)
            If (Comment Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Comment")
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(Comment,String)
            End If
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(IsCredit,Boolean)
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(IsOnsite,Boolean)
            Me.Adapter.InsertCommand.Parameters(13).Value = CType(IsIndigent,Boolean)
            Me.Adapter.InsertCommand.Parameters(14).Value = CType(IsHandheld,Boolean)
            Me.Adapter.InsertCommand.Parameters(15).Value = CType(BankAccountID,Integer)
            Me.Adapter.InsertCommand.Parameters(16).Value = CType(CustomerSiteID,Integer)
            Me.Adapter.InsertCommand.Parameters(17).Value = CType(CommissionPercent,Integer)
            Me.Adapter.InsertCommand.Parameters(18).Value = CType(TaxAmount2,Integer)
            Me.Adapter.InsertCommand.Parameters(19).Value = CType(TaxAmount3,Integer)
            Me.Adapter.InsertCommand.Parameters(20).Value = CType(TaxAmount4,Integer)
            Me.Adapter.InsertCommand.Parameters(21).Value = CType(RestrictionID,Integer)
            Me.Adapter.InsertCommand.Parameters(22).Value = CType(IsCollect,Boolean)
            If (GUID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("GUID")
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(GUID,String)
            End If
            Me.Adapter.InsertCommand.Parameters(24).Value = CType(PostingID,Integer)
            If (IsVending.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(IsVending.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function Update(ByVal SaleEntityID As Integer, ByVal DateFinalized As Date, ByVal IsFinalized As Boolean, ByVal SubTotalAmount As Integer, ByVal TaxAmount As Integer, ByVal TotalAmount As Integer, ByVal Reference As String, ByVal CheckID As Integer, ByVal IsPaid As Boolean, ByVal DatePaid As Date, ByVal Comment As String, ByVal IsCredit As Boolean, ByVal IsOnsite As Boolean, ByVal IsIndigent As Boolean, ByVal IsHandheld As Boolean, ByVal BankAccountID As Integer, ByVal CustomerSiteID As Integer, ByVal CommissionPercent As Integer, ByVal TaxAmount2 As Integer, ByVal TaxAmount3 As Integer, ByVal TaxAmount4 As Integer, ByVal RestrictionID As Integer, ByVal IsCollect As Boolean, ByVal GUID As String, ByVal PostingID As Integer, ByVal IsVending As Boolean, ByVal Original_InvoiceID As Integer, ByVal Original_SaleEntityID As Integer, ByVal Original_DateFinalized As Date, ByVal Original_IsFinalized As Boolean, ByVal Original_SubTotalAmount As Integer, ByVal Original_TaxAmount As Integer, ByVal Original_TotalAmount As Integer, ByVal Original_Reference As String, ByVal Original_CheckID As Integer, ByVal Original_IsPaid As Boolean, ByVal Original_DatePaid As Date, ByVal Original_Comment As String, ByVal Original_IsCredit As Boolean, ByVal Original_IsOnsite As Boolean, ByVal Original_IsIndigent As Boolean, ByVal Original_IsHandheld As Boolean, ByVal Original_BankAccountID As Integer, ByVal Original_CustomerSiteID As Integer, ByVal Original_CommissionPercent As Integer, ByVal Original_TaxAmount2 As Integer, ByVal Original_TaxAmount3 As Integer, ByVal Original_TaxAmount4 As Integer, ByVal Original_RestrictionID As Integer, ByVal Original_IsCollect As Boolean, ByVal Original_GUID As String, ByVal Original_PostingID As Integer, ByVal Original_IsVending As Boolean, ByVal InvoiceID As Integer) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(SaleEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(DateFinalized,Date)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(IsFinalized,Boolean)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(SubTotalAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(TaxAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(TotalAmount,Integer)
            If (Reference Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Reference")
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Reference,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(CheckID,Integer)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(IsPaid,Boolean)
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(DatePaid,Date)
            If (Comment Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Comment")
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Comment,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(IsCredit,Boolean)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(IsOnsite,Boolean)
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(IsIndigent,Boolean)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(IsHandheld,Boolean)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(BankAccountID,Integer)
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(CustomerSiteID,Integer)
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(CommissionPercent,Integer)
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(TaxAmount2,Integer)
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(TaxAmount3,Integer)
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(TaxAmount4,Integer)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(RestrictionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(IsCollect,Boolean)
            If (GUID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("GUID")
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(GUID,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(PostingID,Integer)
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(IsVending,Boolean)
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_InvoiceID,Integer)
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Original_SaleEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Original_DateFinalized,Date)
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Original_IsFinalized,Boolean)
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_SubTotalAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Original_TaxAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Original_TotalAmount,Integer)
            If (Original_Reference Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Reference")
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Original_Reference,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_CheckID,Integer)
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_IsPaid,Boolean)
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_DatePaid,Date)
            If (Original_Comment Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Comment")
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(Original_Comment,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Original_IsCredit,Boolean)
            Me.Adapter.UpdateCommand.Parameters(39).Value = CType(Original_IsOnsite,Boolean)
            Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Original_IsIndigent,Boolean)
            Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Original_IsHandheld,Boolean)
            Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Original_BankAccountID,Integer)
            Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Original_CustomerSiteID,Integer)
            Me.Adapter.UpdateCommand.Parameters(44).Value = CType(Original_CommissionPercent,Integer)
            Me.Adapter.UpdateCommand.Parameters(45).Value = CType(Original_TaxAmount2,Integer)
            Me.Adapter.UpdateCommand.Parameters(46).Value = CType(Original_TaxAmount3,Integer)
            Me.Adapter.UpdateCommand.Parameters(47).Value = CType(Original_TaxAmount4,Integer)
            Me.Adapter.UpdateCommand.Parameters(48).Value = CType(Original_RestrictionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(49).Value = CType(Original_IsCollect,Boolean)
            If (Original_GUID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_GUID")
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(Original_GUID,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(51).Value = CType(Original_PostingID,Integer)
            Me.Adapter.UpdateCommand.Parameters(52).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(53).Value = CType(Original_IsVending,Boolean)
            Me.Adapter.UpdateCommand.Parameters(54).Value = CType(InvoiceID,Integer)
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
