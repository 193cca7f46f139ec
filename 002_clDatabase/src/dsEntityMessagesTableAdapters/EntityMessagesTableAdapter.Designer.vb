Option Strict Off
Option Explicit On

Namespace dsEntityMessagesTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Partial Public Class EntityMessagesTableAdapter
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
            tableMapping.DataSetTable = "EntityMessages"
            tableMapping.ColumnMappings.Add("EntityMessageID", "EntityMessageID")
            tableMapping.ColumnMappings.Add("RecipientEntityID", "RecipientEntityID")
            tableMapping.ColumnMappings.Add("SenderEntityID", "SenderEntityID")
            tableMapping.ColumnMappings.Add("SendDate", "SendDate")
            tableMapping.ColumnMappings.Add("ReceiveDate", "ReceiveDate")
            tableMapping.ColumnMappings.Add("ReadDate", "ReadDate")
            tableMapping.ColumnMappings.Add("ReviewDate", "ReviewDate")
            tableMapping.ColumnMappings.Add("ReviewUserID", "ReviewUserID")
            tableMapping.ColumnMappings.Add("EditorUserID", "EditorUserID")
            tableMapping.ColumnMappings.Add("ReviewStatus", "ReviewStatus")
            tableMapping.ColumnMappings.Add("Subject_Orig", "Subject_Orig")
            tableMapping.ColumnMappings.Add("Subject_Edited", "Subject_Edited")
            tableMapping.ColumnMappings.Add("Message_Orig", "Message_Orig")
            tableMapping.ColumnMappings.Add("Message_Edited", "Message_Edited")
            tableMapping.ColumnMappings.Add("IsRead", "IsRead")
            tableMapping.ColumnMappings.Add("ReplyParentGUID", "ReplyParentGUID")
            tableMapping.ColumnMappings.Add("IsExternalEmail", "IsExternalEmail")
            tableMapping.ColumnMappings.Add("IsExportedToEmailServer", "IsExportedToEmailServer")
            tableMapping.ColumnMappings.Add("GUID", "GUID")
            tableMapping.ColumnMappings.Add("BillTransactionID", "BillTransactionID")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[EntityMessages] WHERE (([EntityMessageID] = @Original_EntityM"& _ 
                "essageID) AND ([RecipientEntityID] = @Original_RecipientEntityID) AND ([SenderEn"& _ 
                "tityID] = @Original_SenderEntityID) AND ([SendDate] = @Original_SendDate) AND (["& _ 
                "ReceiveDate] = @Original_ReceiveDate) AND ([ReadDate] = @Original_ReadDate) AND "& _ 
                "([ReviewDate] = @Original_ReviewDate) AND ([ReviewUserID] = @Original_ReviewUser"& _ 
                "ID) AND ([EditorUserID] = @Original_EditorUserID) AND ([ReviewStatus] = @Origina"& _ 
                "l_ReviewStatus) AND ([Subject_Orig] = @Original_Subject_Orig) AND ([Subject_Edit"& _ 
                "ed] = @Original_Subject_Edited) AND ([IsRead] = @Original_IsRead) AND ([ReplyPar"& _ 
                "entGUID] = @Original_ReplyParentGUID) AND ([IsExternalEmail] = @Original_IsExter"& _ 
                "nalEmail) AND ([IsExportedToEmailServer] = @Original_IsExportedToEmailServer) AN"& _ 
                "D ([GUID] = @Original_GUID) AND ([BillTransactionID] = @Original_BillTransactionI"& _ 
                "D))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityMessageID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityMessageID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RecipientEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RecipientEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SenderEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SenderEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SendDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SendDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReceiveDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReceiveDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReadDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReadDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReviewDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReviewDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReviewUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReviewUserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EditorUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EditorUserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReviewStatus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReviewStatus", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Subject_Orig", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Subject_Orig", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Subject_Edited", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Subject_Edited", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsRead", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsRead", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReplyParentGUID", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReplyParentGUID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsExternalEmail", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsExternalEmail", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsExportedToEmailServer", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsExportedToEmailServer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GUID", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GUID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BillTransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BillTransactionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[EntityMessages] ([RecipientEntityID], [SenderEntityID], [SendD"& _ 
                "ate], [ReceiveDate], [ReadDate], [ReviewDate], [ReviewUserID], [EditorUserID], ["& _ 
                "ReviewStatus], [Subject_Orig], [Subject_Edited], [Message_Orig], [Message_Edited"& _ 
                "], [IsRead], [ReplyParentGUID], [IsExternalEmail], [IsExportedToEmailServer], [G"& _ 
                "UID], [BillTransactionID]) VALUES (@RecipientEntityID, @SenderEntityID, @SendDat"& _ 
                "e, @ReceiveDate, @ReadDate, @ReviewDate, @ReviewUserID, @EditorUserID, @ReviewSt"& _ 
                "atus, @Subject_Orig, @Subject_Edited, @Message_Orig, @Message_Edited, @IsRead, @"& _ 
                "ReplyParentGUID, @IsExternalEmail, @IsExportedToEmailServer, @GUID, @BillTransac"& _ 
                "tionID);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT EntityMessageID, RecipientEntit"& _ 
                "yID, SenderEntityID, SendDate, ReceiveDate, ReadDate, ReviewDate, ReviewUserID, "& _ 
                "EditorUserID, ReviewStatus, Subject_Orig, Subject_Edited, Message_Orig, Message_"& _ 
                "Edited, IsRead, ReplyParentGUID, IsExternalEmail, IsExportedToEmailServer, GUID,"& _ 
                " BillTransactionID FROM EntityMessages WHERE (EntityMessageID = SCOPE_IDENTITY()"& _ 
                ")"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RecipientEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RecipientEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SenderEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SenderEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SendDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SendDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReceiveDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReceiveDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReadDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReadDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReviewDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReviewDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReviewUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReviewUserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EditorUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EditorUserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReviewStatus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReviewStatus", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Subject_Orig", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Subject_Orig", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Subject_Edited", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Subject_Edited", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Message_Orig", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Message_Orig", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Message_Edited", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Message_Edited", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsRead", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsRead", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReplyParentGUID", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReplyParentGUID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsExternalEmail", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsExternalEmail", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsExportedToEmailServer", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsExportedToEmailServer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GUID", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GUID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BillTransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BillTransactionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[EntityMessages] SET [RecipientEntityID] = @RecipientEntityID, [Send"& _ 
                "erEntityID] = @SenderEntityID, [SendDate] = @SendDate, [ReceiveDate] = @ReceiveD"& _ 
                "ate, [ReadDate] = @ReadDate, [ReviewDate] = @ReviewDate, [ReviewUserID] = @Revie"& _ 
                "wUserID, [EditorUserID] = @EditorUserID, [ReviewStatus] = @ReviewStatus, [Subject"& _ 
                "_Orig] = @Subject_Orig, [Subject_Edited] = @Subject_Edited, [Message_Orig] = @Me"& _ 
                "ssage_Orig, [Message_Edited] = @Message_Edited, [IsRead] = @IsRead, [ReplyParent"& _ 
                "GUID] = @ReplyParentGUID, [IsExternalEmail] = @IsExternalEmail, [IsExportedToEma"& _ 
                "ilServer] = @IsExportedToEmailServer, [GUID] = @GUID, [BillTransactionID] = @Bil"& _ 
                "lTransactionID WHERE (([EntityMessageID] = @Original_EntityMessageID) AND ([Recip"& _ 
                "ientEntityID] = @Original_RecipientEntityID) AND ([SenderEntityID] = @Original_S"& _ 
                "enderEntityID) AND ([SendDate] = @Original_SendDate) AND ([ReceiveDate] = @Origi"& _ 
                "nal_ReceiveDate) AND ([ReadDate] = @Original_ReadDate) AND ([ReviewDate] = @Orig"& _ 
                "inal_ReviewDate) AND ([ReviewUserID] = @Original_ReviewUserID) AND ([EditorUserI"& _ 
                "D] = @Original_EditorUserID) AND ([ReviewStatus] = @Original_ReviewStatus) AND (["& _ 
                "Subject_Orig] = @Original_Subject_Orig) AND ([Subject_Edited] = @Original_Subject"& _ 
                "_Edited) AND ([IsRead] = @Original_IsRead) AND ([ReplyParentGUID] = @Original_Re"& _ 
                "plyParentGUID) AND ([IsExternalEmail] = @Original_IsExternalEmail) AND ([IsExport"& _ 
                "edToEmailServer] = @Original_IsExportedToEmailServer) AND ([GUID] = @Original_GU"& _ 
                "ID) AND ([BillTransactionID] = @Original_BillTransactionID));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELE"& _ 
                "CT EntityMessageID, RecipientEntityID, SenderEntityID, SendDate, ReceiveDate, Re"& _ 
                "adDate, ReviewDate, ReviewUserID, EditorUserID, ReviewStatus, Subject_Orig, Subj"& _ 
                "ect_Edited, Message_Orig, Message_Edited, IsRead, ReplyParentGUID, IsExternalEma"& _ 
                "il, IsExportedToEmailServer, GUID, BillTransactionID FROM EntityMessages WHERE (E"& _ 
                "ntityMessageID = @EntityMessageID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RecipientEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RecipientEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SenderEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SenderEntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SendDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SendDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReceiveDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReceiveDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReadDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReadDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReviewDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReviewDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReviewUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReviewUserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EditorUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EditorUserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReviewStatus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReviewStatus", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Subject_Orig", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Subject_Orig", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Subject_Edited", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Subject_Edited", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Message_Orig", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Message_Orig", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Message_Edited", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Message_Edited", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsRead", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsRead", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReplyParentGUID", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReplyParentGUID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsExternalEmail", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsExternalEmail", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsExportedToEmailServer", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsExportedToEmailServer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GUID", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GUID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BillTransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BillTransactionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityMessageID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityMessageID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RecipientEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RecipientEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SenderEntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SenderEntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SendDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SendDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReceiveDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReceiveDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReadDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReadDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReviewDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReviewDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReviewUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReviewUserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EditorUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EditorUserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReviewStatus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReviewStatus", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Subject_Orig", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Subject_Orig", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Subject_Edited", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Subject_Edited", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsRead", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsRead", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReplyParentGUID", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReplyParentGUID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsExternalEmail", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsExternalEmail", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsExportedToEmailServer", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsExportedToEmailServer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GUID", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GUID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BillTransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BillTransactionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntityMessageID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityMessageID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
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
            Me._commandCollection(0).CommandText = "SELECT EntityMessageID, RecipientEntityID, SenderEntityID, SendDate, ReceiveDate,"& _ 
                " ReadDate, ReviewDate, ReviewUserID, EditorUserID, ReviewStatus, Subject_Orig, S"& _ 
                "ubject_Edited, Message_Orig, Message_Edited, IsRead, ReplyParentGUID, IsExternal"& _ 
                "Email, IsExportedToEmailServer, GUID, BillTransactionID FROM dbo.EntityMessages"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsEntityMessages.EntityMessagesDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As dsEntityMessages.EntityMessagesDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsEntityMessages.EntityMessagesDataTable = New dsEntityMessages.EntityMessagesDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsEntityMessages.EntityMessagesDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsEntityMessages) As Integer
            Return Me.Adapter.Update(dataSet, "EntityMessages")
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
                    ByVal Original_EntityMessageID As Integer,  _
                    ByVal Original_RecipientEntityID As Integer,  _
                    ByVal Original_SenderEntityID As Integer,  _
                    ByVal Original_SendDate As Date,  _
                    ByVal Original_ReceiveDate As Date,  _
                    ByVal Original_ReadDate As Date,  _
                    ByVal Original_ReviewDate As Date,  _
                    ByVal Original_ReviewUserID As Integer,  _
                    ByVal Original_EditorUserID As Integer,  _
                    ByVal Original_ReviewStatus As Integer,  _
                    ByVal Original_Subject_Orig As String,  _
                    ByVal Original_Subject_Edited As String,  _
                    ByVal Original_IsRead As Boolean,  _
                    ByVal Original_ReplyParentGUID As String,  _
                    ByVal Original_IsExternalEmail As Boolean,  _
                    ByVal Original_IsExportedToEmailServer As Boolean,  _
                    ByVal Original_GUID As String,  _
                    ByVal Original_BillTransactionID As Integer) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_EntityMessageID,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_RecipientEntityID,Integer)
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_SenderEntityID,Integer)
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_SendDate,Date)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_ReceiveDate,Date)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_ReadDate,Date)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_ReviewDate,Date)
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_ReviewUserID,Integer)
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_EditorUserID,Integer)
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_ReviewStatus,Integer)
            If (Original_Subject_Orig Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Subject_Orig")
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_Subject_Orig,String)
            End If
            If (Original_Subject_Edited Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Subject_Edited")
            Else
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_Subject_Edited,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_IsRead,Boolean)
            If (Original_ReplyParentGUID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ReplyParentGUID")
            Else
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_ReplyParentGUID,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_IsExternalEmail,Boolean)
            Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_IsExportedToEmailServer,Boolean)
            If (Original_GUID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_GUID")
            Else
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_GUID,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_BillTransactionID,Integer)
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
                    ByVal RecipientEntityID As Integer,  _
                    ByVal SenderEntityID As Integer,  _
                    ByVal SendDate As Date,  _
                    ByVal ReceiveDate As Date,  _
                    ByVal ReadDate As Date,  _
                    ByVal ReviewDate As Date,  _
                    ByVal ReviewUserID As Integer,  _
                    ByVal EditorUserID As Integer,  _
                    ByVal ReviewStatus As Integer,  _
                    ByVal Subject_Orig As String,  _
                    ByVal Subject_Edited As String,  _
                    ByVal Message_Orig As String,  _
                    ByVal Message_Edited As String,  _
                    ByVal IsRead As Boolean,  _
                    ByVal ReplyParentGUID As String,  _
                    ByVal IsExternalEmail As Boolean,  _
                    ByVal IsExportedToEmailServer As Boolean,  _
                    ByVal GUID As String,  _
                    ByVal BillTransactionID As Integer) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(RecipientEntityID,Integer)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(SenderEntityID,Integer)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(SendDate,Date)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(ReceiveDate,Date)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(ReadDate,Date)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(ReviewDate,Date)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(ReviewUserID,Integer)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(EditorUserID,Integer)
            Me.Adapter.InsertCommand.Parameters(8).Value = CType(ReviewStatus,Integer)
            If (Subject_Orig Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Subject_Orig")
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(Subject_Orig,String)
            End If
            If (Subject_Edited Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Subject_Edited")
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(Subject_Edited,String)
            End If
            If (Message_Orig Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Message_Orig")
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Message_Orig,String)
            End If
            If (Message_Edited Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Message_Edited")
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(Message_Edited,String)
            End If
            Me.Adapter.InsertCommand.Parameters(13).Value = CType(IsRead,Boolean)
            If (ReplyParentGUID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ReplyParentGUID")
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(ReplyParentGUID,String)
            End If
            Me.Adapter.InsertCommand.Parameters(15).Value = CType(IsExternalEmail,Boolean)
            Me.Adapter.InsertCommand.Parameters(16).Value = CType(IsExportedToEmailServer,Boolean)
            If (GUID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("GUID")
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(GUID,String)
            End If
            Me.Adapter.InsertCommand.Parameters(18).Value = CType(BillTransactionID,Integer)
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
                    ByVal RecipientEntityID As Integer,  _
                    ByVal SenderEntityID As Integer,  _
                    ByVal SendDate As Date,  _
                    ByVal ReceiveDate As Date,  _
                    ByVal ReadDate As Date,  _
                    ByVal ReviewDate As Date,  _
                    ByVal ReviewUserID As Integer,  _
                    ByVal EditorUserID As Integer,  _
                    ByVal ReviewStatus As Integer,  _
                    ByVal Subject_Orig As String,  _
                    ByVal Subject_Edited As String,  _
                    ByVal Message_Orig As String,  _
                    ByVal Message_Edited As String,  _
                    ByVal IsRead As Boolean,  _
                    ByVal ReplyParentGUID As String,  _
                    ByVal IsExternalEmail As Boolean,  _
                    ByVal IsExportedToEmailServer As Boolean,  _
                    ByVal GUID As String,  _
                    ByVal BillTransactionID As Integer,  _
                    ByVal Original_EntityMessageID As Integer,  _
                    ByVal Original_RecipientEntityID As Integer,  _
                    ByVal Original_SenderEntityID As Integer,  _
                    ByVal Original_SendDate As Date,  _
                    ByVal Original_ReceiveDate As Date,  _
                    ByVal Original_ReadDate As Date,  _
                    ByVal Original_ReviewDate As Date,  _
                    ByVal Original_ReviewUserID As Integer,  _
                    ByVal Original_EditorUserID As Integer,  _
                    ByVal Original_ReviewStatus As Integer,  _
                    ByVal Original_Subject_Orig As String,  _
                    ByVal Original_Subject_Edited As String,  _
                    ByVal Original_IsRead As Boolean,  _
                    ByVal Original_ReplyParentGUID As String,  _
                    ByVal Original_IsExternalEmail As Boolean,  _
                    ByVal Original_IsExportedToEmailServer As Boolean,  _
                    ByVal Original_GUID As String,  _
                    ByVal Original_BillTransactionID As Integer,  _
                    ByVal EntityMessageID As Integer) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(RecipientEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(SenderEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(SendDate,Date)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(ReceiveDate,Date)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(ReadDate,Date)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(ReviewDate,Date)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(ReviewUserID,Integer)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(EditorUserID,Integer)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(ReviewStatus,Integer)
            If (Subject_Orig Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Subject_Orig")
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Subject_Orig,String)
            End If
            If (Subject_Edited Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Subject_Edited")
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Subject_Edited,String)
            End If
            If (Message_Orig Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Message_Orig")
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Message_Orig,String)
            End If
            If (Message_Edited Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Message_Edited")
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Message_Edited,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(IsRead,Boolean)
            If (ReplyParentGUID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ReplyParentGUID")
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(ReplyParentGUID,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(IsExternalEmail,Boolean)
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(IsExportedToEmailServer,Boolean)
            If (GUID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("GUID")
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(GUID,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(BillTransactionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_EntityMessageID,Integer)
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_RecipientEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_SenderEntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_SendDate,Date)
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Original_ReceiveDate,Date)
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_ReadDate,Date)
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Original_ReviewDate,Date)
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_ReviewUserID,Integer)
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Original_EditorUserID,Integer)
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Original_ReviewStatus,Integer)
            If (Original_Subject_Orig Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Subject_Orig")
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Original_Subject_Orig,String)
            End If
            If (Original_Subject_Edited Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Subject_Edited")
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_Subject_Edited,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Original_IsRead,Boolean)
            If (Original_ReplyParentGUID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ReplyParentGUID")
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Original_ReplyParentGUID,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Original_IsExternalEmail,Boolean)
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_IsExportedToEmailServer,Boolean)
            If (Original_GUID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_GUID")
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_GUID,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_BillTransactionID,Integer)
            Me.Adapter.UpdateCommand.Parameters(37).Value = CType(EntityMessageID,Integer)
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
                    ByVal RecipientEntityID As Integer,  _
                    ByVal SenderEntityID As Integer,  _
                    ByVal SendDate As Date,  _
                    ByVal ReceiveDate As Date,  _
                    ByVal ReadDate As Date,  _
                    ByVal ReviewDate As Date,  _
                    ByVal ReviewUserID As Integer,  _
                    ByVal EditorUserID As Integer,  _
                    ByVal ReviewStatus As Integer,  _
                    ByVal Subject_Orig As String,  _
                    ByVal Subject_Edited As String,  _
                    ByVal Message_Orig As String,  _
                    ByVal Message_Edited As String,  _
                    ByVal IsRead As Boolean,  _
                    ByVal ReplyParentGUID As String,  _
                    ByVal IsExternalEmail As Boolean,  _
                    ByVal IsExportedToEmailServer As Boolean,  _
                    ByVal GUID As String,  _
                    ByVal BillTransactionID As Integer,  _
                    ByVal Original_EntityMessageID As Integer,  _
                    ByVal Original_RecipientEntityID As Integer,  _
                    ByVal Original_SenderEntityID As Integer,  _
                    ByVal Original_SendDate As Date,  _
                    ByVal Original_ReceiveDate As Date,  _
                    ByVal Original_ReadDate As Date,  _
                    ByVal Original_ReviewDate As Date,  _
                    ByVal Original_ReviewUserID As Integer,  _
                    ByVal Original_EditorUserID As Integer,  _
                    ByVal Original_ReviewStatus As Integer,  _
                    ByVal Original_Subject_Orig As String,  _
                    ByVal Original_Subject_Edited As String,  _
                    ByVal Original_IsRead As Boolean,  _
                    ByVal Original_ReplyParentGUID As String,  _
                    ByVal Original_IsExternalEmail As Boolean,  _
                    ByVal Original_IsExportedToEmailServer As Boolean,  _
                    ByVal Original_GUID As String,  _
                    ByVal Original_BillTransactionID As Integer) As Integer
            Return Me.Update(RecipientEntityID, SenderEntityID, SendDate, ReceiveDate, ReadDate, ReviewDate, ReviewUserID, EditorUserID, ReviewStatus, Subject_Orig, Subject_Edited, Message_Orig, Message_Edited, IsRead, ReplyParentGUID, IsExternalEmail, IsExportedToEmailServer, GUID, BillTransactionID, Original_EntityMessageID, Original_RecipientEntityID, Original_SenderEntityID, Original_SendDate, Original_ReceiveDate, Original_ReadDate, Original_ReviewDate, Original_ReviewUserID, Original_EditorUserID, Original_ReviewStatus, Original_Subject_Orig, Original_Subject_Edited, Original_IsRead, Original_ReplyParentGUID, Original_IsExternalEmail, Original_IsExportedToEmailServer, Original_GUID, Original_BillTransactionID, Original_EntityMessageID)
        End Function
    End Class
    
End Namespace
