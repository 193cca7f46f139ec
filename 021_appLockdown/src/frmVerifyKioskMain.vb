Imports libLockdown

''' <summary>
''' Full-screen, borderless, topmost kiosk window with no control box.
''' </summary>
Public Class frmVerifyKioskMain
    Private WithEvents _KioskVerifyOrders As ucOrderVerify

    Public DisplayStack As New DisplayStack

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        DisplayStack.LargePanel = Panel1
        ' Both slots point at the one full-screen panel, so every screen shares it.
        DisplayStack.SmallPanel = Panel1
        Dim C As New frmAbout
        DisplayStack.SetScale(C)
    End Sub

#Region " Events "

    Private Sub frmVerifyKioskMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _KioskVerifyOrders = DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.KioskOrderVerify, True)
    End Sub
#End Region
End Class
