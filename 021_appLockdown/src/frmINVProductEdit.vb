' Designer half of the product edit form: it releases the designer's component container when the
' form is disposed and declares the help button, the alternate export code check box and integer
' editor, and a commissary fund override combo with its label. It also holds private fields for
' the edited product, a product list, an inventory product, a kit flag and an inventory financial
' entity.
Imports libLockdown
Imports libLockdown.Data
Imports libLockdown.Objects
Imports libLockdown.Utilities
Imports libLockdown.Forms
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports log4net

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmINVProductEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' components stays Nothing when the designer hosted nothing in a container, so this
            ' check avoids a null reference.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether or not disposing is True, so the form's own cleanup always
        ' happens.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkAltExportCodeEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmAltExportCode As ucIntegerEdit
    Friend WithEvents cmbCommissaryFundOverride As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel

#Region " Member Variables "

    Private _Product As Product
    Private _Products As ProductList

    Private _InvProduct As InventoryProduct

    Private _IsKit As Boolean

    ' 02/08/12  Onsite Changes

    Private _Inventory As FinancialEntity

#End Region

End Class
