' Posts an imported deposit as a cash receipt on the record's FinancialEntity. It tags the receipt
' with the deposit ID read from IDField, and it stores that ID as an interface transaction detail.
' Before posting, it looks up existing details with that ID and the deposit interface code, and it
' throws if one exists, so a deposit ID is posted at most once. The amount comes from AmountField,
' with negatives clamped to zero and a "Decimal" type scaled by 100.
Namespace GenericImport
Public Class AddWithTranID
    Inherits Action

    Private _DataType As String

    Private _AmountField As ImportField
    ''' <summary>
    ''' The setter takes Object and converts it implicitly to ImportField. AmountField and IDField
    ''' must both be set before the action executes.
    ''' </summary>
    Public Property AmountField() As Object
        Get
            Return _AmountField
        End Get
        Set(ByVal value As Object)
            _AmountField = value
        End Set
    End Property

    Private _IDField As ImportField
    Public Property IDField() As Object
        Get
            Return _IDField
        End Get
        Set(ByVal value As Object)
            _IDField = value
        End Set
    End Property

    Public ReadOnly Property ObjectType() As String
        Get
            Return _DataType
        End Get
    End Property


    Public Sub New(ByVal ImportField As ImportField, ByVal Conditions() As ActionCondition, ByVal DataType As String)
        MyBase.New(ImportField, Conditions)
        _DataType = DataType
    End Sub

    Protected Overrides Sub ExecuteData(ByVal Data As Object)
        Dim Amount As Decimal = 0
        Dim FinEntity As FinancialEntity
        Dim TransList As New InterfaceTransactionDetailList
        Dim InterfaceTran As InterfaceTransactionDetail
        Data = CType(Data, ActionData).GetValue(GetType(FinancialEntity))
        FinEntity = CType(Data, FinancialEntity)

        ' An empty deposit ID skips the duplicate check. The posting below is then also skipped.
        If _IDField.ParsedValue.Length > 0 Then
            TransList.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceTransactionID, _IDField.ParsedValue)
            TransList.ActivateFilter("InterfaceCode = " & InterfaceTransactionDetail.InterfaceCodes.LockdownLANDAVELWithDeposit)
            If TransList.Count > 0 Then
                Throw New Exception("The Lockdown interface has encountered a duplicate deposit transaction.")
            End If
        End If

        ' An empty amount means zero, which means no posting. Example: "12.34" with type "Decimal"
        ' becomes 1234, and "-5" becomes 0.
        If _AmountField.ParsedValue = String.Empty Then
            Amount = 0
        Else
            Amount = Convert.ToDecimal(_AmountField.ParsedValue)
        End If

        If Amount < 0 Then
            Amount = 0
        End If
        If _DataType = "Decimal" Then
            Amount = Amount * 100
        End If
        ' Both a deposit ID and a positive amount are required. The detail is created from the
        ' same list that was searched, and its DBNew records the ID that later runs check against.
        If _IDField.ParsedValue.Length > 0 And Amount > 0 Then
            InterfaceTran = TransList.NewInterfaceTransactionDetail
            InterfaceTran.TransactionID = FinEntity.CashReceipt(libLockdown.Globals.GlobalSettings.Database, _
                Nothing, _
                Amount, _
                "Imported Balance, Deposit ID#" & _IDField.ParsedValue, _
                Transaction.AddTypeEnum.Import, _
                Date.Now, _
                Date.Now, _
                "")
            InterfaceTran.InterfaceTransactionID = _IDField.ParsedValue
            InterfaceTran.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.LockdownLANDAVELWithDeposit
            InterfaceTran.DBNew()
        End If

    End Sub
End Class
End Namespace
