' Edits one AutoTransaction that the caller places in the AutoTransaction property before the form
' loads. The constructor fills the period list; Load either sets defaults for a new payment or
' copies the stored one into the controls and locks its fund, amount, period and start date. Save
' runs ValidForm, copies the controls back into the same object and, for a new payment, fills its
' remaining fields and inserts it with DBNew.
Imports libLockdown

''' <summary>
''' A resident's recurring payment (an AutoTransaction): the fund paid, the amount each period,
''' the dates, an optional total at which it stops, and whether it is active. A new payment is
''' saved here; the caller saves the edits of an existing one.
''' </summary>
Public Class frmPayment

    Private _AutoTransaction As AutoTransaction

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.MoneyIcon
        ' Items are added in GetValues order, ascending by value, so a list index equals the enum
        ' value when the values run 0, 1, 2 without gaps; Load relies on this when it sets
        ' SelectedIndex from an enum value.
        For Each p As AutoTransaction.PeriodTypeEnum In [Enum].GetValues(GetType(AutoTransaction.PeriodTypeEnum))
            cmbPeriodType.Items.Add(New Infragistics.Win.ValueListItem With {.DisplayText = p.ToString, .DataValue = p})
        Next

    End Sub

    Public Property AutoTransaction() As AutoTransaction
        Get
            Return _AutoTransaction
        End Get
        Set(ByVal Value As AutoTransaction)
            _AutoTransaction = Value
        End Set
    End Property

    Private Sub frmPayment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode OrElse _AutoTransaction Is Nothing Then Exit Sub
        Dim IsNew As Boolean = _AutoTransaction.IsNew
        If IsNew Then
            dtStart.Value = Date.Today
            dtEnd.Value = Date.Today.AddYears(1)
            cmbPeriodType.SelectedIndex = AutoTransaction.PeriodTypeEnum.Monthly
            chkActive.Checked = True
        Else
            ' A stored fund is selected only when SecEntityID is positive.
            If _AutoTransaction.SecEntityID > 0 Then ucPayAccount.FindSiteFund(CInt(_AutoTransaction.SecEntityID))
            nmAmount.Value = _AutoTransaction.Amount
            dtStart.Value = _AutoTransaction.DateStart
            dtEnd.Value = _AutoTransaction.DateEnd
            cmbPeriodType.SelectedIndex = _AutoTransaction.PeriodType
            ' Setting chkByTotal here raises chkByTotal_CheckedChanged, which enables the total
            ' and disables the end date.
            chkByTotal.Checked = (_AutoTransaction.ProcessingMethod = AutoTransaction.ProcessingMethods.ByTotalAmount)
            nmTotalAmount.Value = _AutoTransaction.TotalAmount
            txtComment.Text = _AutoTransaction.Comment
            chkActive.Checked = _AutoTransaction.IsActive
            ' Only the active flag of an existing payment may change.
            ucPayAccount.Enabled = False
            nmAmount.Enabled = False
            cmbPeriodType.Enabled = False
            dtStart.Enabled = False
        End If
        ' A new payment has no active box to clear; Save always makes it active.
        chkActive.Visible = Not IsNew
    End Sub

    Private Function ValidForm() As Boolean
        ' An existing payment passes with no selection because Save keeps its stored SecEntityID.
        If ucPayAccount.SelectedItem Is Nothing AndAlso _AutoTransaction.SecEntityID < 1 Then
            MsgBox("Please select the fund to pay.", MsgBoxStyle.Exclamation, "No Fund Selected")
            Return False
        End If
        If nmAmount.Value <= 0 Then
            MsgBox("Please enter an amount.", MsgBoxStyle.Exclamation, "No Amount")
            Return False
        End If
        ' For an amount of 50, a total of 40 is refused and a total of 50 allows exactly one
        ' payment.
        If chkByTotal.Checked AndAlso nmTotalAmount.Value < nmAmount.Value Then
            MsgBox("The total must be at least the amount of one payment.", MsgBoxStyle.Exclamation, "Total Amount")
            Return False
        End If
        ' Only the date parts are compared, so a start and end on the same day pass.
        If dtEnd.Value.Date < dtStart.Value.Date Then
            MsgBox("The end date is before the start date.", MsgBoxStyle.Exclamation, "Dates")
            Return False
        End If
        Return True
    End Function

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Not ValidForm() Then Exit Sub
        Try
            With _AutoTransaction
                If ucPayAccount.SelectedItem IsNot Nothing Then .SecEntityID = CType(ucPayAccount.SelectedItem.DataValue, FinancialEntity).EntityID
                ' CInt rounds a fractional value to the nearest whole number, halves to even, so
                ' 2.5 becomes 2.
                .Amount = CInt(nmAmount.Value)
                .PeriodType = CType(cmbPeriodType.SelectedItem.DataValue, AutoTransaction.PeriodTypeEnum)
                .DateStart = dtStart.Value.Date
                .DateEnd = dtEnd.Value.Date
                .ProcessingMethod = If(chkByTotal.Checked, AutoTransaction.ProcessingMethods.ByTotalAmount, AutoTransaction.ProcessingMethods.ByEndDate)
                .TotalAmount = CInt(nmTotalAmount.Value)
                .Comment = txtComment.Text
                If .IsNew Then
                    .Type = Transaction.TransactionType.Bill
                    .IsActive = True
                    .DateAssigned = Date.Now
                    ' The first payment is due on the start date, and a monthly one keeps the
                    ' start's day of month: a start on the 15th gives MonthlyBillDay 15.
                    .DateNextDue = .DateStart
                    If .PeriodType = AutoTransaction.PeriodTypeEnum.Monthly Then .MonthlyBillDay = .DateStart.Day
                    .UserID = GlobalSettings.CurrentUser.UserID
                    .FacilityID = GlobalSettings.CurrentFacility.FacilityID
                    .DBNew(Nothing)
                ' For an existing payment, only a change from active to inactive is applied here,
                ' stamping DateDisabled; checking the box on an inactive payment does not
                ' reactivate it.
                ElseIf .IsActive AndAlso Not chkActive.Checked Then
                    .IsActive = False
                    .DateDisabled = Date.Now
                End If
            End With
        Catch ex As Exception
            ' On failure the form stays open with no DialogResult, so the user can try again.
            MsgBoxLog("Error Saving Payment", ErrorMsgType.ErrorMsg, "Try this again in a few minutes.  If the problem persists, contact technical support.", ex.Message)
            Exit Sub
        End Try
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub chkByTotal_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkByTotal.CheckedChanged
        nmTotalAmount.Enabled = chkByTotal.Checked
        dtEnd.Enabled = Not chkByTotal.Checked
    End Sub

End Class
