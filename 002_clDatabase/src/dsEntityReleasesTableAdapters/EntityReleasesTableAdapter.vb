Option Strict Off
Option Explicit On

Namespace dsEntityReleasesTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the EntityReleases table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EntityReleasesTableAdapter
        Inherits TableAdapterBase(Of dsEntityReleases.EntityReleasesDataTable)

        Public Sub New()
            MyBase.New("EntityReleases", "EntityReleaseID", True, _
                "EntityReleaseID Int, EntityID Int, ReleaseStep Int, LastUpdated DateTime, " & _
                "EntityReleaseVersion Timestamp, StationID Int, StationType Int, UserID Int")
        End Sub
    End Class

End Namespace
