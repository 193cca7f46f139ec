Namespace dsReconcilesTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class ReconcilesTableAdapter
        Inherits Global.System.ComponentModel.Component
        Implements ITableAdapter
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        Public ReadOnly Property DataAdapter() As Global.System.Data.SqlClient.SqlDataAdapter Implements ITableAdapter.DataAdapter
            Get
                Dim da As Global.System.Data.SqlClient.SqlDataAdapter = Me.Adapter
                If (da.SelectCommand Is Nothing) Then
                    da.SelectCommand = Me.CommandCollection(0)
                End If
                Return da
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
            tableMapping.DataSetTable = "Reconciles"
            tableMapping.ColumnMappings.Add("ReconcileID", "ReconcileID")
            tableMapping.ColumnMappings.Add("UserID", "UserID")
            tableMapping.ColumnMappings.Add("BankAccountID", "BankAccountID")
            tableMapping.ColumnMappings.Add("StatementDate", "StatementDate")
            tableMapping.ColumnMappings.Add("StartBalanceStmt", "StartBalanceStmt")
            tableMapping.ColumnMappings.Add("EndBalanceStmt", "EndBalanceStmt")
            tableMapping.ColumnMappings.Add("StartBalanceReg", "StartBalanceReg")
            tableMapping.ColumnMappings.Add("EndBalanceReg", "EndBalanceReg")
            tableMapping.ColumnMappings.Add("AmountDeductions", "AmountDeductions")
            tableMapping.ColumnMappings.Add("AmountAdditions", "AmountAdditions")
            tableMapping.ColumnMappings.Add("DeductionComment", "DeductionComment")
            tableMapping.ColumnMappings.Add("AdditionComment", "AdditionComment")
            tableMapping.ColumnMappings.Add("ReconcileComment", "ReconcileComment")
            tableMapping.ColumnMappings.Add("ReconcileDate", "ReconcileDate")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[Reconciles] WHERE (([ReconcileID] = @Original_ReconcileID) AN"& _ 
                "D ([UserID] = @Original_UserID) AND ([BankAccountID] = @Original_BankAccountID) "& _ 
                "AND ([StatementDate] = @Original_StatementDate) AND ([StartBalanceStmt] = @Origi"& _ 
                "nal_StartBalanceStmt) AND ([EndBalanceStmt] = @Original_EndBalanceStmt) AND ([St"& _ 
                "artBalanceReg] = @Original_StartBalanceReg) AND ([EndBalanceReg] = @Original_End"& _ 
                "BalanceReg) AND ([AmountDeductions] = @Original_AmountDeductions) AND ([AmountAd"& _ 
                "ditions] = @Original_AmountAdditions) AND ([DeductionComment] = @Original_Deduct"& _ 
                "ionComment) AND ([AdditionComment] = @Original_AdditionComment) AND ([ReconcileC"& _ 
                "omment] = @Original_ReconcileComment) AND ([ReconcileDate] = @Original_ReconcileD"& _ 
                "ate))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReconcileID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReconcileID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BankAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_StatementDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StatementDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_StartBalanceStmt", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StartBalanceStmt", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EndBalanceStmt", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EndBalanceStmt", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_StartBalanceReg", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StartBalanceReg", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EndBalanceReg", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EndBalanceReg", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AmountDeductions", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AmountDeductions", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AmountAdditions", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AmountAdditions", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DeductionComment", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DeductionComment", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AdditionComment", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AdditionComment", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReconcileComment", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReconcileComment", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReconcileDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReconcileDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[Reconciles] ([UserID], [BankAccountID], [StatementDate], [Star"& _ 
                "tBalanceStmt], [EndBalanceStmt], [StartBalanceReg], [EndBalanceReg], [AmountDedu"& _ 
                "ctions], [AmountAdditions], [DeductionComment], [AdditionComment], [ReconcileCom"& _ 
                "ment], [ReconcileDate]) VALUES (@UserID, @BankAccountID, @StatementDate, @StartB"& _ 
                "alanceStmt, @EndBalanceStmt, @StartBalanceReg, @EndBalanceReg, @AmountDeductions"& _ 
                ", @AmountAdditions, @DeductionComment, @AdditionComment, @ReconcileComment, @Rec"& _ 
                "oncileDate);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT ReconcileID, UserID, BankAccountID, StatementDate, StartBal"& _ 
                "anceStmt, EndBalanceStmt, StartBalanceReg, EndBalanceReg, AmountDeductions, Amou"& _ 
                "ntAdditions, DeductionComment, AdditionComment, ReconcileComment, ReconcileDate "& _ 
                "FROM Reconciles WHERE (ReconcileID = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StatementDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StatementDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StartBalanceStmt", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StartBalanceStmt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EndBalanceStmt", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EndBalanceStmt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StartBalanceReg", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StartBalanceReg", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EndBalanceReg", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EndBalanceReg", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AmountDeductions", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AmountDeductions", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AmountAdditions", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AmountAdditions", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DeductionComment", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DeductionComment", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AdditionComment", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AdditionComment", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReconcileComment", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReconcileComment", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReconcileDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReconcileDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[Reconciles] SET [UserID] = @UserID, [BankAccountID] = @BankAccountI"& _ 
                "D, [StatementDate] = @StatementDate, [StartBalanceStmt] = @StartBalanceStmt, [End"& _ 
                "BalanceStmt] = @EndBalanceStmt, [StartBalanceReg] = @StartBalanceReg, [EndBalance"& _ 
                "Reg] = @EndBalanceReg, [AmountDeductions] = @AmountDeductions, [AmountAdditions]"& _ 
                " = @AmountAdditions, [DeductionComment] = @DeductionComment, [AdditionComment] ="& _ 
                " @AdditionComment, [ReconcileComment] = @ReconcileComment, [ReconcileDate] = @Re"& _ 
                "concileDate WHERE (([ReconcileID] = @Original_ReconcileID) AND ([UserID] = @Orig"& _ 
                "inal_UserID) AND ([BankAccountID] = @Original_BankAccountID) AND ([StatementDate"& _ 
                "] = @Original_StatementDate) AND ([StartBalanceStmt] = @Original_StartBalanceStmt"& _ 
                ") AND ([EndBalanceStmt] = @Original_EndBalanceStmt) AND ([StartBalanceReg] = @Ori"& _ 
                "ginal_StartBalanceReg) AND ([EndBalanceReg] = @Original_EndBalanceReg) AND ([Amou"& _ 
                "ntDeductions] = @Original_AmountDeductions) AND ([AmountAdditions] = @Original_A"& _ 
                "mountAdditions) AND ([DeductionComment] = @Original_DeductionComment) AND ([Addi"& _ 
                "tionComment] = @Original_AdditionComment) AND ([ReconcileComment] = @Original_Re"& _ 
                "concileComment) AND ([ReconcileDate] = @Original_ReconcileDate));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT ReconcileID, U"& _ 
                "serID, BankAccountID, StatementDate, StartBalanceStmt, EndBalanceStmt, StartBalan"& _ 
                "ceReg, EndBalanceReg, AmountDeductions, AmountAdditions, DeductionComment, Addit"& _ 
                "ionComment, ReconcileComment, ReconcileDate FROM Reconciles WHERE (ReconcileID ="& _ 
                " @ReconcileID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StatementDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StatementDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StartBalanceStmt", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StartBalanceStmt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EndBalanceStmt", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EndBalanceStmt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StartBalanceReg", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StartBalanceReg", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EndBalanceReg", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EndBalanceReg", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AmountDeductions", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AmountDeductions", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AmountAdditions", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AmountAdditions", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DeductionComment", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DeductionComment", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AdditionComment", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AdditionComment", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReconcileComment", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReconcileComment", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReconcileDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReconcileDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReconcileID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReconcileID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BankAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_StatementDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StatementDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_StartBalanceStmt", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StartBalanceStmt", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EndBalanceStmt", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EndBalanceStmt", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_StartBalanceReg", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StartBalanceReg", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EndBalanceReg", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EndBalanceReg", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AmountDeductions", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AmountDeductions", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AmountAdditions", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AmountAdditions", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DeductionComment", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DeductionComment", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AdditionComment", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AdditionComment", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReconcileComment", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReconcileComment", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReconcileDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReconcileDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReconcileID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ReconcileID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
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
            Me._commandCollection(0).CommandText = "SELECT ReconcileID, UserID, BankAccountID, StatementDate, StartBalanceStmt, EndBa"& _ 
                "lanceStmt, StartBalanceReg, EndBalanceReg, AmountDeductions, AmountAdditions, De"& _ 
                "ductionComment, AdditionComment, ReconcileComment, ReconcileDate FROM dbo.Reconc"& _ 
                "iles"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsReconciles.ReconcilesDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As dsReconciles.ReconcilesDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsReconciles.ReconcilesDataTable = New dsReconciles.ReconcilesDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsReconciles.ReconcilesDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsReconciles) As Integer
            Return Me.Adapter.Update(dataSet, "Reconciles")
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
        Public Overloads Overridable Function Delete(ByVal Original_ReconcileID As Integer, ByVal Original_UserID As Integer, ByVal Original_BankAccountID As Integer, ByVal Original_StatementDate As Date, ByVal Original_StartBalanceStmt As Integer, ByVal Original_EndBalanceStmt As Integer, ByVal Original_StartBalanceReg As Integer, ByVal Original_EndBalanceReg As Integer, ByVal Original_AmountDeductions As Integer, ByVal Original_AmountAdditions As Integer, ByVal Original_DeductionComment As String, ByVal Original_AdditionComment As String, ByVal Original_ReconcileComment As String, ByVal Original_ReconcileDate As Date) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_ReconcileID,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_UserID,Integer)
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_BankAccountID,Integer)
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_StatementDate,Date)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_StartBalanceStmt,Integer)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_EndBalanceStmt,Integer)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_StartBalanceReg,Integer)
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_EndBalanceReg,Integer)
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_AmountDeductions,Integer)
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_AmountAdditions,Integer)
            If (Original_DeductionComment Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DeductionComment")
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_DeductionComment,String)
            End If
            If (Original_AdditionComment Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_AdditionComment")
            Else
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_AdditionComment,String)
            End If
            If (Original_ReconcileComment Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ReconcileComment")
            Else
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_ReconcileComment,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_ReconcileDate,Date)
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
        Public Overloads Overridable Function Insert(ByVal UserID As Integer, ByVal BankAccountID As Integer, ByVal StatementDate As Date, ByVal StartBalanceStmt As Integer, ByVal EndBalanceStmt As Integer, ByVal StartBalanceReg As Integer, ByVal EndBalanceReg As Integer, ByVal AmountDeductions As Integer, ByVal AmountAdditions As Integer, ByVal DeductionComment As String, ByVal AdditionComment As String, ByVal ReconcileComment As String, ByVal ReconcileDate As Date) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(UserID,Integer)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(BankAccountID,Integer)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(StatementDate,Date)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(StartBalanceStmt,Integer)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(EndBalanceStmt,Integer)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(StartBalanceReg,Integer)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(EndBalanceReg,Integer)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(AmountDeductions,Integer)
            Me.Adapter.InsertCommand.Parameters(8).Value = CType(AmountAdditions,Integer)
            If (DeductionComment Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DeductionComment")
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(DeductionComment,String)
            End If
            If (AdditionComment Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AdditionComment")
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(AdditionComment,String)
            End If
            If (ReconcileComment Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ReconcileComment")
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(ReconcileComment,String)
            End If
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(ReconcileDate,Date)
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
        Public Overloads Overridable Function Update(ByVal UserID As Integer, ByVal BankAccountID As Integer, ByVal StatementDate As Date, ByVal StartBalanceStmt As Integer, ByVal EndBalanceStmt As Integer, ByVal StartBalanceReg As Integer, ByVal EndBalanceReg As Integer, ByVal AmountDeductions As Integer, ByVal AmountAdditions As Integer, ByVal DeductionComment As String, ByVal AdditionComment As String, ByVal ReconcileComment As String, ByVal ReconcileDate As Date, ByVal Original_ReconcileID As Integer, ByVal Original_UserID As Integer, ByVal Original_BankAccountID As Integer, ByVal Original_StatementDate As Date, ByVal Original_StartBalanceStmt As Integer, ByVal Original_EndBalanceStmt As Integer, ByVal Original_StartBalanceReg As Integer, ByVal Original_EndBalanceReg As Integer, ByVal Original_AmountDeductions As Integer, ByVal Original_AmountAdditions As Integer, ByVal Original_DeductionComment As String, ByVal Original_AdditionComment As String, ByVal Original_ReconcileComment As String, ByVal Original_ReconcileDate As Date, ByVal ReconcileID As Integer) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(UserID,Integer)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(BankAccountID,Integer)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(StatementDate,Date)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(StartBalanceStmt,Integer)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(EndBalanceStmt,Integer)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(StartBalanceReg,Integer)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(EndBalanceReg,Integer)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(AmountDeductions,Integer)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(AmountAdditions,Integer)
            If (DeductionComment Is Nothing) Then
                Throw New Global.System.ArgumentNullException("DeductionComment")
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(DeductionComment,String)
            End If
            If (AdditionComment Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AdditionComment")
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(AdditionComment,String)
            End If
            If (ReconcileComment Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ReconcileComment")
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(ReconcileComment,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(ReconcileDate,Date)
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Original_ReconcileID,Integer)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Original_UserID,Integer)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_BankAccountID,Integer)
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_StatementDate,Date)
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Original_StartBalanceStmt,Integer)
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_EndBalanceStmt,Integer)
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_StartBalanceReg,Integer)
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_EndBalanceReg,Integer)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_AmountDeductions,Integer)
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_AmountAdditions,Integer)
            If (Original_DeductionComment Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_DeductionComment")
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Original_DeductionComment,String)
            End If
            If (Original_AdditionComment Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_AdditionComment")
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_AdditionComment,String)
            End If
            If (Original_ReconcileComment Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ReconcileComment")
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Original_ReconcileComment,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_ReconcileDate,Date)
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(ReconcileID,Integer)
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
        Public Overloads Overridable Function Update(ByVal UserID As Integer, ByVal BankAccountID As Integer, ByVal StatementDate As Date, ByVal StartBalanceStmt As Integer, ByVal EndBalanceStmt As Integer, ByVal StartBalanceReg As Integer, ByVal EndBalanceReg As Integer, ByVal AmountDeductions As Integer, ByVal AmountAdditions As Integer, ByVal DeductionComment As String, ByVal AdditionComment As String, ByVal ReconcileComment As String, ByVal ReconcileDate As Date, ByVal Original_ReconcileID As Integer, ByVal Original_UserID As Integer, ByVal Original_BankAccountID As Integer, ByVal Original_StatementDate As Date, ByVal Original_StartBalanceStmt As Integer, ByVal Original_EndBalanceStmt As Integer, ByVal Original_StartBalanceReg As Integer, ByVal Original_EndBalanceReg As Integer, ByVal Original_AmountDeductions As Integer, ByVal Original_AmountAdditions As Integer, ByVal Original_DeductionComment As String, ByVal Original_AdditionComment As String, ByVal Original_ReconcileComment As String, ByVal Original_ReconcileDate As Date) As Integer
            Return Me.Update(UserID, BankAccountID, StatementDate, StartBalanceStmt, EndBalanceStmt, StartBalanceReg, EndBalanceReg, AmountDeductions, AmountAdditions, DeductionComment, AdditionComment, ReconcileComment, ReconcileDate, Original_ReconcileID, Original_UserID, Original_BankAccountID, Original_StatementDate, Original_StartBalanceStmt, Original_EndBalanceStmt, Original_StartBalanceReg, Original_EndBalanceReg, Original_AmountDeductions, Original_AmountAdditions, Original_DeductionComment, Original_AdditionComment, Original_ReconcileComment, Original_ReconcileDate, Original_ReconcileID)
        End Function
    End Class
    
End Namespace
