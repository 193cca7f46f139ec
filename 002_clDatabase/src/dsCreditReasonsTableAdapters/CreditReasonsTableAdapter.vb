Option Strict Off
Option Explicit On

Namespace dsCreditReasonsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the CreditReasons table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreditReasonsTableAdapter
        Inherits TableAdapterBase(Of dsCreditReasons.CreditReasonsDataTable)

        Public Sub New()
            MyBase.New("CreditReasons", "CreditReasonID", True, _
                "CreditReasonID Int, GUIDRef UniqueIdentifier, CreditReasonType Int, IsActive Bit, " & _
                "CodeNumber Int, CodeDescription VarChar, IsCreditInventory Bit, CreditType Int, " & _
                "UserIDUpdate Int, DatePosted DateTime, IsUpdated Bit")
        End Sub
    End Class

End Namespace
