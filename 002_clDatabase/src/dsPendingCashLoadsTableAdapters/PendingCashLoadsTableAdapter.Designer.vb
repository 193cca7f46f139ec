Namespace dsPendingCashLoadsTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class PendingCashLoadsTableAdapter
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
            tableMapping.DataSetTable = "PendingCashLoads"
            tableMapping.ColumnMappings.Add("PendingCashLoadID", "PendingCashLoadID")
            tableMapping.ColumnMappings.Add("EntityID", "EntityID")
            tableMapping.ColumnMappings.Add("Qty1", "Qty1")
            tableMapping.ColumnMappings.Add("Qty5", "Qty5")
            tableMapping.ColumnMappings.Add("Qty10", "Qty10")
            tableMapping.ColumnMappings.Add("Qty20", "Qty20")
            tableMapping.ColumnMappings.Add("Qty50", "Qty50")
            tableMapping.ColumnMappings.Add("Qty100", "Qty100")
            tableMapping.ColumnMappings.Add("Qty1Cent", "Qty1Cent")
            tableMapping.ColumnMappings.Add("Qty5Cent", "Qty5Cent")
            tableMapping.ColumnMappings.Add("Qty10Cent", "Qty10Cent")
            tableMapping.ColumnMappings.Add("Qty25Cent", "Qty25Cent")
            tableMapping.ColumnMappings.Add("Qty100Cent", "Qty100Cent")
            tableMapping.ColumnMappings.Add("StationID", "StationID")
            tableMapping.ColumnMappings.Add("CashDrawerID", "CashDrawerID")
            tableMapping.ColumnMappings.Add("Qty50Cent", "Qty50Cent")
            tableMapping.ColumnMappings.Add("Qty2", "Qty2")
            tableMapping.ColumnMappings.Add("AddDate", "AddDate")
            tableMapping.ColumnMappings.Add("Processed", "Processed")
            tableMapping.ColumnMappings.Add("ItemGuid", "ItemGuid")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[PendingCashLoads] WHERE (([PendingCashLoadID] = @Original_Pend"& _ 
                "ingCashLoadID) AND ([EntityID] = @Original_EntityID) AND ([Qty1] = @Original_Qty"& _ 
                "1) AND ([Qty5] = @Original_Qty5) AND ([Qty10] = @Original_Qty10) AND ([Qty20] = "& _ 
                "@Original_Qty20) AND ([Qty50] = @Original_Qty50) AND ([Qty100] = @Original_Qty10"& _ 
                "0) AND ([Qty1Cent] = @Original_Qty1Cent) AND ([Qty5Cent] = @Original_Qty5Cent) A"& _ 
                "ND ([Qty10Cent] = @Original_Qty10Cent) AND ([Qty25Cent] = @Original_Qty25Cent) AN"& _ 
                "D ([Qty100Cent] = @Original_Qty100Cent) AND ([StationID] = @Original_StationID) "& _ 
                "AND ([CashDrawerID] = @Original_CashDrawerID) AND ([Qty50Cent] = @Original_Qty50"& _ 
                "Cent) AND ([Qty2] = @Original_Qty2) AND ([AddDate] = @Original_AddDate) AND ([Pr"& _ 
                "ocessed] = @Original_Processed) AND ([ItemGuid] = @Original_ItemGuid))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PendingCashLoadID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PendingCashLoadID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty1", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty1", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty5", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty5", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty10", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty10", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty20", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty20", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty50", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty50", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty100", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty100", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty1Cent", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty1Cent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty5Cent", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty5Cent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty10Cent", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty10Cent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty25Cent", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty25Cent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty100Cent", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty100Cent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_StationID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StationID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CashDrawerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CashDrawerID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty50Cent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty50Cent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AddDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AddDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Processed", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Processed", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ItemGuid", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ItemGuid", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[PendingCashLoads] ([EntityID], [Qty1], [Qty5], [Qty10], [Qty20"& _ 
                "], [Qty50], [Qty100], [Qty1Cent], [Qty5Cent], [Qty10Cent], [Qty25Cent], [Qty100C"& _ 
                "ent], [StationID], [CashDrawerID], [Qty50Cent], [Qty2], [AddDate], [Processed], "& _ 
                "[ItemGuid]) VALUES (@EntityID, @Qty1, @Qty5, @Qty10, @Qty20, @Qty50, @Qty100, @Q"& _ 
                "ty1Cent, @Qty5Cent, @Qty10Cent, @Qty25Cent, @Qty100Cent, @StationID, @CashDrawer"& _ 
                "ID, @Qty50Cent, @Qty2, @AddDate, @Processed, @ItemGuid);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"S"& _ 
                "ELECT PendingCashLoadID, EntityID, Qty1, Qty5, Qty10, Qty20, Qty50, Qty100, Qty1"& _ 
                "Cent, Qty5Cent, Qty10Cent, Qty25Cent, Qty100Cent, StationID, CashDrawerID, Qty50"& _ 
                "Cent, Qty2, AddDate, Processed, ItemGuid FROM PendingCashLoads WHERE (PendingCas"& _ 
                "hLoadID = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty1", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty5", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty5", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty10", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty10", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty20", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty20", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty50", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty50", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty100", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty100", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty1Cent", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty1Cent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty5Cent", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty5Cent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty10Cent", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty10Cent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty25Cent", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty25Cent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty100Cent", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty100Cent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StationID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StationID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CashDrawerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CashDrawerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty50Cent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty50Cent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AddDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AddDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Processed", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Processed", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ItemGuid", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ItemGuid", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[PendingCashLoads] SET [EntityID] = @EntityID, [Qty1] = @Qty1, [Qty5"& _ 
                "] = @Qty5, [Qty10] = @Qty10, [Qty20] = @Qty20, [Qty50] = @Qty50, [Qty100] = @Qty"& _ 
                "100, [Qty1Cent] = @Qty1Cent, [Qty5Cent] = @Qty5Cent, [Qty10Cent] = @Qty10Cent, ["& _ 
                "Qty25Cent] = @Qty25Cent, [Qty100Cent] = @Qty100Cent, [StationID] = @StationID, ["& _ 
                "CashDrawerID] = @CashDrawerID, [Qty50Cent] = @Qty50Cent, [Qty2] = @Qty2, [AddDat"& _ 
                "e] = @AddDate, [Processed] = @Processed, [ItemGuid] = @ItemGuid WHERE (([Pending"& _ 
                "CashLoadID] = @Original_PendingCashLoadID) AND ([EntityID] = @Original_EntityID)"& _ 
                " AND ([Qty1] = @Original_Qty1) AND ([Qty5] = @Original_Qty5) AND ([Qty10] = @Ori"& _ 
                "ginal_Qty10) AND ([Qty20] = @Original_Qty20) AND ([Qty50] = @Original_Qty50) AND"& _ 
                " ([Qty100] = @Original_Qty100) AND ([Qty1Cent] = @Original_Qty1Cent) AND ([Qty5C"& _ 
                "ent] = @Original_Qty5Cent) AND ([Qty10Cent] = @Original_Qty10Cent) AND ([Qty25Ce"& _ 
                "nt] = @Original_Qty25Cent) AND ([Qty100Cent] = @Original_Qty100Cent) AND ([Stati"& _ 
                "onID] = @Original_StationID) AND ([CashDrawerID] = @Original_CashDrawerID) AND (["& _ 
                "Qty50Cent] = @Original_Qty50Cent) AND ([Qty2] = @Original_Qty2) AND ([AddDate] = "& _ 
                "@Original_AddDate) AND ([Processed] = @Original_Processed) AND ([ItemGuid] = @Or"& _ 
                "iginal_ItemGuid));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT PendingCashLoadID, EntityID, Qty1,"& _ 
                " Qty5, Qty10, Qty20, Qty50, Qty100, Qty1Cent, Qty5Cent, Qty10Cent, Qty25Cent, Qt"& _ 
                "y100Cent, StationID, CashDrawerID, Qty50Cent, Qty2, AddDate, Processed, ItemGuid"& _ 
                " FROM PendingCashLoads WHERE (PendingCashLoadID = @PendingCashLoadID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty1", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty5", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty5", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty10", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty10", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty20", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty20", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty50", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty50", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty100", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty100", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty1Cent", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty1Cent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty5Cent", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty5Cent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty10Cent", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty10Cent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty25Cent", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty25Cent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty100Cent", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty100Cent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StationID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StationID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CashDrawerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CashDrawerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty50Cent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty50Cent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AddDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AddDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Processed", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Processed", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ItemGuid", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ItemGuid", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PendingCashLoadID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PendingCashLoadID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EntityID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EntityID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty1", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty1", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty5", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty5", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty10", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty10", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty20", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty20", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty50", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty50", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty100", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty100", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty1Cent", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty1Cent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty5Cent", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty5Cent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty10Cent", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty10Cent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty25Cent", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty25Cent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty100Cent", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty100Cent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_StationID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StationID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CashDrawerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CashDrawerID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty50Cent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty50Cent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AddDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AddDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Processed", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Processed", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ItemGuid", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ItemGuid", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PendingCashLoadID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "PendingCashLoadID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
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
            Me._commandCollection(0).CommandText = "SELECT PendingCashLoadID, EntityID, Qty1, Qty5, Qty10, Qty20, Qty50, Qty100, Qty"& _ 
                "1Cent, Qty5Cent, Qty10Cent, Qty25Cent, Qty100Cent, StationID, CashDrawerID, Qty5"& _ 
                "0Cent, Qty2, AddDate, Processed, ItemGuid FROM dbo.PendingCashLoads"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dsPendingCashLoads.PendingCashLoadsDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As dsPendingCashLoads.PendingCashLoadsDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dsPendingCashLoads.PendingCashLoadsDataTable = New dsPendingCashLoads.PendingCashLoadsDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dsPendingCashLoads.PendingCashLoadsDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dsPendingCashLoads) As Integer
            Return Me.Adapter.Update(dataSet, "PendingCashLoads")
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
        Public Overloads Overridable Function Delete(ByVal Original_PendingCashLoadID As Integer, ByVal Original_EntityID As Integer, ByVal Original_Qty1 As Short, ByVal Original_Qty5 As Short, ByVal Original_Qty10 As Short, ByVal Original_Qty20 As Short, ByVal Original_Qty50 As Short, ByVal Original_Qty100 As Short, ByVal Original_Qty1Cent As Short, ByVal Original_Qty5Cent As Short, ByVal Original_Qty10Cent As Short, ByVal Original_Qty25Cent As Short, ByVal Original_Qty100Cent As Short, ByVal Original_StationID As Integer, ByVal Original_CashDrawerID As Integer, ByVal Original_Qty50Cent As Integer, ByVal Original_Qty2 As Integer, ByVal Original_AddDate As Date, ByVal Original_Processed As Boolean, ByVal Original_ItemGuid As String) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_PendingCashLoadID,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_EntityID,Integer)
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_Qty1,Short)
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_Qty5,Short)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_Qty10,Short)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_Qty20,Short)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_Qty50,Short)
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_Qty100,Short)
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_Qty1Cent,Short)
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_Qty5Cent,Short)
            Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_Qty10Cent,Short)
            Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_Qty25Cent,Short)
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_Qty100Cent,Short)
            Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_StationID,Integer)
            Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_CashDrawerID,Integer)
            Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_Qty50Cent,Integer)
            Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_Qty2,Integer)
            Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_AddDate,Date)
            Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_Processed,Boolean)
            If (Original_ItemGuid Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ItemGuid")
            Else
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_ItemGuid,String)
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
        Public Overloads Overridable Function Insert(ByVal EntityID As Integer, ByVal Qty1 As Short, ByVal Qty5 As Short, ByVal Qty10 As Short, ByVal Qty20 As Short, ByVal Qty50 As Short, ByVal Qty100 As Short, ByVal Qty1Cent As Short, ByVal Qty5Cent As Short, ByVal Qty10Cent As Short, ByVal Qty25Cent As Short, ByVal Qty100Cent As Short, ByVal StationID As Integer, ByVal CashDrawerID As Integer, ByVal Qty50Cent As Integer, ByVal Qty2 As Integer, ByVal AddDate As Date, ByVal Processed As Boolean, ByVal ItemGuid As String) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(EntityID,Integer)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(Qty1,Short)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(Qty5,Short)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(Qty10,Short)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(Qty20,Short)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(Qty50,Short)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(Qty100,Short)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(Qty1Cent,Short)
            Me.Adapter.InsertCommand.Parameters(8).Value = CType(Qty5Cent,Short)
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(Qty10Cent,Short)
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(Qty25Cent,Short)
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(Qty100Cent,Short)
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(StationID,Integer)
            Me.Adapter.InsertCommand.Parameters(13).Value = CType(CashDrawerID,Integer)
            Me.Adapter.InsertCommand.Parameters(14).Value = CType(Qty50Cent,Integer)
            Me.Adapter.InsertCommand.Parameters(15).Value = CType(Qty2,Integer)
            Me.Adapter.InsertCommand.Parameters(16).Value = CType(AddDate,Date)
            Me.Adapter.InsertCommand.Parameters(17).Value = CType(Processed,Boolean)
            If (ItemGuid Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ItemGuid")
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(ItemGuid,String)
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
        Public Overloads Overridable Function Update(ByVal EntityID As Integer, ByVal Qty1 As Short, ByVal Qty5 As Short, ByVal Qty10 As Short, ByVal Qty20 As Short, ByVal Qty50 As Short, ByVal Qty100 As Short, ByVal Qty1Cent As Short, ByVal Qty5Cent As Short, ByVal Qty10Cent As Short, ByVal Qty25Cent As Short, ByVal Qty100Cent As Short, ByVal StationID As Integer, ByVal CashDrawerID As Integer, ByVal Qty50Cent As Integer, ByVal Qty2 As Integer, ByVal AddDate As Date, ByVal Processed As Boolean, ByVal ItemGuid As String, ByVal Original_PendingCashLoadID As Integer, ByVal Original_EntityID As Integer, ByVal Original_Qty1 As Short, ByVal Original_Qty5 As Short, ByVal Original_Qty10 As Short, ByVal Original_Qty20 As Short, ByVal Original_Qty50 As Short, ByVal Original_Qty100 As Short, ByVal Original_Qty1Cent As Short, ByVal Original_Qty5Cent As Short, ByVal Original_Qty10Cent As Short, ByVal Original_Qty25Cent As Short, ByVal Original_Qty100Cent As Short, ByVal Original_StationID As Integer, ByVal Original_CashDrawerID As Integer, ByVal Original_Qty50Cent As Integer, ByVal Original_Qty2 As Integer, ByVal Original_AddDate As Date, ByVal Original_Processed As Boolean, ByVal Original_ItemGuid As String, ByVal PendingCashLoadID As Integer) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(EntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Qty1,Short)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Qty5,Short)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Qty10,Short)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Qty20,Short)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Qty50,Short)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Qty100,Short)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Qty1Cent,Short)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Qty5Cent,Short)
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Qty10Cent,Short)
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Qty25Cent,Short)
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Qty100Cent,Short)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(StationID,Integer)
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(CashDrawerID,Integer)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Qty50Cent,Integer)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Qty2,Integer)
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(AddDate,Date)
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Processed,Boolean)
            If (ItemGuid Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ItemGuid")
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(ItemGuid,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_PendingCashLoadID,Integer)
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_EntityID,Integer)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_Qty1,Short)
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_Qty5,Short)
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Original_Qty10,Short)
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_Qty20,Short)
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Original_Qty50,Short)
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_Qty100,Short)
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Original_Qty1Cent,Short)
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Original_Qty5Cent,Short)
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Original_Qty10Cent,Short)
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_Qty25Cent,Short)
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Original_Qty100Cent,Short)
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Original_StationID,Integer)
            Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Original_CashDrawerID,Integer)
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_Qty50Cent,Integer)
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_Qty2,Integer)
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_AddDate,Date)
            Me.Adapter.UpdateCommand.Parameters(37).Value = CType(Original_Processed,Boolean)
            If (Original_ItemGuid Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ItemGuid")
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Original_ItemGuid,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(39).Value = CType(PendingCashLoadID,Integer)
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
        Public Overloads Overridable Function Update(ByVal EntityID As Integer, ByVal Qty1 As Short, ByVal Qty5 As Short, ByVal Qty10 As Short, ByVal Qty20 As Short, ByVal Qty50 As Short, ByVal Qty100 As Short, ByVal Qty1Cent As Short, ByVal Qty5Cent As Short, ByVal Qty10Cent As Short, ByVal Qty25Cent As Short, ByVal Qty100Cent As Short, ByVal StationID As Integer, ByVal CashDrawerID As Integer, ByVal Qty50Cent As Integer, ByVal Qty2 As Integer, ByVal AddDate As Date, ByVal Processed As Boolean, ByVal ItemGuid As String, ByVal Original_PendingCashLoadID As Integer, ByVal Original_EntityID As Integer, ByVal Original_Qty1 As Short, ByVal Original_Qty5 As Short, ByVal Original_Qty10 As Short, ByVal Original_Qty20 As Short, ByVal Original_Qty50 As Short, ByVal Original_Qty100 As Short, ByVal Original_Qty1Cent As Short, ByVal Original_Qty5Cent As Short, ByVal Original_Qty10Cent As Short, ByVal Original_Qty25Cent As Short, ByVal Original_Qty100Cent As Short, ByVal Original_StationID As Integer, ByVal Original_CashDrawerID As Integer, ByVal Original_Qty50Cent As Integer, ByVal Original_Qty2 As Integer, ByVal Original_AddDate As Date, ByVal Original_Processed As Boolean, ByVal Original_ItemGuid As String) As Integer
            Return Me.Update(EntityID, Qty1, Qty5, Qty10, Qty20, Qty50, Qty100, Qty1Cent, Qty5Cent, Qty10Cent, Qty25Cent, Qty100Cent, StationID, CashDrawerID, Qty50Cent, Qty2, AddDate, Processed, ItemGuid, Original_PendingCashLoadID, Original_EntityID, Original_Qty1, Original_Qty5, Original_Qty10, Original_Qty20, Original_Qty50, Original_Qty100, Original_Qty1Cent, Original_Qty5Cent, Original_Qty10Cent, Original_Qty25Cent, Original_Qty100Cent, Original_StationID, Original_CashDrawerID, Original_Qty50Cent, Original_Qty2, Original_AddDate, Original_Processed, Original_ItemGuid, Original_PendingCashLoadID)
        End Function
    End Class
    
End Namespace
