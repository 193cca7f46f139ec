Imports libLockdown

''' <summary>
''' Transactions > Bonds > Nonresident Bond: a bond posted for someone who is not housed. The person
''' is opened as a not-housed resident (booking ID "NonResident"), the bond is written to the agency
''' and, when it has an amount, the bond payment is taken at once through the main window's payment
''' dialog.
''' </summary>
Public Class frmNonResidentBondPayment

    Private _BondFund As FinancialEntity

    Private Sub frmNonResidentBondPayment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        afCounty.ShowBondSiteFunds = True
        afCounty.ShowResidents = False
        afCounty.ShowSiteFunds = False

        If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.BondPayments) Then
            cmdSave.Enabled = False
        End If

        ' The fee works as on the resident bond screen: shown when the option is on, pre-checked
        ' when the default fee is above zero.
        If GlobalSettings.UserOptions.BondFeeEnabled("") Then
            nmFeeAmount.Value = GlobalSettings.UserOptions.BondFee("")
            chkChargeFee.Checked = nmFeeAmount.Value > 0
        Else
            chkChargeFee.Visible = False
            nmFeeAmount.Visible = False
        End If

        ' The default agency is selected as on the resident bond screen.
        If GlobalSettings.UserOptions.BondAgencyIDDefault("") > 0 Then
            For Each vlist As Infragistics.Win.ValueListItem In afCounty.Items
                If CType(vlist.DataValue, FinancialEntity).EntityID = GlobalSettings.UserOptions.BondAgencyIDDefault("") Then
                    afCounty.SelectedItem = vlist
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Every failed check adds its own line to Warnings. A zero amount passes only when the
    ''' ZeroDollarNonResidentBonds option is on.
    ''' </summary>
    Private Function ValidateBond(ByRef Warnings As String) As Boolean
        ValidateBond = True

        If txtLastName.Text.Trim.Length = 0 Then
            ValidateBond = False
            Warnings &= "You must enter a last name. " & vbCrLf
        End If

        If txtResidentID.Text.Trim.Length = 0 Then
            ValidateBond = False
            Warnings &= "You must enter an ID. " & vbCrLf
        End If

        If _BondFund Is Nothing Then
            ValidateBond = False
            Warnings &= "You must select a Bond Agency. " & vbCrLf
        End If

        If txtCaseNumber.Text.Length = 0 And txtWarrantNumber.Text.Length = 0 And txtCitationNumber.Text.Length = 0 Then
            ValidateBond = False
            Warnings &= "You must specify a Case, Warrant, or Citation number. " & vbCrLf
        End If

        If nmAmount.Value < 0 OrElse (nmAmount.Value = 0 AndAlso Not GlobalSettings.UserOptions.ZeroDollarNonResidentBonds) Then
            ValidateBond = False
            Warnings &= "You must enter an amount greater than zero. " & vbCrLf
        End If
        If nmAmount.Value > 1500000000 Then
            ValidateBond = False
            Warnings &= "You must enter an amount less than or equal to $15,000,000.00 " & vbCrLf
        End If

        If nmFeeAmount.Value < 0 Then
            ValidateBond = False
            Warnings &= "The fee can not be negative. " & vbCrLf
        End If
    End Function

    ''' <summary>
    ''' The person and the bond are written in one database transaction, so a refused bond leaves
    ''' no account behind. CreateBond refuses an amount of zero with a BondException even when
    ''' ZeroDollarNonResidentBonds lets it through the form; its message is shown.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim Warnings As String = Nothing
        If Not ValidateBond(Warnings) Then
            MessageBox.Show(Warnings, "Incomplete Bond Details", MessageBoxButtons.OK)
            Exit Sub
        End If

        Dim NonResident As New FinancialEntity
        Dim BondID As Long
        Dim FeeAmount As Integer = If(chkChargeFee.Checked, CInt(nmFeeAmount.Value), 0)

        Try
            GlobalSettings.Database.JoinTransaction()

            NonResident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            NonResident.ResidentSubGroup = FinancialEntity.ResidentSubGroups.NotHoused
            NonResident.LastName = txtLastName.Text.Trim
            NonResident.FirstName = txtFirstName.Text.Trim
            NonResident.ResidentIDString = txtResidentID.Text.Trim
            NonResident.BookingID = "0"
            NonResident.IsActive = True
            NonResident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Automatic, "NONRESIDENT BOND", False, Date.Now, Date.Now, "", 0, 0, False)

            BondID = NonResident.CreateBond(Nothing, _BondFund, nmAmount.Value, Transaction.BondTypes.Cash, txtComment.Text,
                                            txtCaseNumber.Text, txtWarrantNumber.Text, txtCitationNumber.Text, "", "",
                                            False, False, False, "", #1/1/1900#, "", 0, Date.Now, Date.Now,
                                            "", FeeAmount, 0, False, #1/1/1900#)

            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            MessageBox.Show("The bond could not be saved: " & ex.Message, "Nonresident Bond", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try

        ' The payment is taken as for a resident's bond ("Bond Payment" on the resident screen).
        If nmAmount.Value > 0 AndAlso TypeOf Me.Owner Is Form1 Then
            CType(Me.Owner, Form1).InmateAdd(NonResident, True, New Long() {BondID}, True, True, True, frmAdd.PaymentTasks.Bond)
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub afCounty_AccountSelected(ByVal Entity As FinancialEntity, ByVal Committed As Boolean) Handles afCounty.AccountSelected
        _BondFund = Entity
    End Sub

    Private Sub chkChargeFee_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkChargeFee.CheckedChanged
        nmFeeAmount.Enabled = chkChargeFee.Checked
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
