Option Strict Off
Option Explicit On

Namespace dsTagsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the Tags table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TagsTableAdapter
        Inherits TableAdapterBase(Of dsTags.TagsDataTable)

        Public Sub New()
            MyBase.New("Tags", "TagID", True, _
                "TagID Int, Name VarChar, IsActive Bit, CheckPaidTo VarChar, CheckMemo VarChar")
        End Sub
    End Class

End Namespace
