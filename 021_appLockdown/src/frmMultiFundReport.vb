' Builds a fixed dialog in code, lists every site fund in a checked list, and on View or Print
' turns the checked funds, all residents sorted by SSN prefix and SSN, and every account numbered
' 2000 into one rptMultiFundBalances report. Load fills _Funds and the list box in the same order,
' so a checked index in the list is also that fund's index in _Funds. BankAccounts must be set
' before View or Print to reach the subtitle; when it is unset or empty, only fund names appear.
Imports libLockdown

''' <summary>
''' Picks several site funds and shows the residents' balances in them together, one row per
''' resident, through rptMultiFundBalances: the residents' accounts (number 2000) whose sub-account
''' is one of the chosen funds' ledger references. BankAccounts, from the fund printing screen,
''' names the bank accounts in the subtitle.
''' </summary>
Public Class frmMultiFundReport
    Inherits System.Windows.Forms.Form

    Public Property BankAccounts As BankAccountList

    Private lstFunds As New CheckedListBox
    ''' <summary>
    ''' Kept parallel to lstFunds.Items: the list box holds only display names, and RunReport reads
    ''' the fund entity back by the same index.
    ''' </summary>
    Private _Funds As New List(Of FinancialEntity)
    Private WithEvents cmdView As New Button
    Private WithEvents cmdPrint As New Button
    Private WithEvents cmdClose As New Button

    Public Sub New()
        Me.Text = "Multiple Fund Balances"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(340, 330)
        lstFunds.SetBounds(10, 10, 320, 270)
        lstFunds.CheckOnClick = True
        cmdView.Text = "View" : cmdView.SetBounds(10, 292, 80, 28)
        cmdPrint.Text = "Print" : cmdPrint.SetBounds(100, 292, 80, 28)
        cmdClose.Text = "Close" : cmdClose.SetBounds(250, 292, 80, 28)
        Me.Controls.AddRange(New Control() {lstFunds, cmdView, cmdPrint, cmdClose})
        ' Esc closes the dialog through cmdClose.
        Me.CancelButton = cmdClose
    End Sub

    Private Sub frmMultiFundReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each Fund As FinancialEntity In GlobalSettings.SiteFunds
            _Funds.Add(Fund)
            lstFunds.Items.Add(Fund.DisplayName)
        Next
    End Sub

    Private Sub RunReport(ByVal Destination As modPrinting.ViewPrintEnum)
        Dim Funds As New FinancialEntityList
        Dim Names As New List(Of String)
        For Each i As Integer In lstFunds.CheckedIndices
            ' The first argument is True while Funds is still empty, so it is True for the first
            ' checked fund and False once a lookup has added an entity.
            Funds.DBFind(Funds.Count = 0, FinancialEntityList.DBFindEnum.EntityID, _Funds(i).EntityID)
            Names.Add(_Funds(i).DisplayName)
        Next
        ' CheckedIndices is empty when nothing is checked, so the loop runs no lookups and no
        ' report is built.
        If Names.Count = 0 Then
            MsgBox("Select at least one fund.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)
        Residents.ActivateFilter("", "SSNPrefix ASC, SSN ASC", DataViewRowState.CurrentRows)
        Dim Accounts As New AccountList
        Accounts.DBFind(True, AccountList.DBFindEnum.AllByNumber, "2000")

        Dim rpt As New rptMultiFundBalances
        rpt.Funds = Funds
        rpt.Accounts = Accounts
        rpt.Residents = Residents
        rpt.Title = "Resident Balances by Fund"
        ' With funds A and B and one bank account X, the subtitle is "A, B" on the first line and
        ' "X" on the second.
        Dim SubTitle As String = String.Join(", ", Names)
        If BankAccounts IsNot Nothing AndAlso BankAccounts.Count > 0 Then
            Dim Banks As New List(Of String)
            For Each b As BankAccount In BankAccounts
                Banks.Add(b.AccountName)
            Next
            SubTitle &= vbCrLf & String.Join(", ", Banks)
        End If
        rpt.SubTitle = SubTitle
        ShowReport(Destination, rpt, "", 1)
    End Sub

    Private Sub cmdView_Click(sender As Object, e As EventArgs) Handles cmdView.Click
        RunReport(modPrinting.ViewPrintEnum.View)
    End Sub

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        RunReport(modPrinting.ViewPrintEnum.Print)
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
