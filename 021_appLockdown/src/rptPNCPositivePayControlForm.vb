' Fills the positive-pay control form from the site's primary contact and from values the caller
' must set on the public fields before the report runs. ReportStart caches the contact once.
' Detail_Format then writes the contact details, account number, check range, counts, totals and a
' joined list of issue dates.
Partial Public Class rptPNCPositivePayControlForm

    Private _SiteContact As libLockdown.Contact

    Public IssuedChecksTotal As Long = 0
    Public VoidedChecksTotal As Long = 0
    Public BeginningCheckNumber As Long
    Public EndingCheckNumber As Long
    Public IssueCount As Integer
    Public VoidCount As Integer
    Public CheckBankAccount As libLockdown.BankAccount

    Public IssueDates As ArrayList

    Private Sub rptTransactions_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Detail_Format reads this cached contact, so it relies on ReportStart having run first.
        _SiteContact = libLockdown.Globals.GlobalSettings.Site.GetPrimaryContact()
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        lblTopRightDate.Text = Date.Now.ToString("M/d/yyyy")
        lblCustomerName.Text = _SiteContact.FirstName & " " & _SiteContact.LastName
        lblCustomerAddress1.Text = _SiteContact.BusinessStreet
        lblCustomerAddress2.Text = _SiteContact.BusinessCity & ", " & _SiteContact.BusinessState & "  " & _SiteContact.BusinessZIP
        lblCustomerFaxNumber.Text = _SiteContact.BusinessFax
        lblCustomerTelephoneNumber.Text = _SiteContact.BusinessPhone
        ' PadLeft pads to at least ten characters, so 12345 becomes 0000012345, and it never cuts
        ' a longer number.
        lblBankAccountNumbers.Text = CheckBankAccount.AccountNumber.ToString.PadLeft(10, "0"c)
        lblDateOfTransmission.Text = Date.Now.ToString("M/d/yyyy")
        lblBeginningCheckNumber.Text = BeginningCheckNumber.ToString.PadLeft(10, "0"c)
        lblEndingCheckNumber.Text = EndingCheckNumber.ToString.PadLeft(10, "0"c)

        lblCustomerCompany.Text = libLockdown.Globals.GlobalSettings.Site.Name

        ' When a count is zero, its count and total labels keep their designer text.
        If IssueCount > 0 Then
            lblTransmissionIssueTotal.Text = modGeneral.MoneyFormatShort(IssuedChecksTotal)
            lblTransmissionIssueCount.Text = IssueCount.ToString
        End If
        If VoidCount > 0 Then
            lblTransmissionCancelCount.Text = VoidCount.ToString
            lblTransmissionCancelTotal.Text = modGeneral.MoneyFormatShort(VoidedChecksTotal)
        End If

        ' IssueDates must be set and must hold Strings, since For Each casts each element.
        For Each newIssueDate As String In Me.IssueDates
            'add the issue date to the list of issue dates
            If lblTransmissionIssueDates.Text.Trim.Length > 0 Then
                lblTransmissionIssueDates.Text &= ", "
            End If
            lblTransmissionIssueDates.Text &= newIssueDate
        Next

    End Sub

End Class
