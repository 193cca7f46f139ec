' Builds the configuration dialog in code. The constructor adds one row per setting through
' AddRow, which stacks the rows down the form, and it sizes the client area from the final _y.
' Load reads each SELROLOR user option into its editor, and Save writes every editor back,
' trimming all text except the password. Close leaves without writing anything.
Imports libLockdown

''' <summary>
''' Sets the SELROLOR interface options: whether it is on, the web service's address and sign-in,
''' the automatic account syncs, the post codes, the folders and the property group restriction.
''' Save writes them to the user options; the import and export dates the interface keeps itself
''' are not shown.
''' </summary>
Public Class frmSELROLORInterfaceConfiguration
    Inherits System.Windows.Forms.Form

    Private chkInterfaceEnabled As New CheckBox, chkEnableAutomaticSync As New CheckBox, chkResidentExportWebUpload As New CheckBox
    Private txtEndPoint As New TextBox, txtUserName As New TextBox, txtPassword As New TextBox
    Private dtAccountSyncTime As New DateTimePicker, dtSecondAccountSyncTime As New DateTimePicker
    Private txtFacilityKioskCode As New TextBox, txtCommissaryPostCode As New TextBox, txtCreditCardPostCode As New TextBox
    Private txtCommissaryCreditPostCode As New TextBox, txtCashPostCode As New TextBox, txtPropertyPurchasePostCode As New TextBox, txtPropertyCreditPostCode As New TextBox
    Private txtKioskTranFolder As New TextBox, txtLogFolder As New TextBox, txtResidentExportFolder As New TextBox
    Private nmPropertyGroupRestriction As New NumericUpDown
    Private WithEvents cmdSave As New Button
    Private WithEvents cmdClose As New Button
    ''' <summary>
    ''' Top of the next row. AddRow advances it, and the constructor uses its final value to place
    ''' the buttons and size the form.
    ''' </summary>
    Private _y As Integer = 10

    Public Sub New()
        Me.Text = "SELROLOR Interface Configuration"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        ' Check boxes carry their own text and pass an empty caption, so no label is drawn for
        ' them.
        chkInterfaceEnabled.Text = "Interface enabled" : AddRow("", chkInterfaceEnabled)
        AddRow("End Point", txtEndPoint)
        AddRow("User Name", txtUserName)
        ' The password box masks its characters.
        txtPassword.UseSystemPasswordChar = True : AddRow("Password", txtPassword)
        chkEnableAutomaticSync.Text = "Automatic account sync" : AddRow("", chkEnableAutomaticSync)
        ' Time format with up-down spinning shows only the time of day for the sync times.
        dtAccountSyncTime.Format = DateTimePickerFormat.Time : dtAccountSyncTime.ShowUpDown = True : AddRow("Sync Time", dtAccountSyncTime)
        dtSecondAccountSyncTime.Format = DateTimePickerFormat.Time : dtSecondAccountSyncTime.ShowUpDown = True : AddRow("Second Sync Time", dtSecondAccountSyncTime)
        AddRow("Facility Kiosk Code", txtFacilityKioskCode)
        AddRow("Commissary Post Code", txtCommissaryPostCode)
        AddRow("Credit Card Post Code", txtCreditCardPostCode)
        AddRow("Commissary Credit Code", txtCommissaryCreditPostCode)
        AddRow("Cash Post Code", txtCashPostCode)
        AddRow("Property Purchase Code", txtPropertyPurchasePostCode)
        AddRow("Property Credit Code", txtPropertyCreditPostCode)
        AddRow("Kiosk Transaction Folder", txtKioskTranFolder)
        AddRow("Log Folder", txtLogFolder)
        AddRow("Resident Export Folder", txtResidentExportFolder)
        chkResidentExportWebUpload.Text = "Upload resident export" : AddRow("", chkResidentExportWebUpload)
        ' The upper limit is raised so any stored restriction up to Integer.MaxValue fits. The
        ' default minimum of zero stays.
        nmPropertyGroupRestriction.Maximum = Integer.MaxValue : AddRow("Property Group Restriction", nmPropertyGroupRestriction)
        ' The buttons go below the last row. With 19 rows _y ends at 10 + 19 × 27 = 523, so the
        ' buttons sit at 531 and the client area is 567 high.
        cmdSave.Text = "Save" : cmdSave.SetBounds(250, _y + 8, 80, 26)
        cmdClose.Text = "Close" : cmdClose.SetBounds(340, _y + 8, 80, 26)
        Me.Controls.Add(cmdSave)
        Me.Controls.Add(cmdClose)
        Me.ClientSize = New Size(430, _y + 44)
        ' Only Escape is mapped; with no AcceptButton, Enter does not save.
        Me.CancelButton = cmdClose
    End Sub

    Private Sub AddRow(ByVal Caption As String, ByVal Editor As Control)
        ' An empty caption skips the label, but the row still takes its 27 pixels.
        If Caption.Length > 0 Then
            Dim lbl As New Label With {.Text = Caption}
            lbl.SetBounds(10, _y + 3, 160, 20)
            Me.Controls.Add(lbl)
        End If
        Editor.SetBounds(175, _y, 245, 22)
        Me.Controls.Add(Editor)
        _y += 27
    End Sub

    ''' <summary>
    ''' Puts the stored time of day on today's date, so the picker always gets a date inside its
    ''' range, whatever day was stored.
    ''' </summary>
    Private Shared Function TimeOf(ByVal Value As Date) As Date
        Return Today.Add(Value.TimeOfDay)
    End Function

    Private Sub frmSELROLORInterfaceConfiguration_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With GlobalSettings.UserOptions
            chkInterfaceEnabled.Checked = .SELROLORInterfaceEnabled("")
            txtEndPoint.Text = .SELROLOREndPoint("")
            txtUserName.Text = .SELROLORUserName("")
            txtPassword.Text = .SELROLORPassword("")
            chkEnableAutomaticSync.Checked = .SELROLOREnableAutomaticSync("")
            dtAccountSyncTime.Value = TimeOf(.SELROLORAccountSyncTime(""))
            dtSecondAccountSyncTime.Value = TimeOf(.SELROLORSecondAccountSyncTime(""))
            txtFacilityKioskCode.Text = .SELROLORFacilityKioskCode("")
            txtCommissaryPostCode.Text = .SELROLORCommissaryPostCode("")
            txtCreditCardPostCode.Text = .SELROLORCreditCardPostCode("")
            txtCommissaryCreditPostCode.Text = .SELROLORCommissaryCreditPostCode("")
            txtCashPostCode.Text = .SELROLORCashPostCode("")
            txtPropertyPurchasePostCode.Text = .SELROLORPropertyPurchasePostCode("")
            txtPropertyCreditPostCode.Text = .SELROLORPropertyCreditPostCode("")
            txtKioskTranFolder.Text = .SELROLORKioskTranFolder("")
            txtLogFolder.Text = .SELROLORLogFolder("")
            txtResidentExportFolder.Text = .SELROLORResidentExportFolder("")
            chkResidentExportWebUpload.Checked = .SELROLORResidentExportWebUpload("")
            ' Negative stored values are raised to zero, because NumericUpDown throws on a value
            ' below its Minimum.
            nmPropertyGroupRestriction.Value = Math.Max(0, .SELROLORPropertyGroupRestriction(""))
        End With
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        With GlobalSettings.UserOptions
            .SELROLORInterfaceEnabled("") = chkInterfaceEnabled.Checked
            .SELROLOREndPoint("") = txtEndPoint.Text.Trim
            .SELROLORUserName("") = txtUserName.Text.Trim
            .SELROLORPassword("") = txtPassword.Text
            .SELROLOREnableAutomaticSync("") = chkEnableAutomaticSync.Checked
            ' The whole picker value is saved, today's date included; Load drops the date again
            ' through TimeOf.
            .SELROLORAccountSyncTime("") = dtAccountSyncTime.Value
            .SELROLORSecondAccountSyncTime("") = dtSecondAccountSyncTime.Value
            .SELROLORFacilityKioskCode("") = txtFacilityKioskCode.Text.Trim
            .SELROLORCommissaryPostCode("") = txtCommissaryPostCode.Text.Trim
            .SELROLORCreditCardPostCode("") = txtCreditCardPostCode.Text.Trim
            .SELROLORCommissaryCreditPostCode("") = txtCommissaryCreditPostCode.Text.Trim
            .SELROLORCashPostCode("") = txtCashPostCode.Text.Trim
            .SELROLORPropertyPurchasePostCode("") = txtPropertyPurchasePostCode.Text.Trim
            .SELROLORPropertyCreditPostCode("") = txtPropertyCreditPostCode.Text.Trim
            .SELROLORKioskTranFolder("") = txtKioskTranFolder.Text.Trim
            .SELROLORLogFolder("") = txtLogFolder.Text.Trim
            .SELROLORResidentExportFolder("") = txtResidentExportFolder.Text.Trim
            .SELROLORResidentExportWebUpload("") = chkResidentExportWebUpload.Checked
            ' The box holds a Decimal, which is stored as a Long.
            .SELROLORPropertyGroupRestriction("") = CLng(nmPropertyGroupRestriction.Value)
        End With
        ' OK tells the caller the options were written.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        ' Closing a modal form without setting DialogResult returns Cancel to the caller.
        Me.Close()
    End Sub
End Class
