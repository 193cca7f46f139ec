' Edits three price-change report settings kept on GlobalSettings.UserOptions: a send-to address,
' a send-from address and an enable flag. On load, the shared values are copied into two text
' boxes and a check box. Save writes the control values back in a fixed order and then closes the
' form. If any write throws, all three earlier values are restored and the error is reported.
Imports libLockdown.clUserModule
Imports System.Windows.Forms
Imports libLockdown
Imports Infragistics.Win

Public Class frmPriceListReportingOptions
    Private _UserList As New UserList
    Private _CurrentUser As User
    Private _GroupAssignments As New UserGroupAssignmentList

    Public Sub New()
        InitializeComponent()
        Me.Icon = My.Resources.LockIcon
    End Sub

    ''' <summary>
    ''' Nothing is written back here, so edits made since Load are dropped when the form closes.
    ''' </summary>
    Private Sub CmdClose_Click(sender As System.Object, e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub UpdateDisplay()
        Try

        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        ' Assignments run in order; if one throws, the earlier values are put back on the shared
        ' options and the form stays open.
        Dim oldSendTo = GlobalSettings.UserOptions.ProductPricingChangeSendTo
        Dim oldEnable = GlobalSettings.UserOptions.ProductPricingChangeEnable
        Dim oldSendFrom = GlobalSettings.UserOptions.ProductPricingChangeSendFrom
        Try
            GlobalSettings.UserOptions.ProductPricingChangeSendTo = txtEmailTo.Text
            GlobalSettings.UserOptions.ProductPricingChangeEnable = chkPriceChangeReport.Checked
            GlobalSettings.UserOptions.ProductPricingChangeSendFrom = txtEmailFrom.Text

            Me.Close()
        Catch ex As Exception
            GlobalSettings.UserOptions.ProductPricingChangeSendTo = oldSendTo
            GlobalSettings.UserOptions.ProductPricingChangeEnable = oldEnable
            GlobalSettings.UserOptions.ProductPricingChangeSendFrom = oldSendFrom
            ' The controls still hold the user's entries, so Save can be pressed again once the
            ' error has been shown.
            GenericTryAgainError("SAVE ERROR", ex)
        End Try


    End Sub

    Private Sub cmdHelp_Click(sender As System.Object, e As System.EventArgs)
        Dim frm As New frmHelpDisplay
    End Sub

    ''' <summary>
    ''' The controls are filled from the shared options before UpdateDisplay runs, so the form opens
    ''' showing the settings currently stored.
    ''' </summary>
    Private Sub frmUsers_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        txtEmailTo.Text = GlobalSettings.UserOptions.ProductPricingChangeSendTo
        chkPriceChangeReport.Checked = GlobalSettings.UserOptions.ProductPricingChangeEnable
        txtEmailFrom.Text = GlobalSettings.UserOptions.ProductPricingChangeSendFrom
        UpdateDisplay()

    End Sub

    Private Sub UltraLabel184_Click(sender As System.Object, e As System.EventArgs) Handles UltraLabel184.Click

    End Sub

    Private Sub UltraLabel183_Click(sender As System.Object, e As System.EventArgs) Handles UltraLabel183.Click

    End Sub
End Class
