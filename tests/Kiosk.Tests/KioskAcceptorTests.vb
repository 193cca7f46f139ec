''' <summary>
''' Money fed to the acceptor stand-ins during a resident's kiosk session becomes pending cash
''' loads for that resident, through the running service (KioskServiceFixture).
''' </summary>
Public Class KioskAcceptorTests
    Implements IClassFixture(Of KioskServiceFixture)

    Private ReadOnly _Kiosk As KioskServiceFixture

    Public Sub New(ByVal Kiosk As KioskServiceFixture)
        _Kiosk = Kiosk
    End Sub

    <Fact>
    Public Sub StackedBillBecomesPendingCashLoadForTheResident()
        _Kiosk.BillAcceptor.StandardInput.WriteLine("10")
        Assert.Equal(1, _Kiosk.WaitForLoad("Qty10"))
    End Sub

    <Fact>
    Public Sub InsertedCoinBecomesPendingCashLoadForTheResident()
        File.AppendAllText(_Kiosk.Coins, "25" & vbLf)
        Assert.Equal(1, _Kiosk.WaitForLoad("Qty25Cent"))
    End Sub
End Class
