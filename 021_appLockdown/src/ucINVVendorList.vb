' Lists vendor financial entities in a grid sorted by name and opens the vendor edit dialog for a
' new or double-clicked vendor, reloading the list after each dialog closes. The grid's enter and
' leave element events keep a flag that stops double-clicks on headers or scroll bars from opening
' an editor. The _ShowAll toggle is read in InitializeRow, so each rebind reapplies which inactive
' rows are hidden.
Imports libLockdown

Public Class ucINVVendorList
    Private WithEvents _VendorProductImport As VendorProductImport
    ''' <summary>
    ''' True while the pointer is over a grid header or scroll bar; gridVendors_DoubleClick exits
    ''' early when it is set.
    ''' </summary>
    Private GridDoubleClickFlag As Boolean
    Private _NewProducts As Integer = 0
    ''' <summary>
    ''' False hides inactive vendors; ToggleShowInactive flips it.
    ''' </summary>
    Private _ShowAll As Boolean = False

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub gridVendors_MouseEnterElement(sender As Object, e As Infragistics.Win.UIElementEventArgs) Handles gridVendors.MouseEnterElement
        ' Only header and scroll bar elements set the flag, so double-clicking them to sort or
        ' scroll opens no editor.
        If TypeOf e.Element Is Infragistics.Win.UltraWinGrid.HeaderUIElement Or TypeOf e.Element Is Infragistics.Win.UltraWinScrollBar.ScrollBarUIElement Then
            GridDoubleClickFlag = True
        End If
    End Sub

    Private Sub gridVendors_MouseLeaveElement(sender As Object, e As Infragistics.Win.UIElementEventArgs) Handles gridVendors.MouseLeaveElement
        ' Leaving one of those elements clears the flag so row double-clicks work again.
        If TypeOf e.Element Is Infragistics.Win.UltraWinGrid.HeaderUIElement Or TypeOf e.Element Is Infragistics.Win.UltraWinScrollBar.ScrollBarUIElement Then
            GridDoubleClickFlag = False
        End If
    End Sub

    Public Sub Start()
        LoadVendors()
    End Sub

    Public Function LoadVendors()
        Vendors.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Vendor)
        ' The filter string is empty, so inactive vendors stay in the list and hiding them is left
        ' to InitializeRow.
        Vendors.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)
        BindVendorGrid()
    End Function

    Private Function BindVendorGrid()

        ' With no vendors the grid and its double-click hint are hidden rather than bound.
        If Vendors.Count > 0 Then
            gridVendors.BeginUpdate()
            ' Clearing the selection keeps a row chosen before the reload from carrying over.
            If (Not gridVendors.Selected Is Nothing) Then
                If (gridVendors.Selected.Rows.Count > 0) Then
                    gridVendors.Selected.Rows.Clear()
                End If
            End If
            gridVendors.Visible = True
            lblDoubleClick.Visible = True
            gridVendors.DataSource = Vendors
            gridVendors.DataBind()
            gridVendors.EndUpdate()
        Else
            gridVendors.Visible = False
            lblDoubleClick.Visible = False
        End If
    End Function

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        ' DirectCast throws if the parent form is not a Form1.
        DirectCast(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub


    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        Dim NewVendor As New frmINVVendorEdit()
        NewVendor.Vendor = New FinancialEntity()
        NewVendor.ShowDialog()
        LoadVendors()
    End Sub

    Private Sub cmdNewMult_Click(sender As Object, e As EventArgs)
        Dim NewVendor As New frmINVVendorEdit()
        NewVendor.Vendor = New FinancialEntity()
        NewVendor.ShowDialog()
        LoadVendors()
    End Sub


    Private Sub gridVendors_DoubleClick(sender As Object, e As EventArgs) Handles gridVendors.DoubleClick
        If (GridDoubleClickFlag = True) Then
            Exit Sub
        End If

        If gridVendors.Selected.Rows.Count > 0 Then
            Dim activeVendor = New frmINVVendorEdit
            ' Looks up the vendor from the first selected row's EntityID text, converted to Long.
            activeVendor.Vendor = Vendors.Find(CLng(gridVendors.Selected.Rows.Item(0).Cells("EntityID").Text))
            activeVendor.ShowDialog()
            LoadVendors()
        End If
    End Sub

    Private Sub ToggleShowInactive(sender As Object, e As EventArgs) Handles lblShowAll.Click, lblShowActive.Click
        _ShowAll = Not _ShowAll
        ' Only one label is visible at a time, offering the other mode.
        lblShowAll.Visible = Not (_ShowAll)
        lblShowActive.Visible = _ShowAll
        BindVendorGrid()
    End Sub

    Private Sub gridVendors_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridVendors.InitializeRow

        If (_ShowAll = True) Then
            e.Row.Hidden = False
        Else
            'don't show inactive users
            If (e.Row.Cells("IsActive").Value = False) Then
                e.Row.Hidden = True
            Else
                e.Row.Hidden = False
            End If
        End If

        ' Inactive rows are painted red whether or not they are hidden, which shows only when
        ' _ShowAll is true.
        If (e.Row.Cells("IsActive").Value = False) Then
            e.Row.Appearance.ForeColor = Color.Red
        End If

    End Sub
End Class
