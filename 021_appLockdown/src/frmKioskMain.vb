Imports libLockdown

''' <summary>
''' Full-screen, borderless, topmost order kiosk window with no control box (-ORDERKIOSK).
''' A resident identifies at the pick screen; the order screen then opens over it for that
''' resident and, when it closes, the pick screen is back for the next one.
''' </summary>
Public Class frmKioskMain
    Private WithEvents _KioskPickInmate As ucKioskPickInmate
    Private _KioskOrders As ucKioskOrders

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

    Private Sub frmKioskMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _KioskPickInmate = DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.KioskPickInmate, True)
    End Sub

    Private Sub _KioskPickInmate_EntityFound(ByVal Entity As FinancialEntity) Handles _KioskPickInmate.EntityFound
        _KioskOrders = DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.KioskOrders, False)
        _KioskOrders.Resident = Entity
        _KioskOrders.Start()
    End Sub
#End Region
End Class
