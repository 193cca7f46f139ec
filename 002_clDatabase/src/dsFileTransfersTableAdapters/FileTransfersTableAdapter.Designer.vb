Option Strict Off
Option Explicit On

Namespace dsFileTransfersTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class FileTransfersTableAdapter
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
            tableMapping.DataSetTable = "FileTransfers"
            tableMapping.ColumnMappings.Add("FileTransferID", "FileTransferID")
            tableMapping.ColumnMappings.Add("FileName", "FileName")
            tableMapping.ColumnMappings.Add("SiteCode", "SiteCode")
            tableMapping.ColumnMappings.Add("TransferTime", "TransferTime")
            tableMapping.ColumnMappings.Add("Type", "Type")
            tableMapping.ColumnMappings.Add("Retries", "Retries")
            tableMapping.ColumnMappings.Add("StationName", "StationName")
            tableMapping.ColumnMappings.Add("UserID", "UserID")
            tableMapping.ColumnMappings.Add("WindowsUser", "WindowsUser")
            tableMapping.ColumnMappings.Add("Message", "Message")
            tableMapping.ColumnMappings.Add("WebserviceFileTransfer", "WebserviceFileTransfer")
            tableMapping.ColumnMappings.Add("WebPackEmailCode", "WebPackEmailCode")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[FileTransfers] WHERE (([FileTransferID] = @Original_FileTrans"& _ 
                "ferID) AND ([FileName] = @Original_FileName) AND ([SiteCode] = @Original_SiteCo"& _ 
                "de) AND ([TransferTime] = @Original_TransferTime) AND ([Type] = @Original_Type)"& _ 
                " AND ([Retries] = @Original_Retries) AND ([StationName] = @Original_StationName)"& _ 
                " AND ([UserID] = @Original_UserID) AND ([WindowsUser] = @Original_WindowsUser) A"& _ 
                "ND ([Message] = @Original_Message) AND ([WebserviceFileTransfer] = @Original_Web"& _ 
                "serviceFileTransfer) AND ([WebPackEmailCode] = @Original_WebPackEmailCode))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FileTransferID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FileTransferID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FileName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FileName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SiteCode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SiteCode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TransferTime", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransferTime", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Type", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Type", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Retries", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Retries", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_StationName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StationName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WindowsUser", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WindowsUser", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Message", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Message", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebserviceFileTransfer", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebserviceFileTransfer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebPackEmailCode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebPackEmailCode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[FileTransfers] ([FileName], [SiteCode], [TransferTime], [Type]"& _ 
                ", [Retries], [StationName], [UserID], [WindowsUser], [Message], [WebserviceFile"& _ 
                "Transfer], [WebPackEmailCode]) VALUES (@FileName, @SiteCode, @TransferTime, @Ty"& _ 
                "pe, @Retries, @StationName, @UserID, @WindowsUser, @Message, @WebserviceFileTra"& _ 
                "nsfer, @WebPackEmailCode);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT FileTransferID, FileName, SiteCode, TransferTime"& _ 
                ", Type, Retries, StationName, UserID, WindowsUser, Message, WebserviceFileTransf"& _ 
                "er, WebPackEmailCode FROM FileTransfers WHERE (FileTransferID = SCOPE_IDENTITY("& _ 
                "))"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FileName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FileName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SiteCode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SiteCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TransferTime", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransferTime", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Type", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Type", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Retries", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Retries", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StationName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StationName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WindowsUser", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WindowsUser", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Message", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Message", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebserviceFileTransfer", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebserviceFileTransfer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebPackEmailCode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebPackEmailCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[FileTransfers] SET [FileName] = @FileName, [SiteCode] = @SiteCode, "& _ 
                "[TransferTime] = @TransferTime, [Type] = @Type, [Retries] = @Retries, [StationNa"& _ 
                "me] = @StationName, [UserID] = @UserID, [WindowsUser] = @WindowsUser, [Message] "& _ 
                "= @Message, [WebserviceFileTransfer] = @WebserviceFileTransfer, [WebPackEmailCod"& _ 
                "e] = @WebPackEmailCode WHERE (([FileTransferID] = @Original_FileTransferID) AND"& _ 
                " ([FileName] = @Original_FileName) AND ([SiteCode] = @Original_SiteCode) AND (["& _ 
                "TransferTime] = @Original_TransferTime) AND ([Type] = @Original_Type) AND ([Retr"& _ 
                "ies] = @Original_Retries) AND ([StationName] = @Original_StationName) AND ([User"& _ 
                "ID] = @Original_UserID) AND ([WindowsUser] = @Original_WindowsUser) AND ([Messag"& _ 
                "e] = @Original_Message) AND ([WebserviceFileTransfer] = @Original_WebserviceFile"& _ 
                "Transfer) AND ([WebPackEmailCode] = @Original_WebPackEmailCode));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT FileT"& _ 
                "ransferID, FileName, SiteCode, TransferTime, Type, Retries, StationName, UserID,"& _ 
                " WindowsUser, Message, WebserviceFileTransfer, WebPackEmailCode FROM FileTransfe"& _ 
                "rs WHERE (FileTransferID = @FileTransferID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FileName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FileName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SiteCode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SiteCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TransferTime", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransferTime", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Type", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Type", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Retries", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Retries", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StationName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StationName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WindowsUser", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WindowsUser", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Message", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Message", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebserviceFileTransfer", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebserviceFileTransfer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebPackEmailCode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebPackEmailCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FileTransferID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FileTransferID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FileName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FileName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SiteCode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SiteCode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TransferTime", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransferTime", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Type", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Type", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Retries", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Retries", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_StationName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StationName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WindowsUser", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WindowsUser", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Message", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Message", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebserviceFileTransfer", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebserviceFileTransfer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WebPackEmailCode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WebPackEmailCode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FileTransferID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "FileTransferID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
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
            Me._commandCollection(0).CommandText = "SELECT FileTransferID, FileName, SiteCode, TransferTime, Type, Retries, StationNa"& _ 
                "me, UserID, WindowsUser, Message, WebserviceFileTransfer, WebPackEmailCode FROM "& _ 
                "dbo.FileTransfers"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsFileTransfers.FileTransfersDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As dsFileTransfers.FileTransfersDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsFileTransfers.FileTransfersDataTable = New dsFileTransfers.FileTransfersDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsFileTransfers.FileTransfersDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsFileTransfers) As Integer
            Return Me.Adapter.Update(dataSet, "FileTransfers")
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
        Public Overloads Overridable Function Delete(ByVal Original_FileTransferID As Integer, ByVal Original_FileName As String, ByVal Original_SiteCode As String, ByVal Original_TransferTime As Date, ByVal Original_Type As Integer, ByVal Original_Retries As Integer, ByVal Original_StationName As String, ByVal Original_UserID As Integer, ByVal Original_WindowsUser As String, ByVal Original_Message As String, ByVal Original_WebserviceFileTransfer As Boolean, ByVal Original_WebPackEmailCode As String) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_FileTransferID,Integer)
            If (Original_FileName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_FileName")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_FileName,String)
            End If
            If (Original_SiteCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SiteCode")
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_SiteCode,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_TransferTime,Date)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_Type,Integer)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_Retries,Integer)
            If (Original_StationName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_StationName")
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_StationName,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_UserID,Integer)
            If (Original_WindowsUser Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_WindowsUser")
            Else
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_WindowsUser,String)
            End If
            If (Original_Message Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Message")
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_Message,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_WebserviceFileTransfer,Boolean)
            If (Original_WebPackEmailCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_WebPackEmailCode")
            Else
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_WebPackEmailCode,String)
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
        Public Overloads Overridable Function Insert(ByVal FileName As String, ByVal SiteCode As String, ByVal TransferTime As Date, ByVal Type As Integer, ByVal Retries As Integer, ByVal StationName As String, ByVal UserID As Integer, ByVal WindowsUser As String, ByVal Message As String, ByVal WebserviceFileTransfer As Boolean, ByVal WebPackEmailCode As String) As Integer
            If (FileName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("FileName")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(FileName,String)
            End If
            If (SiteCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SiteCode")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(SiteCode,String)
            End If
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(TransferTime,Date)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(Type,Integer)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(Retries,Integer)
            If (StationName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("StationName")
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(StationName,String)
            End If
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(UserID,Integer)
            If (WindowsUser Is Nothing) Then
                Throw New Global.System.ArgumentNullException("WindowsUser")
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(WindowsUser,String)
            End If
            If (Message Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Message")
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(Message,String)
            End If
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(WebserviceFileTransfer,Boolean)
            If (WebPackEmailCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("WebPackEmailCode")
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(WebPackEmailCode,String)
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
        Public Overloads Overridable Function Update(ByVal FileName As String, ByVal SiteCode As String, ByVal TransferTime As Date, ByVal Type As Integer, ByVal Retries As Integer, ByVal StationName As String, ByVal UserID As Integer, ByVal WindowsUser As String, ByVal Message As String, ByVal WebserviceFileTransfer As Boolean, ByVal WebPackEmailCode As String, ByVal Original_FileTransferID As Integer, ByVal Original_FileName As String, ByVal Original_SiteCode As String, ByVal Original_TransferTime As Date, ByVal Original_Type As Integer, ByVal Original_Retries As Integer, ByVal Original_StationName As String, ByVal Original_UserID As Integer, ByVal Original_WindowsUser As String, ByVal Original_Message As String, ByVal Original_WebserviceFileTransfer As Boolean, ByVal Original_WebPackEmailCode As String, ByVal FileTransferID As Integer) As Integer
            If (FileName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("FileName")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(FileName,String)
            End If
            If (SiteCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SiteCode")
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(SiteCode,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(TransferTime,Date)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Type,Integer)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Retries,Integer)
            If (StationName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("StationName")
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(StationName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(UserID,Integer)
            If (WindowsUser Is Nothing) Then
                Throw New Global.System.ArgumentNullException("WindowsUser")
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(WindowsUser,String)
            End If
            If (Message Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Message")
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Message,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(WebserviceFileTransfer,Boolean)
            If (WebPackEmailCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("WebPackEmailCode")
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(WebPackEmailCode,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Original_FileTransferID,Integer)
            If (Original_FileName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_FileName")
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Original_FileName,String)
            End If
            If (Original_SiteCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SiteCode")
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Original_SiteCode,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Original_TransferTime,Date)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_Type,Integer)
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_Retries,Integer)
            If (Original_StationName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_StationName")
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Original_StationName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_UserID,Integer)
            If (Original_WindowsUser Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_WindowsUser")
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_WindowsUser,String)
            End If
            If (Original_Message Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Message")
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_Message,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_WebserviceFileTransfer,Boolean)
            If (Original_WebPackEmailCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_WebPackEmailCode")
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_WebPackEmailCode,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(FileTransferID,Integer)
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
        Public Overloads Overridable Function Update(ByVal FileName As String, ByVal SiteCode As String, ByVal TransferTime As Date, ByVal Type As Integer, ByVal Retries As Integer, ByVal StationName As String, ByVal UserID As Integer, ByVal WindowsUser As String, ByVal Message As String, ByVal WebserviceFileTransfer As Boolean, ByVal WebPackEmailCode As String, ByVal Original_FileTransferID As Integer, ByVal Original_FileName As String, ByVal Original_SiteCode As String, ByVal Original_TransferTime As Date, ByVal Original_Type As Integer, ByVal Original_Retries As Integer, ByVal Original_StationName As String, ByVal Original_UserID As Integer, ByVal Original_WindowsUser As String, ByVal Original_Message As String, ByVal Original_WebserviceFileTransfer As Boolean, ByVal Original_WebPackEmailCode As String) As Integer
            Return Me.Update(FileName, SiteCode, TransferTime, Type, Retries, StationName, UserID, WindowsUser, Message, WebserviceFileTransfer, WebPackEmailCode, Original_FileTransferID, Original_FileName, Original_SiteCode, Original_TransferTime, Original_Type, Original_Retries, Original_StationName, Original_UserID, Original_WindowsUser, Original_Message, Original_WebserviceFileTransfer, Original_WebPackEmailCode, Original_FileTransferID)
        End Function
    End Class
    
End Namespace
