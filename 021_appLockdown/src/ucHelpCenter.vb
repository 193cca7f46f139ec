''' <summary>
''' A help-center panel: a user control that opens help topics in separate windows and closes itself
''' through the host form's screen stack. The constructor only builds the designer layout, so the
''' name label shows its designer text until a caller runs Start. Each topic link's click handler
''' creates its own frmHelpDisplay, passes it one HelpFileEnum value and shows it without blocking.
''' The handlers share no state with each other.
''' </summary>
Public Class ucHelpCenter

#Region "Help Configuration Events"

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Sets the product name at run time rather than in the constructor, so it must be called after
    ''' the control is created.
    ''' </summary>
    Public Sub Start()
        Me.lblSoftwareName.Text = "Lockdown"
    End Sub

    ''' <summary>
    ''' Both the exit label and the exit picture are wired to this handler. The cast requires the
    ''' control to sit on a Form1; if ParentForm is Nothing or another form type, this throws
    ''' instead of closing.
    ''' </summary>
    Private Sub lblExitHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExitHelp.Click, picExitHelp.Click
        CType(ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

#End Region

    Private Sub linkFinancialTopics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkFinancialTopics.Click
        ' The topic is chosen before Show, so the window opens with it. A new instance is made on
        ' every click, so clicking the same link twice opens two windows.
        Dim frmHelp As New frmHelpDisplay
        frmHelp.ShowHelpFile(frmHelpDisplay.HelpFileEnum.FinancialMain)
        frmHelp.Show()
    End Sub

    Private Sub linkBillingIssues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkBillingIssues.Click
        Dim frmHelp As New frmHelpDisplay
        frmHelp.ShowHelpFile(frmHelpDisplay.HelpFileEnum.Billing)
        frmHelp.Show()
    End Sub

    Private Sub linkCheckProblems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkCheckProblems.Click
        Dim frmHelp As New frmHelpDisplay
        frmHelp.ShowHelpFile(frmHelpDisplay.HelpFileEnum.CheckWriting)
        frmHelp.Show()
    End Sub

    Private Sub linkModemSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkModemSupport.Click
        Dim frmHelp As New frmHelpDisplay
        frmHelp.ShowHelpFile(frmHelpDisplay.HelpFileEnum.ModemSupport)
        frmHelp.Show()
    End Sub

    Private Sub linkNetworkingSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkNetworkingSupport.Click
        Dim frmHelp As New frmHelpDisplay
        frmHelp.ShowHelpFile(frmHelpDisplay.HelpFileEnum.NetworkSupport)
        frmHelp.Show()
    End Sub

    Private Sub linkOtherHardwareSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkOtherHardwareSupport.Click
        Dim frmHelp As New frmHelpDisplay
        frmHelp.ShowHelpFile(frmHelpDisplay.HelpFileEnum.HardwareSupport)
        frmHelp.Show()
    End Sub

    Private Sub linkPrinterSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkPrinterSupport.Click
        Dim frmHelp As New frmHelpDisplay
        frmHelp.ShowHelpFile(frmHelpDisplay.HelpFileEnum.PrinterSupport)
        frmHelp.Show()
    End Sub

    Private Sub linkProducts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkProducts.Click
        Dim frmHelp As New frmHelpDisplay
        frmHelp.ShowHelpFile(frmHelpDisplay.HelpFileEnum.ProductsAndInventory)
        frmHelp.Show()
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the other links; only the HelpFileEnum value differs.
    ''' </summary>
    Private Sub linkStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkStart.Click
        Dim frmHelp As New frmHelpDisplay
        frmHelp.ShowHelpFile(frmHelpDisplay.HelpFileEnum.WhereToStart)
        frmHelp.Show()
    End Sub

End Class
