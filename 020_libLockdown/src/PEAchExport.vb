''' <summary>
''' Pending export tagged ACHExport; all export behaviour comes from PendingExportBase.
''' </summary>
Public Class PEAchExport
    Inherits PendingExportBase

    Public Sub new()
        _ExportType = PendingExport.ExportTypeEnum.ACHExport
    End Sub

    Protected Overrides Property _ExportType As PendingExport.ExportTypeEnum
End Class
