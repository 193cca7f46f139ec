' Supplies the cash-drawer specifics to the inherited list-and-edit form. It loads every drawer
' sorted by name, starts new drawers named and active, and captions each by its name.
Imports libLockdown

''' <summary>
''' Lists every cash drawer, petty cash and kiosk drawers included, and edits or adds them.
''' </summary>
Public Class frmCashDrawerEdit
    Inherits frmEntityListEdit

    Private _CashDrawers As New CashDrawerList

    Public Sub New()
        MyBase.New()
        Me.Text = "Cash Drawers"
    End Sub

    Protected Overrides Function LoadItems() As IEnumerable
        _CashDrawers.DBFind(CashDrawerList.DBFindEnum.All, "0", True)
        ' The filter argument is left out, so only the sort applies and drawers come back in
        ' ascending name order.
        _CashDrawers.ActivateFilter(, "Name ASC")
        Dim Items As New List(Of CashDrawer)
        For Each c As CashDrawer In _CashDrawers
            Items.Add(c)
        Next
        Return Items
    End Function

    Protected Overrides Function NewItem() As TableBase
        Dim c As CashDrawer = _CashDrawers.NewCashDrawer
        c.Name = "New Cash Drawer"
        ' A new drawer starts active unless the user clears it before saving.
        c.IsActive = True
        Return c
    End Function

    Protected Overrides Function ItemCaption(ByVal Item As TableBase) As String
        Return CType(Item, CashDrawer).Name
    End Function
End Class
