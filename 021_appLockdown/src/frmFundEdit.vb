' Designer half of a Windows Forms dialog that declares its Infragistics labels, buttons, editors
' and two private fields, and releases the component container on disposal.
#Region " Imports "

Imports libLockdown
Imports libLockdown.General
Imports System.Diagnostics

Imports libDebitCards
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
#End Region
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFundEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are touched only on an explicit Dispose, not from the finalizer.
        If disposing Then
            ' components stays Nothing when the designer added no non-visual components.
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths so the base form still frees its handle and controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the form's other part attach to these controls.
    ''' </summary>
    Friend WithEvents lblNewFund As UltraLabel
    Friend WithEvents cmdHelp As UltraButton
    Friend WithEvents CmdClose As UltraButton
    Friend WithEvents cmdSave As UltraButton
    Friend WithEvents cmdCreateNewUser As UltraButton
    Friend WithEvents UltraLabel3 As UltraLabel
    Friend WithEvents UltraLabel2 As UltraLabel
    Friend WithEvents txtFundName As UltraWinEditors.UltraTextEditor
    Friend WithEvents lblCollectPercent As UltraLabel
    Friend WithEvents lblFundGroup As UltraLabel
    Friend WithEvents ddlFundGroup As UltraWinEditors.UltraComboEditor
    Friend WithEvents chkOnsiteCommissaryFund As UltraWinEditors.UltraCheckEditor

#Region " Private Fields "

    ''' <summary>
    ''' Nothing in this part assigns these fields.
    ''' </summary>
    Private _Fund As FinancialEntity
    Private _frmContacts As frmFundContacts
#End Region

End Class
