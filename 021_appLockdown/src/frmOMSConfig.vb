' Edits the OMS interface settings held in GlobalSettings.UserOptions. On load, each stored option
' is copied into its control, and the two sync-interval combos are filled and set from the stored
' intervals. Save writes every control back to the matching option and closes the form, while
' Close only closes it, so unsaved edits are dropped.
Imports libLockdown
Imports libLockdown.Globals

Public Class frmOMSConfig
    Public Sub frmOMSConfig_Load(sender As Object, e As EventArgs) Handles Me.Load
        chkOMSEnabled.Checked = GlobalSettings.UserOptions.OMSInterfaceEnabled("")
        txtAccountingURL.Text = GlobalSettings.UserOptions.OMSAccountingEndpoint("")
        txtBookingURL.Text = GlobalSettings.UserOptions.OMSBookingEndpoint("")
        txtATMDepositCode.Text = GlobalSettings.UserOptions.OMSATMDepositCode("")
        txtCommissaryCode.Text = GlobalSettings.UserOptions.OMSCommissaryCode("")
        txtCommissaryCreditCode.Text = GlobalSettings.UserOptions.OMSCommissaryCreditCode("")
        txtWebDepositsCode.Text = GlobalSettings.UserOptions.OMSWebDepositCode("")
        txtJailLocation.Text = GlobalSettings.UserOptions.OMSJailLocation("")

        ' The combos are filled after the text fields. Their stored selection is applied inside
        ' these methods, once the items exist.
        LoadPartialSyncInterval()
        LoadFullSyncInterval()
    End Sub

    Private Sub LoadPartialSyncInterval()
        Dim newlistitem As Infragistics.Win.ValueListItem
        Dim intControlHeight As Integer = 0
        Dim intMaxWidth As Integer = 0

        ' Clearing first keeps a repeated load from adding a second set of items.
        cmbPartialSync.Items.Clear()

        newlistitem = New Infragistics.Win.ValueListItem
        ' DataValue holds the enum member, so Save reads the interval from the item rather than
        ' from its display text.
        newlistitem.DataValue = OMSInterface.SyncInterval.None
        newlistitem.DisplayText = "None"
        cmbPartialSync.Items.Add(newlistitem)

        newlistitem = New Infragistics.Win.ValueListItem
        newlistitem.DataValue = OMSInterface.SyncInterval.Hourly
        newlistitem.DisplayText = "Hourly"
        cmbPartialSync.Items.Add(newlistitem)

        newlistitem = New Infragistics.Win.ValueListItem
        newlistitem.DataValue = OMSInterface.SyncInterval.Daily
        newlistitem.DisplayText = "Daily"
        cmbPartialSync.Items.Add(newlistitem)

        newlistitem = New Infragistics.Win.ValueListItem
        newlistitem.DataValue = OMSInterface.SyncInterval.Weekly
        newlistitem.DisplayText = "Weekly"
        cmbPartialSync.Items.Add(newlistitem)

        ' The stored interval is used directly as a list position. The items must therefore stay
        ' in the same order as the enum's numeric values, or a saved interval will reload as a
        ' different one.
        cmbPartialSync.SelectedIndex = GlobalSettings.UserOptions.OMSPartialSyncInterval("")
    End Sub

    Private Sub LoadFullSyncInterval()
        Dim newlistitem As Infragistics.Win.ValueListItem
        Dim intControlHeight As Integer = 0
        Dim intMaxWidth As Integer = 0

        cmbFullSync.Items.Clear()

        newlistitem = New Infragistics.Win.ValueListItem
        newlistitem.DataValue = OMSInterface.SyncInterval.None
        newlistitem.DisplayText = "None"
        cmbFullSync.Items.Add(newlistitem)

        newlistitem = New Infragistics.Win.ValueListItem
        newlistitem.DataValue = OMSInterface.SyncInterval.Hourly
        newlistitem.DisplayText = "Hourly"
        cmbFullSync.Items.Add(newlistitem)

        newlistitem = New Infragistics.Win.ValueListItem
        newlistitem.DataValue = OMSInterface.SyncInterval.Daily
        newlistitem.DisplayText = "Daily"
        cmbFullSync.Items.Add(newlistitem)

        newlistitem = New Infragistics.Win.ValueListItem
        newlistitem.DataValue = OMSInterface.SyncInterval.Weekly
        newlistitem.DisplayText = "Weekly"
        cmbFullSync.Items.Add(newlistitem)

        ' This relies on the same order rule as the partial-sync list, since the stored value is
        ' again used as a position.
        cmbFullSync.SelectedIndex = GlobalSettings.UserOptions.OMSFullSyncInterval("")
    End Sub

    Public Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' Each assignment mirrors a read in the Load handler. A control added to one place needs a
        ' matching line in the other.
        GlobalSettings.UserOptions.OMSInterfaceEnabled("") = chkOMSEnabled.Checked
        GlobalSettings.UserOptions.OMSAccountingEndpoint("") = txtAccountingURL.Text
        GlobalSettings.UserOptions.OMSBookingEndpoint("") = txtBookingURL.Text
        GlobalSettings.UserOptions.OMSATMDepositCode("") = txtATMDepositCode.Text
        GlobalSettings.UserOptions.OMSCommissaryCode("") = txtCommissaryCode.Text
        GlobalSettings.UserOptions.OMSCommissaryCreditCode("") = txtCommissaryCreditCode.Text
        GlobalSettings.UserOptions.OMSWebDepositCode("") = txtWebDepositsCode.Text
        GlobalSettings.UserOptions.OMSJailLocation("") = txtJailLocation.Text
        ' The value comes from the selected item's DataValue and is converted through Integer back
        ' to the enum, which returns the value stored when the list was built.
        GlobalSettings.UserOptions.OMSFullSyncInterval("") = CType(CInt(cmbFullSync.SelectedItem.DataValue), OMSInterface.SyncInterval)
        GlobalSettings.UserOptions.OMSPartialSyncInterval("") = CType(CInt(cmbPartialSync.SelectedItem.DataValue), OMSInterface.SyncInterval)

        ' The form closes only after every option has been written.
        Close()
    End Sub

    Public Sub cmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        ' Closing here writes nothing, so the stored options keep the values they had when the
        ' form was loaded.
        Close()
    End Sub

End Class
