' Stands in for the HomeWAV phone service and answers inquiry, purchase and refund calls with
' successful responses. Balances live either in files under a fixed local folder or in the shared
' UnitTest.DebitTimeUnitTest store. The write-only UseLocalFileMock switch picks the store for
' every later call, so it must be set before those calls. Purchases raise DebitTimePurchased, and
' FailPurchaseAndRefunds makes purchases and refunds throw. Synchronize and update calls touch no
' balance and report success.
Imports libLockdown
Imports System.IO

Namespace Global.libLockdown
Public Class HomeWAVPhoneServiceMock
    Implements IHomeWAVPhoneService, IDebitTimeMock

    ''' <summary>
    ''' Folder handed to DebitTimeMockTesting as FilePath whenever the file-backed store is used.
    ''' </summary>
    Private Const ConstFilePath As String = "C:\Lockdown\DebitTime\HomeWAV"

    ''' <summary>
    ''' Chooses the balance store in the three debit methods; False routes them to
    ''' UnitTest.DebitTimeUnitTest instead of files.
    ''' </summary>
    Private _UseLocalFileMock As Boolean = False

    Public WriteOnly Property UseLocalFileMock As Boolean
        Set(value As Boolean)
            _UseLocalFileMock = value

            ' Only a True value creates the folder; setting False leaves any existing files where
            ' they are.
            If value = True Then
                Dim mydirectory As New DirectoryInfo(ConstFilePath)

                If mydirectory.Exists = False Then
                    mydirectory.Create()
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Not read anywhere in this class; it exists only because the interface requires it.
    ''' </summary>
    Public Property ExpectedDebitTimeResult As modMisc.DebitTimeResultEnum Implements IDebitTimeMock.ExpectedDebitTimeResult
    Public Property FailPurchaseAndRefunds As Boolean = False Implements IDebitTimeMock.FailPurchaseAndRefunds

    Public Function DebitInquiry(Endpoint As String, Username As String, Password As String, ResidentID As String) As HomeWAVDebitTimeProxy.HomeWAVResponseObject Implements IHomeWAVPhoneService.DebitInquiry
        Dim Response As New HomeWAVDebitTimeProxy.HomeWAVResponseObject

        If Me._UseLocalFileMock = True Then
            Dim FileMock As New DebitTimeMockTesting

            FileMock.FilePath = ConstFilePath
            FileMock.ResidentID = ResidentID

            ' In file mode a fresh DebitTimeMockTesting reads the stored balance for this
            ' resident; the inquiry reports success whichever store is used.
            Response.CurrentBalance = CStr(FileMock.ReadBalance(ResidentID))
        Else
            Response.CurrentBalance = CStr(UnitTest.DebitTimeUnitTest.GetInmateBalance(ResidentID))
        End If

        Response.Success = True

        Return Response
    End Function

    Public Function DebitPurchase(Endpoint As String, Username As String, Password As String, ResidentID As String, AmountInCents As Integer, TransactionID As String) As HomeWAVDebitTimeProxy.HomeWAVResponseObject Implements IHomeWAVPhoneService.DebitPurchase
        ' Checked first, so a failing purchase neither raises the event nor changes any balance.
        If Me.FailPurchaseAndRefunds = True Then
            Throw New Exception("Test Exception Thrown by Fail Refunds setting")
        End If

        ' "/" is floating-point division, so the event gets whole currency units: 250 cents is
        ' raised as 2.5.
        RaiseEvent DebitTimePurchased(AmountInCents / 100)

        If Me._UseLocalFileMock = True Then
            Dim FileMock As New DebitTimeMockTesting

            FileMock.FilePath = ConstFilePath
            FileMock.ResidentID = ResidentID
            ' The stored balance is read, increased by the cents and written back by Export: 500
            ' stored plus 250 purchased becomes 750.
            FileMock.Balance = FileMock.ReadBalance(ResidentID) + AmountInCents

            FileMock.Export()
        Else
            UnitTest.DebitTimeUnitTest.AddInmateBalance(ResidentID, AmountInCents)
        End If

        Dim response As New HomeWAVDebitTimeProxy.HomeWAVResponseObject

        response.Success = True

        Return response
    End Function

    Public Event DebitTimePurchased As IDebitTimeMock.DebitTimePurchasedEventHandler Implements IDebitTimeMock.DebitTimePurchased

    Public Function DebitRefund(Endpoint As String, Username As String, Password As String, ResidentID As String, InterfaceTransactionID As String) As HomeWAVDebitTimeProxy.HomeWAVResponseObject Implements IHomeWAVPhoneService.DebitRefund
        Dim Response As New HomeWAVDebitTimeProxy.HomeWAVResponseObject

        Response.Success = True

        If Me._UseLocalFileMock = True Then
            Dim FileMock As New DebitTimeMockTesting
            Dim CurrentBalance As Long

            FileMock.FilePath = ConstFilePath
            FileMock.ResidentID = ResidentID
            ' The refund is the whole current balance, not an amount taken from the request.
            CurrentBalance = FileMock.ReadBalance(ResidentID)

            Response.RefundAmount = CStr(CurrentBalance)
            ' Zeroing and exporting happen before the failure check below, so a refund that throws
            ' has still emptied the stored balance.
            FileMock.Balance = 0
            FileMock.Export()
        Else
            Response.RefundAmount = CStr(UnitTest.DebitTimeUnitTest.RefundInmate(ResidentID))
        End If

        If Me.FailPurchaseAndRefunds = True Then
            Throw New Exception("Test Exception Thrown by Fail Refunds setting")
        End If

        Return Response
    End Function

    Public Function SynchronizeAccounts(Endpoint As String, Username As String, Password As String, EntityObject() As HomeWAVDebitTimeProxy.InString) As HomeWAVDebitTimeProxy.HomeWAVResponseObject() Implements IHomeWAVPhoneService.SynchronizeAccounts
        ' Returns a single successful response however many entries EntityObject holds.
        Dim Response(0) As HomeWAVDebitTimeProxy.HomeWAVResponseObject

        Response(0) = New HomeWAVDebitTimeProxy.HomeWAVResponseObject
        Response(0).Success = True

        Return Response
    End Function

    Public Function UpdateAccount(Endpoint As String, Username As String, Password As String, EntityObject As HomeWAVDebitTimeProxy.InString) As HomeWAVDebitTimeProxy.HomeWAVResponseObject Implements IHomeWAVPhoneService.UpdateAccount
        Dim Response As New HomeWAVDebitTimeProxy.HomeWAVResponseObject

        Response.Success = True

        Return Response
    End Function
End Class
End Namespace
