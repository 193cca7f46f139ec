' Shows one resident record in the account control, checks and copies the fields back into it, and
' saves it. DisplayInmateInfo fills the controls from _Inmate and ends with UpdateDisplay, which
' shows or hides the intake controls by _AddInmateMode. cmdSave_Click runs ValidInmate, then
' ReadInmateFields, then one joined transaction that opens or updates the resident and saves its
' address through SaveContact. Both writes commit or roll back together. The saved record is then
' read back and shown again. The methods share _Inmate, _AddInmateMode and LoadedContact.
Imports libLockdown

''' <summary>
''' The resident record on the account screen: showing it (DisplayInmateInfo), the add mode for a
''' new resident, and saving it (cmdSave).
''' </summary>
Partial Public Class ucInmate
    Inherits System.Windows.Forms.UserControl

    ''' <summary>While True the screen holds a new resident that is not yet saved.</summary>
    Private Property AddInmateMode() As Boolean
        Get
            Return _AddInmateMode
        End Get
        Set(ByVal Value As Boolean)
            ' Setting the property always redraws through UpdateDisplay, while writing
            ' _AddInmateMode directly does not redraw.
            _AddInmateMode = Value
            UpdateDisplay()
        End Set
    End Property

    ''' <summary>The intake fields show only while a new resident is added.</summary>
    Private Sub UpdateDisplay()
        lblAddNewInmate.Visible = _AddInmateMode
        lblIntakeMoney.Visible = _AddInmateMode
        nmIntakeAmount.Visible = _AddInmateMode
        lblIntakeComment.Visible = _AddInmateMode
        txtIntakeComment.Visible = _AddInmateMode
        cmbType.Visible = _AddInmateMode
        ' The number fields depend on txtNumber's text at the moment UpdateDisplay runs, so
        ' filling that text later does not show them until the next call.
        lblNumber.Visible = _AddInmateMode AndAlso txtNumber.Text.Length > 0
        txtNumber.Visible = lblNumber.Visible
        chkAdmitKit.Visible = _AddInmateMode AndAlso GlobalSettings.UserOptions.AdmitKitEnabled
        chkSecondAdmitKit.Visible = _AddInmateMode AndAlso GlobalSettings.UserOptions.SecondAdmitKitEnabled
        ' Matches the guard in cmdSave_Click: outside add mode, a record with EntityID 0 cannot be
        ' saved.
        cmdSave.Enabled = _AddInmateMode OrElse (_Inmate IsNot Nothing AndAlso _Inmate.EntityID > 0)
    End Sub

    ''' <summary>Shows the loaded resident (or a blank or new one) in the screen's fields.</summary>
    Private Sub DisplayInmateInfo()
        Try
            ' A missing resident becomes a blank FinancialEntity, so the code below never reads
            ' from Nothing.
            If _Inmate Is Nothing Then _Inmate = New FinancialEntity

            ' The resident half is filled on screen; the address comes from LoadContact.
            Try
                AutoFillInFields(_Inmate, New Contact, Nothing, New Contact)
            Catch ex As Exception
                ' A value the lists can't show (an unknown ethnic code) leaves the rest to fill.
                EventLogEntry(Me.GetType, ex.Message, EventLogType.Warning)
            End Try
            txtComment.Text = _Inmate.Comment
            txtHeldFor.Text = _Inmate.HeldForAgency
            txtFederalID.Text = _Inmate.FederalID
            txtOPUSID.Text = _Inmate.OPUSID
            chkSavings.Checked = _Inmate.SavingsEnabled
            nmPrivilegeLevel.Value = _Inmate.PrivilegeLevel
            ' Val reads only the leading digits, so "123A" becomes 123 and text that starts with
            ' letters becomes 0.
            nmID.Value = CLng(Val(_Inmate.ResidentIDString))
            lblIDDisplay.Text = _Inmate.ResidentIDString
            ' A year of 1900 or earlier counts as no scheduled release and leaves the field blank.
            If _Inmate.ScheduledReleaseDate.Year > 1900 Then
                dtScheduledRelease.Text = _Inmate.ScheduledReleaseDate.ToShortDateString
            Else
                dtScheduledRelease.Text = ""
            End If
            If _Inmate.IsNew Then
                ' A new or blank record starts without a birthdate or booking date.
                meBirthdate.Text = ""
                ' Only add mode fills in today as the book-in date. A blank record that is not
                ' being added keeps it empty.
                meBookIn.Text = If(_AddInmateMode, Date.Now.ToShortDateString, "")
                nmIntakeAmount.Value = 0
                txtIntakeComment.Text = ""
                UpdateAdmitKitDisplay()
            End If
            LoadContact()
            DisplayEthnicGroup()

            ' With EntityID 0 neither status picture shows, so an unsaved record looks neither
            ' active nor inactive.
            picActive.Visible = _Inmate.EntityID > 0 AndAlso _Inmate.IsActive
            picInactive.Visible = _Inmate.EntityID > 0 AndAlso Not _Inmate.IsActive
            If _Inmate.EntityID > 0 Then UpdateReleaseDisplay()

            UcInmateStatus1.Inmate = _Inmate
            ' The picture is loaded later by the timer rather than here.
            timLoadPicture.Start()
            UpdateDisplay()

            ' The open tab shows the new resident's details.
            If _Inmate.EntityID > 0 AndAlso UltraTabControl1.SelectedTab IsNot Nothing Then
                ' Calling the tab handler directly reloads the open tab for the resident now
                ' shown, without changing tabs.
                UltraTabControl1_SelectedTabChanged(UltraTabControl1, New Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs(UltraTabControl1.SelectedTab))
            End If
        Catch ex As Exception
            ' An error here is only logged, so the fields can stay partly filled.
            EventLogEntry(Me.GetType, ex.Message, EventLogType.Error, ex)
        End Try
    End Sub

    ''' <summary>Checks the resident's required fields before a save.</summary>
    Private Function ValidInmate() As Boolean
        If txtFirstName.Text.Trim.Length = 0 OrElse txtLastName.Text.Trim.Length = 0 Then
            MsgBox("The first and last name must be filled in.", MsgBoxStyle.Exclamation, "Resident")
            txtFirstName.Focus()
            Return False
        End If
        ' The ID counts as given when either the text box has text or the numeric editor is
        ' visible with a value above 0.
        If txtID.Text.Trim.Length = 0 AndAlso Not (nmID.Visible AndAlso nmID.Value > 0) Then
            MsgBox("The Resident ID must be filled in.", MsgBoxStyle.Exclamation, "Resident")
            Return False
        End If
        ' A blank date field still shows its mask's separators.
        If meBirthdate.Text.Trim(" "c, "/"c).Length > 0 AndAlso Not IsDate(meBirthdate.Text) Then
            MsgBox("The birthdate is not a valid date.", MsgBoxStyle.Exclamation, "Resident")
            meBirthdate.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>Writes the screen's fields into the resident.</summary>
    Private Sub ReadInmateFields()
        ' The numeric editor holds the ID while it is being edited with it.
        If nmID.Visible Then txtID.Text = nmID.Value.ToString
        _Inmate.ResidentIDString = txtID.Text.Trim
        ' An empty booking field keeps the booking ID already on the resident instead of clearing
        ' it.
        If txtBookingID.Text.Trim.Length > 0 Then _Inmate.BookingID = txtBookingID.Text.Trim
        _Inmate.FirstName = txtFirstName.Text.Trim
        _Inmate.MiddleName = txtMiddleName.Text.Trim
        _Inmate.LastName = txtLastName.Text.Trim
        _Inmate.SurName = txtSurname.Text.Trim
        _Inmate.Gender = txtGender.Text.Trim
        ' A blank or invalid date leaves the resident's stored date as it was. The same holds for
        ' the next two dates.
        If IsDate(meBirthdate.Text) Then _Inmate.Birthday = CDate(meBirthdate.Text)
        If IsDate(meBookIn.Text) Then _Inmate.BookInDate = CDate(meBookIn.Text)
        If IsDate(dtScheduledRelease.Text) Then _Inmate.ScheduledReleaseDate = CDate(dtScheduledRelease.Text)
        _Inmate.SocialSecurityID = txtSocialSecurity.Text
        _Inmate.DriversLicense = txtDriversLicense.Text.Trim
        _Inmate.DOCNumber = txtDOCNumber.Text.Trim
        _Inmate.OPUSID = txtOPUSID.Text.Trim
        _Inmate.FederalID = txtFederalID.Text.Trim
        _Inmate.HeldForAgency = txtHeldFor.Text.Trim
        _Inmate.Location1 = cmbLocation1.Text
        _Inmate.Location2 = cmbLocation2.Text
        _Inmate.Location3 = cmbLocation3.Text
        _Inmate.Location4 = cmbLocation4.Text
        _Inmate.Comment = txtComment.Text
        _Inmate.BillingCode = txtBillingCode.Text.Trim
        _Inmate.SavingsEnabled = chkSavings.Checked
        _Inmate.PrivilegeLevel = nmPrivilegeLevel.Value
        ' With no ethnic item selected, the current code is kept.
        If cmbEthnic.SelectedItem IsNot Nothing Then _Inmate.EthnicCode = cmbEthnic.SelectedItem.DataValue
    End Sub

    ''' <summary>Saves the home address shown with the resident.</summary>
    Private Sub SaveContact()
        ' A hidden address section means no address is saved at all.
        If Not lblAddress.Visible Then Exit Sub
        Dim HasAddress As Boolean = (txtAddress.Text & txtCity.Text & txtState.Text & txtZIP.Text).Trim.Length > 0
        If LoadedContact Is Nothing Then
            ' No contact is created for an empty address, but an existing contact is still updated
            ' even when its fields are now empty.
            If Not HasAddress Then Exit Sub
            LoadedContact = New Contact
            LoadedContact.EntityID = _Inmate.EntityID
            LoadedContact.Type = Contact.ContactType.Primary
            LoadedContact.FirstName = _Inmate.FirstName
            LoadedContact.LastName = _Inmate.LastName
            LoadedContact.IsActive = True
        End If
        LoadedContact.HomeStreet = txtAddress.Text
        LoadedContact.HomeCity = txtCity.Text
        LoadedContact.HomeState = txtState.Text
        LoadedContact.HomeZIP = txtZIP.Text
        ' New contacts are inserted and existing ones updated. This runs inside cmdSave_Click's
        ' transaction, so a failure here also undoes the resident save.
        If LoadedContact.IsNew Then
            LoadedContact.DBNew(Nothing)
        Else
            LoadedContact.DBUpdate(Nothing)
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' These guards repeat the Enabled rule in UpdateDisplay, so the button and the handler
        ' agree.
        If _Inmate Is Nothing Then Exit Sub
        If Not _AddInmateMode AndAlso _Inmate.EntityID < 1 Then Exit Sub
        If Not ValidInmate() Then Exit Sub

        ' IsNew is read before the save, and the final account search depends on this captured
        ' value.
        Dim WasNew As Boolean = _Inmate.IsNew
        Try
            Cursor = Cursors.WaitCursor
            ReadInmateFields()
            ' The resident and its contact are written in one transaction, so they are saved
            ' together or not at all.
            GlobalSettings.Database.JoinTransaction()
            Try
                If WasNew Then
                    _Inmate.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                    ' Opening the account records the intake money and the admit kits.
                    Dim IntakeType As Transaction.AddTypeEnum = Transaction.AddTypeEnum.Cash
                    ' Cash is the default intake type when nothing is chosen in the type list.
                    If cmbType.SelectedItem IsNot Nothing Then IntakeType = CType(CInt(cmbType.SelectedItem.DataValue), Transaction.AddTypeEnum)
                    ' For a new resident, OpenEntity records the intake amount, type and comment,
                    ' the two admit kit choices and txtNumber's text, using the current time for
                    ' both dates.
                    _Inmate.OpenEntity(GlobalSettings.Database, nmIntakeAmount.Value, IntakeType, txtIntakeComment.Text,
                                       chkAdmitKit.Checked, Date.Now, Date.Now, "", 0, 0, txtNumber.Text, chkSecondAdmitKit.Checked)
                Else
                    _Inmate.DBUpdate(Nothing)
                End If
                SaveContact()
                GlobalSettings.Database.CommitTransaction()
            Catch
                ' After the rollback the error is raised again. The outer Catch then resets the
                ' cursor, shows the message and skips the reload below.
                GlobalSettings.Database.RollbackTransaction()
                Throw
            End Try
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBoxLog("Error Saving Resident", ErrorMsgType.ErrorMsg, "Try saving the resident again in a few minutes.  If the problem persists, contact technical support.", ex.Message)
            Exit Sub
        End Try
        Cursor = Cursors.Default

        ' The saved resident is read back so the screen shows what the database holds.
        Dim fel As New FinancialEntityList
        ' The resident is reloaded by its EntityID. If no row comes back, the screen leaves add
        ' mode and redraws the in-memory record instead.
        fel.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Inmate.EntityID)
        If fel.Count > 0 Then
            LoadInmate(fel(0))
        Else
            AddInmateMode = False
            DisplayInmateInfo()
        End If
        ' After a new resident is saved, the account search looks it up by its resident ID.
        If WasNew Then UcAccountFind1.FindResident(_Inmate.ResidentIDString, False, False)
    End Sub

End Class
