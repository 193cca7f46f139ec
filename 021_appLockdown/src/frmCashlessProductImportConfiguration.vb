' Lets the user edit the cashless product import settings: the tax file folder, four tax text
' values, and a male and a female restriction. On load, the saved user options are copied into the
' controls and both restriction combos are filled from the database. Save writes every control
' back to the options and closes the form, while Close leaves the options untouched.
Imports Infragistics.Win
Imports libLockdown
Imports libLockdown.Globals

Public Class frmCashlessProductImportConfiguration
    Public Sub frmCashlessProductImportConfiguration_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtTaxFileFolder.Text = GlobalSettings.UserOptions.CashlessTaxFileFolder()
        txtTax1Text.Text = GlobalSettings.UserOptions.CashlessTax1Text()
        txtTax2Text.Text = GlobalSettings.UserOptions.CashlessTax2Text()
        txtTax3Text.Text = GlobalSettings.UserOptions.CashlessTax3Text()
        txtTax4Text.Text = GlobalSettings.UserOptions.CashlessTax4Text()

        LoadRestrictionCombos()
    End Sub

    Public Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        GlobalSettings.UserOptions.CashlessTaxFileFolder() = txtTaxFileFolder.Text
        ' Stores the selected item's DataValue, which LoadRestrictionCombos sets to the
        ' RestrictionID.
        GlobalSettings.UserOptions.CashlessMaleRestriction() = cmbMaleRestriction.Value
        GlobalSettings.UserOptions.CashlessFemaleRestriction() = cmbFemaleRestriction.Value
        GlobalSettings.UserOptions.CashlessTax1Text() = txtTax1Text.Text
        GlobalSettings.UserOptions.CashlessTax2Text() = txtTax2Text.Text
        GlobalSettings.UserOptions.CashlessTax3Text() = txtTax3Text.Text
        GlobalSettings.UserOptions.CashlessTax4Text() = txtTax4Text.Text
        Me.Close()
    End Sub
    Public Sub cmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
    Public Sub LoadRestrictionCombos()
        Dim aRestrictions As New RestrictionList
        aRestrictions.dbfind(RestrictionList.DBFindEnum.All, 0)
        Dim aItem As ValueListItem
        Dim n As Integer = 0
        For Each aRestriction As Restriction In aRestrictions
            ' Each combo is given its own item object rather than sharing one.
            aItem = New ValueListItem
            aItem.DisplayText = aRestriction.Name
            aItem.DataValue = aRestriction.RestrictionID
            cmbMaleRestriction.Items.Add(aItem)
            ' n equals the index of the item just added, since both combos receive items in the
            ' same order. For example, for the third restriction n is 2, so a matching saved ID
            ' selects index 2. If no ID matches, the selection is not set here.
            If aItem.DataValue = GlobalSettings.UserOptions.CashlessMaleRestriction() Then cmbMaleRestriction.SelectedIndex = n

            aItem = New ValueListItem
            aItem.DisplayText = aRestriction.Name
            aItem.DataValue = aRestriction.RestrictionID
            cmbFemaleRestriction.Items.Add(aItem)
            If aItem.DataValue = GlobalSettings.UserOptions.CashlessFemaleRestriction() Then cmbFemaleRestriction.SelectedIndex = n
            n += 1
        Next
    End Sub

    Private Sub cmdTaxFileFolder_Click(sender As Object, e As EventArgs) Handles cmdTaxFileFolder.Click
        ' The dialog starts in the station's site folder, and an empty result leaves the current
        ' text unchanged.
        Dim aPath As String = FolderBrowserDialogPath("Select the Folder.", GlobalSettings.StationConfig.SiteFolder)
        If aPath <> "" Then txtTaxFileFolder.Text = aPath
    End Sub
End Class
