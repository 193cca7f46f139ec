Option Strict Off
Option Explicit On

Namespace dsContactsTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class ContactsTableAdapter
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
                If (adapterInstance.SelectCommand Is Nothing) Then
                    adapterInstance.SelectCommand = Me.CommandCollection(0)
                End If
                Return adapterInstance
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
            tableMapping.DataSetTable = "Contacts"
            tableMapping.ColumnMappings.Add("ContactID", "ContactID")
            tableMapping.ColumnMappings.Add("EntityID", "EntityID")
            tableMapping.ColumnMappings.Add("Title", "Title")
            tableMapping.ColumnMappings.Add("FirstName", "FirstName")
            tableMapping.ColumnMappings.Add("MiddleName", "MiddleName")
            tableMapping.ColumnMappings.Add("LastName", "LastName")
            tableMapping.ColumnMappings.Add("SurName", "SurName")
            tableMapping.ColumnMappings.Add("HomePhone", "HomePhone")
            tableMapping.ColumnMappings.Add("BusinessPhone", "BusinessPhone")
            tableMapping.ColumnMappings.Add("BusinessFax", "BusinessFax")
            tableMapping.ColumnMappings.Add("CarPhone", "CarPhone")
            tableMapping.ColumnMappings.Add("MobilePhone", "MobilePhone")
            tableMapping.ColumnMappings.Add("Pager", "Pager")
            tableMapping.ColumnMappings.Add("Radio", "Radio")
            tableMapping.ColumnMappings.Add("OtherPhone", "OtherPhone")
            tableMapping.ColumnMappings.Add("BusinessStreet", "BusinessStreet")
            tableMapping.ColumnMappings.Add("BusinessCity", "BusinessCity")
            tableMapping.ColumnMappings.Add("BusinessState", "BusinessState")
            tableMapping.ColumnMappings.Add("BusinessZIP", "BusinessZIP")
            tableMapping.ColumnMappings.Add("HomeStreet", "HomeStreet")
            tableMapping.ColumnMappings.Add("HomeCity", "HomeCity")
            tableMapping.ColumnMappings.Add("HomeState", "HomeState")
            tableMapping.ColumnMappings.Add("HomeZIP", "HomeZIP")
            tableMapping.ColumnMappings.Add("ShipStreet", "ShipStreet")
            tableMapping.ColumnMappings.Add("ShipCity", "ShipCity")
            tableMapping.ColumnMappings.Add("ShipState", "ShipState")
            tableMapping.ColumnMappings.Add("ShipZIP", "ShipZIP")
            tableMapping.ColumnMappings.Add("Email", "Email")
            tableMapping.ColumnMappings.Add("WebSite", "WebSite")
            tableMapping.ColumnMappings.Add("IMAddress", "IMAddress")
            tableMapping.ColumnMappings.Add("Type", "Type")
            tableMapping.ColumnMappings.Add("IsActive", "IsActive")
            tableMapping.ColumnMappings.Add("SupervisorName", "SupervisorName")
            tableMapping.ColumnMappings.Add("Income", "Income")
            tableMapping.ColumnMappings.Add("DateOfBirth", "DateOfBirth")
            tableMapping.ColumnMappings.Add("GUIDRef", "GUIDRef")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[Contacts] WHERE (([ContactID] = @Original_ContactID) AND ([E"& _ 
                "ntityID] = @Original_EntityID) AND ([Title] = @Original_Title) AND ([FirstName] "& _ 
                "= @Original_FirstName) AND ([MiddleName] = @Original_MiddleName) AND ([LastName]"& _ 
                " = @Original_LastName) AND ([SurName] = @Original_SurName) AND ([HomePhone] = @O"& _ 
                "riginal_HomePhone) AND ([BusinessPhone] = @Original_BusinessPhone) AND ([Busines"& _ 
                "sFax] = @Original_BusinessFax) AND ([CarPhone] = @Original_CarPhone) AND ([Mobile"& _ 
                "Phone] = @Original_MobilePhone) AND ([Pager] = @Original_Pager) AND ([Radio] = @"& _ 
                "Original_Radio) AND ([OtherPhone] = @Original_OtherPhone) AND ([BusinessStreet] ="& _ 
                " @Original_BusinessStreet) AND ([BusinessCity] = @Original_BusinessCity) AND ([B"& _ 
                "usinessState] = @Original_BusinessState) AND ([BusinessZIP] = @Original_Business"& _ 
                "ZIP) AND ([HomeStreet] = @Original_HomeStreet) AND ([HomeCity] = @Original_HomeC"& _ 
                "ity) AND ([HomeState] = @Original_HomeState) AND ([HomeZIP] = @Original_HomeZIP)"& _ 
                " AND ([ShipStreet] = @Original_ShipStreet) AND ([ShipCity] = @Original_ShipCity)"& _ 
                " AND ([ShipState] = @Original_ShipState) AND ([ShipZIP] = @Original_ShipZIP) AND "& _ 
                "([Email] = @Original_Email) AND ([WebSite] = @Original_WebSite) AND ([IMAddress]"& _ 
                " = @Original_IMAddress) AND ([Type] = @Original_Type) AND ([IsActive] = @Origina"& _ 
                "l_IsActive) AND ([SupervisorName] = @Original_SupervisorName) AND ([Income] = @O"& _ 
                "riginal_Income) AND ([DateOfBirth] = @Original_DateOfBirth) AND ([GUIDRef] = @Or"& _ 
                "iginal_GUIDRef))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ContactID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ContactID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Title", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Title", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FirstName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FirstName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MiddleName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MiddleName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LastName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SurName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SurName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HomePhone", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HomePhone", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BusinessPhone", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BusinessPhone", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BusinessFax", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BusinessFax", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CarPhone", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CarPhone", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MobilePhone", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MobilePhone", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Pager", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Pager", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Radio", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Radio", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OtherPhone", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OtherPhone", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BusinessStreet", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BusinessStreet", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BusinessCity", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BusinessCity", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BusinessState", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BusinessState", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BusinessZIP", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BusinessZIP", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HomeStreet", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HomeStreet", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HomeCity", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HomeCity", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HomeState", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HomeState", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HomeZIP", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HomeZIP", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ShipStreet", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ShipStreet", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ShipCity", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ShipCity", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ShipState", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ShipState", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ShipZIP", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ShipZIP", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Email", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Email", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebSite", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebSite", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IMAddress", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IMAddress", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Type", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Type", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SupervisorName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SupervisorName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Income", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Income", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateOfBirth", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateOfBirth", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GUIDRef", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GUIDRef", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[Contacts] ([EntityID], [Title], [FirstName], [MiddleName], [La"& _ 
                "stName], [SurName], [HomePhone], [BusinessPhone], [BusinessFax], [CarPhone], [Mo"& _ 
                "bilePhone], [Pager], [Radio], [OtherPhone], [BusinessStreet], [BusinessCity], [B"& _ 
                "usinessState], [BusinessZIP], [HomeStreet], [HomeCity], [HomeState], [HomeZIP], "& _ 
                "[ShipStreet], [ShipCity], [ShipState], [ShipZIP], [Email], [WebSite], [IMAddress"& _ 
                "], [Type], [IsActive], [SupervisorName], [Income], [DateOfBirth], [GUIDRef]) VAL"& _ 
                "UES (@EntityID, @Title, @FirstName, @MiddleName, @LastName, @SurName, @HomePhone"& _ 
                ", @BusinessPhone, @BusinessFax, @CarPhone, @MobilePhone, @Pager, @Radio, @OtherP"& _ 
                "hone, @BusinessStreet, @BusinessCity, @BusinessState, @BusinessZIP, @HomeStreet,"& _ 
                " @HomeCity, @HomeState, @HomeZIP, @ShipStreet, @ShipCity, @ShipState, @ShipZIP, "& _ 
                "@Email, @WebSite, @IMAddress, @Type, @IsActive, @SupervisorName, @Income, @DateO"& _ 
                "fBirth, @GUIDRef);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT ContactID, EntityID, Title, FirstName, MiddleName, L"& _ 
                "astName, SurName, HomePhone, BusinessPhone, BusinessFax, CarPhone, MobilePhone, "& _ 
                "Pager, Radio, OtherPhone, BusinessStreet, BusinessCity, BusinessState, BusinessZ"& _ 
                "IP, HomeStreet, HomeCity, HomeState, HomeZIP, ShipStreet, ShipCity, ShipState, Sh"& _ 
                "ipZIP, Email, WebSite, IMAddress, Type, IsActive, SupervisorName, Income, DateOf"& _ 
                "Birth, GUIDRef FROM Contacts WHERE (ContactID = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Title", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Title", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FirstName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FirstName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MiddleName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MiddleName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LastName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SurName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SurName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HomePhone", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HomePhone", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BusinessPhone", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BusinessPhone", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BusinessFax", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BusinessFax", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CarPhone", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CarPhone", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MobilePhone", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MobilePhone", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Pager", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Pager", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Radio", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Radio", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OtherPhone", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OtherPhone", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BusinessStreet", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BusinessStreet", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BusinessCity", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BusinessCity", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BusinessState", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BusinessState", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BusinessZIP", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BusinessZIP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HomeStreet", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HomeStreet", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HomeCity", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HomeCity", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HomeState", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HomeState", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HomeZIP", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HomeZIP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ShipStreet", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ShipStreet", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ShipCity", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ShipCity", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ShipState", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ShipState", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ShipZIP", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ShipZIP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Email", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Email", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebSite", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebSite", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IMAddress", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IMAddress", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Type", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Type", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SupervisorName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SupervisorName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Income", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Income", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateOfBirth", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateOfBirth", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GUIDRef", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GUIDRef", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[Contacts] SET [EntityID] = @EntityID, [Title] = @Title, [FirstName]"& _ 
                " = @FirstName, [MiddleName] = @MiddleName, [LastName] = @LastName, [SurName] = @"& _ 
                "SurName, [HomePhone] = @HomePhone, [BusinessPhone] = @BusinessPhone, [BusinessFax"& _ 
                "] = @BusinessFax, [CarPhone] = @CarPhone, [MobilePhone] = @MobilePhone, [Pager] "& _ 
                "= @Pager, [Radio] = @Radio, [OtherPhone] = @OtherPhone, [BusinessStreet] = @Busi"& _ 
                "nessStreet, [BusinessCity] = @BusinessCity, [BusinessState] = @BusinessState, [B"& _ 
                "usinessZIP] = @BusinessZIP, [HomeStreet] = @HomeStreet, [HomeCity] = @HomeCity, "& _ 
                "[HomeState] = @HomeState, [HomeZIP] = @HomeZIP, [ShipStreet] = @ShipStreet, [Shi"& _ 
                "pCity] = @ShipCity, [ShipState] = @ShipState, [ShipZIP] = @ShipZIP, [Email] = @E"& _ 
                "mail, [WebSite] = @WebSite, [IMAddress] = @IMAddress, [Type] = @Type, [IsActive] "& _ 
                "= @IsActive, [SupervisorName] = @SupervisorName, [Income] = @Income, [DateOfBirt"& _ 
                "h] = @DateOfBirth, [GUIDRef] = @GUIDRef WHERE (([ContactID] = @Original_ContactI"& _ 
                "D) AND ([EntityID] = @Original_EntityID) AND ([Title] = @Original_Title) AND (["& _ 
                "FirstName] = @Original_FirstName) AND ([MiddleName] = @Original_MiddleName) AND "& _ 
                "([LastName] = @Original_LastName) AND ([SurName] = @Original_SurName) AND ([Home"& _ 
                "Phone] = @Original_HomePhone) AND ([BusinessPhone] = @Original_BusinessPhone) AN"& _ 
                "D ([BusinessFax] = @Original_BusinessFax) AND ([CarPhone] = @Original_CarPhone) "& _ 
                "AND ([MobilePhone] = @Original_MobilePhone) AND ([Pager] = @Original_Pager) AND "& _ 
                "([Radio] = @Original_Radio) AND ([OtherPhone] = @Original_OtherPhone) AND ([Busi"& _ 
                "nessStreet] = @Original_BusinessStreet) AND ([BusinessCity] = @Original_Business"& _ 
                "City) AND ([BusinessState] = @Original_BusinessState) AND ([BusinessZIP] = @Orig"& _ 
                "inal_BusinessZIP) AND ([HomeStreet] = @Original_HomeStreet) AND ([HomeCity] = @O"& _ 
                "riginal_HomeCity) AND ([HomeState] = @Original_HomeState) AND ([HomeZIP] = @Orig"& _ 
                "inal_HomeZIP) AND ([ShipStreet] = @Original_ShipStreet) AND ([ShipCity] = @Origi"& _ 
                "nal_ShipCity) AND ([ShipState] = @Original_ShipState) AND ([ShipZIP] = @Original"& _ 
                "_ShipZIP) AND ([Email] = @Original_Email) AND ([WebSite] = @Original_WebSite) AND"& _ 
                " ([IMAddress] = @Original_IMAddress) AND ([Type] = @Original_Type) AND ([IsActiv"& _ 
                "e] = @Original_IsActive) AND ([SupervisorName] = @Original_SupervisorName) AND (["& _ 
                "Income] = @Original_Income) AND ([DateOfBirth] = @Original_DateOfBirth) AND ([GU"& _ 
                "IDRef] = @Original_GUIDRef));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT ContactID, EntityID, Title, "& _ 
                "FirstName, MiddleName, LastName, SurName, HomePhone, BusinessPhone, BusinessFax, "& _ 
                "CarPhone, MobilePhone, Pager, Radio, OtherPhone, BusinessStreet, BusinessCity, Bu"& _ 
                "sinessState, BusinessZIP, HomeStreet, HomeCity, HomeState, HomeZIP, ShipStreet, S"& _ 
                "hipCity, ShipState, ShipZIP, Email, WebSite, IMAddress, Type, IsActive, Superviso"& _ 
                "rName, Income, DateOfBirth, GUIDRef FROM Contacts WHERE (ContactID = @ContactID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Title", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Title", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FirstName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FirstName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MiddleName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MiddleName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LastName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SurName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SurName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HomePhone", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HomePhone", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BusinessPhone", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BusinessPhone", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BusinessFax", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BusinessFax", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CarPhone", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CarPhone", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MobilePhone", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MobilePhone", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Pager", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Pager", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Radio", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Radio", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OtherPhone", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OtherPhone", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BusinessStreet", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BusinessStreet", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BusinessCity", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BusinessCity", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BusinessState", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BusinessState", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BusinessZIP", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BusinessZIP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HomeStreet", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HomeStreet", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HomeCity", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HomeCity", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HomeState", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HomeState", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HomeZIP", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HomeZIP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ShipStreet", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ShipStreet", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ShipCity", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ShipCity", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ShipState", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ShipState", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ShipZIP", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ShipZIP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Email", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Email", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebSite", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebSite", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IMAddress", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IMAddress", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Type", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Type", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SupervisorName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SupervisorName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Income", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Income", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DateOfBirth", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateOfBirth", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GUIDRef", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GUIDRef", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ContactID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ContactID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Title", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Title", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FirstName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FirstName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MiddleName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MiddleName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LastName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SurName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SurName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HomePhone", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HomePhone", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BusinessPhone", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BusinessPhone", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BusinessFax", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BusinessFax", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CarPhone", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CarPhone", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MobilePhone", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MobilePhone", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Pager", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Pager", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Radio", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Radio", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OtherPhone", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OtherPhone", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BusinessStreet", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BusinessStreet", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BusinessCity", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BusinessCity", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BusinessState", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BusinessState", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BusinessZIP", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BusinessZIP", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HomeStreet", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HomeStreet", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HomeCity", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HomeCity", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HomeState", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HomeState", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HomeZIP", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HomeZIP", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ShipStreet", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ShipStreet", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ShipCity", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ShipCity", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ShipState", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ShipState", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ShipZIP", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ShipZIP", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Email", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Email", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebSite", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebSite", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IMAddress", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IMAddress", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Type", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Type", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SupervisorName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SupervisorName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Income", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Income", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DateOfBirth", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DateOfBirth", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GUIDRef", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GUIDRef", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ContactID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ContactID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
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
            Me._commandCollection(0).CommandText = "SELECT ContactID, EntityID, Title, FirstName, MiddleName, LastName, SurName, Hom"& _ 
                "ePhone, BusinessPhone, BusinessFax, CarPhone, MobilePhone, Pager, Radio, OtherPh"& _ 
                "one, BusinessStreet, BusinessCity, BusinessState, BusinessZIP, HomeStreet, HomeCi"& _ 
                "ty, HomeState, HomeZIP, ShipStreet, ShipCity, ShipState, ShipZIP, Email, WebSite,"& _ 
                " IMAddress, Type, IsActive, SupervisorName, Income, DateOfBirth, GUIDRef FROM dbo"& _ 
                ".Contacts"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsContacts.ContactsDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As dsContacts.ContactsDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsContacts.ContactsDataTable = New dsContacts.ContactsDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsContacts.ContactsDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsContacts) As Integer
            Return Me.Adapter.Update(dataSet, "Contacts")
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
        Public Overloads Overridable Function Delete(ByVal Original_ContactID As Integer, ByVal Original_EntityID As Integer, ByVal Original_Title As String, ByVal Original_FirstName As String, ByVal Original_MiddleName As String, ByVal Original_LastName As String, ByVal Original_SurName As String, ByVal Original_HomePhone As String, ByVal Original_BusinessPhone As String, ByVal Original_BusinessFax As String, ByVal Original_CarPhone As String, ByVal Original_MobilePhone As String, ByVal Original_Pager As String, ByVal Original_Radio As String, ByVal Original_OtherPhone As String, ByVal Original_BusinessStreet As String, ByVal Original_BusinessCity As String, ByVal Original_BusinessState As String, ByVal Original_BusinessZIP As String, ByVal Original_HomeStreet As String, ByVal Original_HomeCity As String, ByVal Original_HomeState As String, ByVal Original_HomeZIP As String, ByVal Original_ShipStreet As String, ByVal Original_ShipCity As String, ByVal Original_ShipState As String, ByVal Original_ShipZIP As String, ByVal Original_Email As String, ByVal Original_WebSite As String, ByVal Original_IMAddress As String, ByVal Original_Type As Integer, ByVal Original_IsActive As Boolean, ByVal Original_SupervisorName As String, ByVal Original_Income As Integer, ByVal Original_DateOfBirth As Date, ByVal Original_GUIDRef As String) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_ContactID,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_EntityID,Integer)
            If (Original_Title Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Title")
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_Title,String)
            End If
            If (Original_FirstName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_FirstName")
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_FirstName,String)
            End If
            If (Original_MiddleName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_MiddleName")
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_MiddleName,String)
            End If
            If (Original_LastName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_LastName")
            Else
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_LastName,String)
            End If
            If (Original_SurName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SurName")
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_SurName,String)
            End If
            If (Original_HomePhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_HomePhone")
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_HomePhone,String)
            End If
            If (Original_BusinessPhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BusinessPhone")
            Else
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_BusinessPhone,String)
            End If
            If (Original_BusinessFax Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BusinessFax")
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_BusinessFax,String)
            End If
            If (Original_CarPhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CarPhone")
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_CarPhone,String)
            End If
            If (Original_MobilePhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_MobilePhone")
            Else
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_MobilePhone,String)
            End If
            If (Original_Pager Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Pager")
            Else
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_Pager,String)
            End If
            If (Original_Radio Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Radio")
            Else
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_Radio,String)
            End If
            If (Original_OtherPhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_OtherPhone")
            Else
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_OtherPhone,String)
            End If
            If (Original_BusinessStreet Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BusinessStreet")
            Else
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_BusinessStreet,String)
            End If
            If (Original_BusinessCity Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BusinessCity")
            Else
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_BusinessCity,String)
            End If
            If (Original_BusinessState Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BusinessState")
            Else
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_BusinessState,String)
            End If
            If (Original_BusinessZIP Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BusinessZIP")
            Else
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_BusinessZIP,String)
            End If
            If (Original_HomeStreet Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_HomeStreet")
            Else
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_HomeStreet,String)
            End If
            If (Original_HomeCity Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_HomeCity")
            Else
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_HomeCity,String)
            End If
            If (Original_HomeState Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_HomeState")
            Else
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_HomeState,String)
            End If
            If (Original_HomeZIP Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_HomeZIP")
            Else
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_HomeZIP,String)
            End If
            If (Original_ShipStreet Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ShipStreet")
            Else
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(Original_ShipStreet,String)
            End If
            If (Original_ShipCity Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ShipCity")
            Else
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_ShipCity,String)
            End If
            If (Original_ShipState Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ShipState")
            Else
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(Original_ShipState,String)
            End If
            If (Original_ShipZIP Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ShipZIP")
            Else
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(Original_ShipZIP,String)
            End If
            If (Original_Email Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Email")
            Else
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(Original_Email,String)
            End If
            If (Original_WebSite Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_WebSite")
            Else
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(Original_WebSite,String)
            End If
            If (Original_IMAddress Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_IMAddress")
            Else
                Me.Adapter.DeleteCommand.Parameters(29).Value = CType(Original_IMAddress,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(30).Value = CType(Original_Type,Integer)
            Me.Adapter.DeleteCommand.Parameters(31).Value = CType(Original_IsActive,Boolean)
            If (Original_SupervisorName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SupervisorName")
            Else
                Me.Adapter.DeleteCommand.Parameters(32).Value = CType(Original_SupervisorName,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(33).Value = CType(Original_Income,Integer)
            Me.Adapter.DeleteCommand.Parameters(34).Value = CType(Original_DateOfBirth,Date)
            If (Original_GUIDRef Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_GUIDRef")
            Else
                Me.Adapter.DeleteCommand.Parameters(35).Value = CType(Original_GUIDRef,String)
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
        Public Overloads Overridable Function Insert(ByVal EntityID As Integer, ByVal Title As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal SurName As String, ByVal HomePhone As String, ByVal BusinessPhone As String, ByVal BusinessFax As String, ByVal CarPhone As String, ByVal MobilePhone As String, ByVal Pager As String, ByVal Radio As String, ByVal OtherPhone As String, ByVal BusinessStreet As String, ByVal BusinessCity As String, ByVal BusinessState As String, ByVal BusinessZIP As String, ByVal HomeStreet As String, ByVal HomeCity As String, ByVal HomeState As String, ByVal HomeZIP As String, ByVal ShipStreet As String, ByVal ShipCity As String, ByVal ShipState As String, ByVal ShipZIP As String, ByVal Email As String, ByVal WebSite As String, ByVal IMAddress As String, ByVal Type As Integer, ByVal IsActive As Boolean, ByVal SupervisorName As String, ByVal Income As Integer, ByVal DateOfBirth As Date, ByVal GUIDRef As String) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(EntityID,Integer)
            If (Title Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Title")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(Title,String)
            End If
            If (FirstName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("FirstName")
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(FirstName,String)
            End If
            If (MiddleName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("MiddleName")
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(MiddleName,String)
            End If
            If (LastName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LastName")
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(LastName,String)
            End If
            If (SurName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SurName")
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(SurName,String)
            End If
            If (HomePhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("HomePhone")
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(HomePhone,String)
            End If
            If (BusinessPhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BusinessPhone")
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(BusinessPhone,String)
            End If
            If (BusinessFax Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BusinessFax")
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(BusinessFax,String)
            End If
            If (CarPhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CarPhone")
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(CarPhone,String)
            End If
            If (MobilePhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("MobilePhone")
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(MobilePhone,String)
            End If
            If (Pager Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Pager")
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Pager,String)
            End If
            If (Radio Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Radio")
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(Radio,String)
            End If
            If (OtherPhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("OtherPhone")
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(OtherPhone,String)
            End If
            If (BusinessStreet Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BusinessStreet")
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(BusinessStreet,String)
            End If
            If (BusinessCity Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BusinessCity")
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(BusinessCity,String)
            End If
            If (BusinessState Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BusinessState")
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(BusinessState,String)
            End If
            If (BusinessZIP Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BusinessZIP")
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(BusinessZIP,String)
            End If
            If (HomeStreet Is Nothing) Then
                Throw New Global.System.ArgumentNullException("HomeStreet")
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(HomeStreet,String)
            End If
            If (HomeCity Is Nothing) Then
                Throw New Global.System.ArgumentNullException("HomeCity")
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(HomeCity,String)
            End If
            If (HomeState Is Nothing) Then
                Throw New Global.System.ArgumentNullException("HomeState")
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(HomeState,String)
            End If
            If (HomeZIP Is Nothing) Then
                Throw New Global.System.ArgumentNullException("HomeZIP")
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(HomeZIP,String)
            End If
            If (ShipStreet Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ShipStreet")
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(ShipStreet,String)
            End If
            If (ShipCity Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ShipCity")
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(ShipCity,String)
            End If
            If (ShipState Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ShipState")
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(ShipState,String)
            End If
            If (ShipZIP Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ShipZIP")
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(ShipZIP,String)
            End If
            If (Email Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Email")
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(Email,String)
            End If
            If (WebSite Is Nothing) Then
                Throw New Global.System.ArgumentNullException("WebSite")
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(WebSite,String)
            End If
            If (IMAddress Is Nothing) Then
                Throw New Global.System.ArgumentNullException("IMAddress")
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(IMAddress,String)
            End If
            Me.Adapter.InsertCommand.Parameters(29).Value = CType(Type,Integer)
            Me.Adapter.InsertCommand.Parameters(30).Value = CType(IsActive,Boolean)
            If (SupervisorName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SupervisorName")
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(SupervisorName,String)
            End If
            Me.Adapter.InsertCommand.Parameters(32).Value = CType(Income,Integer)
            Me.Adapter.InsertCommand.Parameters(33).Value = CType(DateOfBirth,Date)
            If (GUIDRef Is Nothing) Then
                Throw New Global.System.ArgumentNullException("GUIDRef")
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(GUIDRef,String)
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
        Public Overloads Overridable Function Update(ByVal EntityID As Integer, ByVal Title As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal SurName As String, ByVal HomePhone As String, ByVal BusinessPhone As String, ByVal BusinessFax As String, ByVal CarPhone As String, ByVal MobilePhone As String, ByVal Pager As String, ByVal Radio As String, ByVal OtherPhone As String, ByVal BusinessStreet As String, ByVal BusinessCity As String, ByVal BusinessState As String, ByVal BusinessZIP As String, ByVal HomeStreet As String, ByVal HomeCity As String, ByVal HomeState As String, ByVal HomeZIP As String, ByVal ShipStreet As String, ByVal ShipCity As String, ByVal ShipState As String, ByVal ShipZIP As String, ByVal Email As String, ByVal WebSite As String, ByVal IMAddress As String, ByVal Type As Integer, ByVal IsActive As Boolean, ByVal SupervisorName As String, ByVal Income As Integer, ByVal DateOfBirth As Date, ByVal GUIDRef As String, ByVal Original_ContactID As Integer, ByVal Original_EntityID As Integer, ByVal Original_Title As String, ByVal Original_FirstName As String, ByVal Original_MiddleName As String, ByVal Original_LastName As String, ByVal Original_SurName As String, ByVal Original_HomePhone As String, ByVal Original_BusinessPhone As String, ByVal Original_BusinessFax As String, ByVal Original_CarPhone As String, ByVal Original_MobilePhone As String, ByVal Original_Pager As String, ByVal Original_Radio As String, ByVal Original_OtherPhone As String, ByVal Original_BusinessStreet As String, ByVal Original_BusinessCity As String, ByVal Original_BusinessState As String, ByVal Original_BusinessZIP As String, ByVal Original_HomeStreet As String, ByVal Original_HomeCity As String, ByVal Original_HomeState As String, ByVal Original_HomeZIP As String, ByVal Original_ShipStreet As String, ByVal Original_ShipCity As String, ByVal Original_ShipState As String, ByVal Original_ShipZIP As String, ByVal Original_Email As String, ByVal Original_WebSite As String, ByVal Original_IMAddress As String, ByVal Original_Type As Integer, ByVal Original_IsActive As Boolean, ByVal Original_SupervisorName As String, ByVal Original_Income As Integer, ByVal Original_DateOfBirth As Date, ByVal Original_GUIDRef As String, ByVal ContactID As Integer) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(EntityID,Integer)
            If (Title Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Title")
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Title,String)
            End If
            If (FirstName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("FirstName")
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(FirstName,String)
            End If
            If (MiddleName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("MiddleName")
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(MiddleName,String)
            End If
            If (LastName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LastName")
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(LastName,String)
            End If
            If (SurName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SurName")
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(SurName,String)
            End If
            If (HomePhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("HomePhone")
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(HomePhone,String)
            End If
            If (BusinessPhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BusinessPhone")
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(BusinessPhone,String)
            End If
            If (BusinessFax Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BusinessFax")
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(BusinessFax,String)
            End If
            If (CarPhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CarPhone")
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(CarPhone,String)
            End If
            If (MobilePhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("MobilePhone")
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(MobilePhone,String)
            End If
            If (Pager Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Pager")
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Pager,String)
            End If
            If (Radio Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Radio")
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Radio,String)
            End If
            If (OtherPhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("OtherPhone")
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(OtherPhone,String)
            End If
            If (BusinessStreet Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BusinessStreet")
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(BusinessStreet,String)
            End If
            If (BusinessCity Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BusinessCity")
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(BusinessCity,String)
            End If
            If (BusinessState Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BusinessState")
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(BusinessState,String)
            End If
            If (BusinessZIP Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BusinessZIP")
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(BusinessZIP,String)
            End If
            If (HomeStreet Is Nothing) Then
                Throw New Global.System.ArgumentNullException("HomeStreet")
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(HomeStreet,String)
            End If
            If (HomeCity Is Nothing) Then
                Throw New Global.System.ArgumentNullException("HomeCity")
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(HomeCity,String)
            End If
            If (HomeState Is Nothing) Then
                Throw New Global.System.ArgumentNullException("HomeState")
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(HomeState,String)
            End If
            If (HomeZIP Is Nothing) Then
                Throw New Global.System.ArgumentNullException("HomeZIP")
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(HomeZIP,String)
            End If
            If (ShipStreet Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ShipStreet")
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(ShipStreet,String)
            End If
            If (ShipCity Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ShipCity")
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(ShipCity,String)
            End If
            If (ShipState Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ShipState")
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(ShipState,String)
            End If
            If (ShipZIP Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ShipZIP")
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(ShipZIP,String)
            End If
            If (Email Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Email")
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Email,String)
            End If
            If (WebSite Is Nothing) Then
                Throw New Global.System.ArgumentNullException("WebSite")
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(WebSite,String)
            End If
            If (IMAddress Is Nothing) Then
                Throw New Global.System.ArgumentNullException("IMAddress")
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(IMAddress,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Type,Integer)
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(IsActive,Boolean)
            If (SupervisorName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SupervisorName")
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(SupervisorName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Income,Integer)
            Me.Adapter.UpdateCommand.Parameters(33).Value = CType(DateOfBirth,Date)
            If (GUIDRef Is Nothing) Then
                Throw New Global.System.ArgumentNullException("GUIDRef")
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(GUIDRef,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_ContactID,Integer)
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_EntityID,Integer)
            If (Original_Title Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Title")
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(Original_Title,String)
            End If
            If (Original_FirstName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_FirstName")
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Original_FirstName,String)
            End If
            If (Original_MiddleName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_MiddleName")
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(Original_MiddleName,String)
            End If
            If (Original_LastName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_LastName")
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Original_LastName,String)
            End If
            If (Original_SurName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SurName")
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Original_SurName,String)
            End If
            If (Original_HomePhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_HomePhone")
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Original_HomePhone,String)
            End If
            If (Original_BusinessPhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BusinessPhone")
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Original_BusinessPhone,String)
            End If
            If (Original_BusinessFax Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BusinessFax")
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(Original_BusinessFax,String)
            End If
            If (Original_CarPhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CarPhone")
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(Original_CarPhone,String)
            End If
            If (Original_MobilePhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_MobilePhone")
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(Original_MobilePhone,String)
            End If
            If (Original_Pager Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Pager")
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(Original_Pager,String)
            End If
            If (Original_Radio Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Radio")
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(Original_Radio,String)
            End If
            If (Original_OtherPhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_OtherPhone")
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(Original_OtherPhone,String)
            End If
            If (Original_BusinessStreet Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BusinessStreet")
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(Original_BusinessStreet,String)
            End If
            If (Original_BusinessCity Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BusinessCity")
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(Original_BusinessCity,String)
            End If
            If (Original_BusinessState Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BusinessState")
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(Original_BusinessState,String)
            End If
            If (Original_BusinessZIP Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BusinessZIP")
            Else
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(Original_BusinessZIP,String)
            End If
            If (Original_HomeStreet Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_HomeStreet")
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(Original_HomeStreet,String)
            End If
            If (Original_HomeCity Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_HomeCity")
            Else
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(Original_HomeCity,String)
            End If
            If (Original_HomeState Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_HomeState")
            Else
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(Original_HomeState,String)
            End If
            If (Original_HomeZIP Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_HomeZIP")
            Else
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(Original_HomeZIP,String)
            End If
            If (Original_ShipStreet Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ShipStreet")
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(Original_ShipStreet,String)
            End If
            If (Original_ShipCity Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ShipCity")
            Else
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(Original_ShipCity,String)
            End If
            If (Original_ShipState Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ShipState")
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(Original_ShipState,String)
            End If
            If (Original_ShipZIP Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ShipZIP")
            Else
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(Original_ShipZIP,String)
            End If
            If (Original_Email Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Email")
            Else
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(Original_Email,String)
            End If
            If (Original_WebSite Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_WebSite")
            Else
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(Original_WebSite,String)
            End If
            If (Original_IMAddress Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_IMAddress")
            Else
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(Original_IMAddress,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(65).Value = CType(Original_Type,Integer)
            Me.Adapter.UpdateCommand.Parameters(66).Value = CType(Original_IsActive,Boolean)
            If (Original_SupervisorName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SupervisorName")
            Else
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(Original_SupervisorName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(68).Value = CType(Original_Income,Integer)
            Me.Adapter.UpdateCommand.Parameters(69).Value = CType(Original_DateOfBirth,Date)
            If (Original_GUIDRef Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_GUIDRef")
            Else
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(Original_GUIDRef,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(71).Value = CType(ContactID,Integer)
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
                    ByVal EntityID As Integer,  _
                    ByVal Title As String,  _
                    ByVal FirstName As String,  _
                    ByVal MiddleName As String,  _
                    ByVal LastName As String,  _
                    ByVal SurName As String,  _
                    ByVal HomePhone As String,  _
                    ByVal BusinessPhone As String,  _
                    ByVal BusinessFax As String,  _
                    ByVal CarPhone As String,  _
                    ByVal MobilePhone As String,  _
                    ByVal Pager As String,  _
                    ByVal Radio As String,  _
                    ByVal OtherPhone As String,  _
                    ByVal BusinessStreet As String,  _
                    ByVal BusinessCity As String,  _
                    ByVal BusinessState As String,  _
                    ByVal BusinessZIP As String,  _
                    ByVal HomeStreet As String,  _
                    ByVal HomeCity As String,  _
                    ByVal HomeState As String,  _
                    ByVal HomeZIP As String,  _
                    ByVal ShipStreet As String,  _
                    ByVal ShipCity As String,  _
                    ByVal ShipState As String,  _
                    ByVal ShipZIP As String,  _
                    ByVal Email As String,  _
                    ByVal WebSite As String,  _
                    ByVal IMAddress As String,  _
                    ByVal Type As Integer,  _
                    ByVal IsActive As Boolean,  _
                    ByVal SupervisorName As String,  _
                    ByVal Income As Integer,  _
                    ByVal DateOfBirth As Date,  _
                    ByVal GUIDRef As String,  _
                    ByVal Original_ContactID As Integer,  _
                    ByVal Original_EntityID As Integer,  _
                    ByVal Original_Title As String,  _
                    ByVal Original_FirstName As String,  _
                    ByVal Original_MiddleName As String,  _
                    ByVal Original_LastName As String,  _
                    ByVal Original_SurName As String,  _
                    ByVal Original_HomePhone As String,  _
                    ByVal Original_BusinessPhone As String,  _
                    ByVal Original_BusinessFax As String,  _
                    ByVal Original_CarPhone As String,  _
                    ByVal Original_MobilePhone As String,  _
                    ByVal Original_Pager As String,  _
                    ByVal Original_Radio As String,  _
                    ByVal Original_OtherPhone As String,  _
                    ByVal Original_BusinessStreet As String,  _
                    ByVal Original_BusinessCity As String,  _
                    ByVal Original_BusinessState As String,  _
                    ByVal Original_BusinessZIP As String,  _
                    ByVal Original_HomeStreet As String,  _
                    ByVal Original_HomeCity As String,  _
                    ByVal Original_HomeState As String,  _
                    ByVal Original_HomeZIP As String,  _
                    ByVal Original_ShipStreet As String,  _
                    ByVal Original_ShipCity As String,  _
                    ByVal Original_ShipState As String,  _
                    ByVal Original_ShipZIP As String,  _
                    ByVal Original_Email As String,  _
                    ByVal Original_WebSite As String,  _
                    ByVal Original_IMAddress As String,  _
                    ByVal Original_Type As Integer,  _
                    ByVal Original_IsActive As Boolean,  _
                    ByVal Original_SupervisorName As String,  _
                    ByVal Original_Income As Integer,  _
                    ByVal Original_DateOfBirth As Date,  _
                    ByVal Original_GUIDRef As String) As Integer
            Return Me.Update(EntityID, Title, FirstName, MiddleName, LastName, SurName, HomePhone, BusinessPhone, BusinessFax, CarPhone, MobilePhone, Pager, Radio, OtherPhone, BusinessStreet, BusinessCity, BusinessState, BusinessZIP, HomeStreet, HomeCity, HomeState, HomeZIP, ShipStreet, ShipCity, ShipState, ShipZIP, Email, WebSite, IMAddress, Type, IsActive, SupervisorName, Income, DateOfBirth, GUIDRef, Original_ContactID, Original_EntityID, Original_Title, Original_FirstName, Original_MiddleName, Original_LastName, Original_SurName, Original_HomePhone, Original_BusinessPhone, Original_BusinessFax, Original_CarPhone, Original_MobilePhone, Original_Pager, Original_Radio, Original_OtherPhone, Original_BusinessStreet, Original_BusinessCity, Original_BusinessState, Original_BusinessZIP, Original_HomeStreet, Original_HomeCity, Original_HomeState, Original_HomeZIP, Original_ShipStreet, Original_ShipCity, Original_ShipState, Original_ShipZIP, Original_Email, Original_WebSite, Original_IMAddress, Original_Type, Original_IsActive, Original_SupervisorName, Original_Income, Original_DateOfBirth, Original_GUIDRef, Original_ContactID)
        End Function
    End Class
    
End Namespace
