''' <summary>
''' Pending export holding a posting id; Export hands an id above zero to
''' SummitResidentPostingExport.Export and then marks the pending rows exported, while zero or less
''' exports nothing. Any failure is logged through log4net, stored on the detail row and rethrown.
''' </summary>
Public Class PESummitResidentPostingExport
    Inherits PendingExportBase

    Public Sub new()
        _ExportType = PendingExport.ExportTypeEnum.SummitPostingExport
    End Sub

    Public Property PostingID As Long

    Protected Overrides Property _ExportType As PendingExport.ExportTypeEnum

    Public Overrides function Export As Boolean

        Try
            If PostingID > 0 Then
                BeforeExport()

                Dim ab As New SummitResidentPostingExport

                SummitResidentPostingExport.Export(PostingID)


                AfterExport()

            End If

        Catch ex As Exception
            modMisc.LogToLog4Net(ex, EventLogType.Error, new LogWrapper(Me.GetType))

            _PendingExportDetail.Success = False
            _PendingExportDetail.Response = ex.ToString()
            Call _PendingExportDetail.DBUpdate()
            Throw
        End Try
        Return _PendingExportDetail.Success

    End function

End Class
