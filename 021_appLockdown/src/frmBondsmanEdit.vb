''' <summary>
''' Edits one bondsman record at a time. Choosing an account in the afCounty lookup reloads that
''' record by ID into _Entity, and the New button puts a fresh FinancialEntity there instead. Save
''' copies the form fields onto it, then opens it in the database if new or updates it if not. Every
''' change to _Entity is followed by UpdateDisplay, which covers the fields with lblHide while
''' nothing is loaded. A successful save clears the form and resets the lookup for the next record.
''' </summary>
Public Class frmBondsmanEdit

#Region "   Class Level Declarations"

    ''' <summary>
    ''' Filled only by the ID search in afCounty_AccountSelected, whose first item becomes the
    ''' record being edited.
    ''' </summary>
    Private _EntityList As libLockdown.FinancialEntityList = New libLockdown.FinancialEntityList
    Private _Entity As libLockdown.FinancialEntity

#End Region

#Region "   Public Parameters"

    ''' <summary>
    ''' The setter also refreshes the screen, so a caller that assigns a record sees its fields at
    ''' once.
    ''' </summary>
    Public Property Entity() As libLockdown.FinancialEntity
        Get
            Entity = _Entity
        End Get
        Set(ByVal Value As libLockdown.FinancialEntity)
            _Entity = Value
            UpdateDisplay()
        End Set
    End Property

#End Region

#Region "   Form Routines"

    Private Sub frmBondFundEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' setup account lookup
        afCounty.ShowBondSiteFunds = False
        afCounty.ShowResidents = False
        afCounty.ShowSiteFunds = False
        ' The lookup lists bondsmen only, and inactive ones are included so they can be reopened
        ' and set active again.
        afCounty.ShowBondsmen = True
        afCounty.DisplayInactive = True
        afCounty.ResetDropdown()

        ' Hide the label
        lblHide.BringToFront()

        ' red label means we are adding
        UpdateDisplay()

    End Sub

#End Region

#Region "   Tool Strip"

#End Region

#Region "   Initialization and Shutdown"

    ''' <summary>
    ''' Handles three states: no record (fields covered and blanked), an existing record (its name
    ''' and active flag shown), or a new record (the new label shown, blank name, active by
    ''' default).
    ''' </summary>
    Private Sub UpdateDisplay()

        ' First check to see if there is a record to display
        If _Entity Is Nothing Then
            lblNewFund.Visible = False
            txtFundName.Text = ""
            chkActive.Checked = True
            ' Hide the fund screen - and display it when we have an entity
            lblHide.Visible = True
        Else
            ' Show fund screen - and hide it when we have an entity
            lblHide.Visible = False
            If _Entity.IsNew = False Then
                txtFundName.Text = _Entity.Name
                lblNewFund.Visible = False
                chkActive.Checked = _Entity.IsActive
            Else
                lblNewFund.Visible = True
                txtFundName.Text = ""
                chkActive.Checked = True
            End If
        End If

    End Sub

#End Region

#Region "   Control Event Handlers"

    '-----------------------------------------------------------------
    '   Save current account information
    '-----------------------------------------------------------------

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Try
            ' need to have an entity selected
            If _Entity Is Nothing Then
                ' The wording of the warning depends on whether CheckAgencySelect returns False.
                If libLockdown.Globals.GlobalSettings.UserOptions.CheckAgencySelect("") = False Then
                    MsgBox("Select or create an agency first.", MsgBoxStyle.Exclamation, "No Agency to Save")
                Else
                    MsgBox("Select or create a vendor first.", MsgBoxStyle.Exclamation, "No Vendor to Save")
                End If
                Exit Sub
            End If

            ' Only the name and active flag come from the form; the percentages are zeroed and the
            ' group forced to Bondsman whatever the record held before.
            _Entity.Name = txtFundName.Text
            _Entity.CollectPercent = 0
            _Entity.CollectPercentInitial = 0 '* measure not used
            _Entity.EntityGroup = libLockdown.FinancialEntity.EntityGroupEnum.Bondsman
            _Entity.IsBondFund = False ' no longer relavant with new fund relationship
            _Entity.IsActive = chkActive.Checked

            ' SAVING
            If _Entity.IsNew = True Then
                ' New records go through OpenEntity with zero amounts and the current time for
                ' both dates; existing ones are written with DBUpdate.
                _Entity.OpenEntity(libLockdown.Globals.GlobalSettings.Database, 0, libLockdown.Transaction.AddTypeEnum.EmployerFund, "", False, Now, Now, "", 0, 0, False)
            Else
                _Entity.DBUpdate(Nothing)
            End If

            ' Reset and display
            _Entity = Nothing
            ' With _Entity cleared, the form is covered again and a second Save only shows the
            ' warning.
            UpdateDisplay()

            ' reset the account find box
            afCounty.ResetDropdown()
            afCounty.Focus()

        Catch ex As Exception
            ' _Entity is cleared only after a save succeeds, so after this message the record
            ' stays loaded for another try.
            MessageBox.Show(ex.Message, "Lockdown")
            Exit Sub
        End Try

    End Sub

    '-----------------------------------------------------------------
    '   Close the form
    '-----------------------------------------------------------------

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    '-----------------------------------------------------------------
    '   Selected an Account
    '-----------------------------------------------------------------

    Private Sub afCounty_AccountSelected(ByVal Entity As libLockdown.FinancialEntity, ByVal Committed As Boolean) Handles afCounty.AccountSelected
        ' Selections that are not committed are ignored.
        If Committed = True Then
            ' The record is read again from the database by its ID rather than taking the object
            ' the lookup passed in.
            _EntityList.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, Entity.EntityID)
            _Entity = _EntityList.Item(0)
            UpdateDisplay()
        End If

    End Sub

    '-----------------------------------------------------------------
    '   Create a Bond Fund
    '-----------------------------------------------------------------

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        _Entity = New libLockdown.FinancialEntity
        UpdateDisplay()
        ' Focus goes to the name box so typing can start right away.
        txtFundName.Focus()
    End Sub

#End Region

End Class
