' Edits product groups. All groups are loaded and listed by name in a combo box. The selected
' group's name, priorities and item-code range appear in editable fields. Selecting an entry
' stores that group in _ProductGroup, and Save writes it back as a new or updated record. Save
' then reloads both this form's list and the global site list. When the item-code range changed,
' every product is reassigned and saved before site products are reloaded.
Imports Infragistics.Win
Imports libLockdown
Public Class frmProductGroupEdit

    Private _ProductGroups As New libLockdown.ProductGroupList
    Private _ProductGroup As ProductGroup

    Public Sub New()
        InitializeComponent()
        Me.Icon = My.Resources.Product2Icon
    End Sub

    Public Sub Start()
        _ProductGroups.DBFind(ProductGroupList.DBFindEnum.All, "0")
        DisplayProductGroups()
    End Sub

    Private Sub DisplayProductGroups()
        Dim item As ValueListItem
        Dim prod As ProductGroup
        Dim pos As Long

        cmbGroups.Items.Clear()
        ' Sorting by Name ascending over current rows before enumerating keeps the combo entries
        ' in alphabetical order.
        _ProductGroups.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)

        pos = 0
        For Each prod In _ProductGroups
            item = New ValueListItem
            item.DisplayText = prod.Name
            ' The group object itself is stored as DataValue, so the selection handler gets it
            ' back without a lookup.
            item.DataValue = prod
            cmbGroups.Items.Add(item)
            pos += 1
        Next

        ' The first entry is selected only when at least one group was added, since an empty combo
        ' has no index 0.
        If pos > 0 Then
            cmbGroups.SelectedIndex = 0
        End If

    End Sub

    Private Sub frmProductGroupEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Start()
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Dim redo As Boolean = False
        Try
            If _ProductGroup Is Nothing Then
                MsgBox("Select or create a product group first.", MsgBoxStyle.Exclamation, "No Product Group to Save")
                Exit Sub
            End If

            ' The range must be compared before the fields below overwrite it. For example,
            ' changing MaxItemCode from 199 to 299 sets redo.
            If (_ProductGroup.MinItemCode <> nmMinItemCode.Value) Or (_ProductGroup.MaxItemCode <> nmMaxItemCode.Value) Then
                redo = True
            End If

            _ProductGroup.Name = txtGroupName.Text
            _ProductGroup.PrintPriority = nmPrintPriority.Value
            _ProductGroup.OrderPriority = nmOrderPriority.Value
            _ProductGroup.MinItemCode = nmMinItemCode.Value
            _ProductGroup.MaxItemCode = nmMaxItemCode.Value

            If _ProductGroup.IsNew Then
                _ProductGroup.DBNew(Nothing)
            Else
                _ProductGroup.DBUpdate(Nothing)
            End If

            ' The saved object is dropped; the reloaded list below supplies fresh group objects
            ' for later selections.
            _ProductGroup = Nothing

            _ProductGroups.DBFind(ProductGroupList.DBFindEnum.All, "0")
            ' The global site list is refreshed too, so code reading GlobalSettings sees the saved
            ' values.
            Globals.GlobalSettings.SiteProductGroups.DBFind(ProductGroupList.DBFindEnum.All, "0")

            If redo Then
                'Force all items to be put into new group
                Dim prods As New ProductList
                Dim prod As Product
                ' Every product is given AssignGroupCode("0") and saved, because a changed range
                ' can move items between groups.
                prods.DBFind(True, ProductList.DBFindEnum.All, 0)
                For Each prod In prods
                    prod.AssignGroupCode("0")
                    prod.DBUpdate(Nothing)
                Next
            End If

            Globals.GlobalSettings.LoadSiteProducts()
            UpdateDisplay()
            cmbGroups.Focus()

        Catch ex As Exception
            GenericTryAgainError("SAVE ERROR", ex)
        End Try
    End Sub

    Private Sub UpdateDisplay()
        Try
            DisplayProductGroups()
            ShowGroupDetails()
        Catch ex As Exception
            ' Display errors are only reported, so the form stays open.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ShowGroupDetails()
        If Not _ProductGroup Is Nothing Then
            txtGroupName.Text = _ProductGroup.Name
            nmPrintPriority.Value = _ProductGroup.PrintPriority
            nmOrderPriority.Value = _ProductGroup.OrderPriority
            nmMinItemCode.Value = _ProductGroup.MinItemCode
            nmMaxItemCode.Value = _ProductGroup.MaxItemCode
        Else
            txtGroupName.Text = ""
            nmPrintPriority.Value = 0
            nmOrderPriority.Value = 0
            nmMinItemCode.Value = 0
            nmMaxItemCode.Value = 0
        End If

    End Sub

    Private Sub cmbCashDrawers_SelectionChanged(sender As Object, e As EventArgs) Handles cmbGroups.SelectionChanged
        ' A negative index means nothing is selected, so the current group and fields are left as
        ' they are.
        If cmbGroups.SelectedIndex >= 0 Then
            _ProductGroup = cmbGroups.SelectedItem.DataValue
            ShowGroupDetails()
        End If
    End Sub

End Class
