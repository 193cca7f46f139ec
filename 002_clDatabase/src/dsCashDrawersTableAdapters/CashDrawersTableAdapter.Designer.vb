Namespace dsCashDrawersTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.ComponentModel.ToolboxItem(True), _
     Global.System.ComponentModel.DataObjectAttribute(True), _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner" & _
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"), _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
    Partial Public Class CashDrawersTableAdapter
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Sub New()
            MyBase.New()
            Me.ClearBeforeFill = True
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter()
                End If
                Return Me._adapter
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection()
                End If
                Return Me._connection
            End Get
            Set(ByVal value As Global.System.Data.SqlClient.SqlConnection)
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
                        CType(Me.CommandCollection(i), Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                Return Me._transaction
            End Get
            Set(ByVal value As Global.System.Data.SqlClient.SqlTransaction)
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                If ((Not (Me.Adapter) Is Nothing) _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    Me.Adapter.DeleteCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing) _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    Me.Adapter.InsertCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing) _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    Me.Adapter.UpdateCommand.Transaction = Me._transaction
                End If
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection()
                End If
                Return Me._commandCollection
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set(ByVal value As Boolean)
                Me._clearBeforeFill = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "CashDrawers"
            tableMapping.ColumnMappings.Add("CashDrawerID", "CashDrawerID")
            tableMapping.ColumnMappings.Add("Name", "Name")
            tableMapping.ColumnMappings.Add("LedgerReference", "LedgerReference")
            tableMapping.ColumnMappings.Add("KioskFolder", "KioskFolder")
            tableMapping.ColumnMappings.Add("KioskLastTransaction", "KioskLastTransaction")
            tableMapping.ColumnMappings.Add("IsKiosk", "IsKiosk")
            tableMapping.ColumnMappings.Add("BankingFee", "BankingFee")
            tableMapping.ColumnMappings.Add("BankingFeeFundID", "BankingFeeFundID")
            tableMapping.ColumnMappings.Add("PettyCashDrawer", "PettyCashDrawer")
            tableMapping.ColumnMappings.Add("BankAccountID", "BankAccountID")
            tableMapping.ColumnMappings.Add("KioskCode", "KioskCode")
            tableMapping.ColumnMappings.Add("IsActive", "IsActive")
            tableMapping.ColumnMappings.Add("LastUncountedReceiptPrint", "LastUncountedReceiptPrint")
            tableMapping.ColumnMappings.Add("AllowedUserID", "AllowedUserID")
            tableMapping.ColumnMappings.Add("BookingKioskStatus", "BookingKioskStatus")
            tableMapping.ColumnMappings.Add("MinAmtForBankingFee", "MinAmtForBankingFee")
            tableMapping.ColumnMappings.Add("SecondBankingFee", "SecondBankingFee")
            tableMapping.ColumnMappings.Add("SecondBankingFeeFundID", "SecondBankingFeeFundID")
            tableMapping.ColumnMappings.Add("BondFee", "BondFee")
            tableMapping.ColumnMappings.Add("BondFeeFundID", "BondFeeFundID")
            tableMapping.ColumnMappings.Add("BondFeeEnabled", "BondFeeEnabled")
            tableMapping.ColumnMappings.Add("AltFeesFeeEnabled", "AltFeesFeeEnabled")
            tableMapping.ColumnMappings.Add("AltFeesFee", "AltFeesFee")
            tableMapping.ColumnMappings.Add("FeesFeeFundID", "FeesFeeFundID")
            tableMapping.ColumnMappings.Add("HideChargeFee", "HideChargeFee")
            tableMapping.ColumnMappings.Add("MaxFillCount", "MaxFillCount")
            tableMapping.ColumnMappings.Add("AlertPercent", "AlertPercent")
            tableMapping.ColumnMappings.Add("FillPercent", "FillPercent")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[CashDrawers] WHERE (([CashDrawerID] = @Original_CashDrawerID) " & _
                "AND ([Name] = @Original_Name) AND ([LedgerReference] = @Original_LedgerReference) " & _
                "AND ([KioskFolder] = @Original_KioskFolder) AND ([KioskLastTransaction] = @Origi" & _
                "nal_KioskLastTransaction) AND ([IsKiosk] = @Original_IsKiosk) AND ([BankingFee] " & _
                "= @Original_BankingFee) AND ([BankingFeeFundID] = @Original_BankingFeeFundID) AN" & _
                "D ([PettyCashDrawer] = @Original_PettyCashDrawer) AND ([BankAccountID] = @Origin" & _
                "al_BankAccountID) AND ([KioskCode] = @Original_KioskCode) AND ([IsActive] = @Ori" & _
                "ginal_IsActive) AND ([LastUncountedReceiptPrint] = @Original_LastUncountedReceip" & _
                "tPrint) AND ([AllowedUserID] = @Original_AllowedUserID) AND ([BookingKioskStatus" & _
                "] = @Original_BookingKioskStatus) AND ([MinAmtForBankingFee] = @Original_MinAmtF" & _
                "orBankingFee) AND ([SecondBankingFee] = @Original_SecondBankingFee) AND ([Second" & _
                "BankingFeeFundID] = @Original_SecondBankingFeeFundID) AND ([BondFee] = @Original" & _
                "_BondFee) AND ([BondFeeFundID] = @Original_BondFeeFundID) AND ([BondFeeEnabled] " & _
                "= @Original_BondFeeEnabled) AND ([AltFeesFeeEnabled] = @Original_AltFeesFeeEnabl" & _
                "ed) AND ([AltFeesFee] = @Original_AltFeesFee) AND ([FeesFeeFundID] = @Original_F" & _
                "eesFeeFundID) AND ([HideChargeFee] = @Original_HideChargeFee) AND ((@IsNull_MaxF" & _
                "illCount = 1 AND [MaxFillCount] IS NULL) OR ([MaxFillCount] = @Original_MaxFillC" & _
                "ount)) AND ((@IsNull_AlertPercent = 1 AND [AlertPercent] IS NULL) OR ([AlertPerc" & _
                "ent] = @Original_AlertPercent)) AND ((@IsNull_FillPercent = 1 AND [FillPercent] " & _
                "IS NULL) OR ([FillPercent] = @Original_FillPercent)))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CashDrawerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CashDrawerID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Name", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LedgerReference", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LedgerReference", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KioskFolder", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KioskFolder", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KioskLastTransaction", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KioskLastTransaction", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsKiosk", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsKiosk", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BankingFee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankingFee", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BankingFeeFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankingFeeFundID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PettyCashDrawer", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PettyCashDrawer", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BankAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KioskCode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KioskCode", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LastUncountedReceiptPrint", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastUncountedReceiptPrint", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AllowedUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AllowedUserID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BookingKioskStatus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BookingKioskStatus", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MinAmtForBankingFee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinAmtForBankingFee", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SecondBankingFee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SecondBankingFee", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SecondBankingFeeFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SecondBankingFeeFundID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BondFee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BondFee", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BondFeeFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BondFeeFundID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BondFeeEnabled", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BondFeeEnabled", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AltFeesFeeEnabled", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AltFeesFeeEnabled", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AltFeesFee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AltFeesFee", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FeesFeeFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FeesFeeFundID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HideChargeFee", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HideChargeFee", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MaxFillCount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaxFillCount", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MaxFillCount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaxFillCount", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AlertPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AlertPercent", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AlertPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AlertPercent", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_FillPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FillPercent", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FillPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FillPercent", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[CashDrawers] ([Name], [LedgerReference], [KioskFolder], [Kiosk" & _
                "LastTransaction], [IsKiosk], [BankingFee], [BankingFeeFundID], [PettyCashDrawer]" & _
                ", [BankAccountID], [KioskCode], [IsActive], [LastUncountedReceiptPrint], [Allowe" & _
                "dUserID], [BookingKioskStatus], [MinAmtForBankingFee], [SecondBankingFee], [Seco" & _
                "ndBankingFeeFundID], [BondFee], [BondFeeFundID], [BondFeeEnabled], [AltFeesFeeEn" & _
                "abled], [AltFeesFee], [FeesFeeFundID], [HideChargeFee], [MaxFillCount], [AlertPe" & _
                "rcent], [FillPercent]) VALUES (@Name, @LedgerReference, @KioskFolder, @KioskLast" & _
                "Transaction, @IsKiosk, @BankingFee, @BankingFeeFundID, @PettyCashDrawer, @BankAc" & _
                "countID, @KioskCode, @IsActive, @LastUncountedReceiptPrint, @AllowedUserID, @Boo" & _
                "kingKioskStatus, @MinAmtForBankingFee, @SecondBankingFee, @SecondBankingFeeFundI" & _
                "D, @BondFee, @BondFeeFundID, @BondFeeEnabled, @AltFeesFeeEnabled, @AltFeesFee, @" & _
                "FeesFeeFundID, @HideChargeFee, @MaxFillCount, @AlertPercent, @FillPercent);" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SELECT CashDrawerID," & _
                " Name, LedgerReference, KioskFolder, KioskLastTransaction, IsKiosk, BankingFee, " & _
                "BankingFeeFundID, PettyCashDrawer, BankAccountID, KioskCode, IsActive, LastUncoun" & _
                "tedReceiptPrint, AllowedUserID, BookingKioskStatus, MinAmtForBankingFee, SecondB" & _
                "ankingFee, SecondBankingFeeFundID, BondFee, BondFeeFundID, BondFeeEnabled, AltFe" & _
                "esFeeEnabled, AltFeesFee, FeesFeeFundID, HideChargeFee, MaxFillCount, AlertPerce" & _
                "nt, FillPercent FROM CashDrawers WHERE (CashDrawerID = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LedgerReference", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LedgerReference", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KioskFolder", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KioskFolder", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KioskLastTransaction", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KioskLastTransaction", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsKiosk", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsKiosk", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankingFee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankingFee", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankingFeeFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankingFeeFundID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PettyCashDrawer", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PettyCashDrawer", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KioskCode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KioskCode", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LastUncountedReceiptPrint", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastUncountedReceiptPrint", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AllowedUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AllowedUserID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BookingKioskStatus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BookingKioskStatus", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinAmtForBankingFee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinAmtForBankingFee", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SecondBankingFee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SecondBankingFee", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SecondBankingFeeFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SecondBankingFeeFundID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BondFee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BondFee", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BondFeeFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BondFeeFundID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BondFeeEnabled", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BondFeeEnabled", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AltFeesFeeEnabled", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AltFeesFeeEnabled", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AltFeesFee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AltFeesFee", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FeesFeeFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FeesFeeFundID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HideChargeFee", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HideChargeFee", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MaxFillCount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaxFillCount", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AlertPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AlertPercent", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FillPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FillPercent", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[CashDrawers] SET [Name] = @Name, [LedgerReference] = @LedgerRefere" & _
                "nce, [KioskFolder] = @KioskFolder, [KioskLastTransaction] = @KioskLastTransactio" & _
                "n, [IsKiosk] = @IsKiosk, [BankingFee] = @BankingFee, [BankingFeeFundID] = @Banki" & _
                "ngFeeFundID, [PettyCashDrawer] = @PettyCashDrawer, [BankAccountID] = @BankAccoun" & _
                "tID, [KioskCode] = @KioskCode, [IsActive] = @IsActive, [LastUncountedReceiptPrin" & _
                "t] = @LastUncountedReceiptPrint, [AllowedUserID] = @AllowedUserID, [BookingKiosk" & _
                "Status] = @BookingKioskStatus, [MinAmtForBankingFee] = @MinAmtForBankingFee, [Se" & _
                "condBankingFee] = @SecondBankingFee, [SecondBankingFeeFundID] = @SecondBankingFe" & _
                "eFundID, [BondFee] = @BondFee, [BondFeeFundID] = @BondFeeFundID, [BondFeeEnabled" & _
                "] = @BondFeeEnabled, [AltFeesFeeEnabled] = @AltFeesFeeEnabled, [AltFeesFee] = @A" & _
                "ltFeesFee, [FeesFeeFundID] = @FeesFeeFundID, [HideChargeFee] = @HideChargeFee, [" & _
                "MaxFillCount] = @MaxFillCount, [AlertPercent] = @AlertPercent, [FillPercent] = @" & _
                "FillPercent WHERE (([CashDrawerID] = @Original_CashDrawerID) AND ([Name] = @Orig" & _
                "inal_Name) AND ([LedgerReference] = @Original_LedgerReference) AND ([KioskFolder" & _
                "] = @Original_KioskFolder) AND ([KioskLastTransaction] = @Original_KioskLastTran" & _
                "saction) AND ([IsKiosk] = @Original_IsKiosk) AND ([BankingFee] = @Original_Banki" & _
                "ngFee) AND ([BankingFeeFundID] = @Original_BankingFeeFundID) AND ([PettyCashDraw" & _
                "er] = @Original_PettyCashDrawer) AND ([BankAccountID] = @Original_BankAccountID)" & _
                " AND ([KioskCode] = @Original_KioskCode) AND ([IsActive] = @Original_IsActive) A" & _
                "ND ([LastUncountedReceiptPrint] = @Original_LastUncountedReceiptPrint) AND ([All" & _
                "owedUserID] = @Original_AllowedUserID) AND ([BookingKioskStatus] = @Original_Boo" & _
                "kingKioskStatus) AND ([MinAmtForBankingFee] = @Original_MinAmtForBankingFee) AND" & _
                " ([SecondBankingFee] = @Original_SecondBankingFee) AND ([SecondBankingFeeFundID]" & _
                " = @Original_SecondBankingFeeFundID) AND ([BondFee] = @Original_BondFee) AND ([B" & _
                "ondFeeFundID] = @Original_BondFeeFundID) AND ([BondFeeEnabled] = @Original_BondF" & _
                "eeEnabled) AND ([AltFeesFeeEnabled] = @Original_AltFeesFeeEnabled) AND ([AltFees" & _
                "Fee] = @Original_AltFeesFee) AND ([FeesFeeFundID] = @Original_FeesFeeFundID) AND" & _
                " ([HideChargeFee] = @Original_HideChargeFee) AND ((@IsNull_MaxFillCount = 1 AND " & _
                "[MaxFillCount] IS NULL) OR ([MaxFillCount] = @Original_MaxFillCount)) AND ((@IsN" & _
                "ull_AlertPercent = 1 AND [AlertPercent] IS NULL) OR ([AlertPercent] = @Original_" & _
                "AlertPercent)) AND ((@IsNull_FillPercent = 1 AND [FillPercent] IS NULL) OR ([Fil" & _
                "lPercent] = @Original_FillPercent)));" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SELECT CashDrawerID, Name, LedgerRe" & _
                "ference, KioskFolder, KioskLastTransaction, IsKiosk, BankingFee, BankingFeeFundI" & _
                "D, PettyCashDrawer, BankAccountID, KioskCode, IsActive, LastUncountedReceiptPrin" & _
                "t, AllowedUserID, BookingKioskStatus, MinAmtForBankingFee, SecondBankingFee, Sec" & _
                "ondBankingFeeFundID, BondFee, BondFeeFundID, BondFeeEnabled, AltFeesFeeEnabled, " & _
                "AltFeesFee, FeesFeeFundID, HideChargeFee, MaxFillCount, AlertPercent, FillPercen" & _
                "t FROM CashDrawers WHERE (CashDrawerID = @CashDrawerID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LedgerReference", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LedgerReference", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KioskFolder", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KioskFolder", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KioskLastTransaction", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KioskLastTransaction", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsKiosk", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsKiosk", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankingFee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankingFee", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankingFeeFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankingFeeFundID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PettyCashDrawer", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PettyCashDrawer", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KioskCode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KioskCode", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LastUncountedReceiptPrint", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastUncountedReceiptPrint", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AllowedUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AllowedUserID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BookingKioskStatus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BookingKioskStatus", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinAmtForBankingFee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinAmtForBankingFee", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SecondBankingFee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SecondBankingFee", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SecondBankingFeeFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SecondBankingFeeFundID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BondFee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BondFee", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BondFeeFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BondFeeFundID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BondFeeEnabled", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BondFeeEnabled", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AltFeesFeeEnabled", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AltFeesFeeEnabled", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AltFeesFee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AltFeesFee", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FeesFeeFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FeesFeeFundID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HideChargeFee", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HideChargeFee", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MaxFillCount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaxFillCount", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AlertPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AlertPercent", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FillPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FillPercent", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CashDrawerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CashDrawerID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Name", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LedgerReference", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LedgerReference", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KioskFolder", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KioskFolder", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KioskLastTransaction", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KioskLastTransaction", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsKiosk", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsKiosk", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BankingFee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankingFee", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BankingFeeFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankingFeeFundID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PettyCashDrawer", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PettyCashDrawer", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BankAccountID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankAccountID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KioskCode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KioskCode", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsActive", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsActive", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LastUncountedReceiptPrint", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastUncountedReceiptPrint", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AllowedUserID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AllowedUserID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BookingKioskStatus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BookingKioskStatus", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MinAmtForBankingFee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinAmtForBankingFee", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SecondBankingFee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SecondBankingFee", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SecondBankingFeeFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SecondBankingFeeFundID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BondFee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BondFee", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BondFeeFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BondFeeFundID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BondFeeEnabled", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BondFeeEnabled", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AltFeesFeeEnabled", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AltFeesFeeEnabled", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AltFeesFee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AltFeesFee", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FeesFeeFundID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FeesFeeFundID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HideChargeFee", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HideChargeFee", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MaxFillCount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaxFillCount", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MaxFillCount", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaxFillCount", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AlertPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AlertPercent", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AlertPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AlertPercent", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_FillPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FillPercent", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FillPercent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FillPercent", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CashDrawerID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CashDrawerID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.Settings.PelnoLioDB5073ConnectionString
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT CashDrawerID, Name, LedgerReference, KioskFolder, KioskLastTransaction, Is" & _
                "Kiosk, BankingFee, BankingFeeFundID, PettyCashDrawer, BankAccountID, KioskCode, " & _
                "IsActive, LastUncountedReceiptPrint, AllowedUserID, BookingKioskStatus, MinAmtFo" & _
                "rBankingFee, SecondBankingFee, SecondBankingFeeFundID, BondFee, BondFeeFundID, B" & _
                "ondFeeEnabled, AltFeesFeeEnabled, AltFeesFee, FeesFeeFundID, HideChargeFee, MaxF" & _
                "illCount, AlertPercent, FillPercent FROM dbo.CashDrawers"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, True)> _
        Public Overloads Overridable Function Fill(ByVal dataTable As clDatabase.dsCashDrawers.CashDrawersDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], True)> _
        Public Overloads Overridable Function GetData() As clDatabase.dsCashDrawers.CashDrawersDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As clDatabase.dsCashDrawers.CashDrawersDataTable = New clDatabase.dsCashDrawers.CashDrawersDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overloads Overridable Function Update(ByVal dataTable As clDatabase.dsCashDrawers.CashDrawersDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overloads Overridable Function Update(ByVal dataSet As clDatabase.dsCashDrawers) As Integer
            Return Me.Adapter.Update(dataSet, "CashDrawers")
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, True)> _
        Public Overloads Overridable Function Delete(ByVal Original_CashDrawerID As Integer, ByVal Original_Name As String, ByVal Original_LedgerReference As Integer, ByVal Original_KioskFolder As String, ByVal Original_KioskLastTransaction As Integer, ByVal Original_IsKiosk As Boolean, ByVal Original_BankingFee As Integer, ByVal Original_BankingFeeFundID As Integer, ByVal Original_PettyCashDrawer As Boolean, ByVal Original_BankAccountID As Integer, ByVal Original_KioskCode As String, ByVal Original_IsActive As Boolean, ByVal Original_LastUncountedReceiptPrint As Date, ByVal Original_AllowedUserID As Integer, ByVal Original_BookingKioskStatus As Integer, ByVal Original_MinAmtForBankingFee As Integer, ByVal Original_SecondBankingFee As Integer, ByVal Original_SecondBankingFeeFundID As Integer, ByVal Original_BondFee As Integer, ByVal Original_BondFeeFundID As Integer, ByVal Original_BondFeeEnabled As Boolean, ByVal Original_AltFeesFeeEnabled As Boolean, ByVal Original_AltFeesFee As Integer, ByVal Original_FeesFeeFundID As Integer, ByVal Original_HideChargeFee As Boolean, ByVal Original_MaxFillCount As Global.System.Nullable(Of Integer), ByVal Original_AlertPercent As Global.System.Nullable(Of Integer), ByVal Original_FillPercent As Global.System.Nullable(Of Integer)) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_CashDrawerID, Integer)
            If (Original_Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Name")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_Name, String)
            End If
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_LedgerReference, Integer)
            If (Original_KioskFolder Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_KioskFolder")
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_KioskFolder, String)
            End If
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_KioskLastTransaction, Integer)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_IsKiosk, Boolean)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_BankingFee, Integer)
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_BankingFeeFundID, Integer)
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_PettyCashDrawer, Boolean)
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_BankAccountID, Integer)
            If (Original_KioskCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_KioskCode")
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_KioskCode, String)
            End If
            Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_IsActive, Boolean)
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_LastUncountedReceiptPrint, Date)
            Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_AllowedUserID, Integer)
            Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_BookingKioskStatus, Integer)
            Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_MinAmtForBankingFee, Integer)
            Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_SecondBankingFee, Integer)
            Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_SecondBankingFeeFundID, Integer)
            Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_BondFee, Integer)
            Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_BondFeeFundID, Integer)
            Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_BondFeeEnabled, Boolean)
            Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_AltFeesFeeEnabled, Boolean)
            Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_AltFeesFee, Integer)
            Me.Adapter.DeleteCommand.Parameters(23).Value = CType(Original_FeesFeeFundID, Integer)
            Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_HideChargeFee, Boolean)
            If (Original_MaxFillCount.HasValue = True) Then
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(0, Object)
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(Original_MaxFillCount.Value, Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(1, Object)
                Me.Adapter.DeleteCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (Original_AlertPercent.HasValue = True) Then
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(0, Object)
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(Original_AlertPercent.Value, Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(1, Object)
                Me.Adapter.DeleteCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (Original_FillPercent.HasValue = True) Then
                Me.Adapter.DeleteCommand.Parameters(29).Value = CType(0, Object)
                Me.Adapter.DeleteCommand.Parameters(30).Value = CType(Original_FillPercent.Value, Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(29).Value = CType(1, Object)
                Me.Adapter.DeleteCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open()
            End If
            Try
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close()
                End If
            End Try
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, True)> _
        Public Overloads Overridable Function Insert(ByVal Name As String, ByVal LedgerReference As Integer, ByVal KioskFolder As String, ByVal KioskLastTransaction As Integer, ByVal IsKiosk As Boolean, ByVal BankingFee As Integer, ByVal BankingFeeFundID As Integer, ByVal PettyCashDrawer As Boolean, ByVal BankAccountID As Integer, ByVal KioskCode As String, ByVal IsActive As Boolean, ByVal LastUncountedReceiptPrint As Date, ByVal AllowedUserID As Integer, ByVal BookingKioskStatus As Integer, ByVal MinAmtForBankingFee As Integer, ByVal SecondBankingFee As Integer, ByVal SecondBankingFeeFundID As Integer, ByVal BondFee As Integer, ByVal BondFeeFundID As Integer, ByVal BondFeeEnabled As Boolean, ByVal AltFeesFeeEnabled As Boolean, ByVal AltFeesFee As Integer, ByVal FeesFeeFundID As Integer, ByVal HideChargeFee As Boolean, ByVal MaxFillCount As Global.System.Nullable(Of Integer), ByVal AlertPercent As Global.System.Nullable(Of Integer), ByVal FillPercent As Global.System.Nullable(Of Integer)) As Integer
            If (Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Name")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(Name, String)
            End If
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(LedgerReference, Integer)
            If (KioskFolder Is Nothing) Then
                Throw New Global.System.ArgumentNullException("KioskFolder")
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(KioskFolder, String)
            End If
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(KioskLastTransaction, Integer)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(IsKiosk, Boolean)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(BankingFee, Integer)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(BankingFeeFundID, Integer)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(PettyCashDrawer, Boolean)
            Me.Adapter.InsertCommand.Parameters(8).Value = CType(BankAccountID, Integer)
            If (KioskCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("KioskCode")
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(KioskCode, String)
            End If
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(IsActive, Boolean)
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(LastUncountedReceiptPrint, Date)
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(AllowedUserID, Integer)
            Me.Adapter.InsertCommand.Parameters(13).Value = CType(BookingKioskStatus, Integer)
            Me.Adapter.InsertCommand.Parameters(14).Value = CType(MinAmtForBankingFee, Integer)
            Me.Adapter.InsertCommand.Parameters(15).Value = CType(SecondBankingFee, Integer)
            Me.Adapter.InsertCommand.Parameters(16).Value = CType(SecondBankingFeeFundID, Integer)
            Me.Adapter.InsertCommand.Parameters(17).Value = CType(BondFee, Integer)
            Me.Adapter.InsertCommand.Parameters(18).Value = CType(BondFeeFundID, Integer)
            Me.Adapter.InsertCommand.Parameters(19).Value = CType(BondFeeEnabled, Boolean)
            Me.Adapter.InsertCommand.Parameters(20).Value = CType(AltFeesFeeEnabled, Boolean)
            Me.Adapter.InsertCommand.Parameters(21).Value = CType(AltFeesFee, Integer)
            Me.Adapter.InsertCommand.Parameters(22).Value = CType(FeesFeeFundID, Integer)
            Me.Adapter.InsertCommand.Parameters(23).Value = CType(HideChargeFee, Boolean)
            If (MaxFillCount.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(MaxFillCount.Value, Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (AlertPercent.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(AlertPercent.Value, Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (FillPercent.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(FillPercent.Value, Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open()
            End If
            Try
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close()
                End If
            End Try
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, True)> _
        Public Overloads Overridable Function Update(ByVal Name As String, ByVal LedgerReference As Integer, ByVal KioskFolder As String, ByVal KioskLastTransaction As Integer, ByVal IsKiosk As Boolean, ByVal BankingFee As Integer, ByVal BankingFeeFundID As Integer, ByVal PettyCashDrawer As Boolean, ByVal BankAccountID As Integer, ByVal KioskCode As String, ByVal IsActive As Boolean, ByVal LastUncountedReceiptPrint As Date, ByVal AllowedUserID As Integer, ByVal BookingKioskStatus As Integer, ByVal MinAmtForBankingFee As Integer, ByVal SecondBankingFee As Integer, ByVal SecondBankingFeeFundID As Integer, ByVal BondFee As Integer, ByVal BondFeeFundID As Integer, ByVal BondFeeEnabled As Boolean, ByVal AltFeesFeeEnabled As Boolean, ByVal AltFeesFee As Integer, ByVal FeesFeeFundID As Integer, ByVal HideChargeFee As Boolean, ByVal MaxFillCount As Global.System.Nullable(Of Integer), ByVal AlertPercent As Global.System.Nullable(Of Integer), ByVal FillPercent As Global.System.Nullable(Of Integer), ByVal Original_CashDrawerID As Integer, ByVal Original_Name As String, ByVal Original_LedgerReference As Integer, ByVal Original_KioskFolder As String, ByVal Original_KioskLastTransaction As Integer, ByVal Original_IsKiosk As Boolean, ByVal Original_BankingFee As Integer, ByVal Original_BankingFeeFundID As Integer, ByVal Original_PettyCashDrawer As Boolean, ByVal Original_BankAccountID As Integer, ByVal Original_KioskCode As String, ByVal Original_IsActive As Boolean, ByVal Original_LastUncountedReceiptPrint As Date, ByVal Original_AllowedUserID As Integer, ByVal Original_BookingKioskStatus As Integer, ByVal Original_MinAmtForBankingFee As Integer, ByVal Original_SecondBankingFee As Integer, ByVal Original_SecondBankingFeeFundID As Integer, ByVal Original_BondFee As Integer, ByVal Original_BondFeeFundID As Integer, ByVal Original_BondFeeEnabled As Boolean, ByVal Original_AltFeesFeeEnabled As Boolean, ByVal Original_AltFeesFee As Integer, ByVal Original_FeesFeeFundID As Integer, ByVal Original_HideChargeFee As Boolean, ByVal Original_MaxFillCount As Global.System.Nullable(Of Integer), ByVal Original_AlertPercent As Global.System.Nullable(Of Integer), ByVal Original_FillPercent As Global.System.Nullable(Of Integer), ByVal CashDrawerID As Integer) As Integer
            If (Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Name")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Name, String)
            End If
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(LedgerReference, Integer)
            If (KioskFolder Is Nothing) Then
                Throw New Global.System.ArgumentNullException("KioskFolder")
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(KioskFolder, String)
            End If
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(KioskLastTransaction, Integer)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(IsKiosk, Boolean)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(BankingFee, Integer)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(BankingFeeFundID, Integer)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(PettyCashDrawer, Boolean)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(BankAccountID, Integer)
            If (KioskCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("KioskCode")
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(KioskCode, String)
            End If
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(IsActive, Boolean)
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(LastUncountedReceiptPrint, Date)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(AllowedUserID, Integer)
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(BookingKioskStatus, Integer)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(MinAmtForBankingFee, Integer)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(SecondBankingFee, Integer)
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(SecondBankingFeeFundID, Integer)
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(BondFee, Integer)
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(BondFeeFundID, Integer)
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(BondFeeEnabled, Boolean)
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(AltFeesFeeEnabled, Boolean)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(AltFeesFee, Integer)
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(FeesFeeFundID, Integer)
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(HideChargeFee, Boolean)
            If (MaxFillCount.HasValue = True) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(MaxFillCount.Value, Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (AlertPercent.HasValue = True) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(AlertPercent.Value, Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (FillPercent.HasValue = True) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(FillPercent.Value, Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Original_CashDrawerID, Integer)
            If (Original_Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Name")
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Original_Name, String)
            End If
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Original_LedgerReference, Integer)
            If (Original_KioskFolder Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_KioskFolder")
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_KioskFolder, String)
            End If
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Original_KioskLastTransaction, Integer)
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Original_IsKiosk, Boolean)
            Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Original_BankingFee, Integer)
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_BankingFeeFundID, Integer)
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_PettyCashDrawer, Boolean)
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_BankAccountID, Integer)
            If (Original_KioskCode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_KioskCode")
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(Original_KioskCode, String)
            End If
            Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Original_IsActive, Boolean)
            Me.Adapter.UpdateCommand.Parameters(39).Value = CType(Original_LastUncountedReceiptPrint, Date)
            Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Original_AllowedUserID, Integer)
            Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Original_BookingKioskStatus, Integer)
            Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Original_MinAmtForBankingFee, Integer)
            Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Original_SecondBankingFee, Integer)
            Me.Adapter.UpdateCommand.Parameters(44).Value = CType(Original_SecondBankingFeeFundID, Integer)
            Me.Adapter.UpdateCommand.Parameters(45).Value = CType(Original_BondFee, Integer)
            Me.Adapter.UpdateCommand.Parameters(46).Value = CType(Original_BondFeeFundID, Integer)
            Me.Adapter.UpdateCommand.Parameters(47).Value = CType(Original_BondFeeEnabled, Boolean)
            Me.Adapter.UpdateCommand.Parameters(48).Value = CType(Original_AltFeesFeeEnabled, Boolean)
            Me.Adapter.UpdateCommand.Parameters(49).Value = CType(Original_AltFeesFee, Integer)
            Me.Adapter.UpdateCommand.Parameters(50).Value = CType(Original_FeesFeeFundID, Integer)
            Me.Adapter.UpdateCommand.Parameters(51).Value = CType(Original_HideChargeFee, Boolean)
            If (Original_MaxFillCount.HasValue = True) Then
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(0, Object)
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(Original_MaxFillCount.Value, Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(1, Object)
                Me.Adapter.UpdateCommand.Parameters(53).Value = Global.System.DBNull.Value
            End If
            If (Original_AlertPercent.HasValue = True) Then
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(0, Object)
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(Original_AlertPercent.Value, Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(1, Object)
                Me.Adapter.UpdateCommand.Parameters(55).Value = Global.System.DBNull.Value
            End If
            If (Original_FillPercent.HasValue = True) Then
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(0, Object)
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(Original_FillPercent.Value, Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(1, Object)
                Me.Adapter.UpdateCommand.Parameters(57).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(58).Value = CType(CashDrawerID, Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open()
            End If
            Try
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close()
                End If
            End Try
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, True)> _
        Public Overloads Overridable Function Update(ByVal Name As String, ByVal LedgerReference As Integer, ByVal KioskFolder As String, ByVal KioskLastTransaction As Integer, ByVal IsKiosk As Boolean, ByVal BankingFee As Integer, ByVal BankingFeeFundID As Integer, ByVal PettyCashDrawer As Boolean, ByVal BankAccountID As Integer, ByVal KioskCode As String, ByVal IsActive As Boolean, ByVal LastUncountedReceiptPrint As Date, ByVal AllowedUserID As Integer, ByVal BookingKioskStatus As Integer, ByVal MinAmtForBankingFee As Integer, ByVal SecondBankingFee As Integer, ByVal SecondBankingFeeFundID As Integer, ByVal BondFee As Integer, ByVal BondFeeFundID As Integer, ByVal BondFeeEnabled As Boolean, ByVal AltFeesFeeEnabled As Boolean, ByVal AltFeesFee As Integer, ByVal FeesFeeFundID As Integer, ByVal HideChargeFee As Boolean, ByVal MaxFillCount As Global.System.Nullable(Of Integer), ByVal AlertPercent As Global.System.Nullable(Of Integer), ByVal FillPercent As Global.System.Nullable(Of Integer), ByVal Original_CashDrawerID As Integer, ByVal Original_Name As String, ByVal Original_LedgerReference As Integer, ByVal Original_KioskFolder As String, ByVal Original_KioskLastTransaction As Integer, ByVal Original_IsKiosk As Boolean, ByVal Original_BankingFee As Integer, ByVal Original_BankingFeeFundID As Integer, ByVal Original_PettyCashDrawer As Boolean, ByVal Original_BankAccountID As Integer, ByVal Original_KioskCode As String, ByVal Original_IsActive As Boolean, ByVal Original_LastUncountedReceiptPrint As Date, ByVal Original_AllowedUserID As Integer, ByVal Original_BookingKioskStatus As Integer, ByVal Original_MinAmtForBankingFee As Integer, ByVal Original_SecondBankingFee As Integer, ByVal Original_SecondBankingFeeFundID As Integer, ByVal Original_BondFee As Integer, ByVal Original_BondFeeFundID As Integer, ByVal Original_BondFeeEnabled As Boolean, ByVal Original_AltFeesFeeEnabled As Boolean, ByVal Original_AltFeesFee As Integer, ByVal Original_FeesFeeFundID As Integer, ByVal Original_HideChargeFee As Boolean, ByVal Original_MaxFillCount As Global.System.Nullable(Of Integer), ByVal Original_AlertPercent As Global.System.Nullable(Of Integer), ByVal Original_FillPercent As Global.System.Nullable(Of Integer)) As Integer
            Return Me.Update(Name, LedgerReference, KioskFolder, KioskLastTransaction, IsKiosk, BankingFee, BankingFeeFundID, PettyCashDrawer, BankAccountID, KioskCode, IsActive, LastUncountedReceiptPrint, AllowedUserID, BookingKioskStatus, MinAmtForBankingFee, SecondBankingFee, SecondBankingFeeFundID, BondFee, BondFeeFundID, BondFeeEnabled, AltFeesFeeEnabled, AltFeesFee, FeesFeeFundID, HideChargeFee, MaxFillCount, AlertPercent, FillPercent, Original_CashDrawerID, Original_Name, Original_LedgerReference, Original_KioskFolder, Original_KioskLastTransaction, Original_IsKiosk, Original_BankingFee, Original_BankingFeeFundID, Original_PettyCashDrawer, Original_BankAccountID, Original_KioskCode, Original_IsActive, Original_LastUncountedReceiptPrint, Original_AllowedUserID, Original_BookingKioskStatus, Original_MinAmtForBankingFee, Original_SecondBankingFee, Original_SecondBankingFeeFundID, Original_BondFee, Original_BondFeeFundID, Original_BondFeeEnabled, Original_AltFeesFeeEnabled, Original_AltFeesFee, Original_FeesFeeFundID, Original_HideChargeFee, Original_MaxFillCount, Original_AlertPercent, Original_FillPercent, Original_CashDrawerID)
        End Function
    End Class

End Namespace
