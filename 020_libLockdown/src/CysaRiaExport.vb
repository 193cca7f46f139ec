''' <summary>
''' Writes residents as comma-separated lines to a text file in the configured ICS enforcer export
''' folder, ending each line with T or F for the active flag. Each Export overload first calls
''' BeforeExport to choose the file name, then appends lines to the inherited _FileContents buffer.
''' AfterExport, which hands the buffer to ExportFile, runs after every appended line.
''' </summary>
Public Class CysaRiaExport

    Inherits TFFileFromString

    Public Sub New()
    End Sub

    Public Sub BeforeExport()

        ' The name is month, day and year followed by the time down to milliseconds, so two
        ' exports share a file only if they start in the same millisecond.
        _FileName = IO.Path.Combine(Globals.GlobalSettings.UserOptions.ICSEnforcerExportPath, Date.Now.ToString("MMddyyyyHHmmssfff") & ".txt")

    End Sub

    Public Sub Export(ByVal Resident As FinancialEntity)

        ' A Nothing resident is skipped entirely: no file name is chosen and nothing is written.
        If Not Resident Is Nothing Then
            BeforeExport()

            ExportResident(Resident)
        End If
    End Sub

    Public Sub Export(ByVal Residents As FinancialEntityList)

        BeforeExport()

        For Each Resident In Residents

            ExportResident(Resident)

        Next

    End Sub

    Private Sub ExportResident(Resident As FinancialEntity)

        _FileContents.Append(Resident.ResidentIDString & ",")
        _FileContents.Append(Resident.EntityID & ",")
        _FileContents.Append(Resident.LastName & ",")
        _FileContents.Append(Resident.FirstName & ",")
        _FileContents.Append(Resident.MiddleName & ",")
        If Resident.IsActive Then
            _FileContents.Append("T")
        Else
            _FileContents.Append("F")
        End If
        _FileContents.Append(vbCrLf)

        ' AfterExport is tried a second time if it throws; if that also fails, the message is
        ' logged and the caller continues normally.
        Try
            Try
                AfterExport()
            Catch ex As Exception
                AfterExport()
            End Try

        Catch exE As Exception
            EventLogEntry(Me.GetType, exE.Message, EventLogType.Error)
        End Try

    End Sub

    Public Sub AfterExport()

        Try
            Dim Data As System.IO.Stream = Nothing
            ExportFile(Data)
        Catch ex As Exception
            Dim Data As System.IO.Stream = Nothing
            ExportFile(Data)
        End Try

    End Sub

End Class
