''' <summary>
''' Writes one record per active resident, with eleven fields added through AddExportField and a
''' line break after each record. The file is then exported and the elapsed time is logged.
''' BeforeExport and AfterExport are empty hooks called around this work.
''' </summary>
Public Class TelmateResidentExport
  Inherits TFFileFromString


  Public Sub BeforeExport()
  End Sub

  Public Sub AfterExport()
  End Sub

  Private Sub ExportResidentRecord(ByVal Resident As FinancialEntity)
    AddExportField(Resident.ResidentIDString)
    AddExportField(Resident.FirstName)
    AddExportField(Resident.MiddleName)
    AddExportField(Resident.LastName)
    AddExportField(Resident.SurName)
    AddExportField(Resident.Birthday)
    AddExportField(Resident.Location1)
    AddExportField(Resident.Location2)
    AddExportField(Resident.Location3)
    AddExportField(Resident.Location4)
    AddExportField(Resident.PhonePassword)
    AddNewLine(False)
  End Sub

  Public Sub Export()
    Dim StartTime As Date = Date.Now

    BeforeExport()

    Dim myList As New FinancialEntityList
    myList.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

    For Each myFinancialEntity As FinancialEntity In myList
      ExportResidentRecord(myFinancialEntity)
    Next

    Dim myStream As System.IO.Stream = Nothing
    ExportFile(myStream)

    AfterExport()

    ' Dividing milliseconds by 1000 keeps fractional seconds, so 2345 ms is logged as 2.345.
    Dim ElapsedTime As Double = Date.Now.Subtract(StartTime).TotalMilliseconds
    ElapsedTime /= 1000

    EventLogEntry(Me.GetType(), "Telmate Resident Export Completed in " & ElapsedTime.ToString() & " seconds.", EventLogType.Information)
  End Sub
End Class 'TelmateResidentExport
