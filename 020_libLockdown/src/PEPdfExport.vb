' Queues an existing PDF as a pending export and later writes it back to its destination.
' CreateNewPDFExport resolves shared-folder keys in a copy of the name, passes that path and the
' raw name to SharedDocument.Update, and saves the pending record under the raw name. Export,
' inside a database transaction, reads the document by the raw name, writes its bytes to the
' resolved FileName and removes the document.
Imports System.IO

Public Class PEPdfExport
    Inherits PendingExportBase

    Public Sub new()
        _ExportType = PendingExport.ExportTypeEnum.PdfExport
    End Sub

    Protected Overrides Property _ExportType As PendingExport.ExportTypeEnum

    Public Shared Sub CreateNewPDFExport(FileName As String, FileUpload As Boolean, LoftsCode As String)

        Dim PE As New PEPdfExport
        PE.FileName = FileName


		Dim Path As String = FileName
		TFFileIOBase.ReplaceSharedFolderKeysInFileName(Path)

		SharedDocument.Update(Path, FileName, SharedDocument.FileTypes.PDFExport)

		PE.FileUpload = FileUpload
        PE.LoftsCode = LoftsCode
        PE.SaveExport()

    End Sub

    Protected overrides sub BeforeExport()
        Mybase.BeforeExport()
        MyClass.ReplaceSharedFolderKeysInFileName()
    End sub

    ''' <summary>
    ''' With FileUpload set, the base call has already sent the file using LoftsCode; this sends it
    ''' again using the site code.
    ''' </summary>
    Protected Overrides Sub AfterExport()
        Mybase.AfterExport()
        If Me.FileUpload = true Then
            FileTransfer.SendFile(FileName, GlobalSettings.Site.Code,
                                  GlobalSettings.UserOptions.WebserviceFileTransferEnabled,
                                  GlobalSettings.UserOptions.EmailSiteCode())
        End If
    End Sub

    Public overrides function Export As Boolean
        Using FS As New MemoryStream
            Try
                Call GlobalSettings.Database.JoinTransaction
                ' Kept before BeforeExport resolves FileName, since the shared document is stored
                ' under the raw name.
                dim SharedDocName As String = FileName

                BeforeExport()

                Dim SRC = SharedDocument.GetDataByNameAndType(SharedDocName, SharedDocument.FileTypes.PDFExport)
                SRC.CopyTo(FS)
                My.Computer.FileSystem.WriteAllBytes( FileName, FS.ToArray, False )

                SharedDocument.RemoveDocument(SharedDocName, SharedDocument.FileTypes.PDFExport)

                AfterExport()

                Call GlobalSettings.Database.CommitTransaction
            Catch ex As Exception
                ' Rolls back database work only; the written file remains, and the error is
                ' recorded and rethrown.
                Call GlobalSettings.Database.RollbackTransaction
                _PendingExportDetail.Success = false
                _PendingExportDetail.Response = ex.ToString()
                Call _PendingExportDetail.DBUpdate()
                Throw
            End Try
        End Using
        Return _PendingExportDetail.Success
    End function

End Class
