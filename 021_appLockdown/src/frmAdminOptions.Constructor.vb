' Declares the administration options window as a Windows Forms form that implements IOptionsForm.
' It holds the WithEvents controls for deposit, server, SQL statistics, FIP batch, bond voiding,
' onsite inventory export and posting detail export settings, along with private state collections
' and the OptionsLoaded event. Construction runs InitializeComponent before assigning the window
' icon from the project resources. The close button's Click handler passes control to CloseForm,
' so closing from that button goes through one routine.
Imports Infragistics.Win.UltraWinGrid
Imports libLockdown
Imports Infragistics.Win.UltraWinTabControl

Partial Public Class frmAdminOptions
    Inherits System.Windows.Forms.Form
    Implements IOptionsForm

    ''' <summary>
    ''' Controls are declared WithEvents so that members of this class can attach to their events
    ''' with Handles clauses, in the same way CmdClose_Click does below.
    ''' </summary>
    Friend WithEvents chkMoneyGramV2AllowClosedAccounts As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel151 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtMoneyGramDepositV2Path As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkMoneyGramDepositV2 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel154 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lnkConfigureOMS As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkIsServer As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUseSecureFileDialog As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSQLStatsUpdate As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtSQLStatUpdateFrequency As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel166 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel170 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel169 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel168 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel167 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' The FIP batch size and frequency use the ucIntegerEdit control rather than the Infragistics
    ''' text editors used for the other free-text fields, so these two fields take integer input.
    ''' </summary>
    Friend WithEvents txtFIPBatchSize As ucIntegerEdit
    Friend WithEvents txtFIPFrequency As ucIntegerEdit
    Friend WithEvents chkEnableBondVoiding As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblMaxResdientPurchaseAmountEdit As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' The resident purchase limit also uses ucIntegerEdit, so it takes a whole amount rather than
    ''' a decimal value.
    ''' </summary>
    Friend WithEvents nmMaxResidentPurchaseAmount As ucIntegerEdit
    Friend WithEvents UltraLabel171 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblClearPendingCashloads As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkWebServiceFileTransfer As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel172 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdOnsiteInvExportFolder As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtOnsiteInvExportFolder As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkOnsiteInvExportbyRestriction As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel173 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbOnsiteInvExportRestriction As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblOnsiteExportRestriction As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbOnsiteInvExportFormat As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel174 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtOnsiteInvExportAltSiteCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel175 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkExportPostingDetails As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel181 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbPostingDetailFormat As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel180 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel185 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdPostingDetailExportFolder As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtPostingDetailExportFolder As Infragistics.Win.UltraWinEditors.UltraTextEditor

#Region "Fields."
#Region "Private"
    ''' <summary>
    ''' Each new instance starts with this flag set to False.
    ''' </summary>
    Private _LoadInProgress As Boolean = False

    ''' <summary>
    ''' These collections are created when the form instance is, so they start empty rather than
    ''' Nothing and can be added to without first creating them.
    ''' </summary>
    Private _ControlsToIgnore As New ArrayList
    Private _ListOfDeniedInterfaces As New ArrayList
    Private _InPriorityMode As Boolean = False
    Private _PriorityEditTypes As New ArrayList
    Private _PriorityEditControls As New ArrayList
    Private LastControls As New ArrayList
    ''' <summary>
    ''' Unlike the ArrayList fields above, this list is typed, so only ucPictureBox instances can be
    ''' added to it and no casts are needed when reading from it.
    ''' </summary>
    Private _HistoryControls As New List(Of ucPictureBox)
    Private _HistoryActive As Boolean = False
#End Region

#End Region

#Region "Events"

    ''' <summary>
    ''' The event is declared through the IOptionsForm delegate type, so code that holds the form
    ''' only as IOptionsForm can subscribe to it. Any RaiseEvent call must pass that delegate's
    ''' arguments.
    ''' </summary>
    Public Event OptionsLoaded As IOptionsForm.OptionsLoadedEventHandler Implements IOptionsForm.OptionsLoaded

#End Region

#Region "Constructors"

    ''' <summary>
    ''' The icon is set after InitializeComponent, so the resource icon replaces any icon the
    ''' designer code assigned. Moving it earlier would let the designer code overwrite it.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.Icon = My.Resources.LockIcon
    End Sub

#End Region

#Region "Methods"

#Region "Private"

#End Region

#End Region

#Region "Form Events"

    ''' <summary>
    ''' The Handles clause wires this handler to the close button's Click event.
    ''' </summary>
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' Closing goes through CloseForm rather than a direct Close call, so whatever CloseForm
        ' does also applies when the user closes the form with this button.
        Me.CloseForm()

    End Sub

#End Region

End Class
