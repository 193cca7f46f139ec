''' <summary>
''' Writes a comma-separated balance file with one row per active resident to either the SMART kiosk
''' folder or the Telmate folder. Each row holds last and first name, the literal Active, the
''' primary account balance, the resident ID and a location. In SMART mode with the debt option on,
''' a Debt column is added. The header is built first, but the file is only exported when at least
''' one resident exists.
''' </summary>
Public Class TelmateResidentBalanceCSVExport
  Inherits TFFileFromString

  Public Sub Export()
    Export(False)
  End Sub

  Public Sub Export(ByVal IsSMARTExport As Boolean)
    Dim myList As New FinancialEntityList
    Dim myFinancialEntity As FinancialEntity
    Dim myLocation As String

    Dim ExportFolder As String = String.Empty
    If IsSMARTExport Then
      ExportFolder = GlobalSettings.UserOptions.SMARTPodKioskResidentFolder
    Else
      ExportFolder = GlobalSettings.UserOptions.TelmateBalanceCSVEXportFolder
    End If
    _FileName = IO.Path.Combine(ExportFolder, "Balances" & Date.Now.ToString("MMddyyyyHHmm") & ".txt")

    myList.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

    _FileContents.Append("LastName, FirstName, Active, Balance, InmateID, Location")
    ' This check is the same as the one for each row, which keeps the header and data column
    ' counts equal.
    If IsSMARTExport AndAlso GlobalSettings.UserOptions.SmartPodKioskIncludeDebt Then
      _FileContents.Append(", Debt")
    End If
    _FileContents.Append(vbCrLf)

    If myList.Count > 0 Then
      For Each myFinancialEntity In myList
        ' Colons are removed from each part so that ":" separates exactly four parts, e.g. "A",
        ' "B:1", "" and "C" give "A:B1::C".
        myLocation = myFinancialEntity.Location1.Replace(":", "") & ":" & myFinancialEntity.Location2.Replace(":", "") & ":" & myFinancialEntity.Location3.Replace(":", "") & ":" & myFinancialEntity.Location4.Replace(":", "")
        _FileContents.Append(StripComma(myFinancialEntity.LastName) & ",")
        _FileContents.Append(StripComma(myFinancialEntity.FirstName) & ",")
        _FileContents.Append("Active,")
        ' Commas are stripped from the formatted amount so it stays one field.
        _FileContents.Append(StripComma(MoneyFormat(myFinancialEntity.GetPrimaryAccountBalance)) & ",")
        _FileContents.Append(myFinancialEntity.ResidentIDString & ",")
        _FileContents.Append(ReplaceComma(myLocation, " "))
        If IsSMARTExport AndAlso GlobalSettings.UserOptions.SmartPodKioskIncludeDebt Then
          _FileContents.Append("," & StripComma(MoneyFormat(myFinancialEntity.GetTotalDebt)))
        End If

        _FileContents.Append(vbCrLf)
      Next

      Dim myStream As System.IO.Stream = Nothing
      ExportFile(myStream)
    End If
  End Sub
End Class
