' Lets the user set how barcode job assignments are paid: a pay type, a period length and a
' padding length, all held in GlobalSettings.UserOptions under the "" key. Load fills the pay-type
' combo and both numeric boxes from those options. Save writes all three back and closes with OK,
' while Close leaves the options untouched and closes with Cancel.
Imports libLockdown
Imports libLockdown.Globals

Public Class frmPayrollBarcodeOptions
    ''' <summary>
    ''' Set at the end of LoadPayTypeCombo to the pay mode as it was read when the combo was filled.
    ''' </summary>
    Dim _tempLoadObject As Object

    Private Sub frmPayrollBarcodeOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadPayTypeCombo()

        nmPeriodLength.Value = GlobalSettings.UserOptions.JobAssignmentBarcodePaymentLength("")
        nmPaddingLength.Value = GlobalSettings.UserOptions.JobAssignmentBarcodePaddingLength("")
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' Nothing is selected when the stored mode matches none of the six items, and in that case
        ' the stored mode is left as it was.
        If Not cmbAssignmentPayType.SelectedItem Is Nothing Then
            ' DataValue holds a PayTypes value, so it is converted to Integer and back to the enum
            ' before being stored.
            GlobalSettings.UserOptions.JobAssignmentBarcodePaymentMode("") = CType(CInt(cmbAssignmentPayType.SelectedItem.DataValue), JobPayGrade.PayTypes)
        End If

        GlobalSettings.UserOptions.JobAssignmentBarcodePaymentLength("") = CInt(nmPeriodLength.Value)
        GlobalSettings.UserOptions.JobAssignmentBarcodePaddingLength("") = CInt(nmPaddingLength.Value)

        ' Setting DialogResult before closing is how a caller of ShowDialog learns that the
        ' options were saved.
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub LoadPayTypeCombo()
        Dim vli As New Infragistics.Win.ValueListItem

        ' Clearing first keeps a second call from adding the items twice.
        cmbAssignmentPayType.Items.Clear()

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = "By Days Worked"
        vli.DataValue = JobPayGrade.PayTypes.DaysWorked
        cmbAssignmentPayType.Items.Add(vli)

        ' Each SelectedIndex matches the item's place in the add order, so a stored HoursWorked
        ' selects index 2, the third item added.
        If GlobalSettings.UserOptions.JobAssignmentBarcodePaymentMode("") = JobPayGrade.PayTypes.DaysWorked Then
            cmbAssignmentPayType.SelectedIndex = 0
        End If

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = "By Days Assigned"
        vli.DataValue = JobPayGrade.PayTypes.DaysAssigned
        cmbAssignmentPayType.Items.Add(vli)

        If GlobalSettings.UserOptions.JobAssignmentBarcodePaymentMode("") = JobPayGrade.PayTypes.DaysAssigned Then
            cmbAssignmentPayType.SelectedIndex = 1
        End If

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = "By Hours Worked"
        vli.DataValue = JobPayGrade.PayTypes.HoursWorked
        cmbAssignmentPayType.Items.Add(vli)

        If GlobalSettings.UserOptions.JobAssignmentBarcodePaymentMode("") = JobPayGrade.PayTypes.HoursWorked Then
            cmbAssignmentPayType.SelectedIndex = 2
        End If

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = "By Months Assigned"
        vli.DataValue = JobPayGrade.PayTypes.MonthsAssigned
        cmbAssignmentPayType.Items.Add(vli)

        If GlobalSettings.UserOptions.JobAssignmentBarcodePaymentMode("") = JobPayGrade.PayTypes.MonthsAssigned Then
            cmbAssignmentPayType.SelectedIndex = 3
        End If

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = "By Months (Overrideable)"
        vli.DataValue = JobPayGrade.PayTypes.MonthsOverrideable
        cmbAssignmentPayType.Items.Add(vli)

        If GlobalSettings.UserOptions.JobAssignmentBarcodePaymentMode("") = JobPayGrade.PayTypes.MonthsOverrideable Then
            cmbAssignmentPayType.SelectedIndex = 4
        End If

        vli = New Infragistics.Win.ValueListItem
        vli.DisplayText = "Bonus Only"
        vli.DataValue = JobPayGrade.PayTypes.BonusOnly
        cmbAssignmentPayType.Items.Add(vli)

        If GlobalSettings.UserOptions.JobAssignmentBarcodePaymentMode("") = JobPayGrade.PayTypes.BonusOnly Then
            cmbAssignmentPayType.SelectedIndex = 5
        End If

        _tempLoadObject = GlobalSettings.UserOptions.JobAssignmentBarcodePaymentMode("")
    End Sub
End Class
