' Writes every resident in ActiveResidents to a timestamped text file in the configured resident
' export folder. Each resident becomes one CRLF-terminated line of 11 semicolon-separated fields.
' Export fills the inherited _FileContents through ExportResidentLine and then calls ExportFile.
Imports System.IO

Public Class SELROLORResidentExport
    Inherits TFFileFromString
    Private _ActiveResidents As New FinancialEntityList()

    Public Property ActiveResidents() As FinancialEntityList
        Get
            Return _ActiveResidents
        End Get
        Set(ByVal value As FinancialEntityList)
            _ActiveResidents = value
        End Set
    End Property

    ''' <summary>
    ''' The file name ends with an MMddyyyyHHmmss timestamp on a 24-hour clock. Returns False when the
    ''' export fails, and errors are written to the event log.
    ''' </summary>
    Public Function Export() As Boolean

        FileName = Path.Combine(GlobalSettings.UserOptions.SELROLORResidentExportFolder, "ResidentExport" & Date.Now.ToString("MMddyyyyHHmmss") & ".txt")

        Try
            For Each Resident As FinancialEntity In _ActiveResidents
                ExportResidentLine(Resident)
            Next

            Dim AltStream As Stream = Nothing
            ExportFile(AltStream)

        Catch ex As Exception
            EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
            Return False
        End Try

        Return True


    End Function

    ''' <summary>
    ''' Errors here are logged and not rethrown, so Export moves on to the next resident and can
    ''' still return True.
    ''' </summary>
    Private Sub ExportResidentLine(ByVal Resident As FinancialEntity)
        Try

            _FileContents.Append(Resident.ResidentIDString & ";")
            _FileContents.Append(Resident.LastName & ";")
            _FileContents.Append(Resident.FirstName & ";")
            _FileContents.Append(Resident.MiddleName & ";")
            _FileContents.Append(Resident.SurName & ";")
            _FileContents.Append(Resident.Age & ";")
            ' GUIDRef is written as text. Location4 closes the row with no trailing semicolon, and
            ' a CRLF follows it.
            _FileContents.Append(Resident.GUIDRef.ToString & ";")
            _FileContents.Append(Resident.Location1 & ";")
            _FileContents.Append(Resident.Location2 & ";")
            _FileContents.Append(Resident.Location3 & ";")
            _FileContents.Append(Resident.Location4)


            _FileContents.Append(vbCrLf)

        Catch ex As Exception
            EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
        End Try
    End Sub
End Class
