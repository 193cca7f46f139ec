' Queues arbitrary file content as a pending export and later writes it to disk.
' CreatePendingExport uploads the content to shared documents under the given file name and saves
' a PEGeneric, whose properties SaveExport serializes into the pending record. Export later runs
' in a database transaction: BeforeExport resolves shared-folder keys in the name, creates the
' folder and archives or deletes an existing file, then the stored bytes are written and the
' shared document removed before AfterExport marks success.
Imports System.IO

Public Class PEGeneric
    Inherits PendingExportBase

    Public Sub New()
        _ExportType = PendingExport.ExportTypeEnum.Generic
    End Sub

    Protected Overrides Property _ExportType As PendingExport.ExportTypeEnum

    ''' <summary>
    ''' When streamExport is Nothing, a MemoryStream holding ExportContents is created, handed back
    ''' through ByRef and closed in Finally; a passed stream stays open for the caller.
    ''' </summary>
    Public Shared Sub CreatePendingExport(ByRef streamExport As Stream, ExportContents As String, FileName As String, FileUpload As Boolean, _
                                          LoftsCode As String, Archive As Boolean)

        Dim bCloseStream As Boolean = False
        Try
            If streamExport Is Nothing Then
                streamExport = New MemoryStream
                Dim w As New StreamWriter(streamExport)
                Try
                    w.Write(ExportContents)
                    w.Flush()
                    ' Rewinds so the upload reads from the first byte.
                    streamExport.Position = 0
                Catch ex As Exception
                    Throw ex
                End Try

                bCloseStream = True
            End If

            ' Stored under the unresolved name, which Export later looks up through
            ' _SharedDocName.
            SharedDocument.Upload(streamExport, FileName, SharedDocument.FileTypes.PendingExport)

            Dim PE As New PEGeneric
            PE.FileName = FileName
            PE.FileUpload = FileUpload
            PE.LoftsCode = LoftsCode
            PE.Archive = Archive
            PE.SaveExport()
        Finally
            If bCloseStream Then streamExport.Close()
        End Try

    End Sub

    Dim _SharedDocName As string
    Protected Overrides Sub BeforeExport()
        Mybase.BeforeExport()

        ' Captured before the next call rewrites FileName to the resolved path.
        _SharedDocName = Filename

        MyClass.ReplaceSharedFolderKeysInFileName()

        Dim filePath As New FileInfo(FileName)
        If Not Directory.Exists(filePath.DirectoryName) Then
            Directory.CreateDirectory(filePath.DirectoryName)
        End If

        ' With Archive set, an existing file is moved into an Archive subfolder with a
        ' MMddyyyyHHmmss suffix (24-hour clock). Otherwise an existing file is deleted
        ' so the new file replaces it.
        If Archive Then
            If filepath.Exists Then
                If Not Directory.Exists(Path.Combine(filePath.DirectoryName, "Archive")) Then
                    Directory.CreateDirectory(Path.Combine(filePath.DirectoryName, "Archive"))
                End If

                ' For example pay.txt becomes Archive\pay.txt followed by fourteen digits, so the
                ' timestamp comes after the extension.
                filePath.MoveTo(Path.Combine(filePath.DirectoryName, "Archive\" & filepath.Name & Date.Now.ToString("MMddyyyyHHmmss")))
            End If
        Else
            If filepath.Exists Then
                    filePath.Delete()
            End If

        End If
    End sub

    Public Overrides Function Export() As Boolean
        Using FS As New MemoryStream
            Try
                BeforeExport()

                GlobalSettings.Database.JoinTransaction()

                Dim SRC = SharedDocument.GetDataByNameAndType(_SharedDocName, SharedDocument.FileTypes.PendingExport)
                SRC.CopyTo(FS)
                ' False overwrites rather than appends.
                My.Computer.FileSystem.WriteAllBytes(Filename, FS.ToArray, False)

                SharedDocument.RemoveDocument(_SharedDocName, SharedDocument.FileTypes.PendingExport)

                AfterExport()

                GlobalSettings.Database.CommitTransaction
            Catch ex As Exception
                ' The file already written stays on disk; the detail row records the error and the
                ' exception is rethrown.
                GlobalSettings.Database.RollbackTransaction()
                _PendingExportDetail.Success = False
                _PendingExportDetail.Response = ex.ToString()
                Call _PendingExportDetail.DBUpdate()
                Throw
            End Try
        End Using
        Return _PendingExportDetail.Success
    End Function

End Class
