''' <summary>
''' Fakes the ILanvaVio account service with two interchangeable balance backends. By default,
''' deposits, balance queries and refunds use the shared in-memory store in
''' UnitTest.DebitTimeUnitTest; after UseLocalFileMock is set True, they use DebitTimeMockTesting
''' objects rooted at the fixed directory. Each file-mode call builds a fresh DebitTimeMockTesting,
''' gives it FilePath and ResidentID, reads the balance, and for writes sets Balance and calls
''' Export. Every reply carries replyCode "0". Only the deposit checks FailPurchaseAndRefunds and
''' raises DebitTimePurchased.
''' </summary>
Public Class LanvaVioMock
    Implements libLockdown.ILanvaVio
    Implements IDebitTimeMock

    Private Const ConstFilePath = "C:\Lockdown\DebitTime\LanvaVio"
    Public Sub New()
        ' Starts in shared-store mode, so file mode must be turned on explicitly.
        _UseLocalFileMock = False
    End Sub

    Private _UseLocalFileMock As Boolean
    ''' <summary>
    ''' Write-only. Setting True also creates the directory if it is absent, so later file reads and
    ''' exports have a folder to work in; setting False leaves the directory in place.
    ''' </summary>
    Public WriteOnly Property UseLocalFileMock As Boolean
        Set(value As Boolean)
            _UseLocalFileMock = value
            If value = True Then
                Dim mydir As New IO.DirectoryInfo(ConstFilePath)
                If mydir.Exists = False Then
                    mydir.Create()
                End If

            End If
        End Set
    End Property

    Public Function DepositAccount(DepositAccountRequest As LANVAVIO.DepositAccount) As LANVAVIO.DepositAccountResult Implements ILanvaVio.DepositAccount


        If FailPurchaseAndRefunds Then
            Throw New Exception("Test Exception Thrown by Fail Refunds setting")
        End If

        ' Listeners get the request amount as sent, with no rounding, before any balance changes.
        RaiseEvent DebitTimePurchased(DepositAccountRequest.amount)

        If _UseLocalFileMock Then
            Dim _currentBalance As Long
            Dim _DebitTimeMockTesting As New DebitTimeMockTesting
            _DebitTimeMockTesting.FilePath = ConstFilePath
            _DebitTimeMockTesting.ResidentID = DepositAccountRequest.inmateId
            ' For example, a stored balance of 500 and a deposit of 250 set Balance to 750 before
            ' Export.
            _currentBalance = _DebitTimeMockTesting.ReadBalance(DepositAccountRequest.inmateId)
            _DebitTimeMockTesting.Balance = _currentBalance + DepositAccountRequest.amount
            _DebitTimeMockTesting.Export()
        Else
            UnitTest.DebitTimeUnitTest.AddInmateBalance(DepositAccountRequest.inmateId, DepositAccountRequest.amount)
        End If


        Dim ReturnObj As New LANVAVIO.DepositAccountResult
        ReturnObj.replyCode = "0"
        Return ReturnObj
    End Function

    Public Function GetAccount(GetAccountRequest As LANVAVIO.GetAccount) As LANVAVIO.GetAccountResult Implements ILanvaVio.GetAccount
        Dim ReturnObj As New LANVAVIO.GetAccountResult

        ' File-mode balances and shared-store balances are separate, so switching UseLocalFileMock
        ' mid-test changes which balance GetAccount reports.
        If _UseLocalFileMock Then
            Dim _DebitTimeMockTesting As New DebitTimeMockTesting
            _DebitTimeMockTesting.FilePath = ConstFilePath
            _DebitTimeMockTesting.ResidentID = GetAccountRequest.inmateId
            ReturnObj.amount = _DebitTimeMockTesting.ReadBalance(GetAccountRequest.inmateId)
        Else
            ReturnObj.amount = UnitTest.DebitTimeUnitTest.GetInmateBalance(GetAccountRequest.inmateId)
        End If

        ReturnObj.replyCode = "0"
        Return ReturnObj
    End Function

    Public Function OpenAccount(OpenAccountRequest As LANVAVIO.OpenAccount) As LANVAVIO.OpenAccountResult Implements ILanvaVio.OpenAccount
        Dim ReturnObj As New LANVAVIO.OpenAccountResult
        ReturnObj.replyCode = "0"
        Return ReturnObj
    End Function

    Public Function PinChange(PinChangeRequest As LANVAVIO.PinChange) As LANVAVIO.PinChangeResult Implements ILanvaVio.PinChange
        Dim ReturnObj As New LANVAVIO.PinChangeResult
        ReturnObj.replyCode = "0"
        Return ReturnObj
    End Function

    Public Function RefundAccount(RefundAccountRequest As LANVAVIO.RefundAccount) As LANVAVIO.RefundAccountResult Implements ILanvaVio.RefundAccount
        Dim ReturnObj As New LANVAVIO.RefundAccountResult
        ' Set before either branch. A failing store or file call comes back as an exception, not
        ' as a different reply code.
        ReturnObj.replyCode = "0"
        If _UseLocalFileMock Then
            Dim _currentBalance As Long
            Dim _DebitTimeMockTesting As New DebitTimeMockTesting
            _DebitTimeMockTesting.FilePath = ConstFilePath
            _DebitTimeMockTesting.ResidentID = RefundAccountRequest.inmateId
            _currentBalance = _DebitTimeMockTesting.ReadBalance(RefundAccountRequest.inmateId)
            ' The reply returns the whole stored balance and the file's balance is then zeroed.
            ' For example, 750 stored yields amount 750 and Balance 0 after Export.
            ReturnObj.amount = _currentBalance
            _DebitTimeMockTesting.Balance = 0
            _DebitTimeMockTesting.Export()
        Else
            ReturnObj.amount = UnitTest.DebitTimeUnitTest.RefundInmate(RefundAccountRequest.inmateId)

        End If


        Return ReturnObj
    End Function

    Public Property FailPurchaseAndRefunds As Boolean Implements IDebitTimeMock.FailPurchaseAndRefunds

    Public Property ExpectedDebitTimeResult As modMisc.DebitTimeResultEnum Implements IDebitTimeMock.ExpectedDebitTimeResult

    Public Event DebitTimePurchased(Amount As Double) Implements IDebitTimeMock.DebitTimePurchased
End Class
