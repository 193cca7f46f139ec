' Builds and views or prints tag reports: remittance checks written from a fund, one tag sweep
' report per remittance check, and a fee payments summary. The View and Print buttons both go
' through RunReports, which turns the date and time boxes into _StartDate and _EndDate and then
' runs each ticked report in turn. The fund picked in the account finder is kept in _Fund and
' checked before the reports that need it. Start sets both date pickers to today.
Imports libLockdown
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win
Imports System.Linq
Imports appLockdown.modReports

Public Class ucTagPrinting

    Private _Fund As libLockdown.FinancialEntity
    Private _StartDate As Date
    Private _EndDate As Date
    ''' <summary>
    ''' Set the first time the select-a-fund message appears, so FundSelectionCheck shows it only
    ''' once for the life of the control; nothing shown resets it.
    ''' </summary>
    Private _SelectFundWarningShown As Boolean = False

    Private Enum ResidentListType
        AllResidents = 1
        CurrentResidents = 2
        FormerResidents = 3
    End Enum


    ''' <summary>
    ''' Only the dates are set here; the time boxes keep whatever values they already hold.
    ''' </summary>
    Public Sub Start()
        dtStartDate.Value = Date.Today
        dtEndDate.Value = Date.Today
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Reads _Fund.EntityID directly, so it relies on RunReports having passed FundSelectionCheck
    ''' first; a Nothing _Fund would throw here.
    ''' </summary>
    Private Sub RunCheckReport(ByVal Destination As modPrinting.ViewPrintEnum)
        Dim objReport As rptChecksDeposits
        Dim colTransactions As TransactionList

        If _Fund.EntityID < 1 Then
            MsgBox("Please select a fund first.")
            Exit Sub
        End If


        colTransactions = New TransactionList()
        colTransactions.DBFind(TransactionList.DBFindEnum.TagRemittanceChecks, _Fund.EntityID, 0, _StartDate, _EndDate)

        objReport = New rptChecksDeposits
        objReport.Transactions = colTransactions
        objReport.Title = "Remittance Checks Written from " & _Fund.Name
        objReport.SubTitle = PeriodSubTitle()
        ShowReport(Destination, objReport, "", 1)
    End Sub

    ''' <summary>
    ''' Has two modes. If CheckNumber is positive, it looks up that one check, ignores the fund and
    ''' dates, and reports on it only if it is a remittance check. Otherwise it uses the fund and
    ''' date range, for example CheckNumber 0 with a fund selected.
    ''' </summary>
    Private Sub RunRemittanceReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal CheckNumber As Integer)
        Dim tmpTran As Transaction
        Dim colTransactions As TransactionList
        colTransactions = New TransactionList

        If CheckNumber > 0 Then
            colTransactions.DBFind(True, TransactionList.DBFindEnum.CheckByNumber, CheckNumber)
            If colTransactions.Count > 0 Then
                ' If several checks share the number, only the first match is used.
                Dim tmpTrans As Transaction = colTransactions(0)
                If tmpTrans.CheckType <> Transaction.CheckTypes.RemittanceCheck Then
                    MsgBox("That check is not a tagged remittance check.")
                Else
                    RunTagSweepReport(Destination, tmpTrans.TransactionID)
                End If
                ' Returning from both branches stops the fund and date search from running when a
                ' number was given.
                Return
            Else
                MsgBox("Could not find a check for that number.")
                Return
            End If
        End If

        If _Fund.EntityID < 1 Then
            MsgBox("Please select a fund first.")
            Exit Sub
        End If

        ' Get all remittance checks written from the account in the transaction list
        colTransactions.DBFind(True, TransactionList.DBFindEnum.TagRemittanceChecks, _Fund.EntityID, 0, _StartDate, _EndDate)
        If colTransactions.Count <= 0 Then
            MsgBox("Could not find a check in the selected time period.")
            Return
        End If

        ' Now make a separate report for each one.
        For Each tmpTran In colTransactions
            ' Each check gets its own report, so finding three checks sends three separate reports
            ' to Destination.
            RunTagSweepReport(Destination, tmpTran.TransactionID)
        Next

    End Sub

    ''' <summary>
    ''' Loads every tag and hands the report the fund and date range along with the full list. Its
    ''' subtitle shows only dates, unlike PeriodSubTitle.
    ''' </summary>
    Private Sub RunTagSummaryReport(ByVal Destination As modPrinting.ViewPrintEnum)
        Dim tmpReport As rptTagSummary
        Dim tmpTagList As TagList

        tmpTagList = New TagList
        tmpReport = New rptTagSummary()
        tmpTagList.DBFind(TagList.DBFindEnum.All, 0)
        tmpReport.Tags = tmpTagList
        tmpReport.StartDate = _StartDate
        tmpReport.EndDate = _EndDate
        tmpReport.Fund = _Fund
        tmpReport.Title = "Fee Payments Summary Report"
        tmpReport.SubTitle = "Date From: " & _StartDate.ToShortDateString & " To " & _EndDate.ToShortDateString
        ShowReport(Destination, tmpReport, "", 1)
    End Sub

    ''' <summary>
    ''' Shows times as well as dates, because the period comes from the date boxes combined with the
    ''' time boxes.
    ''' </summary>
    Private Function PeriodSubTitle() As String
        PeriodSubTitle = "Period " & _StartDate.ToShortDateString & " " & _
                        _StartDate.ToShortTimeString & " to " & _
                        _EndDate.ToShortDateString & " " & _EndDate.ToShortTimeString
    End Function

    ''' <summary>
    ''' Committed is ignored, so every selection replaces _Fund, even one that is not committed.
    ''' </summary>
    Private Sub UcAccountFind1_AccountSelected(Entity As libLockdown.FinancialEntity, Committed As Boolean) Handles UcAccountFind1.AccountSelected
        _Fund = Entity
    End Sub

    Private Sub cmdView_Click(sender As Object, e As EventArgs) Handles cmdView.Click
        RunReports(modPrinting.ViewPrintEnum.View)
    End Sub

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        RunReports(modPrinting.ViewPrintEnum.Print)
    End Sub

    Private Sub cmdHelp_Click(sender As Object, e As EventArgs) Handles cmdHelp.Click
        Dim tmpForm As frmHelpDisplay

        tmpForm = New frmHelpDisplay
        tmpForm.ShowHelpFile(frmHelpDisplay.HelpFileEnum.ResidentReports)
        tmpForm.Show()
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        ' Closes through the parent's DisplayStack, so this control must be hosted on a Form1 or
        ' the cast fails.
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    ''' <summary>
    ''' Returns False when there is no fund or its EntityID is below 1. RunReports can call this up
    ''' to three times in one run, and the flag keeps that to a single message.
    ''' </summary>
    Private Function FundSelectionCheck() As Boolean
        Dim tmpFundSelectionCheck As Object

        tmpFundSelectionCheck = True
        If _Fund Is Nothing Then
            If Not _SelectFundWarningShown Then
                MsgBox("Please select an fund first.")
                _SelectFundWarningShown = True
            End If
            tmpFundSelectionCheck = False
        End If
        If Not _Fund Is Nothing Then
            If _Fund.EntityID < 1 Then
                If Not _SelectFundWarningShown Then
                    MsgBox("Please select an fund first.")
                    _SelectFundWarningShown = True
                End If
                tmpFundSelectionCheck = False
            End If
        End If
        FundSelectionCheck = tmpFundSelectionCheck
    End Function

    Private Sub RunReports(ByVal Destination As modPrinting.ViewPrintEnum)
        Dim iCheckNumber As Integer
        ' The wait form is shown before any parsing, and the Finally closes it even when a report
        ' throws or the early Exit Sub runs.
        Dim tmpWait As frmWait = New frmWait
        tmpWait.Message = "Preparing the report"
        tmpWait.Show()
        tmpWait.Refresh()

        Try

            ' Default the dates
            If IsDate(dtStartDate.Text) Then
                ' The date text and the trimmed time text are joined and parsed together. If the
                ' date text is not a date, the start falls back to a fixed early date so that
                ' everything before the end is included.
                _StartDate = CDate(dtStartDate.Text & " " & tmFrom.Text.Trim)
            Else
                _StartDate = CDate("1/1/1990")
            End If
            If IsDate(dtEndDate.Text) Then
                Dim tmpDate As Date
                tmpDate = CDate(dtEndDate.Text & " " & tmTo.Text.Trim)
                ' If the end date text is not valid, the end becomes the current moment.
                _EndDate = MaxMinuteDate(tmpDate)
            Else
                _EndDate = Now()
            End If

            ' Run the report(s)
            If chkChecks.Checked Then
                If FundSelectionCheck() Then
                    RunCheckReport(Destination)
                End If
            End If

            If chkRemittanceReport.Checked Then
                If IsNumeric(nmCheckNumber.Value) Then
                    iCheckNumber = CInt(nmCheckNumber.Value)
                Else
                    iCheckNumber = 0
                End If
                ' With no check number, a failed fund check leaves the whole routine, so a ticked
                ' tag summary is skipped too. A positive number skips the fund check entirely.
                If iCheckNumber = 0 AndAlso Not FundSelectionCheck() Then
                    Exit Sub
                End If
                RunRemittanceReport(Destination, iCheckNumber)
            End If

            ' AndAlso makes the fund check, and any message it shows, happen only when the summary
            ' is ticked.
            If chkTagSummary.Checked AndAlso FundSelectionCheck() Then
                RunTagSummaryReport(Destination)
            End If
        Finally
            tmpWait.Close()
        End Try
    End Sub

    Private Sub UltraLabel1_Click(sender As Object, e As EventArgs) Handles UltraLabel1.Click

    End Sub

    Private Sub chkRemittanceReport_CheckStateChanged(sender As Object, e As EventArgs) Handles chkRemittanceReport.CheckStateChanged
        ' The check number box can be edited only while the remittance report is ticked.
        nmCheckNumber.Enabled = chkRemittanceReport.Checked
    End Sub
End Class
