' Adapts TableAdapterBase to the Stations table. The constructor passes the base the table name,
' the StationID key column, a flag and the typed column list, and the connection comes from
' TFSitesConnectionString.
Option Strict Off
Option Explicit On

Namespace dsStationsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the Stations table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class StationsTableAdapter
        Inherits TableAdapterBase(Of dsStations.StationsDataTable)

        Public Sub New()
            MyBase.New("Stations", "StationID", True, _
                "StationID Int, ComputerName VarChar, Version VarChar, LastError VarChar, " & _
                "MachineIsServer Bit")
        End Sub

        Protected Overrides ReadOnly Property DefaultConnectionString() As String
            Get
                ' This is the same setting the Sites adapter uses, so both tables are read from
                ' and saved to one database.
                Return My.Settings.TFSitesConnectionString
            End Get
        End Property
    End Class

End Namespace
