Imports System.Windows.Forms
Public Class frmBratevioDatePicker

    Public DateStart As DateTime

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.Resources.LockIcon

    End Sub


    Sub frmBratevioDatePicker_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Overrides the designer's fixed date; the time keeps its 12:00 AM default.
        Me.dtStartDate.Value = Date.Today
    End Sub


    Sub cmdSave_click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        ' Joins the picked date and the picked time of day, e.g. 12/04/2006 and 02:30 PM,
        ' taken from the pickers' values so the current culture does not matter.
        DateStart = Me.dtStartDate.Value.Date + Me.tmStartTime.Value.TimeOfDay
        Me.DialogResult = DialogResult.OK

    End Sub

    Sub cmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
