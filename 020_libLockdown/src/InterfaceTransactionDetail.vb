' Wraps one row of the interface transaction details table, linking a TransactionID to an external
' transaction ID string and an InterfaceCodes value. Each constructor either wraps an existing row
' or creates and appends a new row with defaults, always between NewPrep and NewPost. Validate and
' DBSave are the hooks overridden from TableBase for checking and saving.
Imports clDatabase

Public Class InterfaceTransactionDetail
    Inherits TableBase

    Protected _row As dsInterfaceTransactionDetails.InterfaceTransactionDetailsRow

    ''' <summary>
    ''' Creates its own dataset, so the new row belongs to no shared list.
    ''' </summary>
    Public Sub New()
        NewPrep()
        Dim ds As New dsInterfaceTransactionDetails
        NewData(ds)
        NewPost()
    End Sub

    Public Sub New(ByRef row As dsInterfaceTransactionDetails.InterfaceTransactionDetailsRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub

    Public Sub New(ByRef ds As dsInterfaceTransactionDetails)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Creates a row in the given dataset, sets defaults (TransactionID 0, an empty
    ''' InterfaceTransactionID and InterfaceCode 0, which is Unspecified) and adds the row to the
    ''' table. The TransactionID of 0 fails Validate until a real ID is set.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsInterfaceTransactionDetails)
        _row = ds.InterfaceTransactionDetails.NewInterfaceTransactionDetailsRow
        _Baserow = _row
        _row.TransactionID = 0
        _row.InterfaceTransactionID = ""
        _row.InterfaceCode = 0
        ds.InterfaceTransactionDetails.AddInterfaceTransactionDetailsRow(_row)
    End Sub

#Region "Properties"
    Public Property TransactionID() As Integer
        Get
            Return _row.TransactionID
        End Get
        Set(ByVal Value As Integer)
            _row.TransactionID = Value
        End Set
    End Property

    Public Property InterfaceTransactionID() As String
        Get
            Return _row.InterfaceTransactionID
        End Get
        Set(ByVal Value As String)
            ' Passes the value through TruncateStringForDB for the InterfaceTransactionID column
            ' before storing it.
            _row.InterfaceTransactionID = TruncateStringForDB(_row, "InterfaceTransactionID", Value, False)
        End Set
    End Property

    Public Property InterfaceCode() As InterfaceCodes
        Get
            Return _row.InterfaceCode
        End Get
        Set(ByVal Value As InterfaceCodes)
            _row.InterfaceCode = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Rejects any TransactionID below 1, which includes the 0 default from NewData.
    ''' </summary>
    Protected Overrides Sub Validate()
        If _row.TransactionID < 1 Then Throw New ArgumentException("TransactionID must be specified.")
    End Sub

    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.InterfaceTransactionDetails.DataAdapter, rows)
    End Sub

    ''' <summary>
    ''' Members take implicit values from 0 upward in declaration order and are stored in the row as
    ''' those numbers. Inserting or reordering members therefore changes the meaning of codes
    ''' already stored, so new members belong at the end.
    ''' </summary>
    Public Enum InterfaceCodes
        Unspecified
        ICSPhoneTime
        CalbemexDebitSCP
        LockdownLANDAVELWithDeposit
        LockdownDepositIO
        LockdownWebDeposits
        CalrevelDepositInterface
        ICSKioskInterface
        Odyssey
        ACECashless
        OSSIWithBilling
        OutpayACH
        CommissaryCash
        Telmate
        GenericBilling
        WesternUnion
        SettlementAch
        LockdownMoneyOrders
        CyrelorExport
        ICSWebService
        ZalnoriaBondingInterface
        JPayDeposits
        DRABEVODeposit
        BRISANEXCanteen
        CalrevelRealTimeReferenceID
        CytaToCommissary
        GiftCardTransaction
        JPayV2Deposits
        BellanexBill
        TALSALIAPhoneInterface
        CorrecTekInterface
        EdovoDebitInterface
        EdovoDebitConfirmation
        MoneyGramV2
    End Enum

End Class
