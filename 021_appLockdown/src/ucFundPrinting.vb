' Holds the state of a designer-generated partial WinForms user control: a fund entity, three
' dates and a time flag, bank account selection objects, warning and toggle flags, and
' Infragistics labels and checkboxes declared WithEvents.
Imports libLockdown
Imports Cry = GrapeCity.ActiveReports
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports clDatabase.SearchParameterGroup.LogicalOperationEnum

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ucFundPrinting
    Inherits System.Windows.Forms.UserControl

    Private _Fund As FinancialEntity
    ''' <summary>
    ''' Date is a value type, so each date field starts at Date.MinValue until the class assigns it.
    ''' </summary>
    Private _StartDate As Date
    Private _EndDate As Date
    Private _UntilDate As Date
    Private _ShowTime As Boolean
    Private _BankAccountSelect As frmSelectBankAccounts
    Private _BankAccounts As BankAccountList

    ''' <summary>
    ''' Booleans default to False, so a new instance treats the warning as not yet shown.
    ''' </summary>
    Private _SelectFundWarningShown As Boolean
    Private CommentColumnReportsToggled As Boolean
    Private GroupReportsToggled As Boolean
    ''' <summary>
    ''' WithEvents lets this class handle the embedded control's events with Handles clauses, and
    ''' assigning a new instance to the field moves those handlers to it.
    ''' </summary>
    Friend WithEvents _ucAllFundsSummary As ucAllFundsSummary
    ''' <summary>
    ''' The top of the file imports this enum's members, so code can name them without qualifying
    ''' them.
    ''' </summary>
    Private _GroupOperation As clDatabase.SearchParameterGroup.LogicalOperationEnum
    Friend WithEvents lblNameSort As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkFormerResidentDebt As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkAllResidentDebt As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCurrentResidentDebt As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkAccountForfeituresNotDisbursed As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
