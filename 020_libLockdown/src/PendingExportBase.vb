Imports Newtonsoft.Json

''' <summary>
''' SaveExport serializes this object as JSON into a new PendingExport row. Later that row is
''' attached with InitExport, and Export writes the file and records the attempt in a
''' PendingExportDetail.
''' </summary>
Public MustInherit Class PendingExportBase
    Inherits TFFileFromString
    Implements iPendingExportInterface

    Protected Property ExportInfo As String
    Protected _PendingExport As PendingExport
    Protected _PendingExportDetail As PendingExportDetail

    Protected MustOverride Property _ExportType As PendingExport.ExportTypeEnum
    Public Property FileUpload As Boolean
    Public Property LoftsCode As String
    Public Property Archive As Boolean

    Public Sub New()
    End Sub

    ''' <summary>
    ''' InitExport must come first, because it creates the detail record stamped here with the
    ''' attempt time.
    ''' </summary>
    Protected Overridable Sub BeforeExport()
        If _PendingExportDetail Is Nothing Then
            Throw New Exception("You must call initExport passing in a pending export prior to calling export")
        End If
        _PendingExportDetail.PendingExportAttemptDate = DateNow()
    End Sub

    Protected Overridable Sub AfterExport()

        ' The upload runs before both rows are updated, so a failed upload leaves the export
        ' pending to be tried again.
        If FileUpload = true Then
            FileTransfer.SendFile(FileName, LoftsCode, GlobalSettings.UserOptions.WebserviceFileTransferEnabled,
                                  GlobalSettings.UserOptions.EmailSiteCode())
        End If

        _PendingExportDetail.Success = true
        _PendingExportDetail.Response = "File Exported to " & FileName
        _PendingExport.IsExported = True
        _PendingExport.DBUpdate()
        _PendingExportDetail.DBUpdate()
    End Sub

    Protected Overridable Sub BeforeSaveExport()
        'Base Class has no use for this so if it is not overridden
    End Sub
    Protected Overridable Sub AfterSaveExport()
        'Base Class has no use for this so if it is not overridden
    End Sub

    Public Overridable Function Export() As Boolean Implements iPendingExportInterface.Export
        'Since we do not return the byte stream we have to do our own try
        Try
            BeforeExport
            ExportFile(Nothing)
            AfterExport
        Catch ex As Exception
            ' Without InitExport there is nothing to record the failure on, so the exception is
            ' rethrown. Otherwise the failure is recorded and False is returned without
            ' rethrowing.
            If _PendingExportDetail Is Nothing Then
                Throw
            Else
                _PendingExportDetail.Success = False
                _PendingExportDetail.Response = ex.ToString()
                Call _PendingExportDetail.DBUpdate()
            End If
        End Try

        Return _PendingExportDetail.Success
    End Function

    Public Overridable Function SaveExport() As Boolean Implements iPendingExportInterface.SaveExport
        Dim newExport As New PendingExport

        newExport.ExportType = Me._ExportType
        newExport.ExportDate = DateNow()
        ' Only public properties go into ExportData. Anything Export needs later must be a public
        ' serializable property.
        newExport.ExportData = JsonConvert.SerializeObject(Me)
        newExport.DBNew()
        newExport.DBUpdate()

        Return True
    End Function
    
    Public Sub InitExport(PE As PendingExport) Implements iPendingExportInterface.InitExport
        Me.ExportInfo = PE.ExportData
        _PendingExport = PE
        _PendingExportDetail = new PendingExportDetail
        _PendingExportDetail.PendingExportID = _PendingExport.PendingExportID

    End Sub

End Class
