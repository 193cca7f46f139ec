' Edits one employer-group financial entity and its first customer-detail record. Setting Customer
' loads that detail, sets the caption and contact list, then calls UpdateDisplay, which fills the
' controls from the detail or, when there is none, from global user options. Saving re-reads or
' creates the entity and detail, copies the form values into them, writes both, then saves
' contacts and closes only if no exception occurred. DisplayActiveStatus and ToggleActive read
' _Customer without a Nothing check, so Customer must be assigned before UpdateDisplay runs or the
' status controls are clicked.
Imports libLockdown

Public Class frmEmployerEdit
    Dim _Customer As FinancialEntity
    ''' <summary>
    ''' Detail rows found for _Customer; only the first is kept in _Detail, which stays Nothing when
    ''' there are none.
    ''' </summary>
    Dim _Details As CustomerDetailList
    Dim _Detail As CustomerDetail

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.Dude3Icon
    End Sub

    Public Property Customer() As FinancialEntity
        Get
            Return _Customer
        End Get
        Set(ByVal value As FinancialEntity)
            ' Rejected because every later step dereferences _Customer.
            If value Is Nothing Then
                Throw New ArgumentException("Customer is Nothing.")
            End If

            _Customer = value

            _Details = New CustomerDetailList
            _Details.DBFind(libLockdown.CustomerDetailList.DBFindEnum.ByEntityID, _Customer.EntityID)

            If _Details.Count > 0 Then
                _Detail = _Details.Item(0)
            Else
                _Detail = Nothing
            End If

            If _Customer.Name.Trim.Length > 0 Then
                Me.Text = _Customer.Name & "-Employer"
            Else
                Me.Text = "Employer"
            End If

            ' The contact control is told whether the entity is new, and contacts are loaded by
            ' EntityID only for an existing entity.
            Me.UcContactList1.IsNewEntity = _Customer.IsNew
            If Not _Customer.IsNew Then
                Me.UcContactList1.LoadContacts(_Customer.EntityID)
            End If

            UpdateDisplay()
        End Set
    End Property

    Public Sub UpdateDisplay()

        Me.nmPerDiemRate.Visible = True
        Me.lblPerDiemLabel.Visible = True

        If Not _Detail Is Nothing Then
            ' The rate is stored as a fraction and shown as a percent, e.g. 0.15 displays as 15;
            ' the global default below is shown unscaled.
            Me.txtMaxFee.Text = _Detail.CommissionRatePercent * 100
        Else
            Me.txtMaxFee.Text = libLockdown.Globals.GlobalSettings.UserOptions.WorkReleaseFeePercent

        End If

        If Not _Customer Is Nothing Then

            Me.txtName.Text = _Customer.Name
            Me.txtComment.Text = _Customer.Comment
            If _Detail Is Nothing Then
                Me.nmPerDiemRate.Value = libLockdown.Globals.GlobalSettings.UserOptions.WorkReleasePerDiemFee
            Else
                Me.nmPerDiemRate.Value = _Detail.PerDiemRate
            End If

        End If

        ' With deductions enabled, the per-diem and fee controls are hidden, although their values
        ' are still filled above and still read on save.
        If libLockdown.Globals.GlobalSettings.UserOptions.WorkReleaseDeductionsEnabled = True Then
            Me.lblPerDiemLabel.Visible = False
            Me.nmPerDiemRate.Visible = False
            Me.lblMaxFee.Visible = False
            Me.lblMaxFeePercent.Visible = False
            Me.txtMaxFee.Visible = False
            Me.lblFeeLimit.Visible = False
            Me.nmFeeLimit.Visible = False

        End If

        ' The combo's selection depends on _Detail, so it is rebuilt after _Detail has been set.
        LoadIntervalTypeCombo()
        DisplayActiveStatus()

    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub


    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Dim od As CustomerDetail
        Dim hadProblem As Boolean

        'validate
        If Not _Customer Is Nothing Then
            Dim aList As New FinancialEntityList
            Dim novoCustomer As FinancialEntity
            Dim dList As New CustomerDetailList

            Dim doSave As Boolean = False

            ' A new customer gets a fresh Employer-group entity and a new detail, while an
            ' existing one is re-read from the database, so the in-memory _Customer itself is
            ' never written.
            If _Customer.IsNew Then
                novoCustomer = aList.NewEntity
                novoCustomer.EntityGroup = FinancialEntity.EntityGroupEnum.Employer
                od = dList.NewCustomerDetail

            Else

                aList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Customer.EntityID)
                If aList.Count > 0 Then

                    novoCustomer = aList.Item(0)

                    dList.DBFind(libLockdown.CustomerDetailList.DBFindEnum.ByEntityID, _Customer.EntityID)

                    If dList.Count > 0 Then
                        od = dList.Item(0)
                    Else
                        od = dList.NewCustomerDetail()
                    End If

                Else
                    ' Exit Sub leaves the form open with nothing saved.
                    MsgBox("Can't find Customer record for updating.", MsgBoxStyle.Critical)
                    Exit Sub
                End If

            End If

            novoCustomer.Name = txtName.Text
            novoCustomer.Comment = txtComment.Text
            ' A blank box leaves the commission rate unchanged; "15" stores 0.15.
            If Me.txtMaxFee.Text.Length > 0 Then
                If Not IsNumeric(Me.txtMaxFee.Text) Then
                    MsgBox(Me.txtMaxFee.Text & " is not a valid number.", , "Invalid Number")
                    Exit Sub
                End If
                od.CommissionRatePercent = Me.txtMaxFee.Text / 100
            End If

            ' Active state is read from which label is visible, which DisplayActiveStatus keeps in
            ' step with _Customer.IsActive.
            If lblInactive.Visible Then
                novoCustomer.IsActive = False
            Else
                novoCustomer.IsActive = True
            End If
            od.PerDiemRate = nmPerDiemRate.Value
            ' LoadIntervalTypeCombo always sets a selection, so SelectedItem is expected to be
            ' present here.
            od.DeductionRuleIntervalType = cmbIntervalWorkedType.SelectedItem.DataValue

            Try
                If novoCustomer.IsNew Then
                    ' The entity is written first so that its EntityID exists before being copied
                    ' into the detail.
                    novoCustomer.OpenEntity(Globals.GlobalSettings.Database, 0, 0, "", False, Now, Now, "", 0, 0, False)

                Else
                    novoCustomer.DBUpdate(Nothing)
                End If

                od.EntityID = novoCustomer.EntityID
                If od.IsNew Then
                    od.DBNew(Nothing)

                Else
                    od.DBUpdate(Nothing)
                End If

            Catch ex As DuplicateCustomerException
                ' The entity's own write raises this for a duplicate name, and the detail is then
                ' not written.
                MsgBox("There is already a Customer by this name.  Change the name and try again.", MsgBoxStyle.Exclamation)
                hadProblem = True

            Catch ex As Exception
                MsgBox(ex.Message)
                hadProblem = True

            End Try

            ' Contacts are saved only when both the entity and detail writes succeeded.
            If hadProblem = False Then

                'saving the contacts
                Me.UcContactList1.SaveContacts(novoCustomer.EntityID)

            End If

        Else
            MsgBox("Missing Customer information.", MsgBoxStyle.Critical)
        End If


        ' hadProblem is still False after the missing-customer message, so the form closes in that
        ' case too.
        If hadProblem = False Then Me.Close()
        Exit Sub


    End Sub

    Private Sub ToggleActive(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblInactive.Click, picActive.Click, lblActive.Click, picInactive.Click

        ' Only the in-memory flag changes; it reaches the database through cmdSave_Click.
        _Customer.IsActive = Not _Customer.IsActive
        DisplayActiveStatus()
    End Sub

    Private Sub DisplayActiveStatus()

        If _Customer.IsActive = True Then
            Me.picActive.Visible = True
            Me.lblActive.Visible = True

            Me.picInactive.Visible = False
            Me.lblInactive.Visible = False
        Else
            Me.picActive.Visible = False
            Me.lblActive.Visible = False

            Me.picInactive.Visible = True
            Me.lblInactive.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Only warns and returns focus without resetting the text; any number above 0 and up to 100
    ''' passes.
    ''' </summary>
    Private Sub MaxFee_Leave(sender As Object, e As EventArgs) Handles txtMaxFee.Leave

        If Not IsNumeric(txtMaxFee.Text) Then
            MsgBox(txtMaxFee.Text & " is not a valid number.", , "Invalid Number")
            txtMaxFee.Focus()

        ElseIf txtMaxFee.Text > 100 Or txtMaxFee.Text <= 0 Then
            MsgBox("Max Fee must be a number between 1 and 100", , "Invalid Number")
            txtMaxFee.Focus()
        End If
    End Sub

    Private Sub LoadIntervalTypeCombo()

        ' GetNames and GetValues list the enum in the same order, so index cnt pairs a name with
        ' its value.
        Dim namesArray As Array = System.Enum.GetNames(GetType(libLockdown.IDeductionRule.IntervalTypeEnum))
        Dim valuesArray As Array = System.Enum.GetValues(GetType(libLockdown.IDeductionRule.IntervalTypeEnum))
        Dim cnt As Integer

        Me.cmbIntervalWorkedType.Items.Clear()

        For cnt = 0 To namesArray.Length - 1
            Dim vi As New Infragistics.Win.ValueListItem

            ' Underscores in enum names become spaces in the displayed text.
            vi.DisplayText = namesArray(cnt).ToString.Replace("_", " ")
            vi.DataValue = valuesArray(cnt)

            Me.cmbIntervalWorkedType.Items.Add(vi)
        Next

        If libLockdown.Globals.GlobalSettings.UserOptions.WorkReleaseDeductionsEnabled Then
            ' The default is chosen by position in the enum list, depending on whether deductions
            ' are enabled; a stored detail value overrides it below.
            Me.cmbIntervalWorkedType.SelectedIndex = 3
        Else
            Me.cmbIntervalWorkedType.SelectedIndex = 1
        End If

        If Not _Detail Is Nothing Then
            For cnt = 0 To valuesArray.Length - 1
                ' Matching is by integer value, so the selected index is that of the stored
                ' interval type.
                If CInt(valuesArray(cnt)) = CInt(_Detail.DeductionRuleIntervalType) Then Me.cmbIntervalWorkedType.SelectedIndex = cnt
            Next
        End If

        'allow them to view the saved value, but prevent changing it.
        Me.cmbIntervalWorkedType.Enabled = False

    End Sub

End Class
