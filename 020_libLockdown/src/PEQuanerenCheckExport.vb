''' <summary>
''' Pending export keeping a date range; when run, it loads all check transactions in that range
''' into a TransactionList, has QuanerenCheckExport write them, and takes the written file name
''' before AfterExport optionally uploads it and marks the pending rows exported.
''' </summary>
Public Class PEQuanerenCheckExport
    Inherits PendingExportBase

    Public Sub new
        _ExportType = PendingExport.ExportTypeEnum.QuanerenCheckExport
    End Sub

    Public Property StartDate As Date
    Public Property EndDate As Date
    Protected Overrides Property _ExportType As PendingExport.ExportTypeEnum

    Public Shared Sub CreatePendingExport(StartDate As Date, EndDate As Date)

        Dim PE As New PEQuanerenCheckExport
        PE.StartDate = StartDate
        PE.EndDate = EndDate
        PE.SaveExport()

    End Sub

    Public overrides function Export As Boolean
        BeforeExport()
        'If you call Export, call the export from here not from SaveExport
        Dim DL As New TransactionList
        DL.DBFind(TransactionList.DBFindEnum.AllChecks, 0, 0, StartDate, EndDate)

        Dim LCE As New QuanerenCheckExport
        LCE.Export(DL)

        Filename = LCE._ExportedFile

        AfterExport()
    End function


End Class
