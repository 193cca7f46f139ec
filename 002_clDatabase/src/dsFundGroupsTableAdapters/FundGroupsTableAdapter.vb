Option Strict Off
Option Explicit On

Namespace dsFundGroupsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the FundGroups table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FundGroupsTableAdapter
        Inherits TableAdapterBase(Of dsFundGroups.FundGroupsDataTable)

        Public Sub New()
            MyBase.New("FundGroups", "FundGroupID", True, _
                "FundGroupID Int, Name VarChar, IsActive Bit, PreventSweep Bit")
        End Sub
    End Class

End Namespace
