' Sets which inmate-detail fields the control shows, based on the global user options and the
' current user's permissions, and shifts some controls left or down into the space left by hidden
' fields. Several of the methods read the Visible state set by others, so the order of calls
' matters. The DOC number, OPUS ID and gender visibility must be set before the billing code
' layout. Birthday must be settled before privilege. The Inmate property holds the financial
' entity the control shows and reloads its accounts on assignment.
Partial Public Class ucInmate
    Inherits System.Windows.Forms.UserControl

    Private Sub UpdateDOCNumberDisplay()
        ' Visibility follows the DOC option alone, while the caption below follows the separate
        ' misc ID option.
        If libLockdown.Globals.GlobalSettings.UserOptions.ResidentDOCNumberTracked("") Then
            lblDOCNumber.Visible = True
            txtDOCNumber.Visible = True
        Else
            lblDOCNumber.Visible = False
            txtDOCNumber.Visible = False
        End If
        If libLockdown.Globals.GlobalSettings.UserOptions.ResidentMiscIDTracked("") Then
            lblDOCNumber.Text = "Misc ID:"
        End If
    End Sub

    Private Sub UpdateOPUSIDDisplay()
        ' Stays hidden in add-inmate mode even when the option is on.
        If libLockdown.Globals.GlobalSettings.UserOptions.ResidentOPUSIDTracked("") AndAlso Not _AddInmateMode Then
            lblOPUSID.Visible = True
            txtOPUSID.Visible = True
        Else
            lblOPUSID.Visible = False
            txtOPUSID.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Reads the visibility of the social security, OPUS ID, driver's license and DOC controls, so
    ''' those must already be set for this placement to be right.
    ''' </summary>
    Private Sub UpdateBillingCodeDisplay()
        If Not lblSocialSecurity.Visible Then
            lblBillingCode.Location = lblSocialSecurity.Location
        ElseIf Not lblOPUSID.Visible AndAlso Not txtDriversLicense.Visible Then
            lblBillingCode.Location = txtSocialSecurity.Location
            lblBillingCode.Left += txtSocialSecurity.Size.Width + 5
        ElseIf Not lblDOCNumber.Visible Then
            lblBillingCode.Location = lblDOCNumber.Location
            txtBillingCode.Location = txtDOCNumber.Location
        End If
        ' Whichever branch ran, the text box sits 5 pixels right of the label's final position.
        txtBillingCode.Location = lblBillingCode.Location
        txtBillingCode.Left += lblBillingCode.Size.Width + 5
        ' Shown only when both the billing code restriction and the generic LANDAVEL with deposits
        ' option are on.
        txtBillingCode.Visible = libLockdown.Globals.GlobalSettings.UserOptions.EnableXJailBillingCodeRestriction("") AndAlso libLockdown.Globals.GlobalSettings.UserOptions.LockdownGenericLANDAVELWithDeposits("")
        lblBillingCode.Visible = txtBillingCode.Visible
    End Sub

    Private Sub UpdateSavingsDisplay()
        ' The checkbox needs only the savings option, but the label also needs the current user to
        ' hold the SavingsTransfers permission.
        If libLockdown.Globals.GlobalSettings.UserOptions.SavingsAccountsEnabled("") Then
            chkSavings.Visible = True
            If libLockdown.Globals.GlobalSettings.CurrentUser.IsAllowed(libLockdown.User.UserAccessFlag.SavingsTransfers) Then
                lblSavings.Visible = True
            Else
                lblSavings.Visible = False
            End If
        Else
            chkSavings.Visible = False
            lblSavings.Visible = False
        End If
    End Sub

    Private Sub UpdateBirthDayDisplay()
        If libLockdown.Globals.GlobalSettings.UserOptions.ResidentBirthdayTracked("") Then
            lblBirthdate.Visible = True
            meBirthdate.Visible = True
            ' When gender is hidden, the birthday controls move left into the gender column.
            If Not lblGender.Visible Then
                lblBirthdate.Left = lblGender.Left
                meBirthdate.Left = txtGender.Left
            End If
        Else
            lblBirthdate.Visible = False
            meBirthdate.Visible = False
        End If
    End Sub

    Private Sub UpdatePrivilegeDisplay()
        If libLockdown.Globals.GlobalSettings.UserOptions.ResidentPrivilegeTracked("") Then
            lblPrivilegeLevel.Visible = True
            nmPrivilegeLevel.Visible = True
            ' Only moves when birthdate is hidden. It takes the gender column if gender is hidden
            ' too, and otherwise the birthdate column.
            If Not lblBirthdate.Visible Then
                If Not lblGender.Visible Then
                    lblPrivilegeLevel.Left = lblGender.Left
                    nmPrivilegeLevel.Left = txtGender.Left
                Else
                    lblPrivilegeLevel.Left = lblBirthdate.Left
                    nmPrivilegeLevel.Left = meBirthdate.Left
                End If
            End If
        Else
            lblPrivilegeLevel.Visible = False
            nmPrivilegeLevel.Visible = False
        End If
    End Sub

    Private Sub UpdateLocationDisplay()
        ' The returned count reveals location fields in order. For example, 2 shows lblLocation1,
        ' cmbLocation1 and cmbLocation2 and hides 3 and 4, while 0 hides all of them.
        If libLockdown.Globals.GlobalSettings.UserOptions.ResidentLocationFields("") > 0 Then
            lblLocation1.Visible = True
            cmbLocation1.Visible = True
        Else
            lblLocation1.Visible = False
            cmbLocation1.Visible = False
        End If

        If libLockdown.Globals.GlobalSettings.UserOptions.ResidentLocationFields("") > 1 Then
            cmbLocation2.Visible = True
        Else
            cmbLocation2.Visible = False
        End If

        If libLockdown.Globals.GlobalSettings.UserOptions.ResidentLocationFields("") > 2 Then
            cmbLocation3.Visible = True
        Else
            cmbLocation3.Visible = False
        End If

        If libLockdown.Globals.GlobalSettings.UserOptions.ResidentLocationFields("") > 3 Then
            cmbLocation4.Visible = True
        Else
            cmbLocation4.Visible = False
        End If
    End Sub

    Public Property Inmate() As libLockdown.FinancialEntity
        Get
            Return _Inmate
        End Get
        Set(value As libLockdown.FinancialEntity)
            ' The released credit card list is cleared on every assignment before the new entity's
            ' accounts are loaded.
            _Inmate = value
            _ReleasedCreditCards.Clear()
            _Inmate.LoadAccounts()
        End Set
    End Property

End Class
