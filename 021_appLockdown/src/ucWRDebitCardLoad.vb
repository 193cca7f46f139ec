Imports libLockdown
Imports libLockdown.Globals

''' <summary>
''' Debit Cards > WR Load: loads money from a work-release resident's account onto the resident's
''' work-release debit card (the active card of the WorkReleaseDebitCardPropertyGroupID property
''' group). The load is a debit card release through the card library of the debit card options,
''' as a debit disbursement is.
''' </summary>
Public Class ucWRDebitCardLoad

    Private _Resident As FinancialEntity
    Private _CardNumber As String = ""

    Public Sub Start()
        afResident.ShowResidents = True
        afResident.ShowSiteFunds = False
        nmAmount.Value = GlobalSettings.UserOptions.WRPhysicalCardAmount("")
        ShowResident()
        afResident.Focus()
    End Sub

    Private Sub afResident_AccountSelected(ByVal Entity As FinancialEntity, ByVal Committed As Boolean) Handles afResident.AccountSelected
        If Committed Then
            _Resident = Entity
            ShowResident()
        End If
    End Sub

    ''' <summary>
    ''' Shows the resident's work-release card and balance; with no card the load stays off.
    ''' </summary>
    Private Sub ShowResident()
        _CardNumber = ""
        lblCard.Text = ""
        lblBalance.Text = ""
        If _Resident IsNot Nothing AndAlso _Resident.EntityID > 0 Then
            Dim Cards As ResidentPropertyList = _Resident.GetActivePropertyByGroup(GlobalSettings.UserOptions.WorkReleaseDebitCardPropertyGroupID(""))
            If Cards IsNot Nothing AndAlso Cards.Count > 0 Then
                _CardNumber = Cards(0).ItemNumber
                lblCard.Text = "Card ending " & Microsoft.VisualBasic.Right(_CardNumber, 4)
            Else
                lblCard.Text = "No work release card"
            End If
            lblBalance.Text = modGeneral.MoneyFormat(_Resident.GetPrimaryAccountBalance())
        End If
        cmdLoad.Enabled = _CardNumber.Length > 0
    End Sub

    ''' <summary>
    ''' The release bills the resident's account and then loads the card through the card library;
    ''' a refused load is shown and nothing stays written.
    ''' </summary>
    Private Sub cmdLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLoad.Click
        If _Resident Is Nothing OrElse _CardNumber.Length = 0 Then Exit Sub
        If nmAmount.Value <= 0 Then
            MessageBox.Show("You must enter an amount greater than zero.", "WR Load")
            Exit Sub
        End If
        If nmAmount.Value > _Resident.GetPrimaryAccountBalance() Then
            MessageBox.Show(_Resident.DisplayName & " does not have enough money for this load.", "WR Load")
            Exit Sub
        End If

        ' The card holder's address: the resident's primary contact, or the site's when the option
        ' allows it.
        Dim Contacts As New ContactList
        Dim ResidentContact As Contact = Nothing
        Contacts.DBFind(ContactList.DBFindEnum.ByEntityID, _Resident.EntityID)
        For Each c As Contact In Contacts
            If ResidentContact Is Nothing OrElse c.Type = Contact.ContactType.Primary Then ResidentContact = c
        Next
        If ResidentContact Is Nothing AndAlso GlobalSettings.UserOptions.UseSiteAddressOnDebitReleases("") Then
            ResidentContact = GlobalSettings.Site.GetPrimaryContact
        End If
        If ResidentContact Is Nothing Then
            MessageBox.Show("The resident has no contact address for the card.", "WR Load")
            Exit Sub
        End If

        Dim TransID As Long
        Dim CardNumber As String = _CardNumber
        Try
            Cursor.Current = Cursors.WaitCursor
            _Resident.ReleaseDebitCard(Nothing, CType(GlobalSettings.UserOptions.DebitCardLibrary, libDebitCards.ModGeneral.DebitLibrary), CardNumber,
                                       ResidentContact.HomeStreet, "", ResidentContact.HomeCity, ResidentContact.HomeState, ResidentContact.HomeZIP,
                                       _Resident.SocialSecurityID, ResidentContact.HomePhoneScrubbed, nmAmount.Value, txtComment.Text,
                                       GlobalSettings.CashDrawer.BankAccountID, False, False, Nothing, Nothing, Nothing, TransID, ResidentContact,
                                       FinancialEntity.ResidentReleaseType.DebitDisburse)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "WR Load")
            Exit Sub
        Finally
            Cursor.Current = Cursors.Default
        End Try

        MessageBox.Show("The card was loaded with " & modGeneral.MoneyFormat(nmAmount.Value) & ".", "WR Load")
        txtComment.Text = ""
        ShowResident()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        TFGlobals.MainForm.DisplayStack.CloseScreen(Me, False)
    End Sub

End Class
