''' <summary>
''' Edits an existing bond transaction in a dialog. The caller sets Bond before the form loads. Load
''' reads the bond's first detail record and primary entity to fill the amount and fee controls,
''' then a one-shot timer selects the bond's current agency in the county list. Ticking the fee
''' check box moves a fee between the write amount and the fee amount. Save runs inside one database
''' transaction: it changes the agency if a different one is picked and reloads the bond and detail,
''' then toggles the fee-included state when the amount differs from the stored write amount.
''' </summary>
Public Class frmAdvancedBondEdit
    ''' <summary>
    ''' Stays True while Load sets the controls, so checking chkChargeFee there does not shift the
    ''' fee.
    ''' </summary>
    Private _Loading As Boolean = True
    ''' <summary>
    ''' Delays selection of the agency item until 250 ms after Load has finished.
    ''' </summary>
    Private WithEvents _timStartup As New Timer

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private _Bond As libLockdown.Transaction
    ''' <summary>
    ''' Holds the first detail row of _Bond; it is replaced when Save changes the agency.
    ''' </summary>
    Private _Detail As libLockdown.TransactionDetail
    ''' <summary>
    ''' Must be assigned before the form is shown, or Load reports the problem and sets DialogResult
    ''' to Abort.
    ''' </summary>
    Public Property Bond() As libLockdown.Transaction
        Get
            Return _Bond
        End Get
        Set(ByVal value As libLockdown.Transaction)
            _Bond = value
        End Set
    End Property

    Private Sub frmAdvancedBondEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Need the bond object to know who the agency is and whether or not the partial fees are allowed
        'on this bond. 

        'Set the fields for the form 
        If _Bond Is Nothing Then
            MessageBox.Show("Bond must be set for bond edit screen to function.")
            Me.DialogResult = System.Windows.Forms.DialogResult.Abort
        Else
            Dim dList As New libLockdown.TransactionDetailList
            dList.DBFind(True, libLockdown.TransactionDetailList.DBFindEnum.ByTransactionID, _Bond.TransactionID)

            If dList.Count = 0 Then
                MessageBox.Show("Could not find detail record for bond")
                ' Exit Sub skips the timer and leaves _Loading True, so the fee handler never
                ' acts.
                Me.Close()
                Exit Sub
            Else
                _Detail = dList(0)
            End If

            Dim fList = New libLockdown.FinancialEntityList
            fList.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, _Bond.PrimaryEntityID)

            ' Uses the first entity found for the bond. A NotHoused entity's bond cannot have its
            ' fee toggled.
            If fList(0).ResidentSubGroup = libLockdown.FinancialEntity.ResidentSubGroups.NotHoused Then
                Me.chkChargeFee.Enabled = False
                Me.lblTitle.Text = "Nonresident Bond"
            End If

            nmAmount.Value = _Bond.WriteAmount
            nmFeeAmount.Value = dList(0).BondFeeAmount
            ' Runs while _Loading is True, so the handler returns without moving the fee.
            If nmFeeAmount.Value > 0 Then chkChargeFee.Checked = True

            Me.afCounty.ShowBondSiteFunds = True
            Me.afCounty.ShowResidents = False
            Me.afCounty.ShowSiteFunds = False
            afCounty.Focus()

            _timStartup.Interval = 250
            _timStartup.Start()
        End If

        _Loading = False

    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        'Save the updates to the database 
        Try
            ' Joining one transaction makes the agency change and the fee toggle commit or roll
            ' back together.
            libLockdown.Globals.GlobalSettings.Database.JoinTransaction()

            If afCounty.SelectedItem IsNot Nothing AndAlso CType(afCounty.SelectedItem.DataValue, libLockdown.FinancialEntity).EntityID <> _Bond.SecEntityID Then
                ' ChangeBondAgency returns the ID of a transaction, which is reloaded so later
                ' steps work on that record.
                Dim iID = _Bond.ChangeBondAgency(libLockdown.Globals.GlobalSettings.Database, CInt(CType(afCounty.SelectedItem.DataValue, libLockdown.FinancialEntity).EntityID), Date.Now, Date.Now)
                Dim mtList = New libLockdown.TransactionList
                mtList.DBFind(True, libLockdown.TransactionList.DBFindEnum.TransactionByID, iID)
                _Bond = mtList.Item(0)

                Dim mdList = New libLockdown.TransactionDetailList
                mdList.DBFind(True, libLockdown.TransactionDetailList.DBFindEnum.ByTransactionID, iID)
                _Detail = mdList(0)

            End If


            ' Any difference from the stored write amount, such as one made by the fee check box,
            ' toggles whether the fee is included.
            If nmAmount.Value <> _Bond.WriteAmount Then
                libLockdown.Transaction.ToggleBondFeeIncluded(libLockdown.Globals.GlobalSettings.Database, _Bond, Date.Now, Date.Now)
            End If


            libLockdown.Globals.GlobalSettings.Database.CommitTransaction()

        Catch ex As Exception
            ' Undoes both steps and closes the dialog with Abort.
            libLockdown.Globals.GlobalSettings.Database.RollbackTransaction()
            MessageBox.Show("Error saving updates.  Technical information follows: " & vbCrLf & vbCrLf & ex.Message)
            Me.DialogResult = System.Windows.Forms.DialogResult.Abort
            Exit Sub
        End Try

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub chkChargeFee_CheckStateChanged(sender As Object, _
                                               e As EventArgs) _
                                           Handles chkChargeFee.CheckStateChanged
        If _Loading Then Exit Sub

        ' Uses the detail's own fee when positive, otherwise the configured default. Example:
        ' default 25 and amount 500; checking gives amount 475 and fee 25, and unchecking restores
        ' 500 and 0.
        Dim fee As Integer
        If _Detail.BondFeeAmount > 0 Then
            fee = _Detail.BondFeeAmount
        Else
            fee = CInt(libLockdown.Globals.GlobalSettings.UserOptions.BondFee(""))
        End If

        If chkChargeFee.Checked Then
            nmAmount.Value -= fee
            nmFeeAmount.Value += fee
        Else
            nmAmount.Value += fee
            nmFeeAmount.Value -= fee
        End If

    End Sub

    Private Sub _timStartup_Tick(sender As Object,
                                 e As EventArgs) _
                             Handles _timStartup.Tick
        ' Stopping first makes the selection run only once.
        _timStartup.Stop()

        Dim thisItem As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem

        ' If several items match, the last one stays selected. If none match, the selection is
        ' unchanged.
        For Each thisItem In Me.afCounty.Items
            If CType(thisItem.DataValue, libLockdown.FinancialEntity).EntityID = _Bond.SecEntityID Then
                Me.afCounty.SelectedItem = thisItem
            End If
        Next


    End Sub
End Class
