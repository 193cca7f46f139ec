Namespace dsUsersTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class UsersTableAdapter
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
                If result.SelectCommand Is Nothing Then result.SelectCommand = Me.CommandCollection(0)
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
            tableMapping.DataSetTable = "Users"
            tableMapping.ColumnMappings.Add("UserID", "UserID")
            tableMapping.ColumnMappings.Add("FirstName", "FirstName")
            tableMapping.ColumnMappings.Add("LastName", "LastName")
            tableMapping.ColumnMappings.Add("UserName", "UserName")
            tableMapping.ColumnMappings.Add("Password", "Password")
            tableMapping.ColumnMappings.Add("IsActive", "IsActive")
            tableMapping.ColumnMappings.Add("IsAdmin", "IsAdmin")
            tableMapping.ColumnMappings.Add("SecurityToken1", "SecurityToken1")
            tableMapping.ColumnMappings.Add("SecurityToken2", "SecurityToken2")
            tableMapping.ColumnMappings.Add("HandheldUserName", "HandheldUserName")
            tableMapping.ColumnMappings.Add("HandheldPassword", "HandheldPassword")
            tableMapping.ColumnMappings.Add("HandheldIsAdmin", "HandheldIsAdmin")
            tableMapping.ColumnMappings.Add("IsGroupTemplate", "IsGroupTemplate")
            tableMapping.ColumnMappings.Add("CashDrawerID", "CashDrawerID")
            tableMapping.ColumnMappings.Add("IsInternal", "IsInternal")
            tableMapping.ColumnMappings.Add("DefaultFacilityID", "DefaultFacilityID")
            tableMapping.ColumnMappings.Add("UserIDString", "UserIDString")
            tableMapping.ColumnMappings.Add("AccountType", "AccountType")
            tableMapping.ColumnMappings.Add("Web2FA", "Web2FA")
            tableMapping.ColumnMappings.Add("IsImported", "IsImported")
            tableMapping.ColumnMappings.Add("ForcePasswordReset", "ForcePasswordReset")
            tableMapping.ColumnMappings.Add("Lockout", "Lockout")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[Users] WHERE (([UserID] = @Original_UserID) AND ([FirstName] ="& _ 
                " @Original_FirstName) AND ([LastName] = @Original_LastName) AND ([UserName] = @Or"& _ 
                "iginal_UserName) AND ([Password] = @Original_Password) AND ([IsActive] = @Origin"& _ 
                "al_IsActive) AND ([IsAdmin] = @Original_IsAdmin) AND ([SecurityToken1] = @Origin"& _ 
                "al_SecurityToken1) AND ([SecurityToken2] = @Original_SecurityToken2) AND ([Handhe"& _ 
                "ldUserName] = @Original_HandheldUserName) AND ([HandheldPassword] = @Original_Han"& _ 
                "dheldPassword) AND ([HandheldIsAdmin] = @Original_HandheldIsAdmin) AND ([IsGroup"& _ 
                "Template] = @Original_IsGroupTemplate) AND ([CashDrawerID] = @Original_CashDrawe"& _ 
                "rID) AND ([IsInternal] = @Original_IsInternal) AND ([DefaultFacilityID] = @Origin"& _ 
                "al_DefaultFacilityID) AND ([UserIDString] = @Original_UserIDString) AND ([Account"& _ 
                "Type] = @Original_AccountType) AND ([Web2FA] = @Original_Web2FA) AND ([IsImported"& _ 
                "] = @Original_IsImported) AND ([ForcePasswordReset] = @Original_ForcePasswordRese"& _ 
                "t) AND ([Lockout] = @Original_Lockout))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FirstName", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FirstName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LastName", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserName", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Password", Global.System.Data.SqlDbType.Binary, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Password", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsAdmin", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsAdmin", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SecurityToken1", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SecurityToken1", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SecurityToken2", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SecurityToken2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HandheldUserName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HandheldUserName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HandheldPassword", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HandheldPassword", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HandheldIsAdmin", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HandheldIsAdmin", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsGroupTemplate", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsGroupTemplate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CashDrawerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CashDrawerID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsInternal", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsInternal", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DefaultFacilityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DefaultFacilityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserIDString", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserIDString", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AccountType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AccountType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Web2FA", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Web2FA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsImported", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsImported", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ForcePasswordReset", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ForcePasswordReset", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Lockout", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lockout", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[Users] ([FirstName], [LastName], [UserName], [Password], [IsAct"& _ 
                "ive], [IsAdmin], [SecurityToken1], [SecurityToken2], [HandheldUserName], [Handhel"& _ 
                "dPassword], [HandheldIsAdmin], [IsGroupTemplate], [CashDrawerID], [IsInternal], "& _ 
                "[DefaultFacilityID], [UserIDString], [AccountType], [Web2FA], [IsImported], [Forc"& _ 
                "ePasswordReset], [Lockout]) VALUES (@FirstName, @LastName, @UserName, @Password,"& _ 
                " @IsActive, @IsAdmin, @SecurityToken1, @SecurityToken2, @HandheldUserName, @Hand"& _ 
                "heldPassword, @HandheldIsAdmin, @IsGroupTemplate, @CashDrawerID, @IsInternal, @De"& _ 
                "faultFacilityID, @UserIDString, @AccountType, @Web2FA, @IsImported, @ForcePasswo"& _ 
                "rdReset, @Lockout);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT UserID, FirstName, LastName, UserName, Password, IsActive, IsAd"& _ 
                "min, SecurityToken1, SecurityToken2, HandheldUserName, HandheldPassword, Handheld"& _ 
                "IsAdmin, IsGroupTemplate, CashDrawerID, IsInternal, DefaultFacilityID, UserIDStri"& _ 
                "ng, AccountType, Web2FA, IsImported, ForcePasswordReset, Lockout FROM Users WHER"& _ 
                "E (UserID = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FirstName", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FirstName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LastName", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserName", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Password", Global.System.Data.SqlDbType.Binary, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Password", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsAdmin", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsAdmin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SecurityToken1", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SecurityToken1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SecurityToken2", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SecurityToken2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HandheldUserName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HandheldUserName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HandheldPassword", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HandheldPassword", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HandheldIsAdmin", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HandheldIsAdmin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsGroupTemplate", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsGroupTemplate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CashDrawerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CashDrawerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsInternal", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsInternal", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DefaultFacilityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DefaultFacilityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserIDString", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserIDString", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AccountType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AccountType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Web2FA", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Web2FA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsImported", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsImported", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ForcePasswordReset", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ForcePasswordReset", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Lockout", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lockout", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[Users] SET [FirstName] = @FirstName, [LastName] = @LastName, [UserN"& _ 
                "ame] = @UserName, [Password] = @Password, [IsActive] = @IsActive, [IsAdmin] = @I"& _ 
                "sAdmin, [SecurityToken1] = @SecurityToken1, [SecurityToken2] = @SecurityToken2, ["& _ 
                "HandheldUserName] = @HandheldUserName, [HandheldPassword] = @HandheldPassword, [H"& _ 
                "andheldIsAdmin] = @HandheldIsAdmin, [IsGroupTemplate] = @IsGroupTemplate, [CashDr"& _ 
                "awerID] = @CashDrawerID, [IsInternal] = @IsInternal, [DefaultFacilityID] = @Defau"& _ 
                "ltFacilityID, [UserIDString] = @UserIDString, [AccountType] = @AccountType, [Web"& _ 
                "2FA] = @Web2FA, [IsImported] = @IsImported, [ForcePasswordReset] = @ForcePassword"& _ 
                "Reset, [Lockout] = @Lockout WHERE (([UserID] = @Original_UserID) AND ([FirstName]"& _ 
                " = @Original_FirstName) AND ([LastName] = @Original_LastName) AND ([UserName] = @"& _ 
                "Original_UserName) AND ([Password] = @Original_Password) AND ([IsActive] = @Orig"& _ 
                "inal_IsActive) AND ([IsAdmin] = @Original_IsAdmin) AND ([SecurityToken1] = @Orig"& _ 
                "inal_SecurityToken1) AND ([SecurityToken2] = @Original_SecurityToken2) AND ([Hand"& _ 
                "heldUserName] = @Original_HandheldUserName) AND ([HandheldPassword] = @Original_H"& _ 
                "andheldPassword) AND ([HandheldIsAdmin] = @Original_HandheldIsAdmin) AND ([IsGro"& _ 
                "upTemplate] = @Original_IsGroupTemplate) AND ([CashDrawerID] = @Original_CashDraw"& _ 
                "erID) AND ([IsInternal] = @Original_IsInternal) AND ([DefaultFacilityID] = @Orig"& _ 
                "inal_DefaultFacilityID) AND ([UserIDString] = @Original_UserIDString) AND ([Acco"& _ 
                "untType] = @Original_AccountType) AND ([Web2FA] = @Original_Web2FA) AND ([IsImpor"& _ 
                "ted] = @Original_IsImported) AND ([ForcePasswordReset] = @Original_ForcePassword"& _ 
                "Reset) AND ([Lockout] = @Original_Lockout));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT UserID, FirstName,"& _ 
                " LastName, UserName, Password, IsActive, IsAdmin, SecurityToken1, SecurityToken2"& _ 
                ", HandheldUserName, HandheldPassword, HandheldIsAdmin, IsGroupTemplate, CashDrawe"& _ 
                "rID, IsInternal, DefaultFacilityID, UserIDString, AccountType, Web2FA, IsImported"& _ 
                ", ForcePasswordReset, Lockout FROM Users WHERE (UserID = @UserID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FirstName", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FirstName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LastName", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserName", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Password", Global.System.Data.SqlDbType.Binary, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Password", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsAdmin", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsAdmin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SecurityToken1", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SecurityToken1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SecurityToken2", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SecurityToken2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HandheldUserName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HandheldUserName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HandheldPassword", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HandheldPassword", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HandheldIsAdmin", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HandheldIsAdmin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsGroupTemplate", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsGroupTemplate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CashDrawerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CashDrawerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsInternal", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsInternal", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DefaultFacilityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DefaultFacilityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserIDString", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserIDString", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AccountType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AccountType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Web2FA", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Web2FA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsImported", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsImported", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ForcePasswordReset", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ForcePasswordReset", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Lockout", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lockout", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FirstName", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FirstName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LastName", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserName", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Password", Global.System.Data.SqlDbType.Binary, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Password", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsAdmin", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsAdmin", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SecurityToken1", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SecurityToken1", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SecurityToken2", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SecurityToken2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HandheldUserName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HandheldUserName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HandheldPassword", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HandheldPassword", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HandheldIsAdmin", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HandheldIsAdmin", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsGroupTemplate", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsGroupTemplate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CashDrawerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CashDrawerID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsInternal", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsInternal", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DefaultFacilityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DefaultFacilityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserIDString", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserIDString", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AccountType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AccountType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Web2FA", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Web2FA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsImported", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsImported", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ForcePasswordReset", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ForcePasswordReset", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Lockout", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lockout", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitConnection()
			Me._connection = New Global.System.Data.SqlClient.SQLConnection
			Me._connection.connectionString=MY.SETTINGS.PelnoLioDB5ConnectionString1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT UserID, FirstName, LastName, UserName, Password, IsActive, IsAdmin, Securi"& _ 
                "tyToken1, SecurityToken2, HandheldUserName, HandheldPassword, HandheldIsAdmin, Is"& _ 
                "GroupTemplate, CashDrawerID, IsInternal, DefaultFacilityID, UserIDString, Account"& _ 
                "Type, Web2FA, IsImported, ForcePasswordReset, Lockout FROM dbo.Users"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsUsers.UsersDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As dsUsers.UsersDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsUsers.UsersDataTable = New dsUsers.UsersDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsUsers.UsersDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsUsers) As Integer
            Return Me.Adapter.Update(dataSet, "Users")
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
        Public Overloads Overridable Function Delete(ByVal Original_UserID As Integer, ByVal Original_FirstName As String, ByVal Original_LastName As String, ByVal Original_UserName As String, ByVal Original_Password() As Byte, ByVal Original_IsActive As Boolean, ByVal Original_IsAdmin As Boolean, ByVal Original_SecurityToken1 As Long, ByVal Original_SecurityToken2 As Long, ByVal Original_HandheldUserName As String, ByVal Original_HandheldPassword As String, ByVal Original_HandheldIsAdmin As Boolean, ByVal Original_IsGroupTemplate As Boolean, ByVal Original_CashDrawerID As Integer, ByVal Original_IsInternal As Boolean, ByVal Original_DefaultFacilityID As Integer, ByVal Original_UserIDString As String, ByVal Original_AccountType As Integer, ByVal Original_Web2FA As Boolean, ByVal Original_IsImported As Boolean, ByVal Original_ForcePasswordReset As Boolean, ByVal Original_Lockout As Boolean) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_UserID,Integer)
            If (Original_FirstName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_FirstName")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_FirstName,String)
            End If
            If (Original_LastName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_LastName")
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_LastName,String)
            End If
            If (Original_UserName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_UserName")
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_UserName,String)
            End If
            If (Original_Password Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Password")
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_Password,Byte())
            End If
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_IsActive,Boolean)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_IsAdmin,Boolean)
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_SecurityToken1,Long)
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_SecurityToken2,Long)
            If (Original_HandheldUserName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_HandheldUserName")
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_HandheldUserName,String)
            End If
            If (Original_HandheldPassword Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_HandheldPassword")
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_HandheldPassword,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_HandheldIsAdmin,Boolean)
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_IsGroupTemplate,Boolean)
            Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_CashDrawerID,Integer)
            Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_IsInternal,Boolean)
            Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_DefaultFacilityID,Integer)
            If (Original_UserIDString Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_UserIDString")
            Else
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_UserIDString,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_AccountType,Integer)
            Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_Web2FA,Boolean)
            Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_IsImported,Boolean)
            Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_ForcePasswordReset,Boolean)
            Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_Lockout,Boolean)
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
        Public Overloads Overridable Function Insert(ByVal FirstName As String, ByVal LastName As String, ByVal UserName As String, ByVal Password() As Byte, ByVal IsActive As Boolean, ByVal IsAdmin As Boolean, ByVal SecurityToken1 As Long, ByVal SecurityToken2 As Long, ByVal HandheldUserName As String, ByVal HandheldPassword As String, ByVal HandheldIsAdmin As Boolean, ByVal IsGroupTemplate As Boolean, ByVal CashDrawerID As Integer, ByVal IsInternal As Boolean, ByVal DefaultFacilityID As Integer, ByVal UserIDString As String, ByVal AccountType As Integer, ByVal Web2FA As Boolean, ByVal IsImported As Boolean, ByVal ForcePasswordReset As Boolean, ByVal Lockout As Boolean) As Integer
            If (FirstName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("FirstName")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(FirstName,String)
            End If
            If (LastName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LastName")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(LastName,String)
            End If
            If (UserName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("UserName")
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(UserName,String)
            End If
            If (Password Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Password")
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Password,Byte())
            End If
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(IsActive,Boolean)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(IsAdmin,Boolean)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(SecurityToken1,Long)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(SecurityToken2,Long)
            If (HandheldUserName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("HandheldUserName")
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(HandheldUserName,String)
            End If
            If (HandheldPassword Is Nothing) Then
                Throw New Global.System.ArgumentNullException("HandheldPassword")
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(HandheldPassword,String)
            End If
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(HandheldIsAdmin,Boolean)
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(IsGroupTemplate,Boolean)
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(CashDrawerID,Integer)
            Me.Adapter.InsertCommand.Parameters(13).Value = CType(IsInternal,Boolean)
            Me.Adapter.InsertCommand.Parameters(14).Value = CType(DefaultFacilityID,Integer)
            If (UserIDString Is Nothing) Then
                Throw New Global.System.ArgumentNullException("UserIDString")
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(UserIDString,String)
            End If
            Me.Adapter.InsertCommand.Parameters(16).Value = CType(AccountType,Integer)
            Me.Adapter.InsertCommand.Parameters(17).Value = CType(Web2FA,Boolean)
            Me.Adapter.InsertCommand.Parameters(18).Value = CType(IsImported,Boolean)
            Me.Adapter.InsertCommand.Parameters(19).Value = CType(ForcePasswordReset,Boolean)
            Me.Adapter.InsertCommand.Parameters(20).Value = CType(Lockout,Boolean)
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
        Public Overloads Overridable Function Update(ByVal FirstName As String, ByVal LastName As String, ByVal UserName As String, ByVal Password() As Byte, ByVal IsActive As Boolean, ByVal IsAdmin As Boolean, ByVal SecurityToken1 As Long, ByVal SecurityToken2 As Long, ByVal HandheldUserName As String, ByVal HandheldPassword As String, ByVal HandheldIsAdmin As Boolean, ByVal IsGroupTemplate As Boolean, ByVal CashDrawerID As Integer, ByVal IsInternal As Boolean, ByVal DefaultFacilityID As Integer, ByVal UserIDString As String, ByVal AccountType As Integer, ByVal Web2FA As Boolean, ByVal IsImported As Boolean, ByVal ForcePasswordReset As Boolean, ByVal Lockout As Boolean, ByVal Original_UserID As Integer, ByVal Original_FirstName As String, ByVal Original_LastName As String, ByVal Original_UserName As String, ByVal Original_Password() As Byte, ByVal Original_IsActive As Boolean, ByVal Original_IsAdmin As Boolean, ByVal Original_SecurityToken1 As Long, ByVal Original_SecurityToken2 As Long, ByVal Original_HandheldUserName As String, ByVal Original_HandheldPassword As String, ByVal Original_HandheldIsAdmin As Boolean, ByVal Original_IsGroupTemplate As Boolean, ByVal Original_CashDrawerID As Integer, ByVal Original_IsInternal As Boolean, ByVal Original_DefaultFacilityID As Integer, ByVal Original_UserIDString As String, ByVal Original_AccountType As Integer, ByVal Original_Web2FA As Boolean, ByVal Original_IsImported As Boolean, ByVal Original_ForcePasswordReset As Boolean, ByVal Original_Lockout As Boolean, ByVal UserID As Integer) As Integer
            If (FirstName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("FirstName")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(FirstName,String)
            End If
            If (LastName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LastName")
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(LastName,String)
            End If
            If (UserName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("UserName")
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(UserName,String)
            End If
            If (Password Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Password")
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Password,Byte())
            End If
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(IsActive,Boolean)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(IsAdmin,Boolean)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(SecurityToken1,Long)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(SecurityToken2,Long)
            If (HandheldUserName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("HandheldUserName")
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(HandheldUserName,String)
            End If
            If (HandheldPassword Is Nothing) Then
                Throw New Global.System.ArgumentNullException("HandheldPassword")
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(HandheldPassword,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(HandheldIsAdmin,Boolean)
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(IsGroupTemplate,Boolean)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(CashDrawerID,Integer)
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(IsInternal,Boolean)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(DefaultFacilityID,Integer)
            If (UserIDString Is Nothing) Then
                Throw New Global.System.ArgumentNullException("UserIDString")
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(UserIDString,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(AccountType,Integer)
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Web2FA,Boolean)
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(IsImported,Boolean)
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(ForcePasswordReset,Boolean)
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Lockout,Boolean)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_UserID,Integer)
            If (Original_FirstName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_FirstName")
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_FirstName,String)
            End If
            If (Original_LastName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_LastName")
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Original_LastName,String)
            End If
            If (Original_UserName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_UserName")
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_UserName,String)
            End If
            If (Original_Password Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Password")
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Original_Password,Byte())
            End If
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_IsActive,Boolean)
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Original_IsAdmin,Boolean)
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Original_SecurityToken1,Long)
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Original_SecurityToken2,Long)
            If (Original_HandheldUserName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_HandheldUserName")
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_HandheldUserName,String)
            End If
            If (Original_HandheldPassword Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_HandheldPassword")
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Original_HandheldPassword,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Original_HandheldIsAdmin,Boolean)
            Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Original_IsGroupTemplate,Boolean)
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_CashDrawerID,Integer)
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_IsInternal,Boolean)
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_DefaultFacilityID,Integer)
            If (Original_UserIDString Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_UserIDString")
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(Original_UserIDString,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Original_AccountType,Integer)
            Me.Adapter.UpdateCommand.Parameters(39).Value = CType(Original_Web2FA,Boolean)
            Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Original_IsImported,Boolean)
            Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Original_ForcePasswordReset,Boolean)
            Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Original_Lockout,Boolean)
            Me.Adapter.UpdateCommand.Parameters(43).Value = CType(UserID,Integer)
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
        Public Overloads Overridable Function Update(ByVal FirstName As String, ByVal LastName As String, ByVal UserName As String, ByVal Password() As Byte, ByVal IsActive As Boolean, ByVal IsAdmin As Boolean, ByVal SecurityToken1 As Long, ByVal SecurityToken2 As Long, ByVal HandheldUserName As String, ByVal HandheldPassword As String, ByVal HandheldIsAdmin As Boolean, ByVal IsGroupTemplate As Boolean, ByVal CashDrawerID As Integer, ByVal IsInternal As Boolean, ByVal DefaultFacilityID As Integer, ByVal UserIDString As String, ByVal AccountType As Integer, ByVal Web2FA As Boolean, ByVal IsImported As Boolean, ByVal ForcePasswordReset As Boolean, ByVal Lockout As Boolean, ByVal Original_UserID As Integer, ByVal Original_FirstName As String, ByVal Original_LastName As String, ByVal Original_UserName As String, ByVal Original_Password() As Byte, ByVal Original_IsActive As Boolean, ByVal Original_IsAdmin As Boolean, ByVal Original_SecurityToken1 As Long, ByVal Original_SecurityToken2 As Long, ByVal Original_HandheldUserName As String, ByVal Original_HandheldPassword As String, ByVal Original_HandheldIsAdmin As Boolean, ByVal Original_IsGroupTemplate As Boolean, ByVal Original_CashDrawerID As Integer, ByVal Original_IsInternal As Boolean, ByVal Original_DefaultFacilityID As Integer, ByVal Original_UserIDString As String, ByVal Original_AccountType As Integer, ByVal Original_Web2FA As Boolean, ByVal Original_IsImported As Boolean, ByVal Original_ForcePasswordReset As Boolean, ByVal Original_Lockout As Boolean) As Integer
            Return Me.Update(FirstName, LastName, UserName, Password, IsActive, IsAdmin, SecurityToken1, SecurityToken2, HandheldUserName, HandheldPassword, HandheldIsAdmin, IsGroupTemplate, CashDrawerID, IsInternal, DefaultFacilityID, UserIDString, AccountType, Web2FA, IsImported, ForcePasswordReset, Lockout, Original_UserID, Original_FirstName, Original_LastName, Original_UserName, Original_Password, Original_IsActive, Original_IsAdmin, Original_SecurityToken1, Original_SecurityToken2, Original_HandheldUserName, Original_HandheldPassword, Original_HandheldIsAdmin, Original_IsGroupTemplate, Original_CashDrawerID, Original_IsInternal, Original_DefaultFacilityID, Original_UserIDString, Original_AccountType, Original_Web2FA, Original_IsImported, Original_ForcePasswordReset, Original_Lockout, Original_UserID)
        End Function
    End Class
    
End Namespace
