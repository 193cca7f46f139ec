''' <summary>
''' Pending export storing a start and end date; when run, GenericPositivePay produces the file for
''' that range, and its Filename is taken so AfterExport can upload it and mark the pending rows
''' exported.
''' </summary>
Public Class PEGenericPositivePay
    Inherits PendingExportBase

    Public Sub new
        _ExportType = PendingExport.ExportTypeEnum.GenericPositivePay
    End Sub

    Public Property StartDate As Date
    Public Property EndDate As Date
    Protected Overrides Property _ExportType As PendingExport.ExportTypeEnum

    Public Shared Sub CreatePendingExport(StartDate As Date, EndDate As Date)

        Dim PE As New PEGenericPositivePay
        PE.StartDate = StartDate
        PE.EndDate = EndDate
        PE.SaveExport()

    End Sub

    Public overrides function Export As Boolean
        BeforeExport()
        'If you call Export, call the export from here not from SaveExport

        Dim GPP As New GenericPositivePay(StartDate, EndDate)
        GPP.Export()

        Filename = GPP.Filename
        AfterExport()
    End function


End Class
