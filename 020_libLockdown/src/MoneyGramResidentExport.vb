' Writes every active resident to a comma-separated file named after the site code in the
' configured export folder. Each row holds the resident ID, last name, first name, birthday and
' the last four SSN characters. An existing file of that name is deleted first, and then a
' separate TFFileFromString writes the new contents.
Imports libLockdown.clDatabase
Imports System.IO
Imports System.Text


Public Class MoneyGramResidentExport
    Inherits TFFileFromString

    Private _Residents As FinancialEntityList

    Public Sub Export()
        Dim ResidentList As New FinancialEntityList
        Dim Resident As FinancialEntity
        Dim ResidentFile As New StringBuilder
        Dim ExportPath As String
        Dim ExportFileInfo As System.IO.FileInfo
        Dim ResidentExporter As TFFileFromString

        ResidentList.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

        For Each Resident In ResidentList

            ' Commas are removed from names so that each row keeps its five columns.
            ResidentFile.Append(modMisc.StripSemiColon(Resident.ResidentIDString.Trim))
            ResidentFile.Append(",")
            ResidentFile.Append(modMisc.StripSemiColon(Resident.LastName.Replace(",", "").Trim))
            ResidentFile.Append(",")
            ResidentFile.Append(modMisc.StripSemiColon(Resident.FirstName.Replace(",", "").Trim))
            ResidentFile.Append(",")
            ResidentFile.Append(modMisc.StripSemiColon(Resident.Birthday))
            ResidentFile.Append(",")
            ResidentFile.Append(modMisc.StripSemiColon(GetLastFour(Resident.SocialSecurityID.Trim)))
            ResidentFile.Append(vbCrLf)

        Next

        ExportPath = System.IO.Path.Combine(GlobalSettings.UserOptions.WesternUnionResidentExportPath, _
                                            GlobalSettings.Site.Code & ".csv")
        ExportFileInfo = New System.IO.FileInfo(ExportPath)
        If ExportFileInfo.Exists Then
            ExportFileInfo.Delete()
        End If

        ResidentExporter = New TFFileFromString
        ResidentExporter.FileName = ExportPath
        ResidentExporter.FileContents = ResidentFile.ToString

        ResidentExporter.ExportFile()

    End Sub

    ''' <summary>
    ''' Returns the rightmost four characters, so 123456789 gives 6789; anything shorter than four
    ''' characters gives an empty column instead of a partial value.
    ''' </summary>
    Private Function GetLastFour(ByVal SSN As String) As String
        If SSN.Length >= 4 Then
            Return Microsoft.VisualBasic.Right(SSN, 4)
        Else
            Return ""
        End If
    End Function

End Class
