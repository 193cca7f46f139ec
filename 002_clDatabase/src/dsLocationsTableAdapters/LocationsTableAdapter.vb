Option Strict Off
Option Explicit On

Namespace dsLocationsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the Locations table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LocationsTableAdapter
        Inherits TableAdapterBase(Of dsLocations.LocationsDataTable)

        Public Sub New()
            MyBase.New("Locations", "LocationID", True, _
                "LocationID Int, Name NVarChar, Type Int")
        End Sub
    End Class

End Namespace
