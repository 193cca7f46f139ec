Option Strict Off
Option Explicit On

Namespace dsWebResidentsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the WebResidents table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class WebResidentsTableAdapter
        Inherits TableAdapterBase(Of dsWebResidents.WebResidentsDataTable)

        Public Sub New()
            MyBase.New("WebResidents", "WebResidentID", True, _
                "WebResidentID Int, ResidentEntityID Int, NeedsUpload Bit")
        End Sub
    End Class

End Namespace
