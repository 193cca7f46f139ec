' Reads and writes the InvoiceDetails table for the typed dsInvoiceDetails data set through one
' SqlDataAdapter per instance. Connection, Adapter and CommandCollection each build themselves on
' first read, and both builders read Connection, so whichever is touched first also creates the
' connection from settings. Fill and GetData run the single unfiltered SELECT. The table, data set
' and row Update overloads hand changed rows to the adapter's insert, update and delete commands.
' Delete, Insert and the long Update overload load those same commands by parameter index and run
' them directly, opening the shared connection only when it is closed.
Namespace dsInvoiceDetailsTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Partial Public Class InvoiceDetailsTableAdapter
        Inherits Global.System.ComponentModel.Component
        Implements ITableAdapter
        
        ''' <summary>
        ''' Created on first use through Adapter, along with the table mapping and the insert,
        ''' update and delete commands. The code in this class reads it through Adapter rather than
        ''' this field, so that setup has always run first.
        ''' </summary>
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        ''' <summary>
        ''' Null until Connection is first read. That read builds a connection from application
        ''' settings. A connection assigned by a caller replaces it and is passed on to every
        ''' command.
        ''' </summary>
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        ''' <summary>
        ''' Stays null unless a caller assigns one. This class never begins, commits or rolls back a
        ''' transaction, so the caller that supplied it decides the outcome.
        ''' </summary>
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        ''' <summary>
        ''' Holds a single command: the unfiltered select at index 0. Fill, GetData and DataAdapter
        ''' all use it.
        ''' </summary>
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        ''' <summary>
        ''' The constructor sets this to True, so by default Fill replaces the table's rows instead
        ''' of adding to them.
        ''' </summary>
        Private _clearBeforeFill As Boolean
        
        ''' <summary>
        ''' This is exposed through ITableAdapter for code that drives the SqlDataAdapter directly.
        ''' Otherwise only Fill and GetData set the select command, and an adapter with no
        ''' SelectCommand cannot fill.
        ''' </summary>
        Public ReadOnly Property DataAdapter() As Global.System.Data.SqlClient.SqlDataAdapter Implements ITableAdapter.DataAdapter
            Get
                ' Reading Adapter runs InitAdapter the first time, so the mapping and all three
                ' write commands exist before the check below looks at SelectCommand.
                Dim sqlAdapter As Global.System.Data.SqlClient.SqlDataAdapter = Me.Adapter
                ' A select command already in place is kept. That may be one left by Fill or
                ' GetData, or one a caller put on the returned adapter. So only a fresh adapter
                ' gets the default here.
                If (sqlAdapter.SelectCommand Is Nothing) Then
                    ' Reading CommandCollection builds the array on first use, and its single
                    ' command picks up whatever Connection holds at that moment.
                    sqlAdapter.SelectCommand = Me.CommandCollection(0)
                End If
                ' The caller receives the shared adapter, not a copy of it. Changes made to its
                ' commands therefore also change what Fill, GetData and every Update overload of
                ' this instance do.
                Return sqlAdapter
            End Get
        End Property
        
        ''' <summary>
        ''' These explicit interface members forward to the Friend properties. A connection or
        ''' transaction set through the interface is therefore spread to every command in the same
        ''' way.
        ''' </summary>
        Private Property ITableAdapter_Connection() As Global.System.Data.SqlClient.SqlConnection Implements ITableAdapter.Connection
            Get
                ' A read through the interface still builds the connection from settings when none
                ' has been assigned.
                Return Me.Connection
            End Get
            Set
                ' The value goes through the Friend setter. That setter builds the adapter and the
                ' select command if they are missing, then hands the value to each of them.
                Me.Connection = value
            End Set
        End Property
        
        ''' <summary>
        ''' Private, so this member is reached only through an ITableAdapter reference. Code in this
        ''' assembly uses the Friend Transaction property instead.
        ''' </summary>
        Private Property ITableAdapter_Transaction() As Global.System.Data.SqlClient.SqlTransaction Implements ITableAdapter.Transaction
            Get
                ' Returns the stored field only. No command is read or built by this getter.
                Return Me.Transaction
            End Get
            Set
                ' The setter spreads the value to the select command and the three write commands
                ' in one step.
                Me.Transaction = value
            End Set
        End Property
        
        ''' <summary>
        ''' Constructing the adapter does no database work. The connection, adapter and commands are
        ''' created only when first read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            ' The Component base constructor runs before the flag is set.
            MyBase.New
            ' With this default, a table filled twice holds only the rows of the latest read, not
            ' the rows of both reads.
            Me.ClearBeforeFill = true
        End Sub
        
        ''' <summary>
        ''' Protected Friend, so derived adapters and code in this assembly can reach the raw
        ''' SqlDataAdapter without the SelectCommand assignment that DataAdapter makes.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                ' InitAdapter reads Connection, so building the adapter may also build the default
                ' connection.
                If (Me._adapter Is Nothing) Then
                    ' After this call the field holds the fully built adapter, so later reads skip
                    ' straight to the return.
                    Me.InitAdapter
                End If
                ' Later reads return this same instance. Parameter values set by one Delete,
                ' Insert or Update call therefore stay on the shared commands until the next call
                ' overwrites them.
                Return Me._adapter
            End Get
        End Property
        
        ''' <summary>
        ''' Friend, so only code in this assembly assigns the connection directly. Other code goes
        ''' through ITableAdapter.Connection, which forwards here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                ' With no connection assigned, the first read creates one from the
                ' PelnoLioDB48ConnectionString setting. It starts closed. The methods that run a
                ' command open it only for the length of their call.
                If (Me._connection Is Nothing) Then
                    ' The connection is built once. Later reads return the same object, so the
                    ' select and write commands all share one SqlConnection.
                    Me.InitConnection
                End If
                ' Returned as it is, open or closed. This getter never opens it.
                Return Me._connection
            End Get
            Set
                ' The field must be set before Adapter is touched. If the adapter has not been
                ' built yet, reading Adapter runs InitAdapter, which reads Connection, so the new
                ' commands already pick up this value.
                Me._connection = value
                ' Reading Adapter here builds the adapter if needed. Each write command is still
                ' checked for Nothing before its connection is replaced.
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    ' Every command holds a reference to the same connection object. Opening it
                    ' for one command therefore makes it open for the others until it is closed.
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    ' Only the delete command's connection changes here. Its text and parameters
                    ' stay as InitAdapter built them.
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    ' The update command takes the new connection in the same way. Its 78
                    ' parameters are not touched.
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                ' The select command must follow as well. Otherwise Fill and GetData would keep
                ' querying through the previous connection.
                Dim i As Integer = 0
                ' The loop runs over the whole array, which currently holds only index 0.
                Do While (i < Me.CommandCollection.Length)
                    ' A slot left as Nothing is skipped rather than dereferenced.
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        ' The array is already typed as SqlCommand, so this CType only restates
                        ' the type.
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    ' Moves to the next slot. With one element, the loop body runs once.
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        ''' <summary>
        ''' Friend, like Connection. Outside code sets it through ITableAdapter.Transaction, which
        ''' forwards here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                ' Returns the field as last assigned. That is Nothing until a caller sets one.
                Return Me._transaction
            End Get
            Set
                ' Every command is given the same transaction. SqlClient refuses to run a command
                ' whose transaction belongs to a different connection. Assign the connection the
                ' transaction was begun on before executing anything.
                Me._transaction = value
                ' Reading CommandCollection builds the select command if needed. A transaction set
                ' before any other use therefore still reaches it.
                Dim i As Integer = 0
                ' Reading CommandCollection here builds the select command if needed. The loop
                ' then covers index 0.
                Do While (i < Me.CommandCollection.Length)
                    ' Assigning Nothing through the setter detaches the select command from any
                    ' transaction in this same step.
                    Me.CommandCollection(i).Transaction = Me._transaction
                    ' Advances to the next command. With a single entry the loop ends after one
                    ' pass.
                    i = (i + 1)
                Loop
                ' The write commands get the transaction too. Rows saved through the Update
                ' overloads and DataAdapter.Update therefore run inside it.
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    ' A Nothing value clears the transaction from the delete command in the same
                    ' way it sets one.
                    Me.Adapter.DeleteCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    ' The insert command gets the same transaction. Rows added and saved through
                    ' Update are therefore written inside it.
                    Me.Adapter.InsertCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    ' The update command is the last to receive the value. From here on, all four
                    ' commands agree on the transaction.
                    Me.Adapter.UpdateCommand.Transaction = Me._transaction
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Protected, so a derived adapter can reach the command array. Fill and GetData still
        ''' always run index 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                ' Built on first read. Index 0 is the only entry.
                If (Me._commandCollection Is Nothing) Then
                    ' Builds the array and its one SELECT. That build reads Connection, which may
                    ' itself create the default connection.
                    Me.InitCommandCollection
                End If
                ' Later reads return the same array, so a connection or transaction set on its
                ' command persists.
                Return Me._commandCollection
            End Get
        End Property
        
        ''' <summary>
        ''' Public, so a caller can switch to appending before calling Fill. GetData does not
        ''' consult it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                ' When False, Fill adds to whatever the table already holds. Rows whose primary
                ' key is already present are refreshed. Without a key, they are added again as
                ' duplicates.
                Return Me._clearBeforeFill
            End Get
            Set
                ' The new value only matters on the next Fill call. Nothing is cleared or read
                ' here.
                Me._clearBeforeFill = value
            End Set
        End Property
        
        ''' <summary>
        ''' Only the Adapter getter calls this, and only while the field is Nothing, so it runs once
        ''' per instance. The new commands take the current Connection but no transaction; the
        ''' Transaction setter adds that later.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitAdapter()
            ' Builds the adapter and its three write commands. The order in which parameters are
            ' added fixes their index. Delete, Insert and Update below set values by index, so do
            ' not add, remove or reorder a parameter here without the matching change there.
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            ' The mapping is filled completely before it is added to the adapter's TableMappings
            ' at the end of this block.
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            ' "Table" is the name DbDataAdapter.Fill gives the first result set. Mapping it to
            ' InvoiceDetails is what lets Fill and Update(dataSet) reach the typed table. Column
            ' names map one to one, so a renamed database column needs its entry changed here.
            tableMapping.SourceTable = "Table"
            ' Must equal the typed table's name in dsInvoiceDetails. The column entries below then
            ' bind result columns to that table's columns.
            tableMapping.DataSetTable = "InvoiceDetails"
            ' Every entry maps a column to the same name, so the mapping only renames the table,
            ' not any column. There are 38 entries, one per column in the SELECT.
            tableMapping.ColumnMappings.Add("InvoiceDetailID", "InvoiceDetailID")
            tableMapping.ColumnMappings.Add("SaleEntityID", "SaleEntityID")
            tableMapping.ColumnMappings.Add("OrderEntityID", "OrderEntityID")
            tableMapping.ColumnMappings.Add("ProductID", "ProductID")
            tableMapping.ColumnMappings.Add("QtyShipped", "QtyShipped")
            tableMapping.ColumnMappings.Add("QtyOrdered", "QtyOrdered")
            tableMapping.ColumnMappings.Add("QtyCredited", "QtyCredited")
            tableMapping.ColumnMappings.Add("InvoiceID", "InvoiceID")
            tableMapping.ColumnMappings.Add("ResidentPrice", "ResidentPrice")
            tableMapping.ColumnMappings.Add("VendorPrice", "VendorPrice")
            tableMapping.ColumnMappings.Add("TaxRate", "TaxRate")
            tableMapping.ColumnMappings.Add("SubTotalAmount", "SubTotalAmount")
            tableMapping.ColumnMappings.Add("TaxAmount", "TaxAmount")
            tableMapping.ColumnMappings.Add("TotalAmount", "TotalAmount")
            tableMapping.ColumnMappings.Add("LineMessage", "LineMessage")
            tableMapping.ColumnMappings.Add("ProductOrderCode", "ProductOrderCode")
            tableMapping.ColumnMappings.Add("BalanceAfter", "BalanceAfter")
            tableMapping.ColumnMappings.Add("QtyPendingCredit", "QtyPendingCredit")
            tableMapping.ColumnMappings.Add("CreditInvoiceID", "CreditInvoiceID")
            tableMapping.ColumnMappings.Add("ProductGroupID", "ProductGroupID")
            tableMapping.ColumnMappings.Add("DateFinalized", "DateFinalized")
            tableMapping.ColumnMappings.Add("CreditLineMessage", "CreditLineMessage")
            tableMapping.ColumnMappings.Add("SaleLocation1", "SaleLocation1")
            tableMapping.ColumnMappings.Add("HHReceiptNumber", "HHReceiptNumber")
            tableMapping.ColumnMappings.Add("UserID", "UserID")
            ' CustomerSIteID keeps its unusual capitals here. The same spelling appears in every
            ' SQL text and parameter source column in this class, and all of them must stay in
            ' step.
            tableMapping.ColumnMappings.Add("CustomerSIteID", "CustomerSIteID")
            tableMapping.ColumnMappings.Add("CommissionExemptAmount", "CommissionExemptAmount")
            tableMapping.ColumnMappings.Add("TaxRate2", "TaxRate2")
            tableMapping.ColumnMappings.Add("TaxRate3", "TaxRate3")
            tableMapping.ColumnMappings.Add("TaxRate4", "TaxRate4")
            tableMapping.ColumnMappings.Add("TaxAmount2", "TaxAmount2")
            tableMapping.ColumnMappings.Add("TaxAmount3", "TaxAmount3")
            tableMapping.ColumnMappings.Add("TaxAmount4", "TaxAmount4")
            tableMapping.ColumnMappings.Add("RemoteEntityID", "RemoteEntityID")
            tableMapping.ColumnMappings.Add("CreditReason", "CreditReason")
            tableMapping.ColumnMappings.Add("IsWebOrder", "IsWebOrder")
            tableMapping.ColumnMappings.Add("IsVendOrder", "IsVendOrder")
            tableMapping.ColumnMappings.Add("VendingMachineID", "VendingMachineID")
            ' Lookups by source table name reach the mapping through this collection. Fill
            ' resolves the first result set through it.
            Me._adapter.TableMappings.Add(tableMapping)
            ' Delete is optimistic. It removes the row only if every column still holds the value
            ' in the DataRow's Original version. A row changed by anyone since it was read is left
            ' in place, and the command affects 0 rows.
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            ' Reading Connection gives the delete command the same connection object that the
            ' other commands use.
            Me._adapter.DeleteCommand.Connection = Me.Connection
            ' AND binds tighter than OR, so this text is four complete conjunctions. They differ
            ' only in how IsVendOrder and VendingMachineID, the two nullable columns, are tested:
            ' both NULL; IsVendOrder by value with VendingMachineID NULL; IsVendOrder NULL with
            ' VendingMachineID by value; both by value. In SQL a plain "=" never matches NULL, so
            ' each NULL case needs its own IS NULL branch, enabled by the matching @IsNull_ flag.
            ' Example: original IsVendOrder = 1 and VendingMachineID NULL give @IsNull_IsVendOrder
            ' = 0 and @IsNull_VendingMachineID = 1, so only the second branch can match. Every
            ' other column is compared with "=" alone.
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM InvoiceDetails" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE        (InvoiceDetailID = @Original_InvoiceDetailID) AND (SaleEntityID = @Original_SaleEntityID) AND (OrderEntityID = @Original_OrderEntityID) AND (ProductID = @Original_ProductID) AND (QtyShipped = @Original_QtyShipped) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (QtyOrdered = @Original_QtyOrdered) AND (QtyCredited = @Original_QtyCredited) AND (InvoiceID = @Original_InvoiceID) AND (ResidentPrice = @Original_ResidentPrice) AND (VendorPrice = @Original_VendorPrice) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (TaxRate = @Original_TaxRate) AND (SubTotalAmount = @Original_SubTotalAmount) AND (TaxAmount = @Original_TaxAmount) AND (TotalAmount = @Original_TotalAmount) AND (LineMessage = @Original_LineMessage) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (ProductOrderCode = @Original_ProductOrderCode) AND (BalanceAfter = @Original_BalanceAfter) AND (QtyPendingCredit = @Original_QtyPendingCredit) AND (CreditInvoiceID = @Original_CreditInvoiceID) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (ProductGroupID = @Original_ProductGroupID) AND (DateFinalized = @Original_DateFinalized) AND (CreditLineMessage = @Original_CreditLineMessage) AND (SaleLocation1 = @Original_SaleLocation1) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (HHReceiptNumber = @Original_HHReceiptNumber) AND (UserID = @Original_UserID) AND (CustomerSIteID = @Original_CustomerSIteID) AND (CommissionExemptAmount = @Original_CommissionExemptAmount) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (TaxRate2 = @Original_TaxRate2) AND (TaxRate3 = @Original_TaxRate3) AND (TaxRate4 = @Original_TaxRate4) AND (TaxAmount2 = @Original_TaxAmount2) AND (TaxAmount3 = @Original_TaxAmount3) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (TaxAmount4 = @Original_TaxAmount4) AND (RemoteEntityID = @Original_RemoteEntityID) AND (CreditReason = @Original_CreditReason) AND (IsWebOrder = @Original_IsWebOrder) AND (IsVendOrder IS NULL) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (VendingMachineID IS NULL) AND (@IsNull_IsVendOrder = 1) AND (@IsNull_VendingMachineID = 1) OR" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (InvoiceDetailID = @Original_InvoiceDetailID) AND (SaleEntityID = @Original_SaleEntityID) AND (OrderEntityID = @Original_OrderEntityID) AND (ProductID = @Original_ProductID) AND (QtyShipped = @Original_QtyShipped) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (QtyOrdered = @Original_QtyOrdered) AND (QtyCredited = @Original_QtyCredited) AND (InvoiceID = @Original_InvoiceID) AND (ResidentPrice = @Original_ResidentPrice) AND (VendorPrice = @Original_VendorPrice) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (TaxRate = @Original_TaxRate) AND (SubTotalAmount = @Original_SubTotalAmount) AND (TaxAmount = @Original_TaxAmount) AND (TotalAmount = @Original_TotalAmount) AND (LineMessage = @Original_LineMessage) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (ProductOrderCode = @Original_ProductOrderCode) AND (BalanceAfter = @Original_BalanceAfter) AND (QtyPendingCredit = @Original_QtyPendingCredit) AND (CreditInvoiceID = @Original_CreditInvoiceID) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (ProductGroupID = @Original_ProductGroupID) AND (DateFinalized = @Original_DateFinalized) AND (CreditLineMessage = @Original_CreditLineMessage) AND (SaleLocation1 = @Original_SaleLocation1) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (HHReceiptNumber = @Original_HHReceiptNumber) AND (UserID = @Original_UserID) AND (CustomerSIteID = @Original_CustomerSIteID) AND (CommissionExemptAmount = @Original_CommissionExemptAmount) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (TaxRate2 = @Original_TaxRate2) AND (TaxRate3 = @Original_TaxRate3) AND (TaxRate4 = @Original_TaxRate4) AND (TaxAmount2 = @Original_TaxAmount2) AND (TaxAmount3 = @Original_TaxAmount3) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (TaxAmount4 = @Original_TaxAmount4) AND (RemoteEntityID = @Original_RemoteEntityID) AND (CreditReason = @Original_CreditReason) AND (IsWebOrder = @Original_IsWebOrder) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (IsVendOrder = @Original_IsVendOrder) AND (VendingMachineID IS NULL) AND (@IsNull_VendingMachineID = 1) OR" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (InvoiceDetailID = @Original_InvoiceDetailID) AND (SaleEntityID = @Original_SaleEntityID) AND (OrderEntityID = @Original_OrderEntityID) AND (ProductID = @Original_ProductID) AND (QtyShipped = @Original_QtyShipped) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (QtyOrdered = @Original_QtyOrdered) AND (QtyCredited = @Original_QtyCredited) AND (InvoiceID = @Original_InvoiceID) AND (ResidentPrice = @Original_ResidentPrice) AND (VendorPrice = @Original_VendorPrice) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (TaxRate = @Original_TaxRate) AND (SubTotalAmount = @Original_SubTotalAmount) AND (TaxAmount = @Original_TaxAmount) AND (TotalAmount = @Original_TotalAmount) AND (LineMessage = @Original_LineMessage) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (ProductOrderCode = @Original_ProductOrderCode) AND (BalanceAfter = @Original_BalanceAfter) AND (QtyPendingCredit = @Original_QtyPendingCredit) AND (CreditInvoiceID = @Original_CreditInvoiceID) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (ProductGroupID = @Original_ProductGroupID) AND (DateFinalized = @Original_DateFinalized) AND (CreditLineMessage = @Original_CreditLineMessage) AND (SaleLocation1 = @Original_SaleLocation1) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (HHReceiptNumber = @Original_HHReceiptNumber) AND (UserID = @Original_UserID) AND (CustomerSIteID = @Original_CustomerSIteID) AND (CommissionExemptAmount = @Original_CommissionExemptAmount) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (TaxRate2 = @Original_TaxRate2) AND (TaxRate3 = @Original_TaxRate3) AND (TaxRate4 = @Original_TaxRate4) AND (TaxAmount2 = @Original_TaxAmount2) AND (TaxAmount3 = @Original_TaxAmount3) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (TaxAmount4 = @Original_TaxAmount4) AND (RemoteEntityID = @Original_RemoteEntityID) AND (CreditReason = @Original_CreditReason) AND (IsWebOrder = @Original_IsWebOrder) AND (IsVendOrder IS NULL) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (VendingMachineID = @Original_VendingMachineID) AND (@IsNull_IsVendOrder = 1) OR" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (InvoiceDetailID = @Original_InvoiceDetailID) AND (SaleEntityID = @Original_SaleEntityID) AND (OrderEntityID = @Original_OrderEntityID) AND (ProductID = @Original_ProductID) AND (QtyShipped = @Original_QtyShipped) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (QtyOrdered = @Original_QtyOrdered) AND (QtyCredited = @Original_QtyCredited) AND (InvoiceID = @Original_InvoiceID) AND (ResidentPrice = @Original_ResidentPrice) AND (VendorPrice = @Original_VendorPrice) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (TaxRate = @Original_TaxRate) AND (SubTotalAmount = @Original_SubTotalAmount) AND (TaxAmount = @Original_TaxAmount) AND (TotalAmount = @Original_TotalAmount) AND (LineMessage = @Original_LineMessage) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (ProductOrderCode = @Original_ProductOrderCode) AND (BalanceAfter = @Original_BalanceAfter) AND (QtyPendingCredit = @Original_QtyPendingCredit) AND (CreditInvoiceID = @Original_CreditInvoiceID) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (ProductGroupID = @Original_ProductGroupID) AND (DateFinalized = @Original_DateFinalized) AND (CreditLineMessage = @Original_CreditLineMessage) AND (SaleLocation1 = @Original_SaleLocation1) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (HHReceiptNumber = @Original_HHReceiptNumber) AND (UserID = @Original_UserID) AND (CustomerSIteID = @Original_CustomerSIteID) AND (CommissionExemptAmount = @Original_CommissionExemptAmount) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (TaxRate2 = @Original_TaxRate2) AND (TaxRate3 = @Original_TaxRate3) AND (TaxRate4 = @Original_TaxRate4) AND (TaxAmount2 = @Original_TaxAmount2) AND (TaxAmount3 = @Original_TaxAmount3) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (TaxAmount4 = @Original_TaxAmount4) AND (RemoteEntityID = @Original_RemoteEntityID) AND (CreditReason = @Original_CreditReason) AND (IsWebOrder = @Original_IsWebOrder) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (IsVendOrder = @Original_IsVendOrder) AND (VendingMachineID = @Original_VendingMachineID)"
            ' Text means the string is sent as a parameterized batch, not as the name of a stored
            ' procedure.
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            ' When DataAdapter.Update runs the command, each parameter takes the Original value of
            ' its source column. Indexes 0 to 35 are the plain originals, in column order from
            ' InvoiceDetailID to IsWebOrder.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InvoiceDetailID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceDetailID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The trailing Nothing and empty strings are the initial value and the XML schema
            ' fields of this SqlParameter constructor, unused for an int. Size 4 is the byte width
            ' of an int.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SaleEntityID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "SaleEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Each plain original is matched with "=" in every one of the four WHERE branches. A
            ' different value in any single column therefore stops the delete.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OrderEntityID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "OrderEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QtyShipped", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyShipped", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QtyOrdered", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyOrdered", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QtyCredited", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyCredited", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InvoiceID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The price, rate and amount columns are all sent as Int, so the comparisons are
            ' whole-number equality.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ResidentPrice", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentPrice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VendorPrice", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "VendorPrice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SubTotalAmount", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "SubTotalAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmount", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TotalAmount", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TotalAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Size 500 caps the string at 500 characters. SqlClient trims a longer input value to
            ' that length before sending it.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LineMessage", Global.System.Data.SqlDbType.VarChar, 500, Global.System.Data.ParameterDirection.Input, 0, 0, "LineMessage", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Char(10) is fixed width. SQL Server ignores trailing spaces when comparing with "=",
            ' so a shorter original still matches a padded stored value.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductOrderCode", Global.System.Data.SqlDbType.[Char], 10, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductOrderCode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BalanceAfter", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "BalanceAfter", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QtyPendingCredit", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyPendingCredit", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CreditInvoiceID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditInvoiceID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductGroupID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductGroupID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Size 8 is the storage width of datetime. The stored value and the original must be
            ' equal for the branch to match.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateFinalized", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "DateFinalized", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CreditLineMessage", Global.System.Data.SqlDbType.VarChar, 500, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditLineMessage", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SaleLocation1", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "SaleLocation1", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' BigInt carries a Long, the one 64-bit column in the row.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HHReceiptNumber", Global.System.Data.SqlDbType.BigInt, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "HHReceiptNumber", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CustomerSIteID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerSIteID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CommissionExemptAmount", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CommissionExemptAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate2", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate3", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate4", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate4", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmount2", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmount3", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmount4", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount4", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RemoteEntityID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "RemoteEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CreditReason", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditReason", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Bit with size 1. True is sent as 1 and False as 0.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsWebOrder", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsWebOrder", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' SourceColumnNullMapping is True for both IsNull_ parameters. During
            ' DataAdapter.Update each one carries 1 when the original value is DBNull and 0
            ' otherwise. They sit at indexes 36 and 37, ahead of Original_IsVendOrder at 38 and
            ' Original_VendingMachineID at 39, for 40 parameters in all.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_IsVendOrder", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsVendOrder", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Like @IsNull_IsVendOrder, the value sent is the computed flag, not VendingMachineID
            ' itself. So its type is Int with size 0.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_VendingMachineID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendingMachineID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' When the original IsVendOrder is DBNull, this parameter is NULL too. The "=" tests
            ' that use it then cannot be true, so only the IS NULL branches remain.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsVendOrder", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsVendOrder", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The same holds for VendingMachineID. A NULL original makes its "=" test unknown, so
            ' the branch needing @IsNull_VendingMachineID = 1 is the one that can match.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VendingMachineID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "VendingMachineID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The insert leaves out InvoiceDetailID so that the database assigns it.
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            ' The insert command shares the connection object with the delete and select commands.
            Me._adapter.InsertCommand.Connection = Me.Connection
            ' The trailing SELECT reads the new row back by SCOPE_IDENTITY(). That function is
            ' limited to the current scope, so an identity created by a trigger in another table
            ' does not change which row comes back. During DataAdapter.Update, the returned
            ' columns are copied into the DataRow. This is how a newly added row learns its
            ' InvoiceDetailID.
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[InvoiceDetails] ([SaleEntityID], [OrderEntityID], [ProductID], [QtyShipped], [QtyOrdered], [QtyCredited], [InvoiceID], [ResidentPrice], [VendorPrice], [TaxRate], [SubTotalAmount], [TaxAmount], [TotalAmount], [LineMessage], [ProductOrderCode], [BalanceAfter], [QtyPendingCredit], [CreditInvoiceID], [ProductGroupID], [DateFinalized], [CreditLineMessage], [SaleLocation1], [HHReceiptNumber], [UserID], [CustomerSIteID], [CommissionExemptAmount], [TaxRate2], [TaxRate3], [TaxRate4], [TaxAmount2], [TaxAmount3], [TaxAmount4], [RemoteEntityID], [CreditReason], [IsWebOrder], [IsVendOrder], [VendingMachineID]) VALUES (@SaleEntityID, @OrderEntityID, @ProductID, @QtyShipped, @QtyOrdered, @QtyCredited, @InvoiceID, @ResidentPrice, @VendorPrice, @TaxRate, @SubTotalAmount, @TaxAmount, @TotalAmount, @LineMessage, @ProductOrderCode, @BalanceAfter, @QtyPendingCredit, @CreditInvoiceID, @ProductGroupID, @DateFinalized, @CreditLineMessage, @SaleLocation1, @HHReceiptNumber, @UserID, @CustomerSIteID, @CommissionExemptAmount, @TaxRate2, @TaxRate3, @TaxRate4, @TaxAmount2, @TaxAmount3, @TaxAmount4, @RemoteEntityID, @CreditReason, @IsWebOrder, @IsVendOrder, @VendingMachineID);" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "SELECT InvoiceDetailID, SaleEntityID, OrderEntityID, ProductID, QtyShipped, QtyOrdered, QtyCredited, InvoiceID, ResidentPrice, VendorPrice, TaxRate, SubTotalAmount, TaxAmount, TotalAmount, LineMessage, ProductOrderCode, BalanceAfter, QtyPendingCredit, CreditInvoiceID, ProductGroupID, DateFinalized, CreditLineMessage, SaleLocation1, HHReceiptNumber, UserID, CustomerSIteID, CommissionExemptAmount, TaxRate2, TaxRate3, TaxRate4, TaxAmount2, TaxAmount3, TaxAmount4, RemoteEntityID, CreditReason, IsWebOrder, IsVendOrder, VendingMachineID FROM InvoiceDetails WHERE (InvoiceDetailID = SCOPE_IDENTITY())"
            ' Sent as a batch of two statements, the INSERT followed by the read-back SELECT.
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            ' Size 0 lets SqlClient size each value from what is passed. Indexes 0 to 36 follow
            ' the column list of the INSERT, for 37 parameters in all.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SaleEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SaleEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Current version means the insert sends the row's present values. An Added row has no
            ' Original version to read.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OrderEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OrderEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtyShipped", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyShipped", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtyOrdered", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyOrdered", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtyCredited", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyCredited", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InvoiceID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Price and tax values are stored as Int, so any fractional amount must be converted
            ' by the caller before insert.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ResidentPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentPrice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VendorPrice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendorPrice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SubTotalAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SubTotalAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TotalAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TotalAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Unlike the update command's size 500, size 0 leaves the length to the value. An
            ' over-long string is passed whole and judged by the database.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LineMessage", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LineMessage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' The Char column pads the value to its fixed width of 10 when it is stored.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductOrderCode", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductOrderCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BalanceAfter", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BalanceAfter", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtyPendingCredit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyPendingCredit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CreditInvoiceID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditInvoiceID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductGroupID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductGroupID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' A Date outside the SQL datetime range fails when the command runs, not when the
            ' value is assigned.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateFinalized", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateFinalized", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CreditLineMessage", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditLineMessage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SaleLocation1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SaleLocation1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' BigInt with size 0. The Long value supplies its own width.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HHReceiptNumber", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HHReceiptNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerSIteID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerSIteID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CommissionExemptAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CommissionExemptAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate4", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmount2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmount3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmount4", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RemoteEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RemoteEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CreditReason", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditReason", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' IsWebOrder is a plain Boolean in the Insert method. Only the next two parameters
            ' accept a missing value there.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsWebOrder", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsWebOrder", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' In a row-based Update, a DBNull IsVendOrder in an Added row is sent as NULL through
            ' this parameter.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsVendOrder", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsVendOrder", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Last of the 37 insert parameters. It is index 36, which the Insert method fills from
            ' a Nullable Integer.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VendingMachineID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendingMachineID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Update uses the same four-branch optimistic match as Delete. When nothing matches,
            ' the SET changes no rows. DataAdapter.Update judges success by the rows affected, not
            ' by the SELECT that follows.
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            ' The update command gets the same shared connection as the other three commands.
            Me._adapter.UpdateCommand.Connection = Me.Connection
            ' The SELECT after the UPDATE refreshes the DataRow with what the database now holds,
            ' including values set by defaults or triggers. It keys on @InvoiceDetailID, which is
            ' bound to the Original version, so it looks for the row by the id it was read with.
            Me._adapter.UpdateCommand.CommandText = "UPDATE       InvoiceDetails" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "SET                SaleEntityID = @SaleEntityID, OrderEntityID = @OrderEntityID, ProductID = @ProductID, QtyShipped = @QtyShipped, QtyOrdered = @QtyOrdered, QtyCredited = @QtyCredited, InvoiceID = @InvoiceID, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         ResidentPrice = @ResidentPrice, VendorPrice = @VendorPrice, TaxRate = @TaxRate, SubTotalAmount = @SubTotalAmount, TaxAmount = @TaxAmount, TotalAmount = @TotalAmount, LineMessage = @LineMessage, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         ProductOrderCode = @ProductOrderCode, BalanceAfter = @BalanceAfter, QtyPendingCredit = @QtyPendingCredit, CreditInvoiceID = @CreditInvoiceID, ProductGroupID = @ProductGroupID, DateFinalized = @DateFinalized, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         CreditLineMessage = @CreditLineMessage, SaleLocation1 = @SaleLocation1, HHReceiptNumber = @HHReceiptNumber, UserID = @UserID, CustomerSIteID = @CustomerSIteID, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         CommissionExemptAmount = @CommissionExemptAmount, TaxRate2 = @TaxRate2, TaxRate3 = @TaxRate3, TaxRate4 = @TaxRate4, TaxAmount2 = @TaxAmount2, TaxAmount3 = @TaxAmount3, TaxAmount4 = @TaxAmount4, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         RemoteEntityID = @RemoteEntityID, CreditReason = @CreditReason, IsWebOrder = @IsWebOrder, IsVendOrder = @IsVendOrder, VendingMachineID = @VendingMachineID" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE        (InvoiceDetailID = @Original_InvoiceDetailID) AND (SaleEntityID = @Original_SaleEntityID) AND (OrderEntityID = @Original_OrderEntityID) AND (ProductID = @Original_ProductID) AND (QtyShipped = @Original_QtyShipped) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (QtyOrdered = @Original_QtyOrdered) AND (QtyCredited = @Original_QtyCredited) AND (InvoiceID = @Original_InvoiceID) AND (ResidentPrice = @Original_ResidentPrice) AND (VendorPrice = @Original_VendorPrice) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (TaxRate = @Original_TaxRate) AND (SubTotalAmount = @Original_SubTotalAmount) AND (TaxAmount = @Original_TaxAmount) AND (TotalAmount = @Original_TotalAmount) AND (LineMessage = @Original_LineMessage) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (ProductOrderCode = @Original_ProductOrderCode) AND (BalanceAfter = @Original_BalanceAfter) AND (QtyPendingCredit = @Original_QtyPendingCredit) AND (CreditInvoiceID = @Original_CreditInvoiceID) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (ProductGroupID = @Original_ProductGroupID) AND (DateFinalized = @Original_DateFinalized) AND (CreditLineMessage = @Original_CreditLineMessage) AND (SaleLocation1 = @Original_SaleLocation1) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (HHReceiptNumber = @Original_HHReceiptNumber) AND (UserID = @Original_UserID) AND (CustomerSIteID = @Original_CustomerSIteID) AND (CommissionExemptAmount = @Original_CommissionExemptAmount) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (TaxRate2 = @Original_TaxRate2) AND (TaxRate3 = @Original_TaxRate3) AND (TaxRate4 = @Original_TaxRate4) AND (TaxAmount2 = @Original_TaxAmount2) AND (TaxAmount3 = @Original_TaxAmount3) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (TaxAmount4 = @Original_TaxAmount4) AND (RemoteEntityID = @Original_RemoteEntityID) AND (CreditReason = @Original_CreditReason) AND (IsWebOrder = @Original_IsWebOrder) AND (IsVendOrder IS NULL) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (VendingMachineID IS NULL) AND (@IsNull_IsVendOrder = 1) AND (@IsNull_VendingMachineID = 1) OR" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (InvoiceDetailID = @Original_InvoiceDetailID) AND (SaleEntityID = @Original_SaleEntityID) AND (OrderEntityID = @Original_OrderEntityID) AND (ProductID = @Original_ProductID) AND (QtyShipped = @Original_QtyShipped) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (QtyOrdered = @Original_QtyOrdered) AND (QtyCredited = @Original_QtyCredited) AND (InvoiceID = @Original_InvoiceID) AND (ResidentPrice = @Original_ResidentPrice) AND (VendorPrice = @Original_VendorPrice) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (TaxRate = @Original_TaxRate) AND (SubTotalAmount = @Original_SubTotalAmount) AND (TaxAmount = @Original_TaxAmount) AND (TotalAmount = @Original_TotalAmount) AND (LineMessage = @Original_LineMessage) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (ProductOrderCode = @Original_ProductOrderCode) AND (BalanceAfter = @Original_BalanceAfter) AND (QtyPendingCredit = @Original_QtyPendingCredit) AND (CreditInvoiceID = @Original_CreditInvoiceID) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (ProductGroupID = @Original_ProductGroupID) AND (DateFinalized = @Original_DateFinalized) AND (CreditLineMessage = @Original_CreditLineMessage) AND (SaleLocation1 = @Original_SaleLocation1) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (HHReceiptNumber = @Original_HHReceiptNumber) AND (UserID = @Original_UserID) AND (CustomerSIteID = @Original_CustomerSIteID) AND (CommissionExemptAmount = @Original_CommissionExemptAmount) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (TaxRate2 = @Original_TaxRate2) AND (TaxRate3 = @Original_TaxRate3) AND (TaxRate4 = @Original_TaxRate4) AND (TaxAmount2 = @Original_TaxAmount2) AND (TaxAmount3 = @Original_TaxAmount3) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (TaxAmount4 = @Original_TaxAmount4) AND (RemoteEntityID = @Original_RemoteEntityID) AND (CreditReason = @Original_CreditReason) AND (IsWebOrder = @Original_IsWebOrder) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (IsVendOrder = @Original_IsVendOrder) AND (VendingMachineID IS NULL) AND (@IsNull_VendingMachineID = 1) OR" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (InvoiceDetailID = @Original_InvoiceDetailID) AND (SaleEntityID = @Original_SaleEntityID) AND (OrderEntityID = @Original_OrderEntityID) AND (ProductID = @Original_ProductID) AND (QtyShipped = @Original_QtyShipped) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (QtyOrdered = @Original_QtyOrdered) AND (QtyCredited = @Original_QtyCredited) AND (InvoiceID = @Original_InvoiceID) AND (ResidentPrice = @Original_ResidentPrice) AND (VendorPrice = @Original_VendorPrice) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (TaxRate = @Original_TaxRate) AND (SubTotalAmount = @Original_SubTotalAmount) AND (TaxAmount = @Original_TaxAmount) AND (TotalAmount = @Original_TotalAmount) AND (LineMessage = @Original_LineMessage) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (ProductOrderCode = @Original_ProductOrderCode) AND (BalanceAfter = @Original_BalanceAfter) AND (QtyPendingCredit = @Original_QtyPendingCredit) AND (CreditInvoiceID = @Original_CreditInvoiceID) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (ProductGroupID = @Original_ProductGroupID) AND (DateFinalized = @Original_DateFinalized) AND (CreditLineMessage = @Original_CreditLineMessage) AND (SaleLocation1 = @Original_SaleLocation1) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (HHReceiptNumber = @Original_HHReceiptNumber) AND (UserID = @Original_UserID) AND (CustomerSIteID = @Original_CustomerSIteID) AND (CommissionExemptAmount = @Original_CommissionExemptAmount) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (TaxRate2 = @Original_TaxRate2) AND (TaxRate3 = @Original_TaxRate3) AND (TaxRate4 = @Original_TaxRate4) AND (TaxAmount2 = @Original_TaxAmount2) AND (TaxAmount3 = @Original_TaxAmount3) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (TaxAmount4 = @Original_TaxAmount4) AND (RemoteEntityID = @Original_RemoteEntityID) AND (CreditReason = @Original_CreditReason) AND (IsWebOrder = @Original_IsWebOrder) AND (IsVendOrder IS NULL) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (VendingMachineID = @Original_VendingMachineID) AND (@IsNull_IsVendOrder = 1) OR" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (InvoiceDetailID = @Original_InvoiceDetailID) AND (SaleEntityID = @Original_SaleEntityID) AND (OrderEntityID = @Original_OrderEntityID) AND (ProductID = @Original_ProductID) AND (QtyShipped = @Original_QtyShipped) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (QtyOrdered = @Original_QtyOrdered) AND (QtyCredited = @Original_QtyCredited) AND (InvoiceID = @Original_InvoiceID) AND (ResidentPrice = @Original_ResidentPrice) AND (VendorPrice = @Original_VendorPrice) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (TaxRate = @Original_TaxRate) AND (SubTotalAmount = @Original_SubTotalAmount) AND (TaxAmount = @Original_TaxAmount) AND (TotalAmount = @Original_TotalAmount) AND (LineMessage = @Original_LineMessage) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (ProductOrderCode = @Original_ProductOrderCode) AND (BalanceAfter = @Original_BalanceAfter) AND (QtyPendingCredit = @Original_QtyPendingCredit) AND (CreditInvoiceID = @Original_CreditInvoiceID) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (ProductGroupID = @Original_ProductGroupID) AND (DateFinalized = @Original_DateFinalized) AND (CreditLineMessage = @Original_CreditLineMessage) AND (SaleLocation1 = @Original_SaleLocation1) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (HHReceiptNumber = @Original_HHReceiptNumber) AND (UserID = @Original_UserID) AND (CustomerSIteID = @Original_CustomerSIteID) AND (CommissionExemptAmount = @Original_CommissionExemptAmount) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (TaxRate2 = @Original_TaxRate2) AND (TaxRate3 = @Original_TaxRate3) AND (TaxRate4 = @Original_TaxRate4) AND (TaxAmount2 = @Original_TaxAmount2) AND (TaxAmount3 = @Original_TaxAmount3) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (TaxAmount4 = @Original_TaxAmount4) AND (RemoteEntityID = @Original_RemoteEntityID) AND (CreditReason = @Original_CreditReason) AND (IsWebOrder = @Original_IsWebOrder) AND " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         (IsVendOrder = @Original_IsVendOrder) AND (VendingMachineID = @Original_VendingMachineID); " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "SELECT InvoiceDetailID, SaleEntityID, OrderEntityID, ProductID, QtyShipped, QtyOrdered, QtyCredited, InvoiceID, ResidentPrice, VendorPrice, TaxRate, SubTotalAmount, TaxAmount, TotalAmount, LineMessage, ProductOrderCode, BalanceAfter, QtyPendingCredit, CreditInvoiceID, ProductGroupID, DateFinalized, CreditLineMessage, SaleLocation1, HHReceiptNumber, UserID, CustomerSIteID, CommissionExemptAmount, TaxRate2, TaxRate3, TaxRate4, TaxAmount2, TaxAmount3, TaxAmount4, RemoteEntityID, CreditReason, IsWebOrder, IsVendOrder, VendingMachineID FROM InvoiceDetails WHERE (InvoiceDetailID = @InvoiceDetailID)"
            ' Text again. The batch is the UPDATE followed by the refresh SELECT.
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            ' Layout: indexes 0 to 36 are the new values (Current version). Indexes 37 to 72 are
            ' the originals used in the WHERE. 73 and 74 are the IsNull flags. 75 and 76 are the
            ' original IsVendOrder and VendingMachineID. 77 is the id for the refresh SELECT. That
            ' makes 78 parameters in all.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SaleEntityID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "SaleEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' The new-value parameters use the same sizes as the delete command's originals: 4 for
            ' int, 500 and 10 for the strings, and 8 for datetime and bigint.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OrderEntityID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "OrderEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtyShipped", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyShipped", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtyOrdered", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyOrdered", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtyCredited", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyCredited", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InvoiceID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ResidentPrice", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentPrice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VendorPrice", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "VendorPrice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SubTotalAmount", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "SubTotalAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmount", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TotalAmount", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TotalAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' This 500 limit applies to the new LineMessage. The original at index 51 has its own
            ' matching limit.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LineMessage", Global.System.Data.SqlDbType.VarChar, 500, Global.System.Data.ParameterDirection.Input, 0, 0, "LineMessage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductOrderCode", Global.System.Data.SqlDbType.[Char], 10, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductOrderCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BalanceAfter", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "BalanceAfter", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtyPendingCredit", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyPendingCredit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CreditInvoiceID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditInvoiceID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProductGroupID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductGroupID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' The new DateFinalized is written as it is. Its original at index 57 is compared
            ' exactly.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateFinalized", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "DateFinalized", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CreditLineMessage", Global.System.Data.SqlDbType.VarChar, 500, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditLineMessage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SaleLocation1", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "SaleLocation1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HHReceiptNumber", Global.System.Data.SqlDbType.BigInt, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "HHReceiptNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerSIteID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerSIteID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CommissionExemptAmount", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CommissionExemptAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate2", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate3", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxRate4", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmount2", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmount3", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaxAmount4", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RemoteEntityID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "RemoteEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CreditReason", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditReason", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' The new IsWebOrder at index 34 is written unconditionally by every update.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsWebOrder", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsWebOrder", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Index 35. The long Update method always fills it with a Boolean, while the row-based
            ' path can send DBNull from the row.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsVendOrder", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsVendOrder", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Index 36, the last new value. Index 37 starts the originals.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VendingMachineID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "VendingMachineID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' The id is compared in every WHERE branch but never written, because the SET list
            ' leaves InvoiceDetailID out.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InvoiceDetailID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceDetailID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SaleEntityID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "SaleEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OrderEntityID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "OrderEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QtyShipped", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyShipped", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QtyOrdered", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyOrdered", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QtyCredited", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyCredited", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InvoiceID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ResidentPrice", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ResidentPrice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VendorPrice", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "VendorPrice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SubTotalAmount", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "SubTotalAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmount", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TotalAmount", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TotalAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Compared to the stored LineMessage before anything is written. A mismatch makes the
            ' UPDATE affect 0 rows.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LineMessage", Global.System.Data.SqlDbType.VarChar, 500, Global.System.Data.ParameterDirection.Input, 0, 0, "LineMessage", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductOrderCode", Global.System.Data.SqlDbType.[Char], 10, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductOrderCode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BalanceAfter", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "BalanceAfter", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QtyPendingCredit", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyPendingCredit", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CreditInvoiceID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditInvoiceID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProductGroupID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ProductGroupID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateFinalized", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "DateFinalized", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CreditLineMessage", Global.System.Data.SqlDbType.VarChar, 500, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditLineMessage", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SaleLocation1", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "SaleLocation1", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The 64-bit original is compared like the other columns, in each branch.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HHReceiptNumber", Global.System.Data.SqlDbType.BigInt, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "HHReceiptNumber", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CustomerSIteID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerSIteID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CommissionExemptAmount", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CommissionExemptAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate2", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate3", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxRate4", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxRate4", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmount2", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmount3", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TaxAmount4", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TaxAmount4", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RemoteEntityID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "RemoteEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CreditReason", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CreditReason", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Index 72, the last plain original before the null flags.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsWebOrder", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsWebOrder", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Index 73. During a row-based update the adapter sets it to 1 when the row's original
            ' IsVendOrder is DBNull.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_IsVendOrder", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsVendOrder", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Index 74. It works the same way for VendingMachineID's original value.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_VendingMachineID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VendingMachineID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Index 75, used only in the branches that compare IsVendOrder by value.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsVendOrder", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "IsVendOrder", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Index 76, used only in the branches that compare VendingMachineID by value.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VendingMachineID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "VendingMachineID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Bound to Original, not Current, so it always equals @Original_InvoiceDetailID in the
            ' WHERE.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InvoiceDetailID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceDetailID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        End Sub
        
        ''' <summary>
        ''' Called only from the Connection getter, while the field is Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitConnection()
            ' Created but not opened. Delete, Insert and Update open it only for their own call.
            ' DataAdapter.Fill opens and closes a closed connection by itself.
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            ' The string is read once per instance. A later change to the setting does not reach a
            ' connection that has already been built.
            Me._connection.ConnectionString = Global.clDatabase.My.MySettings.Default.PelnoLioDB48ConnectionString
        End Sub
        
        ''' <summary>
        ''' Called only from the CommandCollection getter, while the array is Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            ' A VB array bound gives the upper index, so (0) creates exactly one element.
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            ' A plain SqlCommand with no transaction. The Transaction setter adds one later if a
            ' caller assigns it.
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            ' Reading Connection ties the select to the same connection object as the write
            ' commands.
            Me._commandCollection(0).Connection = Me.Connection
            ' There is no WHERE clause, so Fill and GetData read every row in dbo.InvoiceDetails.
            Me._commandCollection(0).CommandText = "SELECT InvoiceDetailID, SaleEntityID, OrderEntityID, ProductID, QtyShipped, QtyOrdered, QtyCredited, InvoiceID, ResidentPrice, VendorPrice, TaxRate, SubTotalAmount, TaxAmount, TotalAmount, LineMessage, ProductOrderCode, BalanceAfter, QtyPendingCredit, CreditInvoiceID, ProductGroupID, DateFinalized, CreditLineMessage, SaleLocation1, HHReceiptNumber, UserID, CustomerSIteID, CommissionExemptAmount, TaxRate2, TaxRate3, TaxRate4, TaxAmount2, TaxAmount3, TaxAmount4, RemoteEntityID, CreditReason, IsWebOrder, IsVendOrder, VendingMachineID FROM dbo.InvoiceDetails"
            ' Text, so the SELECT is sent as written, with no parameters.
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        ''' <summary>
        ''' The DataObjectMethod attribute marks this as the default fill method for design-time
        ''' data binding.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsInvoiceDetails.InvoiceDetailsDataTable) As Integer
            ' The select command is assigned on every call. Fill then always runs index 0 with
            ' whatever connection and transaction were last set.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' The flag is compared to True explicitly, which gives the same result as testing it
            ' directly.
            If (Me.ClearBeforeFill = true) Then
                ' Clear removes every row, including rows with changes not yet saved.
                dataTable.Clear
            End If
            ' Returns the number of rows added or refreshed in the table.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            ' Example: a query returning 25 rows into a cleared table returns 25. Appending the
            ' same 25 to a keyed table that already holds them refreshes them and still returns
            ' 25.
            Return returnValue
        End Function
        
        ''' <summary>
        ''' Marked as the default select method for design-time data binding.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As dsInvoiceDetails.InvoiceDetailsDataTable
            ' Assigned on every call, replacing any select command a caller set through
            ' DataAdapter.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' This always fills a new table, so ClearBeforeFill has no effect here.
            Dim dataTable As dsInvoiceDetails.InvoiceDetailsDataTable = New dsInvoiceDetails.InvoiceDetailsDataTable()
            ' The row count from Fill is not used. The caller can read Rows.Count on the returned
            ' table.
            Me.Adapter.Fill(dataTable)
            ' The new table belongs to no data set. The caller adds it to one if relations or
            ' other tables are needed.
            Return dataTable
        End Function
        
        ''' <summary>
        ''' Rows whose RowState is Unchanged are skipped. Each saved row has its changes accepted,
        ''' so its Original version then holds the saved values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsInvoiceDetails.InvoiceDetailsDataTable) As Integer
            ' Runs the insert, update or delete command for each row according to its RowState. An
            ' update or delete that affects 0 rows raises DBConcurrencyException. That is how a
            ' row changed by someone else since it was read shows up. Returns the total rows
            ' affected.
            Return Me.Adapter.Update(dataTable)
        End Function
        
        ''' <summary>
        ''' Only rows of InvoiceDetails are saved. Other tables in the data set are left untouched.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsInvoiceDetails) As Integer
            ' Saves only the InvoiceDetails table of the data set. The name must match the table
            ' mapping set in InitAdapter.
            Return Me.Adapter.Update(dataSet, "InvoiceDetails")
        End Function
        
        ''' <summary>
        ''' Any DataRow is accepted. Its columns must carry the names used as parameter source
        ''' columns, or the adapter cannot read their values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            ' The row is wrapped in a one-element array. An unchanged row runs no command and
            ' counts 0.
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        ''' <summary>
        ''' An empty array runs no command and returns 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            ' Rows are saved in array order, each by its own RowState.
            Return Me.Adapter.Update(dataRows)
        End Function
        
        ''' <summary>
        ''' Marked as the default delete method for design-time data binding.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete( _
                    ByVal Original_InvoiceDetailID As Integer,  _
                    ByVal Original_SaleEntityID As Integer,  _
                    ByVal Original_OrderEntityID As Integer,  _
                    ByVal Original_ProductID As Integer,  _
                    ByVal Original_QtyShipped As Integer,  _
                    ByVal Original_QtyOrdered As Integer,  _
                    ByVal Original_QtyCredited As Integer,  _
                    ByVal Original_InvoiceID As Integer,  _
                    ByVal Original_ResidentPrice As Integer,  _
                    ByVal Original_VendorPrice As Integer,  _
                    ByVal Original_TaxRate As Integer,  _
                    ByVal Original_SubTotalAmount As Integer,  _
                    ByVal Original_TaxAmount As Integer,  _
                    ByVal Original_TotalAmount As Integer,  _
                    ByVal Original_LineMessage As String,  _
                    ByVal Original_ProductOrderCode As String,  _
                    ByVal Original_BalanceAfter As Integer,  _
                    ByVal Original_QtyPendingCredit As Integer,  _
                    ByVal Original_CreditInvoiceID As Integer,  _
                    ByVal Original_ProductGroupID As Integer,  _
                    ByVal Original_DateFinalized As Date,  _
                    ByVal Original_CreditLineMessage As String,  _
                    ByVal Original_SaleLocation1 As String,  _
                    ByVal Original_HHReceiptNumber As Long,  _
                    ByVal Original_UserID As Integer,  _
                    ByVal Original_CustomerSIteID As Integer,  _
                    ByVal Original_CommissionExemptAmount As Integer,  _
                    ByVal Original_TaxRate2 As Integer,  _
                    ByVal Original_TaxRate3 As Integer,  _
                    ByVal Original_TaxRate4 As Integer,  _
                    ByVal Original_TaxAmount2 As Integer,  _
                    ByVal Original_TaxAmount3 As Integer,  _
                    ByVal Original_TaxAmount4 As Integer,  _
                    ByVal Original_RemoteEntityID As Integer,  _
                    ByVal Original_CreditReason As Integer,  _
                    ByVal Original_IsWebOrder As Boolean,  _
                    ByVal Original_IsVendOrder As Boolean,  _
                    ByVal Original_VendingMachineID As Integer) As Integer
            ' This overload sets every parameter itself instead of reading a DataRow, so the
            ' caller passes the values it last read. Values are placed by index, in the order
            ' InitAdapter added them. Returns 1 when the stored row still matched every value and
            ' was deleted. Returns 0 when it had changed or was already gone.
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_InvoiceDetailID,Integer)
            ' The shared command keeps parameter values between calls. Each of indexes 0 to 39 is
            ' assigned in this method, so nothing from an earlier call reaches the command when it
            ' runs.
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_SaleEntityID,Integer)
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_OrderEntityID,Integer)
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_ProductID,Integer)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_QtyShipped,Integer)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_QtyOrdered,Integer)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_QtyCredited,Integer)
            ' Index 7 is InvoiceID, in the same place as in the WHERE column order.
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_InvoiceID,Integer)
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_ResidentPrice,Integer)
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_VendorPrice,Integer)
            Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_TaxRate,Integer)
            Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_SubTotalAmount,Integer)
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_TaxAmount,Integer)
            ' Index 13, the last int before the two strings at 14 and 15.
            Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_TotalAmount,Integer)
            ' A null string is rejected before anything is sent. An empty string is accepted and
            ' compared as it is.
            If (Original_LineMessage Is Nothing) Then
                ' Parameters 0 to 13 already hold this call's values when this throws, but the
                ' command has not run.
                Throw New Global.System.ArgumentNullException("Original_LineMessage")
            Else
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_LineMessage,String)
            End If
            If (Original_ProductOrderCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ProductOrderCode")
            Else
                ' A code shorter than ten characters still matches the padded stored value,
                ' because trailing spaces are ignored in the comparison.
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_ProductOrderCode,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_BalanceAfter,Integer)
            Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_QtyPendingCredit,Integer)
            Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_CreditInvoiceID,Integer)
            Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_ProductGroupID,Integer)
            ' The Date is compared exactly. A value read earlier from the row must be passed back
            ' unchanged for the delete to match.
            Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_DateFinalized,Date)
            If (Original_CreditLineMessage Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CreditLineMessage")
            Else
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_CreditLineMessage,String)
            End If
            If (Original_SaleLocation1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SaleLocation1")
            Else
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_SaleLocation1,String)
            End If
            ' A Long, matching the BigInt parameter at index 23.
            Me.Adapter.DeleteCommand.Parameters(23).Value = CType(Original_HHReceiptNumber,Long)
            Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_UserID,Integer)
            Me.Adapter.DeleteCommand.Parameters(25).Value = CType(Original_CustomerSIteID,Integer)
            Me.Adapter.DeleteCommand.Parameters(26).Value = CType(Original_CommissionExemptAmount,Integer)
            Me.Adapter.DeleteCommand.Parameters(27).Value = CType(Original_TaxRate2,Integer)
            Me.Adapter.DeleteCommand.Parameters(28).Value = CType(Original_TaxRate3,Integer)
            Me.Adapter.DeleteCommand.Parameters(29).Value = CType(Original_TaxRate4,Integer)
            Me.Adapter.DeleteCommand.Parameters(30).Value = CType(Original_TaxAmount2,Integer)
            Me.Adapter.DeleteCommand.Parameters(31).Value = CType(Original_TaxAmount3,Integer)
            Me.Adapter.DeleteCommand.Parameters(32).Value = CType(Original_TaxAmount4,Integer)
            Me.Adapter.DeleteCommand.Parameters(33).Value = CType(Original_RemoteEntityID,Integer)
            Me.Adapter.DeleteCommand.Parameters(34).Value = CType(Original_CreditReason,Integer)
            ' Index 35 is the last plain original. Indexes 36 to 39 hold the nullable pair and
            ' their flags.
            Me.Adapter.DeleteCommand.Parameters(35).Value = CType(Original_IsWebOrder,Boolean)
            ' Original_IsVendOrder and Original_VendingMachineID are non-nullable here, so both
            ' IsNull flags are set to 0. Only the last WHERE branch, which compares both columns
            ' by value, can then match.
            Me.Adapter.DeleteCommand.Parameters(36).Value = CType(0,Object)
            ' The index order 36, 38, 37 has no effect. Each index is set once before the command
            ' runs.
            Me.Adapter.DeleteCommand.Parameters(38).Value = CType(Original_IsVendOrder,Boolean)
            ' Index 37 is @IsNull_VendingMachineID. A 0 here makes the branches that require
            ' VendingMachineID IS NULL unable to match.
            Me.Adapter.DeleteCommand.Parameters(37).Value = CType(0,Object)
            ' Example: VendingMachineID 12 with IsVendOrder True leaves only the fourth branch.
            ' That branch needs the stored row to hold IsVendOrder = 1 and VendingMachineID = 12.
            Me.Adapter.DeleteCommand.Parameters(39).Value = CType(Original_VendingMachineID,Integer)
            ' ConnectionState is a flags enum, hence the And test. The state is captured first so
            ' the Finally block knows whether this call opened the connection.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            ' Example: a closed connection gives Closed And Open = Closed, which differs from
            ' Open, so it is opened. An open one gives Open and is left alone.
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                ' A connection the caller already opened, for example to work inside its
                ' transaction, is used as it is.
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            ' Everything from here on runs with the connection open. The Finally block undoes only
            ' this call's opening.
            Try 
                ' ExecuteNonQuery returns the number of rows the DELETE removed.
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                ' A Return inside Try still runs the Finally block before the value reaches the
                ' caller.
                Return returnValue
            Finally
                ' Closes only a connection this call opened, even when ExecuteNonQuery throws. A
                ' connection the caller opened stays open for its next command or its commit.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    ' Closing returns the shared connection to the closed state that Fill and the
                    ' other methods expect to find.
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        ''' <summary>
        ''' Marked as the default insert method for design-time data binding.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert( _
                    ByVal SaleEntityID As Integer,  _
                    ByVal OrderEntityID As Integer,  _
                    ByVal ProductID As Integer,  _
                    ByVal QtyShipped As Integer,  _
                    ByVal QtyOrdered As Integer,  _
                    ByVal QtyCredited As Integer,  _
                    ByVal InvoiceID As Integer,  _
                    ByVal ResidentPrice As Integer,  _
                    ByVal VendorPrice As Integer,  _
                    ByVal TaxRate As Integer,  _
                    ByVal SubTotalAmount As Integer,  _
                    ByVal TaxAmount As Integer,  _
                    ByVal TotalAmount As Integer,  _
                    ByVal LineMessage As String,  _
                    ByVal ProductOrderCode As String,  _
                    ByVal BalanceAfter As Integer,  _
                    ByVal QtyPendingCredit As Integer,  _
                    ByVal CreditInvoiceID As Integer,  _
                    ByVal ProductGroupID As Integer,  _
                    ByVal DateFinalized As Date,  _
                    ByVal CreditLineMessage As String,  _
                    ByVal SaleLocation1 As String,  _
                    ByVal HHReceiptNumber As Long,  _
                    ByVal UserID As Integer,  _
                    ByVal CustomerSIteID As Integer,  _
                    ByVal CommissionExemptAmount As Integer,  _
                    ByVal TaxRate2 As Integer,  _
                    ByVal TaxRate3 As Integer,  _
                    ByVal TaxRate4 As Integer,  _
                    ByVal TaxAmount2 As Integer,  _
                    ByVal TaxAmount3 As Integer,  _
                    ByVal TaxAmount4 As Integer,  _
                    ByVal RemoteEntityID As Integer,  _
                    ByVal CreditReason As Integer,  _
                    ByVal IsWebOrder As Boolean,  _
                    ByVal IsVendOrder As Global.System.Nullable(Of Boolean),  _
                    ByVal VendingMachineID As Global.System.Nullable(Of Integer)) As Integer
            ' Values go in by index, in the order of the INSERT column list. A null string throws
            ' before the connection is touched.
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(SaleEntityID,Integer)
            ' Index 1 and onward follow the INSERT column list. InvoiceDetailID has no parameter
            ' here.
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(OrderEntityID,Integer)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(ProductID,Integer)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(QtyShipped,Integer)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(QtyOrdered,Integer)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(QtyCredited,Integer)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(InvoiceID,Integer)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(ResidentPrice,Integer)
            Me.Adapter.InsertCommand.Parameters(8).Value = CType(VendorPrice,Integer)
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(TaxRate,Integer)
            ' Amounts are whole numbers because every money and rate parameter is Int.
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(SubTotalAmount,Integer)
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(TaxAmount,Integer)
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(TotalAmount,Integer)
            ' Null strings are rejected instead of being sent as NULL. An empty string is stored
            ' as it is.
            If (LineMessage Is Nothing) Then
                ' Earlier parameters already hold this call's values when this throws. Nothing is
                ' sent to the database.
                Throw New Global.System.ArgumentNullException("LineMessage")
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(LineMessage,String)
            End If
            If (ProductOrderCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProductOrderCode")
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(ProductOrderCode,String)
            End If
            Me.Adapter.InsertCommand.Parameters(15).Value = CType(BalanceAfter,Integer)
            Me.Adapter.InsertCommand.Parameters(16).Value = CType(QtyPendingCredit,Integer)
            Me.Adapter.InsertCommand.Parameters(17).Value = CType(CreditInvoiceID,Integer)
            Me.Adapter.InsertCommand.Parameters(18).Value = CType(ProductGroupID,Integer)
            ' The date is stored as given. A Date outside the SQL datetime range fails at
            ' execution.
            Me.Adapter.InsertCommand.Parameters(19).Value = CType(DateFinalized,Date)
            If (CreditLineMessage Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CreditLineMessage")
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(CreditLineMessage,String)
            End If
            If (SaleLocation1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SaleLocation1")
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(SaleLocation1,String)
            End If
            ' The 64-bit receipt number goes to index 22 as a Long.
            Me.Adapter.InsertCommand.Parameters(22).Value = CType(HHReceiptNumber,Long)
            Me.Adapter.InsertCommand.Parameters(23).Value = CType(UserID,Integer)
            Me.Adapter.InsertCommand.Parameters(24).Value = CType(CustomerSIteID,Integer)
            Me.Adapter.InsertCommand.Parameters(25).Value = CType(CommissionExemptAmount,Integer)
            Me.Adapter.InsertCommand.Parameters(26).Value = CType(TaxRate2,Integer)
            Me.Adapter.InsertCommand.Parameters(27).Value = CType(TaxRate3,Integer)
            Me.Adapter.InsertCommand.Parameters(28).Value = CType(TaxRate4,Integer)
            Me.Adapter.InsertCommand.Parameters(29).Value = CType(TaxAmount2,Integer)
            Me.Adapter.InsertCommand.Parameters(30).Value = CType(TaxAmount3,Integer)
            Me.Adapter.InsertCommand.Parameters(31).Value = CType(TaxAmount4,Integer)
            Me.Adapter.InsertCommand.Parameters(32).Value = CType(RemoteEntityID,Integer)
            Me.Adapter.InsertCommand.Parameters(33).Value = CType(CreditReason,Integer)
            ' Index 34 is the last non-nullable value. The two Nullable arguments follow.
            Me.Adapter.InsertCommand.Parameters(34).Value = CType(IsWebOrder,Boolean)
            ' IsVendOrder and VendingMachineID are the only nullable parameters. No value is sent
            ' as DBNull, so the column stores NULL.
            If (IsVendOrder.HasValue = true) Then
                ' Example: IsVendOrder True sends 1, False sends 0, and Nothing takes the branch
                ' below and sends DBNull.
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(IsVendOrder.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (VendingMachineID.HasValue = true) Then
                ' Example: VendingMachineID 7 stores 7. Nothing stores NULL through the branch
                ' below.
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(VendingMachineID.Value,Integer)
            Else
                ' DBNull.Value, not Nothing, is what SqlClient sends as SQL NULL.
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            ' Same open-and-restore pattern as Delete: a closed connection is opened for this call
            ' and closed again afterwards, and an open one is left open.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            ' The bit test treats any state that includes Open as already open.
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                ' Open can throw. It runs before the Try, so no Close is attempted for a failed
                ' open.
                Me.Adapter.InsertCommand.Connection.Open
            End If
            ' From here the insert runs on the open connection, and the Finally block undoes only
            ' this call's opening.
            Try 
                ' Returns 1 for the inserted row. ExecuteNonQuery drops the read-back SELECT's
                ' rows, so this call does not hand back the new InvoiceDetailID.
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                ' The value is returned after the Finally block has run.
                Return returnValue
            Finally
                ' Only a connection that was exactly Closed before the call is closed again.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    ' The shared connection goes back to closed for the next caller.
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
        ''' <summary>
        ''' Marked as the default update method for design-time data binding.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update( _
                    ByVal SaleEntityID As Integer,  _
                    ByVal OrderEntityID As Integer,  _
                    ByVal ProductID As Integer,  _
                    ByVal QtyShipped As Integer,  _
                    ByVal QtyOrdered As Integer,  _
                    ByVal QtyCredited As Integer,  _
                    ByVal InvoiceID As Integer,  _
                    ByVal ResidentPrice As Integer,  _
                    ByVal VendorPrice As Integer,  _
                    ByVal TaxRate As Integer,  _
                    ByVal SubTotalAmount As Integer,  _
                    ByVal TaxAmount As Integer,  _
                    ByVal TotalAmount As Integer,  _
                    ByVal LineMessage As String,  _
                    ByVal ProductOrderCode As String,  _
                    ByVal BalanceAfter As Integer,  _
                    ByVal QtyPendingCredit As Integer,  _
                    ByVal CreditInvoiceID As Integer,  _
                    ByVal ProductGroupID As Integer,  _
                    ByVal DateFinalized As Date,  _
                    ByVal CreditLineMessage As String,  _
                    ByVal SaleLocation1 As String,  _
                    ByVal HHReceiptNumber As Long,  _
                    ByVal UserID As Integer,  _
                    ByVal CustomerSIteID As Integer,  _
                    ByVal CommissionExemptAmount As Integer,  _
                    ByVal TaxRate2 As Integer,  _
                    ByVal TaxRate3 As Integer,  _
                    ByVal TaxRate4 As Integer,  _
                    ByVal TaxAmount2 As Integer,  _
                    ByVal TaxAmount3 As Integer,  _
                    ByVal TaxAmount4 As Integer,  _
                    ByVal RemoteEntityID As Integer,  _
                    ByVal CreditReason As Integer,  _
                    ByVal IsWebOrder As Boolean,  _
                    ByVal IsVendOrder As Boolean,  _
                    ByVal VendingMachineID As Integer,  _
                    ByVal Original_InvoiceDetailID As Integer,  _
                    ByVal Original_SaleEntityID As Integer,  _
                    ByVal Original_OrderEntityID As Integer,  _
                    ByVal Original_ProductID As Integer,  _
                    ByVal Original_QtyShipped As Integer,  _
                    ByVal Original_QtyOrdered As Integer,  _
                    ByVal Original_QtyCredited As Integer,  _
                    ByVal Original_InvoiceID As Integer,  _
                    ByVal Original_ResidentPrice As Integer,  _
                    ByVal Original_VendorPrice As Integer,  _
                    ByVal Original_TaxRate As Integer,  _
                    ByVal Original_SubTotalAmount As Integer,  _
                    ByVal Original_TaxAmount As Integer,  _
                    ByVal Original_TotalAmount As Integer,  _
                    ByVal Original_LineMessage As String,  _
                    ByVal Original_ProductOrderCode As String,  _
                    ByVal Original_BalanceAfter As Integer,  _
                    ByVal Original_QtyPendingCredit As Integer,  _
                    ByVal Original_CreditInvoiceID As Integer,  _
                    ByVal Original_ProductGroupID As Integer,  _
                    ByVal Original_DateFinalized As Date,  _
                    ByVal Original_CreditLineMessage As String,  _
                    ByVal Original_SaleLocation1 As String,  _
                    ByVal Original_HHReceiptNumber As Long,  _
                    ByVal Original_UserID As Integer,  _
                    ByVal Original_CustomerSIteID As Integer,  _
                    ByVal Original_CommissionExemptAmount As Integer,  _
                    ByVal Original_TaxRate2 As Integer,  _
                    ByVal Original_TaxRate3 As Integer,  _
                    ByVal Original_TaxRate4 As Integer,  _
                    ByVal Original_TaxAmount2 As Integer,  _
                    ByVal Original_TaxAmount3 As Integer,  _
                    ByVal Original_TaxAmount4 As Integer,  _
                    ByVal Original_RemoteEntityID As Integer,  _
                    ByVal Original_CreditReason As Integer,  _
                    ByVal Original_IsWebOrder As Boolean,  _
                    ByVal Original_IsVendOrder As Boolean,  _
                    ByVal Original_VendingMachineID As Integer,  _
                    ByVal InvoiceDetailID As Integer) As Integer
            ' New values go at 0 to 36, originals at 37 to 76, and the id at 77. Returns 1 when
            ' the stored row still matched all the originals and was changed. Returns 0 when it
            ' did not, and then nothing is written.
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(SaleEntityID,Integer)
            ' The new values fill indexes 0 to 36 in SET-list order. The shared command keeps them
            ' until the next call overwrites them.
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(OrderEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(ProductID,Integer)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(QtyShipped,Integer)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(QtyOrdered,Integer)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(QtyCredited,Integer)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(InvoiceID,Integer)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(ResidentPrice,Integer)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(VendorPrice,Integer)
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(TaxRate,Integer)
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(SubTotalAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(TaxAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(TotalAmount,Integer)
            If (LineMessage Is Nothing) Then
                ' The new values up to index 12 are already set when this throws, but no command
                ' runs.
                Throw New Global.System.ArgumentNullException("LineMessage")
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(LineMessage,String)
            End If
            If (ProductOrderCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProductOrderCode")
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(ProductOrderCode,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(BalanceAfter,Integer)
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(QtyPendingCredit,Integer)
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(CreditInvoiceID,Integer)
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(ProductGroupID,Integer)
            ' The new DateFinalized is written as given, subject to the SQL datetime range.
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(DateFinalized,Date)
            If (CreditLineMessage Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CreditLineMessage")
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(CreditLineMessage,String)
            End If
            If (SaleLocation1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SaleLocation1")
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(SaleLocation1,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(HHReceiptNumber,Long)
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(UserID,Integer)
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(CustomerSIteID,Integer)
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(CommissionExemptAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(TaxRate2,Integer)
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(TaxRate3,Integer)
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(TaxRate4,Integer)
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(TaxAmount2,Integer)
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(TaxAmount3,Integer)
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(TaxAmount4,Integer)
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(RemoteEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(33).Value = CType(CreditReason,Integer)
            ' Index 34 is the new IsWebOrder. The nullable pair follows at 35 and 36.
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(IsWebOrder,Boolean)
            ' These two are non-nullable here, so this overload always writes a value to
            ' IsVendOrder and VendingMachineID, never NULL.
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(IsVendOrder,Boolean)
            ' Index 36. A stored NULL in VendingMachineID is overwritten with this integer.
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(VendingMachineID,Integer)
            ' Index 37 begins the originals. They must all match the stored row, or the UPDATE
            ' changes nothing and the method returns 0.
            Me.Adapter.UpdateCommand.Parameters(37).Value = CType(Original_InvoiceDetailID,Integer)
            Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Original_SaleEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(39).Value = CType(Original_OrderEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Original_ProductID,Integer)
            Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Original_QtyShipped,Integer)
            Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Original_QtyOrdered,Integer)
            Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Original_QtyCredited,Integer)
            Me.Adapter.UpdateCommand.Parameters(44).Value = CType(Original_InvoiceID,Integer)
            Me.Adapter.UpdateCommand.Parameters(45).Value = CType(Original_ResidentPrice,Integer)
            Me.Adapter.UpdateCommand.Parameters(46).Value = CType(Original_VendorPrice,Integer)
            Me.Adapter.UpdateCommand.Parameters(47).Value = CType(Original_TaxRate,Integer)
            Me.Adapter.UpdateCommand.Parameters(48).Value = CType(Original_SubTotalAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(49).Value = CType(Original_TaxAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(50).Value = CType(Original_TotalAmount,Integer)
            ' Every new value is already set when an original is found to be Nothing. The command
            ' still does not run.
            If (Original_LineMessage Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_LineMessage")
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(Original_LineMessage,String)
            End If
            If (Original_ProductOrderCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ProductOrderCode")
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(Original_ProductOrderCode,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(53).Value = CType(Original_BalanceAfter,Integer)
            Me.Adapter.UpdateCommand.Parameters(54).Value = CType(Original_QtyPendingCredit,Integer)
            Me.Adapter.UpdateCommand.Parameters(55).Value = CType(Original_CreditInvoiceID,Integer)
            Me.Adapter.UpdateCommand.Parameters(56).Value = CType(Original_ProductGroupID,Integer)
            ' The original date must equal the stored one exactly for any branch to match.
            Me.Adapter.UpdateCommand.Parameters(57).Value = CType(Original_DateFinalized,Date)
            If (Original_CreditLineMessage Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CreditLineMessage")
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(Original_CreditLineMessage,String)
            End If
            If (Original_SaleLocation1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SaleLocation1")
            Else
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(Original_SaleLocation1,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(60).Value = CType(Original_HHReceiptNumber,Long)
            Me.Adapter.UpdateCommand.Parameters(61).Value = CType(Original_UserID,Integer)
            Me.Adapter.UpdateCommand.Parameters(62).Value = CType(Original_CustomerSIteID,Integer)
            Me.Adapter.UpdateCommand.Parameters(63).Value = CType(Original_CommissionExemptAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(64).Value = CType(Original_TaxRate2,Integer)
            Me.Adapter.UpdateCommand.Parameters(65).Value = CType(Original_TaxRate3,Integer)
            Me.Adapter.UpdateCommand.Parameters(66).Value = CType(Original_TaxRate4,Integer)
            Me.Adapter.UpdateCommand.Parameters(67).Value = CType(Original_TaxAmount2,Integer)
            Me.Adapter.UpdateCommand.Parameters(68).Value = CType(Original_TaxAmount3,Integer)
            Me.Adapter.UpdateCommand.Parameters(69).Value = CType(Original_TaxAmount4,Integer)
            Me.Adapter.UpdateCommand.Parameters(70).Value = CType(Original_RemoteEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(71).Value = CType(Original_CreditReason,Integer)
            ' Index 72, the last plain original. The flags and the nullable originals come next.
            Me.Adapter.UpdateCommand.Parameters(72).Value = CType(Original_IsWebOrder,Boolean)
            ' Both IsNull flags are fixed at 0 because the originals passed in are non-nullable.
            ' Only the last WHERE branch, which compares IsVendOrder and VendingMachineID by
            ' value, can match.
            Me.Adapter.UpdateCommand.Parameters(73).Value = CType(0,Object)
            ' Index 75 is @Original_IsVendOrder. The assignments to 73, 75, 74 and 76 each touch a
            ' different index, so their order has no effect.
            Me.Adapter.UpdateCommand.Parameters(75).Value = CType(Original_IsVendOrder,Boolean)
            ' Index 74 is @IsNull_VendingMachineID. A 0 here rules out the branches that test
            ' VendingMachineID IS NULL.
            Me.Adapter.UpdateCommand.Parameters(74).Value = CType(0,Object)
            ' Example: originals IsVendOrder False and VendingMachineID 0 match a stored row
            ' holding 0 and 0. They do not match one holding NULL in either column.
            Me.Adapter.UpdateCommand.Parameters(76).Value = CType(Original_VendingMachineID,Integer)
            ' This keys the refresh SELECT. Normally it equals Original_InvoiceDetailID.
            Me.Adapter.UpdateCommand.Parameters(77).Value = CType(InvoiceDetailID,Integer)
            ' The state is captured before any change, so the Finally block closes only what this
            ' call opened.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            ' Any state that includes Open counts as already open and is used as it is.
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                ' A failed open throws here, before the Try, so no Close runs for it.
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            ' The UPDATE and its SELECT run as one batch on the open connection.
            Try 
                ' The count covers only the UPDATE. ExecuteNonQuery discards the rows of the
                ' trailing SELECT.
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                ' Example: when another user changed TaxAmount after the originals were read, the
                ' UPDATE matches no row and this returns 0.
                Return returnValue
            Finally
                ' A connection opened by the caller, for example for its transaction, is left
                ' open.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    ' The shared connection goes back to closed, as it was found.
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
    
End Namespace
