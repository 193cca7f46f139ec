Option Strict Off
Option Explicit On

Namespace dsCheckGroupsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the CheckGroups table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckGroupsTableAdapter
        Inherits TableAdapterBase(Of dsCheckGroups.CheckGroupsDataTable)

        Public Sub New()
            MyBase.New("CheckGroups", "GroupID", True, _
                "GroupID Int, BankAccountID Int, GroupName VarChar, LastCheck Int")
        End Sub
    End Class

End Namespace
