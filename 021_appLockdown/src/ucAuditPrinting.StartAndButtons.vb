' Audit printing panel: Start sets today's date range, shows or hides options from the user's
' settings, picks the debt letter mode and loads bank accounts, transaction types, inventory
' locations and the cash drawer grid. View and Print both go through RunReports and differ only in
' the mode they pass. Cash drawer choices are kept in a hashtable of Long keys to include flags,
' which CashDrawerIncludes filters. Close hands this control back to the parent form's display
' stack.
Imports System.Drawing.Printing
Imports clDatabase.clDataAccess
Imports Infragistics.Win.UltraWinGrid
Imports libLockdown
Imports libLockdown.Globals
Imports NetworkCommsDotNet
Imports System.Windows.Forms

Partial Public Class ucAuditPrinting
    Inherits System.Windows.Forms.UserControl

#Region "Controls"
#End Region

#Region "Private Variables"
    Dim _BookingIDSelected As Boolean = False
    Dim _ResidentDetailedBalancesBookingIDSelected As Boolean = False
    Dim _CheckListingBookingIDSelected As Boolean = False
    Dim _VoidedCheckListingBookingIDSelected As Boolean = False
    ''' <summary>
    ''' Maps a cash drawer key (Long) to a Boolean include flag.
    ''' </summary>
    Private _dctCashDrawerInclude As New Hashtable
    Private _CashDrawerBindInProgress As Boolean = False
    ''' <summary>
    ''' Stays Second unless Start finds payment plans enabled and the second debt letter disabled.
    ''' </summary>
    Private _DebtLetterMode As FinancialEntity.DebtLetterTypes = FinancialEntity.DebtLetterTypes.Second
    Private _frmTransactionByCategory As New frmTransactionByCategory
#End Region

#Region "Constructor"
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

#Region "Private Properties"
    Private ReadOnly Property CashDrawerIncludes As Long()
        Get
            Dim lstIncludes As New ArrayList

            For Each kvp As Long In _dctCashDrawerInclude.Keys
                ' Keeps only keys flagged True; for example {5: True, 7: False} yields {5}.
                If _dctCashDrawerInclude(kvp) = True Then
                    lstIncludes.Add(kvp)
                End If
            Next

            ' With no included drawers, this returns an empty Long array.
            CashDrawerIncludes = lstIncludes.ToArray(GetType(Long))
        End Get
    End Property
#End Region

#Region "Public Methods"
    Public Sub Start()
        ' Any failing step jumps to the handler, so every load after it is skipped.
        Try
            dtStartDate.Value = Date.Today.Date
            dtEndDate.Value = Date.Today.Date

            chkPhoneUsage.Visible = GlobalSettings.UserOptions.PhoneLoggingEnabled()

            ' This only turns the checkbox on; when the option is off, the visibility set
            ' elsewhere stays as it is.
            If GlobalSettings.UserOptions.LockdownGenericLANDAVELWithDeposits = True Then
                chkInterfaceTransactions.Visible = True
            End If

            'handle depositor visibles
            LoadDepositorInfoSwitch()

            'view saving accounts if the user has access
            chkResBalancesSavings.Visible = GlobalSettings.UserOptions.SavingsAccountsEnabled()
            chkResBalanceDetailswithSavings.Visible = GlobalSettings.UserOptions.SavingsAccountsEnabled()
            lblBalanceDetailsSort.Visible = GlobalSettings.UserOptions.SavingsAccountsEnabled()

            If GlobalSettings.UserOptions.PaymentPlansEnabled = True Then
                chkReprintDebtLetters.Visible = True
                ' The label text shows the user which letter type reprints will use.
                If GlobalSettings.UserOptions.DebtLetter2Enabled Then
                    _DebtLetterMode = FinancialEntity.DebtLetterTypes.Second
                    lblDebtLetterMode.Text = "Second Letter"
                Else
                    _DebtLetterMode = FinancialEntity.DebtLetterTypes.MissedPayment
                    lblDebtLetterMode.Text = "Missed Payment"
                End If
            Else
                lblDebtLetterMode.Visible = False
                chkReprintDebtLetters.Visible = False
            End If

            LoadBankAccounts()

            LoadTransactionTypes()

            modGeneral.LoadInventoryList(listInventoryLocations)

            'bind grids
            BindCashDrawerGrid()
        Catch ex As Exception
            HandleException(ex, " error starting auditing printing panel ")
        End Try

    End Sub
#End Region

#Region "Private Subroutines"

    Private Sub cmdView_Click(sender As Object, e As EventArgs) Handles cmdView.Click
        RunReports(modPrinting.ViewPrintEnum.View)
    End Sub

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        RunReports(modPrinting.ViewPrintEnum.Print)
    End Sub

    Private Sub cmdHelp_Click(sender As Object, e As EventArgs) Handles cmdHelp.Click
        Dim frmHelp As New frmHelpDisplay
        frmHelp.ShowHelpFile(frmHelpDisplay.HelpFileEnum.ResidentReports)
        frmHelp.Show()
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        'close this screen
        Dim frmMain As Form1 = Me.ParentForm
        Dim uc As Control = Me
        frmMain.DisplayStack.CloseScreen(uc, False)
    End Sub

#End Region

End Class
