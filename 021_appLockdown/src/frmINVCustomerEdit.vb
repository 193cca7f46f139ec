' Designer-managed part of the partial Windows Forms class frmINVCustomerEdit, which uses
' Infragistics controls plus the appLockdown contact list control. It declares the form's controls
' and private fields, and overrides Dispose so the designer's component container is released
' before the base form is disposed.
Imports libLockdown

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmINVCustomerEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call (disposing is True),
        ' not during finalization.
        If disposing Then
            ' The components container can be Nothing when no non-visual designer component was
            ' added, so it is checked before use.
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' The base Form cleanup runs whether disposing is True or False, after the container has
        ' been released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UcContactList1 As appLockdown.ucContactList
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblVendingMachines As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbVendingMachineLocation As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblVendingMachineLocation As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkWebserviceFileTransfer As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblWebTaxRate4Percent As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtWebTaxRate4 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblWebTaxRate3Percent As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtWebTaxRate3 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblWebTaxRate2Percent As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtWebTaxRate2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblWebTaxRatePercent As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtWebTaxRate As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel19 As Infragistics.Win.Misc.UltraLabel

    ''' <summary>
    ''' Nothing in this part of the class assigns these reference fields, so they start as Nothing.
    ''' </summary>
    Private _Customer As FinancialEntity
    Private _Details As CustomerDetailList
    Private _Detail As CustomerDetail
    Private _Users As UserList

    ''' <summary>
    ''' These Boolean flags start as False.
    ''' </summary>
    Private _BulkPriceListChanged As Boolean
    Private _PriceListChanged As Boolean
    Private _WebPackEmailCodeChanged As Boolean

    Private _Products As ProductList
    Private _ProductPrices As ProductPriceList
    Private _WarnOnSave As Boolean

End Class
