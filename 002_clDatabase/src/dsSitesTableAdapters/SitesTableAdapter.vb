Option Strict Off
Option Explicit On

Namespace dsSitesTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the Sites table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SitesTableAdapter
        Inherits TableAdapterBase(Of dsSites.SitesDataTable)

        Public Sub New()
            MyBase.New("Sites", "SiteID", True, _
                "SiteID Int, Name VarChar, Code VarChar, IsTraining Bit, IsActive Bit")
        End Sub

        Protected Overrides ReadOnly Property DefaultConnectionString() As String
            Get
                Return My.Settings.TFSitesConnectionString
            End Get
        End Property
    End Class

End Namespace
