Option Strict Off
Option Explicit On

Namespace dsKioskTransactionsTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class KioskTransactionsTableAdapter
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
                If (result.SelectCommand Is Nothing) Then
                    result.SelectCommand = Me.CommandCollection(0)
                End If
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
            tableMapping.DataSetTable = "KioskTransactions"
            tableMapping.ColumnMappings.Add("KioskTransactionID", "KioskTransactionID")
            tableMapping.ColumnMappings.Add("ReceiptNumber", "ReceiptNumber")
            tableMapping.ColumnMappings.Add("TransactionType", "TransactionType")
            tableMapping.ColumnMappings.Add("Amount", "Amount")
            tableMapping.ColumnMappings.Add("FeeAmount", "FeeAmount")
            tableMapping.ColumnMappings.Add("QtyCredit", "QtyCredit")
            tableMapping.ColumnMappings.Add("Qty1", "Qty1")
            tableMapping.ColumnMappings.Add("Qty5", "Qty5")
            tableMapping.ColumnMappings.Add("Qty10", "Qty10")
            tableMapping.ColumnMappings.Add("Qty20", "Qty20")
            tableMapping.ColumnMappings.Add("Qty50", "Qty50")
            tableMapping.ColumnMappings.Add("Qty100", "Qty100")
            tableMapping.ColumnMappings.Add("DatePosted", "DatePosted")
            tableMapping.ColumnMappings.Add("Comment", "Comment")
            tableMapping.ColumnMappings.Add("Depositor", "Depositor")
            tableMapping.ColumnMappings.Add("CCNumber", "CCNumber")
            tableMapping.ColumnMappings.Add("CCAuthorization", "CCAuthorization")
            tableMapping.ColumnMappings.Add("CCLocation", "CCLocation")
            tableMapping.ColumnMappings.Add("CCTransactionID", "CCTransactionID")
            tableMapping.ColumnMappings.Add("CCExpiration", "CCExpiration")
            tableMapping.ColumnMappings.Add("EntityID", "EntityID")
            tableMapping.ColumnMappings.Add("GiftCardNumber", "GiftCardNumber")
            tableMapping.ColumnMappings.Add("ATMCode", "ATMCode")
            tableMapping.ColumnMappings.Add("IsPosted", "IsPosted")
            tableMapping.ColumnMappings.Add("IsComplete", "IsComplete")
            tableMapping.ColumnMappings.Add("Timestamp", "Timestamp")
            tableMapping.ColumnMappings.Add("GUID", "GUID")
            tableMapping.ColumnMappings.Add("OtherFee", "OtherFee")
            tableMapping.ColumnMappings.Add("IsExported", "IsExported")
            tableMapping.ColumnMappings.Add("PhoneAccount", "PhoneAccount")
            tableMapping.ColumnMappings.Add("DepositorFirstName", "DepositorFirstName")
            tableMapping.ColumnMappings.Add("DepositorLastName", "DepositorLastName")
            tableMapping.ColumnMappings.Add("Address", "Address")
            tableMapping.ColumnMappings.Add("Address2", "Address2")
            tableMapping.ColumnMappings.Add("City", "City")
            tableMapping.ColumnMappings.Add("State", "State")
            tableMapping.ColumnMappings.Add("ZIP", "ZIP")
            tableMapping.ColumnMappings.Add("LastExportError", "LastExportError")
            tableMapping.ColumnMappings.Add("PhoneProviderID", "PhoneProviderID")
            tableMapping.ColumnMappings.Add("DepositorPhone", "DepositorPhone")
            tableMapping.ColumnMappings.Add("DLNumber", "DLNumber")
            tableMapping.ColumnMappings.Add("DepositorDOB", "DepositorDOB")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[KioskTransactions] WHERE (([KioskTransactionID] = @Original_K"& _ 
                "ioskTransactionID) AND ([Timestamp] = @Original_Timestamp))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KioskTransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KioskTransactionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Timestamp", Global.System.Data.SqlDbType.Timestamp, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Timestamp", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[KioskTransactions] ([ReceiptNumber], [TransactionType], [Amou"& _ 
                "nt], [FeeAmount], [QtyCredit], [Qty1], [Qty5], [Qty10], [Qty20], [Qty50], [Qty10"& _ 
                "0], [DatePosted], [Comment], [Depositor], [CCNumber], [CCAuthorization], [CCLoca"& _ 
                "tion], [CCTransactionID], [CCExpiration], [EntityID], [GiftCardNumber], [ATMCode"& _ 
                "], [IsPosted], [IsComplete], [GUID], [OtherFee], [IsExported], [PhoneAccount], ["& _ 
                "DepositorFirstName], [DepositorLastName], [Address], [Address2], [City], [State]"& _ 
                ", [ZIP], [LastExportError], [PhoneProviderID], [DepositorPhone], [DLNumber], [De"& _ 
                "positorDOB]) VALUES (@ReceiptNumber, @TransactionType, @Amount, @FeeAmount, @Qty"& _ 
                "Credit, @Qty1, @Qty5, @Qty10, @Qty20, @Qty50, @Qty100, @DatePosted, @Comment, @D"& _ 
                "epositor, @CCNumber, @CCAuthorization, @CCLocation, @CCTransactionID, @CCExpirat"& _ 
                "ion, @EntityID, @GiftCardNumber, @ATMCode, @IsPosted, @IsComplete, @GUID, @Other"& _ 
                "Fee, @IsExported, @PhoneAccount, @DepositorFirstName, @DepositorLastName, @Addre"& _ 
                "ss, @Address2, @City, @State, @ZIP, @LastExportError, @PhoneProviderID, @Deposit"& _ 
                "orPhone, @DLNumber, @DepositorDOB);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT KioskTransactio"& _ 
                "nID, ReceiptNumber, TransactionType, Amount, FeeAmount, QtyCredit, Qty1, Qty5, Q"& _ 
                "ty10, Qty20, Qty50, Qty100, DatePosted, Comment, Depositor, CCNumber, CCAuthoriz"& _ 
                "ation, CCLocation, CCTransactionID, CCExpiration, EntityID, GiftCardNumber, ATMCo"& _ 
                "de, IsPosted, IsComplete, Timestamp, GUID, OtherFee, IsExported, PhoneAccount, De"& _ 
                "positorFirstName, DepositorLastName, Address, Address2, City, State, ZIP, LastExp"& _ 
                "ortError, PhoneProviderID, DepositorPhone, DLNumber, DepositorDOB FROM KioskTran"& _ 
                "sactions WHERE (KioskTransactionID = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReceiptNumber", Global.System.Data.SqlDbType.Char, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReceiptNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TransactionType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransactionType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Amount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Amount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FeeAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FeeAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtyCredit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyCredit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty1", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty5", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty5", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty10", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty10", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty20", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty20", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty50", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty50", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty100", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty100", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DatePosted", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DatePosted", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Comment", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Comment", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Depositor", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Depositor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CCNumber", Global.System.Data.SqlDbType.VarBinary, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CCNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CCAuthorization", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CCAuthorization", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CCLocation", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CCLocation", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CCTransactionID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CCTransactionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CCExpiration", Global.System.Data.SqlDbType.VarBinary, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CCExpiration", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GiftCardNumber", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GiftCardNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ATMCode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ATMCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPosted", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPosted", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsComplete", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsComplete", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GUID", Global.System.Data.SqlDbType.Char, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GUID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OtherFee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OtherFee", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsExported", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsExported", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PhoneAccount", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PhoneAccount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DepositorFirstName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DepositorFirstName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DepositorLastName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DepositorLastName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Address", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Address", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Address2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Address2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@City", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "City", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@State", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "State", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZIP", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZIP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LastExportError", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastExportError", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PhoneProviderID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PhoneProviderID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DepositorPhone", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DepositorPhone", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DLNumber", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DLNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DepositorDOB", Global.System.Data.SqlDbType.[Date], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DepositorDOB", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[KioskTransactions] SET [ReceiptNumber] = @ReceiptNumber, [Transact"& _ 
                "ionType] = @TransactionType, [Amount] = @Amount, [FeeAmount] = @FeeAmount, [QtyC"& _ 
                "redit] = @QtyCredit, [Qty1] = @Qty1, [Qty5] = @Qty5, [Qty10] = @Qty10, [Qty20] ="& _ 
                " @Qty20, [Qty50] = @Qty50, [Qty100] = @Qty100, [DatePosted] = @DatePosted, [Comm"& _ 
                "ent] = @Comment, [Depositor] = @Depositor, [CCNumber] = @CCNumber, [CCAuthorizat"& _ 
                "ion] = @CCAuthorization, [CCLocation] = @CCLocation, [CCTransactionID] = @CCTran"& _ 
                "sactionID, [CCExpiration] = @CCExpiration, [EntityID] = @EntityID, [GiftCardNumb"& _ 
                "er] = @GiftCardNumber, [ATMCode] = @ATMCode, [IsPosted] = @IsPosted, [IsComplete"& _ 
                "] = @IsComplete, [GUID] = @GUID, [OtherFee] = @OtherFee, [IsExported] = @IsExpor"& _ 
                "ted, [PhoneAccount] = @PhoneAccount, [DepositorFirstName] = @DepositorFirstName,"& _ 
                " [DepositorLastName] = @DepositorLastName, [Address] = @Address, [Address2] = @Ad"& _ 
                "dress2, [City] = @City, [State] = @State, [ZIP] = @ZIP, [LastExportError] = @Last"& _ 
                "ExportError, [PhoneProviderID] = @PhoneProviderID, [DepositorPhone] = @Deposit"& _ 
                "orPhone, [DLNumber] = @DLNumber, [DepositorDOB] = @DepositorDOB WHERE (([Kiosk"& _ 
                "TransactionID] = @Original_KioskTransactionID) AND ([Timestamp] = @Original_Times"& _ 
                "tamp));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT KioskTransactionID, ReceiptNumber, Transacti"& _ 
                "onType, Amount, FeeAmount, QtyCredit, Qty1, Qty5, Qty10, Qty20, Qty50, Qty100, D"& _ 
                "atePosted, Comment, Depositor, CCNumber, CCAuthorization, CCLocation, CCTransact"& _ 
                "ionID, CCExpiration, EntityID, GiftCardNumber, ATMCode, IsPosted, IsComplete, Ti"& _ 
                "mestamp, GUID, OtherFee, IsExported, PhoneAccount, DepositorFirstName, Depositor"& _ 
                "LastName, Address, Address2, City, State, ZIP, LastExportError, PhoneProviderID, "& _ 
                "DepositorPhone, DLNumber, DepositorDOB FROM KioskTransactions WHERE (KioskTransa"& _ 
                "ctionID = @KioskTransactionID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReceiptNumber", Global.System.Data.SqlDbType.Char, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReceiptNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TransactionType", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TransactionType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Amount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Amount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FeeAmount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FeeAmount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtyCredit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyCredit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty1", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty5", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty5", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty10", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty10", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty20", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty20", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty50", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty50", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty100", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty100", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DatePosted", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DatePosted", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Comment", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Comment", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Depositor", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Depositor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CCNumber", Global.System.Data.SqlDbType.VarBinary, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CCNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CCAuthorization", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CCAuthorization", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CCLocation", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CCLocation", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CCTransactionID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CCTransactionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CCExpiration", Global.System.Data.SqlDbType.VarBinary, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CCExpiration", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GiftCardNumber", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GiftCardNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ATMCode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ATMCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPosted", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPosted", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsComplete", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsComplete", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GUID", Global.System.Data.SqlDbType.Char, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GUID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OtherFee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OtherFee", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsExported", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsExported", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PhoneAccount", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PhoneAccount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DepositorFirstName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DepositorFirstName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DepositorLastName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DepositorLastName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Address", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Address", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Address2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Address2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@City", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "City", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@State", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "State", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZIP", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZIP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LastExportError", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastExportError", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PhoneProviderID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PhoneProviderID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DepositorPhone", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DepositorPhone", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DLNumber", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DLNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DepositorDOB", Global.System.Data.SqlDbType.[Date], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DepositorDOB", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KioskTransactionID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KioskTransactionID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Timestamp", Global.System.Data.SqlDbType.Timestamp, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Timestamp", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KioskTransactionID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "KioskTransactionID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.clDatabase.My.MySettings.Default.PelnoLioDB12020ConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT KioskTransactionID, ReceiptNumber, TransactionType, Amount, FeeAmount, Qt"& _ 
                "yCredit, Qty1, Qty5, Qty10, Qty20, Qty50, Qty100, DatePosted, Comment, Depositor"& _ 
                ", CCNumber, CCAuthorization, CCLocation, CCTransactionID, CCExpiration, EntityID"& _ 
                ", GiftCardNumber, ATMCode, IsPosted, IsComplete, Timestamp, GUID, OtherFee, IsEx"& _ 
                "ported, PhoneAccount, DepositorFirstName, DepositorLastName, Address, Address2, "& _ 
                "City, State, ZIP, LastExportError, PhoneProviderID, DepositorPhone, DLNumber, Dep"& _ 
                "ositorDOB FROM dbo.KioskTransactions"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsKioskTransactions.KioskTransactionsDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As dsKioskTransactions.KioskTransactionsDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsKioskTransactions.KioskTransactionsDataTable = New dsKioskTransactions.KioskTransactionsDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsKioskTransactions.KioskTransactionsDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsKioskTransactions) As Integer
            Return Me.Adapter.Update(dataSet, "KioskTransactions")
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
        Public Overloads Overridable Function Delete(ByVal Original_KioskTransactionID As Integer, ByVal Original_Timestamp() As Byte) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_KioskTransactionID,Integer)
            If (Original_Timestamp Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Timestamp")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_Timestamp,Byte())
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
                    ByVal ReceiptNumber As String,  _
                    ByVal TransactionType As Integer,  _
                    ByVal Amount As Integer,  _
                    ByVal FeeAmount As Integer,  _
                    ByVal QtyCredit As Integer,  _
                    ByVal Qty1 As Integer,  _
                    ByVal Qty5 As Integer,  _
                    ByVal Qty10 As Integer,  _
                    ByVal Qty20 As Integer,  _
                    ByVal Qty50 As Integer,  _
                    ByVal Qty100 As Integer,  _
                    ByVal DatePosted As Date,  _
                    ByVal Comment As String,  _
                    ByVal Depositor As String,  _
                    ByVal CCNumber() As Byte,  _
                    ByVal CCAuthorization As String,  _
                    ByVal CCLocation As String,  _
                    ByVal CCTransactionID As String,  _
                    ByVal CCExpiration() As Byte,  _
                    ByVal EntityID As Integer,  _
                    ByVal GiftCardNumber As String,  _
                    ByVal ATMCode As String,  _
                    ByVal IsPosted As Boolean,  _
                    ByVal IsComplete As Boolean,  _
                    ByVal GUID As String,  _
                    ByVal OtherFee As Integer,  _
                    ByVal IsExported As Boolean,  _
                    ByVal PhoneAccount As String,  _
                    ByVal DepositorFirstName As String,  _
                    ByVal DepositorLastName As String,  _
                    ByVal Address As String,  _
                    ByVal Address2 As String,  _
                    ByVal City As String,  _
                    ByVal State As String,  _
                    ByVal ZIP As String,  _
                    ByVal LastExportError As String,  _
                    ByVal PhoneProviderID As Integer,  _
                    ByVal DepositorPhone As String,  _
                    ByVal DLNumber As String,  _
                    ByVal DepositorDOB As Global.System.Nullable(Of Date)) As Integer
            If (ReceiptNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ReceiptNumber")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(ReceiptNumber,String)
            End If
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(TransactionType,Integer)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(Amount,Integer)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(FeeAmount,Integer)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(QtyCredit,Integer)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(Qty1,Integer)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(Qty5,Integer)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(Qty10,Integer)
            Me.Adapter.InsertCommand.Parameters(8).Value = CType(Qty20,Integer)
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(Qty50,Integer)
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(Qty100,Integer)
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(DatePosted,Date)
            If (Comment Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Comment")
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(Comment,String)
            End If
            If (Depositor Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Depositor")
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(Depositor,String)
            End If
            If (CCNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CCNumber")
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(CCNumber,Byte())
            End If
            If (CCAuthorization Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CCAuthorization")
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(CCAuthorization,String)
            End If
            If (CCLocation Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CCLocation")
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(CCLocation,String)
            End If
            If (CCTransactionID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CCTransactionID")
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(CCTransactionID,String)
            End If
            If (CCExpiration Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CCExpiration")
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(CCExpiration,Byte())
            End If
            Me.Adapter.InsertCommand.Parameters(19).Value = CType(EntityID,Integer)
            If (GiftCardNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("GiftCardNumber")
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(GiftCardNumber,String)
            End If
            If (ATMCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ATMCode")
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(ATMCode,String)
            End If
            Me.Adapter.InsertCommand.Parameters(22).Value = CType(IsPosted,Boolean)
            Me.Adapter.InsertCommand.Parameters(23).Value = CType(IsComplete,Boolean)
            If (GUID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("GUID")
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(GUID,String)
            End If
            Me.Adapter.InsertCommand.Parameters(25).Value = CType(OtherFee,Integer)
            Me.Adapter.InsertCommand.Parameters(26).Value = CType(IsExported,Boolean)
            If (PhoneAccount Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PhoneAccount")
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(PhoneAccount,String)
            End If
            If (DepositorFirstName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DepositorFirstName")
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(DepositorFirstName,String)
            End If
            If (DepositorLastName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DepositorLastName")
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(DepositorLastName,String)
            End If
            If (Address Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Address")
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(Address,String)
            End If
            If (Address2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Address2")
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(Address2,String)
            End If
            If (City Is Nothing) Then
                Throw New Global.System.ArgumentNullException("City")
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(City,String)
            End If
            If (State Is Nothing) Then
                Throw New Global.System.ArgumentNullException("State")
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(State,String)
            End If
            If (ZIP Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ZIP")
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(ZIP,String)
            End If
            If (LastExportError Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LastExportError")
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(LastExportError,String)
            End If
            Me.Adapter.InsertCommand.Parameters(36).Value = CType(PhoneProviderID,Integer)
            If (DepositorPhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DepositorPhone")
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(DepositorPhone,String)
            End If
            If (DLNumber Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(DLNumber,String)
            End If
            If (DepositorDOB.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(DepositorDOB.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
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
                    ByVal ReceiptNumber As String,  _
                    ByVal TransactionType As Integer,  _
                    ByVal Amount As Integer,  _
                    ByVal FeeAmount As Integer,  _
                    ByVal QtyCredit As Integer,  _
                    ByVal Qty1 As Integer,  _
                    ByVal Qty5 As Integer,  _
                    ByVal Qty10 As Integer,  _
                    ByVal Qty20 As Integer,  _
                    ByVal Qty50 As Integer,  _
                    ByVal Qty100 As Integer,  _
                    ByVal DatePosted As Date,  _
                    ByVal Comment As String,  _
                    ByVal Depositor As String,  _
                    ByVal CCNumber() As Byte,  _
                    ByVal CCAuthorization As String,  _
                    ByVal CCLocation As String,  _
                    ByVal CCTransactionID As String,  _
                    ByVal CCExpiration() As Byte,  _
                    ByVal EntityID As Integer,  _
                    ByVal GiftCardNumber As String,  _
                    ByVal ATMCode As String,  _
                    ByVal IsPosted As Boolean,  _
                    ByVal IsComplete As Boolean,  _
                    ByVal GUID As String,  _
                    ByVal OtherFee As Integer,  _
                    ByVal IsExported As Boolean,  _
                    ByVal PhoneAccount As String,  _
                    ByVal DepositorFirstName As String,  _
                    ByVal DepositorLastName As String,  _
                    ByVal Address As String,  _
                    ByVal Address2 As String,  _
                    ByVal City As String,  _
                    ByVal State As String,  _
                    ByVal ZIP As String,  _
                    ByVal LastExportError As String,  _
                    ByVal PhoneProviderID As Integer,  _
                    ByVal DepositorPhone As String,  _
                    ByVal DLNumber As String,  _
                    ByVal DepositorDOB As Global.System.Nullable(Of Date),  _
                    ByVal Original_KioskTransactionID As Integer,  _
                    ByVal Original_Timestamp() As Byte,  _
                    ByVal KioskTransactionID As Integer) As Integer
            If (ReceiptNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ReceiptNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(ReceiptNumber,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(TransactionType,Integer)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Amount,Integer)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(FeeAmount,Integer)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(QtyCredit,Integer)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Qty1,Integer)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Qty5,Integer)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Qty10,Integer)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Qty20,Integer)
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Qty50,Integer)
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Qty100,Integer)
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(DatePosted,Date)
            If (Comment Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Comment")
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Comment,String)
            End If
            If (Depositor Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Depositor")
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Depositor,String)
            End If
            If (CCNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CCNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(CCNumber,Byte())
            End If
            If (CCAuthorization Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CCAuthorization")
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(CCAuthorization,String)
            End If
            If (CCLocation Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CCLocation")
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(CCLocation,String)
            End If
            If (CCTransactionID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CCTransactionID")
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(CCTransactionID,String)
            End If
            If (CCExpiration Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CCExpiration")
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(CCExpiration,Byte())
            End If
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(EntityID,Integer)
            If (GiftCardNumber Is Nothing) Then
                Throw New Global.System.ArgumentNullException("GiftCardNumber")
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(GiftCardNumber,String)
            End If
            If (ATMCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ATMCode")
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(ATMCode,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(IsPosted,Boolean)
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(IsComplete,Boolean)
            If (GUID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("GUID")
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(GUID,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(OtherFee,Integer)
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(IsExported,Boolean)
            If (PhoneAccount Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PhoneAccount")
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(PhoneAccount,String)
            End If
            If (DepositorFirstName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DepositorFirstName")
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(DepositorFirstName,String)
            End If
            If (DepositorLastName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DepositorLastName")
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(DepositorLastName,String)
            End If
            If (Address Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Address")
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Address,String)
            End If
            If (Address2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Address2")
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Address2,String)
            End If
            If (City Is Nothing) Then
                Throw New Global.System.ArgumentNullException("City")
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(City,String)
            End If
            If (State Is Nothing) Then
                Throw New Global.System.ArgumentNullException("State")
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(State,String)
            End If
            If (ZIP Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ZIP")
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(ZIP,String)
            End If
            If (LastExportError Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LastExportError")
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(LastExportError,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(PhoneProviderID,Integer)
            If (DepositorPhone Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DepositorPhone")
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(DepositorPhone,String)
            End If
            If (DLNumber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(DLNumber,String)
            End If
            If (DepositorDOB.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(DepositorDOB.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Original_KioskTransactionID,Integer)
            If (Original_Timestamp Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Timestamp")
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Original_Timestamp,Byte())
            End If
            Me.Adapter.UpdateCommand.Parameters(42).Value = CType(KioskTransactionID,Integer)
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
                    ByVal ReceiptNumber As String,  _
                    ByVal TransactionType As Integer,  _
                    ByVal Amount As Integer,  _
                    ByVal FeeAmount As Integer,  _
                    ByVal QtyCredit As Integer,  _
                    ByVal Qty1 As Integer,  _
                    ByVal Qty5 As Integer,  _
                    ByVal Qty10 As Integer,  _
                    ByVal Qty20 As Integer,  _
                    ByVal Qty50 As Integer,  _
                    ByVal Qty100 As Integer,  _
                    ByVal DatePosted As Date,  _
                    ByVal Comment As String,  _
                    ByVal Depositor As String,  _
                    ByVal CCNumber() As Byte,  _
                    ByVal CCAuthorization As String,  _
                    ByVal CCLocation As String,  _
                    ByVal CCTransactionID As String,  _
                    ByVal CCExpiration() As Byte,  _
                    ByVal EntityID As Integer,  _
                    ByVal GiftCardNumber As String,  _
                    ByVal ATMCode As String,  _
                    ByVal IsPosted As Boolean,  _
                    ByVal IsComplete As Boolean,  _
                    ByVal GUID As String,  _
                    ByVal OtherFee As Integer,  _
                    ByVal IsExported As Boolean,  _
                    ByVal PhoneAccount As String,  _
                    ByVal DepositorFirstName As String,  _
                    ByVal DepositorLastName As String,  _
                    ByVal Address As String,  _
                    ByVal Address2 As String,  _
                    ByVal City As String,  _
                    ByVal State As String,  _
                    ByVal ZIP As String,  _
                    ByVal LastExportError As String,  _
                    ByVal PhoneProviderID As Integer,  _
                    ByVal DepositorPhone As String,  _
                    ByVal DLNumber As String,  _
                    ByVal DepositorDOB As Global.System.Nullable(Of Date),  _
                    ByVal Original_KioskTransactionID As Integer,  _
                    ByVal Original_Timestamp() As Byte) As Integer
            Return Me.Update(ReceiptNumber, TransactionType, Amount, FeeAmount, QtyCredit, Qty1, Qty5, Qty10, Qty20, Qty50, Qty100, DatePosted, Comment, Depositor, CCNumber, CCAuthorization, CCLocation, CCTransactionID, CCExpiration, EntityID, GiftCardNumber, ATMCode, IsPosted, IsComplete, GUID, OtherFee, IsExported, PhoneAccount, DepositorFirstName, DepositorLastName, Address, Address2, City, State, ZIP, LastExportError, PhoneProviderID, DepositorPhone, DLNumber, DepositorDOB, Original_KioskTransactionID, Original_Timestamp, Original_KioskTransactionID)
        End Function
    End Class
    
End Namespace
