Public Class PEQuanerenCommissaryExport
    Inherits PendingExportBase

    Public Sub new
        _ExportType = PendingExport.ExportTypeEnum.QuanerenCommissaryExport
    End Sub

    Public Property InvoiceID as Integer
    Public Property ExportFolder As String
    Protected Overrides Property _ExportType As PendingExport.ExportTypeEnum

    ''' <summary>
    ''' Resolves shared-folder keys in ExportFolder only. FileName is set afterwards from the files
    ''' produced.
    ''' </summary>
    Protected Overrides Sub BeforeExport()
        MyBase.BeforeExport()

        Dim Path As String = ExportFolder

        TFFileIOBase.ReplaceSharedFolderKeysInFileName(Path)
        ExportFolder = Path
    End Sub
    Dim _ExportedFiles As String
    Public Overrides Function Export() As Boolean
        'Since we do not return the byte stream we have to do our own try
        Try
            ' An InvoiceID of zero or less is rejected before BeforeExport runs. It then goes
            ' through the catch below and is rethrown.
            If Not InvoiceID <= 0 then
                BeforeExport()

                Dim commissaryExport As New QuanerenCommissaryExport
                commissaryExport.ExportFolder = ExportFolder    'we need to set this first since we are using it to put a ; in the filename and i don't want it in the sharedDocName
                commissaryExport.Export(InvoiceID)
                ' Holds every produced file joined by "; ". For example, two files give "a.txt;
                ' b.txt", which is what the detail response and upload receive.
                FileName = String.Join("; ", commissaryExport.ExportedFiles)

                AfterExport()
            Else
                Throw New Exception("Invalid format Invoice ID is 0")
            End if
        Catch ex As Exception
            _PendingExportDetail.Success = False
            _PendingExportDetail.Response = ex.ToString()
            Call _PendingExportDetail.DBUpdate()
            Throw
        End Try


        Return _PendingExportDetail.Success
    End Function
    
End Class
