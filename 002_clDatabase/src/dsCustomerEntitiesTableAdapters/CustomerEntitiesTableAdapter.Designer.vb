Option Strict Off
Option Explicit On

Namespace dsCustomerEntitiesTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class CustomerEntitiesTableAdapter
        Inherits Global.System.ComponentModel.Component
        Implements ITableAdapter
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        Public ReadOnly Property DataAdapter() As Global.System.Data.SqlClient.SqlDataAdapter Implements ITableAdapter.DataAdapter
            Get
                Dim currentAdapter As Global.System.Data.SqlClient.SqlDataAdapter = Me.Adapter
                If (currentAdapter.SelectCommand Is Nothing) Then
                    currentAdapter.SelectCommand = Me.CommandCollection(0)
                End If
                Return currentAdapter
            End Get
        End Property
        
        Private Property ITableAdapter_Connection() As Global.System.Data.SqlClient.SqlConnection Implements ITableAdapter.Connection
            Get
                Return Me.Connection
            End Get
            Set(value As Global.System.Data.SqlClient.SqlConnection)
                Me.Connection = value
            End Set
        End Property
        
        Private Property ITableAdapter_Transaction() As Global.System.Data.SqlClient.SqlTransaction Implements ITableAdapter.Transaction
            Get
                Return Me.Transaction
            End Get
            Set(value As Global.System.Data.SqlClient.SqlTransaction)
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
            tableMapping.DataSetTable = "CustomerEntities"
            tableMapping.ColumnMappings.Add("CustomerEntityID", "CustomerEntityID")
            tableMapping.ColumnMappings.Add("CustomerSiteID", "CustomerSiteID")
            tableMapping.ColumnMappings.Add("TransactionID", "TransactionID")
            tableMapping.ColumnMappings.Add("SSN", "SSN")
            tableMapping.ColumnMappings.Add("SSNString", "SSNString")
            tableMapping.ColumnMappings.Add("BookingID", "BookingID")
            tableMapping.ColumnMappings.Add("BookingIDString", "BookingIDString")
            tableMapping.ColumnMappings.Add("FirstName", "FirstName")
            tableMapping.ColumnMappings.Add("MiddleName", "MiddleName")
            tableMapping.ColumnMappings.Add("LastName", "LastName")
            tableMapping.ColumnMappings.Add("SurName", "SurName")
            tableMapping.ColumnMappings.Add("Location1", "Location1")
            tableMapping.ColumnMappings.Add("Location2", "Location2")
            tableMapping.ColumnMappings.Add("Location3", "Location3")
            tableMapping.ColumnMappings.Add("Location4", "Location4")
            tableMapping.ColumnMappings.Add("BalanceAfter", "BalanceAfter")
            tableMapping.ColumnMappings.Add("SoundexLastName", "SoundexLastName")
            tableMapping.ColumnMappings.Add("SSNPrefix", "SSNPrefix")
            tableMapping.ColumnMappings.Add("ForeignTaxAmount", "ForeignTaxAmount")
            tableMapping.ColumnMappings.Add("ForeignReceiptNumber", "ForeignReceiptNumber")
            tableMapping.ColumnMappings.Add("UserID", "UserID")
            tableMapping.ColumnMappings.Add("IsVerified", "IsVerified")
            tableMapping.ColumnMappings.Add("BoxCode", "BoxCode")
            tableMapping.ColumnMappings.Add("PickerID", "PickerID")
            tableMapping.ColumnMappings.Add("DatePicked", "DatePicked")
            tableMapping.ColumnMappings.Add("DateVerified", "DateVerified")
            tableMapping.ColumnMappings.Add("StartOverUserID", "StartOverUserID")
            tableMapping.ColumnMappings.Add("PostingID", "PostingID")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[CustomerEntities] WHERE (([CustomerEntityID] = @Original_Cust"& _ 
                "omerEntityID) AND ([CustomerSiteID] = @Original_CustomerSiteID) AND ([Transactio"& _ 
                "nID] = @Original_TransactionID) AND ([SSN] = @Original_SSN) AND ([SSNString] = @"& _ 
                "Original_SSNString) AND ([BookingID] = @Original_BookingID) AND ([BookingIDStrin"& _ 
                "g] = @Original_BookingIDString) AND ([FirstName] = @Original_FirstName) AND ([Mi"& _ 
                "ddleName] = @Original_MiddleName) AND ([LastName] = @Original_LastName) AND ([Su"& _ 
                "rName] = @Original_SurName) AND ([Location1] = @Original_Location1) AND ([Locatio"& _ 
                "n2] = @Original_Location2) AND ([Location3] = @Original_Location3) AND ([Locatio"& _ 
                "n4] = @Original_Location4) AND ([BalanceAfter] = @Original_BalanceAfter) AND ([S"& _ 
                "oundexLastName] = @Original_SoundexLastName) AND ([SSNPrefix] = @Original_SSNPref"& _ 
                "ix) AND ([ForeignTaxAmount] = @Original_ForeignTaxAmount) AND ([ForeignReceiptNu"& _ 
                "mber] = @Original_ForeignReceiptNumber) AND ([UserID] = @Original_UserID) AND (["& _ 
                "IsVerified] = @Original_IsVerified) AND ([BoxCode] = @Original_BoxCode) AND ([Pic"& _ 
                "kerID] = @Original_PickerID) AND ([DatePicked] = @Original_DatePicked) AND ([Dat"& _ 
                "eVerified] = @Original_DateVerified) AND ([StartOverUserID] = @Original_StartOve"& _ 
                "rUserID) AND ([PostingID] = @Original_PostingID))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CustomerEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CustomerSiteID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerSiteID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransactionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SSN", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SSN", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SSNString", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SSNString", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BookingID", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BookingID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BookingIDString", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BookingIDString", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FirstName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FirstName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MiddleName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MiddleName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LastName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SurName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SurName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Location1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location1", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Location2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Location3", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Location4", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location4", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BalanceAfter", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BalanceAfter", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SoundexLastName", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SoundexLastName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SSNPrefix", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SSNPrefix", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ForeignTaxAmount", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 9, 2, "ForeignTaxAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ForeignReceiptNumber", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ForeignReceiptNumber", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsVerified", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsVerified", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BoxCode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BoxCode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PickerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PickerID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DatePicked", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DatePicked", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateVerified", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateVerified", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_StartOverUserID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StartOverUserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PostingID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PostingID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[CustomerEntities] ([CustomerSiteID], [TransactionID], [SSN], ["& _ 
                "SSNString], [BookingID], [BookingIDString], [FirstName], [MiddleName], [LastName"& _ 
                "], [SurName], [Location1], [Location2], [Location3], [Location4], [BalanceAfter]"& _ 
                ", [SoundexLastName], [SSNPrefix], [ForeignTaxAmount], [ForeignReceiptNumber], [U"& _ 
                "serID], [IsVerified], [BoxCode], [PickerID], [DatePicked], [DateVerified], [Star"& _ 
                "tOverUserID], [PostingID]) VALUES (@CustomerSiteID, @TransactionID, @SSN, @SSNSt"& _ 
                "ring, @BookingID, @BookingIDString, @FirstName, @MiddleName, @LastName, @SurName"& _ 
                ", @Location1, @Location2, @Location3, @Location4, @BalanceAfter, @SoundexLastNam"& _ 
                "e, @SSNPrefix, @ForeignTaxAmount, @ForeignReceiptNumber, @UserID, @IsVerified, @"& _ 
                "BoxCode, @PickerID, @DatePicked, @DateVerified, @StartOverUserID, @PostingID);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "SELECT CustomerEntityID, CustomerSiteID, TransactionID, SSN, SSNString, BookingI"& _ 
                "D, BookingIDString, FirstName, MiddleName, LastName, SurName, Location1, Locatio"& _ 
                "n2, Location3, Location4, BalanceAfter, SoundexLastName, SSNPrefix, ForeignTaxAm"& _ 
                "ount, ForeignReceiptNumber, UserID, IsVerified, BoxCode, PickerID, DatePicked, D"& _ 
                "ateVerified, StartOverUserID, PostingID FROM CustomerEntities WHERE (CustomerEnt"& _ 
                "ityID = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerSiteID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerSiteID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransactionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SSN", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SSN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SSNString", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SSNString", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BookingID", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BookingID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BookingIDString", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BookingIDString", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FirstName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FirstName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MiddleName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MiddleName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LastName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SurName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SurName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location3", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location4", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BalanceAfter", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BalanceAfter", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SoundexLastName", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SoundexLastName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SSNPrefix", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SSNPrefix", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ForeignTaxAmount", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 9, 2, "ForeignTaxAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ForeignReceiptNumber", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ForeignReceiptNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsVerified", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsVerified", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BoxCode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BoxCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PickerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PickerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DatePicked", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DatePicked", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateVerified", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateVerified", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StartOverUserID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StartOverUserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PostingID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PostingID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[CustomerEntities] SET [CustomerSiteID] = @CustomerSiteID, [Transact"& _ 
                "ionID] = @TransactionID, [SSN] = @SSN, [SSNString] = @SSNString, [BookingID] = @"& _ 
                "BookingID, [BookingIDString] = @BookingIDString, [FirstName] = @FirstName, [Midd"& _ 
                "leName] = @MiddleName, [LastName] = @LastName, [SurName] = @SurName, [Location1]"& _ 
                " = @Location1, [Location2] = @Location2, [Location3] = @Location3, [Location4] ="& _ 
                " @Location4, [BalanceAfter] = @BalanceAfter, [SoundexLastName] = @SoundexLastNam"& _ 
                "e, [SSNPrefix] = @SSNPrefix, [ForeignTaxAmount] = @ForeignTaxAmount, [ForeignRec"& _ 
                "eiptNumber] = @ForeignReceiptNumber, [UserID] = @UserID, [IsVerified] = @IsVerif"& _ 
                "ied, [BoxCode] = @BoxCode, [PickerID] = @PickerID, [DatePicked] = @DatePicked, ["& _ 
                "DateVerified] = @DateVerified, [StartOverUserID] = @StartOverUserID, [PostingID]"& _ 
                " = @PostingID WHERE (([CustomerEntityID] = @Original_CustomerEntityID) AND ([Cust"& _ 
                "omerSiteID] = @Original_CustomerSiteID) AND ([TransactionID] = @Original_Transac"& _ 
                "tionID) AND ([SSN] = @Original_SSN) AND ([SSNString] = @Original_SSNString) AND "& _ 
                "([BookingID] = @Original_BookingID) AND ([BookingIDString] = @Original_BookingID"& _ 
                "String) AND ([FirstName] = @Original_FirstName) AND ([MiddleName] = @Original_Mi"& _ 
                "ddleName) AND ([LastName] = @Original_LastName) AND ([SurName] = @Original_SurNa"& _ 
                "me) AND ([Location1] = @Original_Location1) AND ([Location2] = @Original_Locatio"& _ 
                "n2) AND ([Location3] = @Original_Location3) AND ([Location4] = @Original_Locatio"& _ 
                "n4) AND ([BalanceAfter] = @Original_BalanceAfter) AND ([SoundexLastName] = @Orig"& _ 
                "inal_SoundexLastName) AND ([SSNPrefix] = @Original_SSNPrefix) AND ([ForeignTaxAm"& _ 
                "ount] = @Original_ForeignTaxAmount) AND ([ForeignReceiptNumber] = @Original_Fore"& _ 
                "ignReceiptNumber) AND ([UserID] = @Original_UserID) AND ([IsVerified] = @Origina"& _ 
                "l_IsVerified) AND ([BoxCode] = @Original_BoxCode) AND ([PickerID] = @Original_Pi"& _ 
                "ckerID) AND ([DatePicked] = @Original_DatePicked) AND ([DateVerified] = @Origina"& _ 
                "l_DateVerified) AND ([StartOverUserID] = @Original_StartOverUserID) AND ([Postin"& _ 
                "gID] = @Original_PostingID));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT CustomerEntityID, Customer"& _ 
                "SiteID, TransactionID, SSN, SSNString, BookingID, BookingIDString, FirstName, Mi"& _ 
                "ddleName, LastName, SurName, Location1, Location2, Location3, Location4, Balance"& _ 
                "After, SoundexLastName, SSNPrefix, ForeignTaxAmount, ForeignReceiptNumber, UserI"& _ 
                "D, IsVerified, BoxCode, PickerID, DatePicked, DateVerified, StartOverUserID, Pos"& _ 
                "tingID FROM CustomerEntities WHERE (CustomerEntityID = @CustomerEntityID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerSiteID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerSiteID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransactionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SSN", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SSN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SSNString", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SSNString", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BookingID", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BookingID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BookingIDString", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BookingIDString", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FirstName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FirstName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MiddleName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MiddleName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LastName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SurName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SurName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location3", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Location4", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BalanceAfter", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BalanceAfter", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SoundexLastName", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SoundexLastName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SSNPrefix", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SSNPrefix", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ForeignTaxAmount", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 9, 2, "ForeignTaxAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ForeignReceiptNumber", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ForeignReceiptNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsVerified", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsVerified", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BoxCode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BoxCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PickerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PickerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DatePicked", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DatePicked", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateVerified", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateVerified", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StartOverUserID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StartOverUserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PostingID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PostingID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CustomerEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CustomerSiteID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerSiteID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransactionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SSN", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SSN", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SSNString", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SSNString", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BookingID", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BookingID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BookingIDString", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BookingIDString", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FirstName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FirstName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MiddleName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MiddleName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LastName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SurName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SurName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Location1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location1", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Location2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Location3", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Location4", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Location4", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BalanceAfter", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BalanceAfter", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SoundexLastName", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SoundexLastName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SSNPrefix", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SSNPrefix", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ForeignTaxAmount", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 9, 2, "ForeignTaxAmount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ForeignReceiptNumber", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ForeignReceiptNumber", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsVerified", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsVerified", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BoxCode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BoxCode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PickerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PickerID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DatePicked", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DatePicked", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateVerified", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateVerified", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_StartOverUserID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StartOverUserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PostingID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PostingID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerEntityID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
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
            Me._commandCollection(0).CommandText = "SELECT CustomerEntityID, CustomerSiteID, TransactionID, SSN, SSNString, BookingID"& _ 
                ", BookingIDString, FirstName, MiddleName, LastName, SurName, Location1, Location"& _ 
                "2, Location3, Location4, BalanceAfter, SoundexLastName, SSNPrefix, ForeignTaxAmo"& _ 
                "unt, ForeignReceiptNumber, UserID, IsVerified, BoxCode, PickerID, DatePicked, Da"& _ 
                "teVerified, StartOverUserID, PostingID FROM dbo.CustomerEntities"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsCustomerEntities.CustomerEntitiesDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As dsCustomerEntities.CustomerEntitiesDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsCustomerEntities.CustomerEntitiesDataTable = New dsCustomerEntities.CustomerEntitiesDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsCustomerEntities.CustomerEntitiesDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsCustomerEntities) As Integer
            Return Me.Adapter.Update(dataSet, "CustomerEntities")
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
        Public Overloads Overridable Function Delete(ByVal Original_CustomerEntityID As Integer, ByVal Original_CustomerSiteID As Integer, ByVal Original_TransactionID As Integer, ByVal Original_SSN As Long, ByVal Original_SSNString As String, ByVal Original_BookingID As Long, ByVal Original_BookingIDString As String, ByVal Original_FirstName As String, ByVal Original_MiddleName As String, ByVal Original_LastName As String, ByVal Original_SurName As String, ByVal Original_Location1 As String, ByVal Original_Location2 As String, ByVal Original_Location3 As String, ByVal Original_Location4 As String, ByVal Original_BalanceAfter As Integer, ByVal Original_SoundexLastName As String, ByVal Original_SSNPrefix As String, ByVal Original_ForeignTaxAmount As Decimal, ByVal Original_ForeignReceiptNumber As String, ByVal Original_UserID As Integer, ByVal Original_IsVerified As Boolean, ByVal Original_BoxCode As String, ByVal Original_PickerID As Integer, ByVal Original_DatePicked As Date, ByVal Original_DateVerified As Date, ByVal Original_StartOverUserID As String, ByVal Original_PostingID As Integer) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_CustomerEntityID,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_CustomerSiteID,Integer)
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_TransactionID,Integer)
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_SSN,Long)
            If (Original_SSNString Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SSNString")
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_SSNString,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_BookingID,Long)
            If (Original_BookingIDString Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BookingIDString")
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_BookingIDString,String)
            End If
            If (Original_FirstName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_FirstName")
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_FirstName,String)
            End If
            If (Original_MiddleName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_MiddleName")
            Else
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_MiddleName,String)
            End If
            If (Original_LastName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_LastName")
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_LastName,String)
            End If
            If (Original_SurName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SurName")
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_SurName,String)
            End If
            If (Original_Location1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Location1")
            Else
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_Location1,String)
            End If
            If (Original_Location2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Location2")
            Else
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_Location2,String)
            End If
            If (Original_Location3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Location3")
            Else
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_Location3,String)
            End If
            If (Original_Location4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Location4")
            Else
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_Location4,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_BalanceAfter,Integer)
            If (Original_SoundexLastName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SoundexLastName")
            Else
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_SoundexLastName,String)
            End If
            If (Original_SSNPrefix Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SSNPrefix")
            Else
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_SSNPrefix,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_ForeignTaxAmount,Decimal)
            If (Original_ForeignReceiptNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ForeignReceiptNumber")
            Else
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_ForeignReceiptNumber,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_UserID,Integer)
            Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_IsVerified,Boolean)
            If (Original_BoxCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BoxCode")
            Else
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_BoxCode,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(23).Value = CType(Original_PickerID,Integer)
            Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_DatePicked,Date)
            Me.Adapter.DeleteCommand.Parameters(25).Value = CType(Original_DateVerified,Date)
            If (Original_StartOverUserID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_StartOverUserID")
            Else
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(Original_StartOverUserID,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(27).Value = CType(Original_PostingID,Integer)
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
        Public Overloads Overridable Function Insert(ByVal CustomerSiteID As Integer, ByVal TransactionID As Integer, ByVal SSN As Long, ByVal SSNString As String, ByVal BookingID As Long, ByVal BookingIDString As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal SurName As String, ByVal Location1 As String, ByVal Location2 As String, ByVal Location3 As String, ByVal Location4 As String, ByVal BalanceAfter As Integer, ByVal SoundexLastName As String, ByVal SSNPrefix As String, ByVal ForeignTaxAmount As Decimal, ByVal ForeignReceiptNumber As String, ByVal UserID As Integer, ByVal IsVerified As Boolean, ByVal BoxCode As String, ByVal PickerID As Integer, ByVal DatePicked As Date, ByVal DateVerified As Date, ByVal StartOverUserID As String, ByVal PostingID As Integer) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(CustomerSiteID,Integer)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(TransactionID,Integer)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(SSN,Long)
            If (SSNString Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SSNString")
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(SSNString,String)
            End If
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(BookingID,Long)
            If (BookingIDString Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BookingIDString")
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(BookingIDString,String)
            End If
            If (FirstName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("FirstName")
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(FirstName,String)
            End If
            If (MiddleName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("MiddleName")
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(MiddleName,String)
            End If
            If (LastName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LastName")
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(LastName,String)
            End If
            If (SurName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SurName")
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(SurName,String)
            End If
            If (Location1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location1")
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(Location1,String)
            End If
            If (Location2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location2")
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Location2,String)
            End If
            If (Location3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location3")
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(Location3,String)
            End If
            If (Location4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location4")
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(Location4,String)
            End If
            Me.Adapter.InsertCommand.Parameters(14).Value = CType(BalanceAfter,Integer)
            If (SoundexLastName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SoundexLastName")
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(SoundexLastName,String)
            End If
            If (SSNPrefix Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SSNPrefix")
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(SSNPrefix,String)
            End If
            Me.Adapter.InsertCommand.Parameters(17).Value = CType(ForeignTaxAmount,Decimal)
            If (ForeignReceiptNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ForeignReceiptNumber")
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(ForeignReceiptNumber,String)
            End If
            Me.Adapter.InsertCommand.Parameters(19).Value = CType(UserID,Integer)
            Me.Adapter.InsertCommand.Parameters(20).Value = CType(IsVerified,Boolean)
            If (BoxCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BoxCode")
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(BoxCode,String)
            End If
            Me.Adapter.InsertCommand.Parameters(22).Value = CType(PickerID,Integer)
            Me.Adapter.InsertCommand.Parameters(23).Value = CType(DatePicked,Date)
            Me.Adapter.InsertCommand.Parameters(24).Value = CType(DateVerified,Date)
            If (StartOverUserID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("StartOverUserID")
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(StartOverUserID,String)
            End If
            Me.Adapter.InsertCommand.Parameters(26).Value = CType(PostingID,Integer)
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
        Public Overloads Overridable Function Update(ByVal CustomerSiteID As Integer, ByVal TransactionID As Integer, ByVal SSN As Long, ByVal SSNString As String, ByVal BookingID As Long, ByVal BookingIDString As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal SurName As String, ByVal Location1 As String, ByVal Location2 As String, ByVal Location3 As String, ByVal Location4 As String, ByVal BalanceAfter As Integer, ByVal SoundexLastName As String, ByVal SSNPrefix As String, ByVal ForeignTaxAmount As Decimal, ByVal ForeignReceiptNumber As String, ByVal UserID As Integer, ByVal IsVerified As Boolean, ByVal BoxCode As String, ByVal PickerID As Integer, ByVal DatePicked As Date, ByVal DateVerified As Date, ByVal StartOverUserID As String, ByVal PostingID As Integer, ByVal Original_CustomerEntityID As Integer, ByVal Original_CustomerSiteID As Integer, ByVal Original_TransactionID As Integer, ByVal Original_SSN As Long, ByVal Original_SSNString As String, ByVal Original_BookingID As Long, ByVal Original_BookingIDString As String, ByVal Original_FirstName As String, ByVal Original_MiddleName As String, ByVal Original_LastName As String, ByVal Original_SurName As String, ByVal Original_Location1 As String, ByVal Original_Location2 As String, ByVal Original_Location3 As String, ByVal Original_Location4 As String, ByVal Original_BalanceAfter As Integer, ByVal Original_SoundexLastName As String, ByVal Original_SSNPrefix As String, ByVal Original_ForeignTaxAmount As Decimal, ByVal Original_ForeignReceiptNumber As String, ByVal Original_UserID As Integer, ByVal Original_IsVerified As Boolean, ByVal Original_BoxCode As String, ByVal Original_PickerID As Integer, ByVal Original_DatePicked As Date, ByVal Original_DateVerified As Date, ByVal Original_StartOverUserID As String, ByVal Original_PostingID As Integer, ByVal CustomerEntityID As Integer) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(CustomerSiteID,Integer)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(TransactionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(SSN,Long)
            If (SSNString Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SSNString")
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(SSNString,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(BookingID,Long)
            If (BookingIDString Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BookingIDString")
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(BookingIDString,String)
            End If
            If (FirstName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("FirstName")
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(FirstName,String)
            End If
            If (MiddleName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("MiddleName")
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(MiddleName,String)
            End If
            If (LastName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LastName")
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(LastName,String)
            End If
            If (SurName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SurName")
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(SurName,String)
            End If
            If (Location1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location1")
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Location1,String)
            End If
            If (Location2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location2")
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Location2,String)
            End If
            If (Location3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location3")
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Location3,String)
            End If
            If (Location4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Location4")
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Location4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(BalanceAfter,Integer)
            If (SoundexLastName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SoundexLastName")
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(SoundexLastName,String)
            End If
            If (SSNPrefix Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SSNPrefix")
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(SSNPrefix,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(ForeignTaxAmount,Decimal)
            If (ForeignReceiptNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ForeignReceiptNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(ForeignReceiptNumber,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(UserID,Integer)
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(IsVerified,Boolean)
            If (BoxCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BoxCode")
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(BoxCode,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(PickerID,Integer)
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(DatePicked,Date)
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(DateVerified,Date)
            If (StartOverUserID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("StartOverUserID")
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(StartOverUserID,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(PostingID,Integer)
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Original_CustomerEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Original_CustomerSiteID,Integer)
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Original_TransactionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_SSN,Long)
            If (Original_SSNString Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SSNString")
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Original_SSNString,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Original_BookingID,Long)
            If (Original_BookingIDString Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BookingIDString")
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Original_BookingIDString,String)
            End If
            If (Original_FirstName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_FirstName")
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_FirstName,String)
            End If
            If (Original_MiddleName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_MiddleName")
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_MiddleName,String)
            End If
            If (Original_LastName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_LastName")
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_LastName,String)
            End If
            If (Original_SurName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SurName")
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(Original_SurName,String)
            End If
            If (Original_Location1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Location1")
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Original_Location1,String)
            End If
            If (Original_Location2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Location2")
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(Original_Location2,String)
            End If
            If (Original_Location3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Location3")
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Original_Location3,String)
            End If
            If (Original_Location4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Location4")
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Original_Location4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Original_BalanceAfter,Integer)
            If (Original_SoundexLastName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SoundexLastName")
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Original_SoundexLastName,String)
            End If
            If (Original_SSNPrefix Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SSNPrefix")
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(Original_SSNPrefix,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(45).Value = CType(Original_ForeignTaxAmount,Decimal)
            If (Original_ForeignReceiptNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ForeignReceiptNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(Original_ForeignReceiptNumber,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(47).Value = CType(Original_UserID,Integer)
            Me.Adapter.UpdateCommand.Parameters(48).Value = CType(Original_IsVerified,Boolean)
            If (Original_BoxCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BoxCode")
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(Original_BoxCode,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(50).Value = CType(Original_PickerID,Integer)
            Me.Adapter.UpdateCommand.Parameters(51).Value = CType(Original_DatePicked,Date)
            Me.Adapter.UpdateCommand.Parameters(52).Value = CType(Original_DateVerified,Date)
            If (Original_StartOverUserID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_StartOverUserID")
            Else
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(Original_StartOverUserID,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(54).Value = CType(Original_PostingID,Integer)
            Me.Adapter.UpdateCommand.Parameters(55).Value = CType(CustomerEntityID,Integer)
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
        Public Overloads Overridable Function Update(ByVal CustomerSiteID As Integer, ByVal TransactionID As Integer, ByVal SSN As Long, ByVal SSNString As String, ByVal BookingID As Long, ByVal BookingIDString As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal SurName As String, ByVal Location1 As String, ByVal Location2 As String, ByVal Location3 As String, ByVal Location4 As String, ByVal BalanceAfter As Integer, ByVal SoundexLastName As String, ByVal SSNPrefix As String, ByVal ForeignTaxAmount As Decimal, ByVal ForeignReceiptNumber As String, ByVal UserID As Integer, ByVal IsVerified As Boolean, ByVal BoxCode As String, ByVal PickerID As Integer, ByVal DatePicked As Date, ByVal DateVerified As Date, ByVal StartOverUserID As String, ByVal PostingID As Integer, ByVal Original_CustomerEntityID As Integer, ByVal Original_CustomerSiteID As Integer, ByVal Original_TransactionID As Integer, ByVal Original_SSN As Long, ByVal Original_SSNString As String, ByVal Original_BookingID As Long, ByVal Original_BookingIDString As String, ByVal Original_FirstName As String, ByVal Original_MiddleName As String, ByVal Original_LastName As String, ByVal Original_SurName As String, ByVal Original_Location1 As String, ByVal Original_Location2 As String, ByVal Original_Location3 As String, ByVal Original_Location4 As String, ByVal Original_BalanceAfter As Integer, ByVal Original_SoundexLastName As String, ByVal Original_SSNPrefix As String, ByVal Original_ForeignTaxAmount As Decimal, ByVal Original_ForeignReceiptNumber As String, ByVal Original_UserID As Integer, ByVal Original_IsVerified As Boolean, ByVal Original_BoxCode As String, ByVal Original_PickerID As Integer, ByVal Original_DatePicked As Date, ByVal Original_DateVerified As Date, ByVal Original_StartOverUserID As String, ByVal Original_PostingID As Integer) As Integer
            Return Me.Update(CustomerSiteID, TransactionID, SSN, SSNString, BookingID, BookingIDString, FirstName, MiddleName, LastName, SurName, Location1, Location2, Location3, Location4, BalanceAfter, SoundexLastName, SSNPrefix, ForeignTaxAmount, ForeignReceiptNumber, UserID, IsVerified, BoxCode, PickerID, DatePicked, DateVerified, StartOverUserID, PostingID, Original_CustomerEntityID, Original_CustomerSiteID, Original_TransactionID, Original_SSN, Original_SSNString, Original_BookingID, Original_BookingIDString, Original_FirstName, Original_MiddleName, Original_LastName, Original_SurName, Original_Location1, Original_Location2, Original_Location3, Original_Location4, Original_BalanceAfter, Original_SoundexLastName, Original_SSNPrefix, Original_ForeignTaxAmount, Original_ForeignReceiptNumber, Original_UserID, Original_IsVerified, Original_BoxCode, Original_PickerID, Original_DatePicked, Original_DateVerified, Original_StartOverUserID, Original_PostingID, Original_CustomerEntityID)
        End Function
    End Class
    
End Namespace
