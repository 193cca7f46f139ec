' Declares the controls and private state of a Windows Forms user control built on Infragistics
' editors, labels, grids, check boxes and buttons, together with several libLockdown lists and a
' FinancialEntity. The DesignerGenerated attribute marks this partial class as maintained by the
' Windows Forms designer, which expects to create, name and lay out these fields itself. Every
' control field is declared Friend WithEvents, so any handler bound with a Handles clause is
' detached from the old object and attached to the new one whenever the field is reassigned. The
' private fields below the controls carry working state, and none of them is set here apart from
' one list and the constants.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ucInmate
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Designer container for non-visual components; disposing it disposes every component that was
    ''' added to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblJobShowAll As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblJobEdit As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' Data lists such as this one and Holds are also declared WithEvents, so their events can be
    ''' bound with Handles clauses in the same way as the controls' events.
    ''' </summary>
    Friend WithEvents JobAssignments As libLockdown.JobAssignmentsList
    Friend WithEvents UltraTabPageControl11 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents gridHolds As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Holds As libLockdown.TransactionList
    Friend WithEvents cmdNewHold As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtFederalID As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblFederalID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkBalanceDetailsSavings As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblCysaRiaExport As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkSecondAdmitKit As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    ''' <summary>
    ''' The scheduled release date uses a masked edit, while dtRestrictionRemove uses a date-time
    ''' editor, so code reading the two values has to handle different editor types.
    ''' </summary>
    Friend WithEvents dtScheduledRelease As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents lblScheduledRelease As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents picBankAccount5 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents picBankAccount4 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents picBankAccount3 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents picBankAccount2 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents chkWorkSignOuts As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPropertyIntake As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkReleasedProperty As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkResidentProperty As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPropertyLocation As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkIndividualProperty As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblAllDebtByFund As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkMainBalanceDetails As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkDebtWriteoff As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkDebtLetter As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkIDHistory As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkHousingHistory As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkProductSales As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRestrictions As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkMoneyReceipts As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkChecks As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUnpaidDebt As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkAllDebt As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBalanceDetails As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkBalance As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkMainBalance As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkMoneyReceiptsWithGiftCard As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents picBankAccount6 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents txtHeldFor As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblHeldFor As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkDebitCardReleases As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblDebtExport As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblRestrictionRemoveOn As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblRestrictionRemoveAfter As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtRestrictionRemove As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents txtReleaseDisposition As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblReleaseDisposition As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPopoutNotes As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkSimpleMainBalanceDetails As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSimpleBalanceDetails As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblCreateTrip As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBookingIDDisplay As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBookingID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkCertificateOfAccount As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblSensitiveSearchIDValue As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblSensitiveSearchID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMonthly As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' A project-defined editor type rather than an Infragistics one; it still gets WithEvents
    ''' handler wiring like the other controls.
    ''' </summary>
    Friend WithEvents nmMonthsOfPrisonerAccount As ucIntegerEdit

    ''' <summary>
    ''' The FinancialEntity instance the control works with; _DebtLetterMode uses that type's nested
    ''' DebtLetterTypes enumeration.
    ''' </summary>
    Private _Inmate As libLockdown.FinancialEntity
    ''' <summary>
    ''' Like the other Boolean fields, this starts as False until code assigns it.
    ''' </summary>
    Private _AddInmateMode As Boolean
    Private _Restrictions As libLockdown.RestrictionList
    Private _RestrictionUsers As libLockdown.UserList
    Private _Contacts As libLockdown.ContactList
    Private _frmContacts As frmResidentContacts
    Private LoadedContact As libLockdown.Contact
    Private _ShowAllBonds As Boolean
    Private _ResidentPropertyList As libLockdown.ResidentPropertyList
    ''' <summary>
    ''' Apart from the constants, this is the only field created at declaration, so it is non-null
    ''' from construction; every other reference field starts as Nothing and must be checked or
    ''' assigned before use.
    ''' </summary>
    Private _PropertyGroupList As New libLockdown.PropertyGroupList
    Private _AllProperty As libLockdown.ResidentPropertyList
    Private _PayGrades As libLockdown.JobPayGradesList
    Private _Jobs As libLockdown.ResidentWorkerJobList
    Private _ShowJobAssignments As ShowJobAssignments
    Private _FixScreen As ucFixTransaction
    Private _InPrimaryList As Boolean
    Private _bExplorerBarToolClicked As Boolean
    Private BondRefundTransactions As libLockdown.TransactionList
    Private _PaymentPlansEnabled As Boolean
    Private _DebtLetterMode As libLockdown.FinancialEntity.DebtLetterTypes
    Private _CurrentPlan As libLockdown.PaymentPlan
    Private _EMOfficers As libLockdown.UserList
    ''' <summary>
    ''' An untyped ArrayList stores its items as Object, so each item read from it has to be cast
    ''' back to its real type.
    ''' </summary>
    Private _ReleasedCreditCards As ArrayList
    Private _SmartCardReader As libLockdown.ISmartCard
    ''' <summary>
    ''' These five captions are constants, so wherever a property view is named by its text, that
    ''' text is defined in one place; editing a caption here changes it for every use at once.
    ''' </summary>
    Private Const ViewActivePropertyMenu As String = "View: Active"
    Private Const ViewReleasedPropertyMenu As String = "View: Released"
    Private Const ViewRetiredPropertyMenu As String = "View: Retired"
    Private Const ViewReturnedPropertyMenu As String = "View: Returned"
    Private Const ViewReceivedPropertyMenu As String = "View: Received"
    ''' <summary>
    ''' The four offsets rise in equal steps of 24, each one being 24 times its suffix: for example
    ''' offset 3 is 3 × 24 = 72.
    ''' </summary>
    Private Const HighResPosOffset1 As Integer = 24
    Private Const HighResPosOffset2 As Integer = 48
    Private Const HighResPosOffset3 As Integer = 72
    Private Const HighResPosOffset4 As Integer = 96
    ''' <summary>
    ''' Starts as False at construction, as do _InPrimaryList, _bExplorerBarToolClicked,
    ''' _ShowAllBonds and _PaymentPlansEnabled, until code sets them.
    ''' </summary>
    Private bPickTicketHandled As Boolean
End Class
