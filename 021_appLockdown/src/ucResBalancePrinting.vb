' Designer half of a WinForms user control: it declares Infragistics check boxes, labels, a
' button, a combo box and a tooltip as WithEvents fields so Handles clauses can bind to their
' events, and adds one BankAccount field.
Imports libLockdown
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ucResBalancePrinting
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets any code in the assembly reach each control, and each field stays
    ''' Nothing until a control is assigned to it.
    ''' </summary>
    Friend WithEvents chkDuplicateReport As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkDuplicateBirthday As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkDuplicateSSN As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkDuplicateName As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkSensitiveSearchIDs As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblMerge As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblInmateID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnShortExportForfeitures As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblAbandonedAccountForfeituresIDSelect As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbBankAccount As Infragistics.Win.UltraWinEditors.UltraComboEditor

#Region " Instance Fields "

    ''' <summary>
    ''' Starts as Nothing until some code sets it.
    ''' </summary>
    Private _BankAccount As BankAccount

#End Region

End Class
