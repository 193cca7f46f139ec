' A dialog for editing the settings of two admit kits: enabled flag, comment, sale price and sales
' account, all held in GlobalSettings.UserOptions. On load it copies the stored options into the
' controls and fills both account combos from active, non-bond site funds. Save writes the
' controls back and ends the dialog with OK. Close ends it with Cancel, so UserOptions change only
' through Save.
Imports Infragistics.Win.UltraWinEditors
Imports System.ComponentModel
Imports Infragistics
Imports libLockdown
Imports libLockdown.Globals



Public Class frmAdmitKits

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.Resources.ProductIcon
    End Sub

    ''' <summary>
    ''' Setting DialogResult closes the form when shown modally; nothing is written back here.
    ''' </summary>
    Public Sub cmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    Public Sub frmAdmitKits_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkAdmitKitEnabled.Checked = GlobalSettings.UserOptions.AdmitKitEnabled
        txtAdmitComment.Text = GlobalSettings.UserOptions.AdmitKitComment
        nmAdmitKitPrice.Value = GlobalSettings.UserOptions.AdmitKitSalePrice

        chkEnableAdditionalKit.Checked = GlobalSettings.UserOptions.SecondAdmitKitEnabled
        txtAdditionalKitComment.Text = GlobalSettings.UserOptions.SecondAdmitKitComment
        nmAdditionalKitPrice.Value = GlobalSettings.UserOptions.SecondAdmitKitSalePrice

        LoadAccounts()

    End Sub

    ''' <summary>
    ''' Both combos receive the same funds in the same order, so counter i is a valid index in
    ''' either one.
    ''' </summary>
    Private Sub LoadAccounts()
        'Populate sales accounts
        Dim i As Integer = 0
        Dim objFEList As New FinancialEntityList, objFin As FinancialEntity
        objFEList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.SiteFund)
        objFEList.ActivateFilter("IsActive = 1 and IsBondFund=0", "Name ASC")
        For Each objFin In objFEList
            ' The item's DisplayText is the fund's name and its DataValue is the EntityID, the
            ' same pairing the other combo gets through Items.Add.
            Dim objValueListItem As Object = New Infragistics.Win.ValueListItem
            objValueListItem.DisplayText = objFin.Name
            objValueListItem.DataValue = objFin.EntityID

            cmbAdditionalKitAccount.Items.Add(objValueListItem)

            Me.cmbAdmitKitAccount.Items.Add(objFin.EntityID, objFin.Name)

            ' If a stored EntityID matches no active fund, that combo is left with no selection.
            If objFin.EntityID = GlobalSettings.UserOptions.AdmitKitSaleEntityID Then
                cmbAdmitKitAccount.SelectedIndex = i
            End If

            If objFin.EntityID = GlobalSettings.UserOptions.SecondAdmitKitSaleEntityID Then
                cmbAdditionalKitAccount.SelectedIndex = i
            End If
            i += 1


        Next
    End Sub

    Public Sub cmdSave_click(sender As Object, e As EventArgs) Handles cmdSave.Click

        GlobalSettings.UserOptions.AdmitKitEnabled = chkAdmitKitEnabled.Checked
        GlobalSettings.UserOptions.AdmitKitComment = txtAdmitComment.Text
        GlobalSettings.UserOptions.AdmitKitSalePrice = nmAdmitKitPrice.Value

        GlobalSettings.UserOptions.SecondAdmitKitEnabled = chkEnableAdditionalKit.Checked
        GlobalSettings.UserOptions.SecondAdmitKitComment = txtAdditionalKitComment.Text
        GlobalSettings.UserOptions.SecondAdmitKitSalePrice = nmAdditionalKitPrice.Value

        ' With no account selected, the previously stored entity ID is kept rather than cleared.
        If cmbAdmitKitAccount.SelectedIndex >= 0 Then
            GlobalSettings.UserOptions.AdmitKitSaleEntityID = CType(cmbAdmitKitAccount.SelectedItem.DataValue, Long)
        End If

        If cmbAdditionalKitAccount.SelectedIndex >= 0 Then
            GlobalSettings.UserOptions.SecondAdmitKitSaleEntityID = CType(cmbAdditionalKitAccount.SelectedItem.DataValue, Long)
        End If


        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

End Class
