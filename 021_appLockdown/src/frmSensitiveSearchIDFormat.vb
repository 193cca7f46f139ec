' Lets the user edit the saved sensitive-search format: loading fills the list control from the
' user options, each field change previews the ID and remaining characters, and OK writes the
' fields back.
Imports libLockdown
Imports libLockdown.Globals

Public Class frmSensitiveSearchIDFormat
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.LockIcon
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' Only OK writes the setting back, so Close leaves the saved format unchanged.
        GlobalSettings.UserOptions.ResidentXMLExportSensitiveSearchFormat("") = Me.UcSensitiveFormatList1.StoredFields()
        Me.Close()
    End Sub

    Private Sub frmSensitiveSearchIDFormat_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Fields are assigned before LoadFields runs.
        Me.UcSensitiveFormatList1.StoredFields = GlobalSettings.UserOptions.ResidentXMLExportSensitiveSearchFormat("")
        Me.UcSensitiveFormatList1.LoadFields()
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub UcSensitiveFormatList1_FieldChanged() Handles UcSensitiveFormatList1.FieldChanged
        Dim parsed As List(Of SensitiveSearchFormatStruct) = ParseSensitiveSearchFormat(Me.UcSensitiveFormatList1.StoredFields)

        Me.lblSensitiveSearchIDValue.Text = GenerateSeedResident.SensitiveSearchID(parsed).ToUpper
        ' Remaining is 42 minus the control's total ID length, so a total of 30 shows 12.
        Me.nmRemainingCharacters.Value = 42 - Me.UcSensitiveFormatList1.TotalIDLength
    End Sub
End Class
