' Declares the ucLetterEdit class, whose handlers for its buttons, labels, letter combo and
' letter-name box are bound through Handles clauses but have empty bodies, so those events run no
' code here.
Imports Lockdown
Imports GrapeCity.ActiveReports
Imports Infragistics.Documents.Excel
Imports Infragistics.Documents.Excel.FileFormat
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl
Imports System.Windows.Forms.RichTextBox
Public Class ucLetterEdit

  Private Sub cmdHelp_Click(sender As Object, e As EventArgs) Handles cmdHelp.Click

  End Sub

  ''' <summary>
  ''' Has no Handles clause, so it runs only if other code attaches it to an event.
  ''' </summary>
  Private Sub UltraLabel2_Click(sender As Object, e As EventArgs)

  End Sub

  Private Sub lblNewFund_Click(sender As Object, e As EventArgs) Handles lblNewFund.Click

  End Sub

  ''' <summary>
  ''' Bound to cmbLetters.ValueChanged despite its name, so choosing a letter runs nothing here.
  ''' </summary>
  Private Sub cmbCashDrawers_ValueChanged(sender As Object, e As EventArgs) Handles cmbLetters.ValueChanged

    End Sub

  Private Sub UltraLabel1_Click(sender As Object, e As EventArgs)

  End Sub

  ''' <summary>
  ''' Bound to txtLetterName.ValueChanged, not a drawer field.
  ''' </summary>
  Private Sub txtDrawerName_ValueChanged(sender As Object, e As EventArgs) Handles txtLetterName.ValueChanged

  End Sub

  Private Sub lblFundName_Click(sender As Object, e As EventArgs) Handles lblFundName.Click

  End Sub

  Private Sub UltraLabel3_Click(sender As Object, e As EventArgs)

  End Sub

  ''' <summary>
  ''' With an empty body, a Save click writes nothing from this handler.
  ''' </summary>
  Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click

  End Sub

  Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click

  End Sub

  ''' <summary>
  ''' Like the UltraLabel handlers, it lacks a Handles clause.
  ''' </summary>
  Private Sub RichTextBox2_TextChanged(sender As Object, e As EventArgs)

  End Sub

End Class
