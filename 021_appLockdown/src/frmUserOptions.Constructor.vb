' Sets up the user options form: the constructor runs InitializeComponent, and the class declares
' the option editor fields, the OptionsLoaded event required by IOptionsForm, and Protected and
' Private state fields that are created at declaration. Two handlers are wired here with Handles
' clauses. One keeps the billing receipt settings group enabled only while the custom receipt box
' is unchecked. The other sends the close button to CloseForm. Option Strict Off allows late
' binding and implicit narrowing conversions anywhere in this class.
Option Strict Off
Option Explicit On

Imports libLockdown
Imports Infragistics.Win.UltraWinGrid
Imports clDatabase

Partial Public Class frmUserOptions
    Inherits System.Windows.Forms.Form
    Implements IOptionsForm

    ''' <summary>
    ''' These fields are declared WithEvents so that Handles clauses in this class can bind to their
    ''' events. Declaring them creates no controls; the objects have to be assigned to them before
    ''' their events can fire.
    ''' </summary>
    Friend WithEvents nmAutoACHSettlementsMinutesDelay As appLockdown.ucIntegerEdit
    Friend WithEvents chkAutomaticACHSettlements As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUserImportToUpdateRecords As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkEnableEdovoDebitInterface As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkEnableDigitalPhoneCards As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkAllowSharedFolders As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPositivePayManualExport As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmPasscodeLength As appLockdown.ucIntegerEdit
    Friend WithEvents UltraLabel40 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lnkResetAllInmatePins As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblExportFrequency As System.Windows.Forms.Label
    Friend WithEvents chkUsePositivePayExportFrequency As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtPositivePayExportFrequency As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkATMTransactionPictureWS As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPrintSummaryReport As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkEstimateTaxOnCommissionsReports As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPMJAutoAtRelease As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmbPMJAutoTransferFromFund As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel41 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkAutoPostOnlyWithinSkipWeb As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lnkEditWebCommCCCode As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtWebCommissaryCCCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel42 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkEdovoAlternateRefund As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel45 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents RemoteBookingKioskID As ucIntegerEdit
    Friend WithEvents EnableRemoteBooking As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblEditSyvedexBatchQty As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmSyvedexBatchQty As ucIntegerEdit
    Friend WithEvents UltraLabel49 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents tmVendingPostTime As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents UltraLabel46 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblConfigureAutoHolds As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkMoneyReceiptsDebtOverride As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSendCreateUpdateToCalbemex As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkEnforceFullBatchImport As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkEnableDebtPayoffAtForfeiture As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents tmAutoCreditPostTime As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents UltraLabel54 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbAutoCreditPostDay As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel51 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbAutoCreditPost As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel50 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel57 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmProductCacheDuration As ucIntegerEdit
    Friend WithEvents lblTALSALIADebitTimeWSInterface As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel80 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents tmPhoneRosterSyncTime As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents chkRandomPINOnReset As Infragistics.Win.UltraWinEditors.UltraCheckEditor

#Region "Form-level variables"
    ''' <summary>
    ''' IOptionsForm requires this event to be Public. Its delegate type comes from the interface,
    ''' so every handler must match IOptionsForm.OptionsLoadedEventHandler.
    ''' </summary>
    Public Event OptionsLoaded As IOptionsForm.OptionsLoadedEventHandler Implements IOptionsForm.OptionsLoaded

    ''' <summary>
    ''' A subclass can see these Protected fields. Each collection is created in its field
    ''' initializer, so every form instance has its own empty lists before the constructor body
    ''' runs.
    ''' </summary>
    Protected _LoadInProgress As Boolean = False
    Protected _PropertyGroups As New PropertyGroupList
    Protected _PriorityEditControls As New ArrayList()
    Protected _InPriorityMode As Boolean = False

    Protected _PriorityEditTypes As New ArrayList()

    Protected _ControlsToIgnore As New ArrayList()

#End Region

    ''' <summary>
    ''' This check editor is built in a field initializer rather than as a WithEvents field, so
    ''' Handles clauses cannot bind to it. Its Name is set explicitly to a value that matches the
    ''' field name.
    ''' </summary>
    Public chkTALSALIADebitTimeEnabled As New Infragistics.Win.UltraWinEditors.UltraCheckEditor With {
        .Name = "chkTALSALIADebitTimeEnabled"
        }
    ''' <summary>
    ''' Starts empty. Because it is a typed generic List, its items are read as UltraCheckEditor
    ''' without the casts the ArrayList fields need.
    ''' </summary>
    Private _PhoneInterfaceSwitches As New List(Of Infragistics.Win.UltraWinEditors.UltraCheckEditor)

    ''' <summary>
    ''' Field initializers have already run when InitializeComponent is called. Any control field
    ''' used later depends on this call completing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The handler disables the group first and re-enables it only when Checked is False, as read
    ''' at the moment Click fires. For example, if Checked reads True, the group stays disabled. If
    ''' it reads False, the group ends enabled.
    ''' </summary>
    Private Sub chkCustomBillingReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCustomBillingReceipt.Click
        Me.grpBillingReceiptSettings.Enabled = False
        If chkCustomBillingReceipt.Checked = False Then
            Me.grpBillingReceiptSettings.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The close button is sent through CloseForm instead of calling Close on the form directly.
    ''' </summary>
    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        CloseForm()
    End Sub

#Region "History and Info"

    ''' <summary>
    ''' Each form instance starts these history fields as a new empty ArrayList, a new empty List
    ''' and False.
    ''' </summary>
    Private WithEvents LastControls As New ArrayList
    Private _HistoryControls As New List(Of ucPictureBox)
    Private _HistoryActive As Boolean = False


#End Region

End Class
