''' <summary>
''' Writes each resident returned by the active-group database query to resident.txt in the canteen
''' export folder, one line per person. Each field is trimmed where it is text, passed through
''' StripSemiColon and joined with semicolons. The whole text is built in memory, any existing file
''' is deleted, and TFFileFromString then writes it.
''' </summary>
Public Class CanteenResidentExport

    ''' <summary>
    ''' Column order of each exported line; the fifth position is filled from SurName.
    ''' </summary>
    Enum CanteenExportFormat
        ResidentID
        FirstName
        Middlename
        LastName
        Suffix
        Location1
        Location2
        Location3
        Location4
        Birthday
        Gender
        MainBalance
        InternalID
    End Enum

    Public Shared Sub Export()
        Dim oPeople As New FinancialEntityList
        Dim sb As New System.Text.StringBuilder

        oPeople.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

        ' Thirteen fields per line with twelve separators, since only EntityID gets no trailing
        ' semicolon.
        For Each oPerson As FinancialEntity In oPeople
            sb.Append(StripSemiColon(oPerson.ResidentIDString.Trim) & ";")
            sb.Append(StripSemiColon(oPerson.FirstName.Trim) & ";")
            sb.Append(StripSemiColon(oPerson.MiddleName.Trim) & ";")
            sb.Append(StripSemiColon(oPerson.LastName.Trim) & ";")
            sb.Append(StripSemiColon(oPerson.SurName.Trim) & ";")
            sb.Append(StripSemiColon(oPerson.Location1.Trim) & ";")
            sb.Append(StripSemiColon(oPerson.Location2.Trim) & ";")
            sb.Append(StripSemiColon(oPerson.Location3.Trim) & ";")
            sb.Append(StripSemiColon(oPerson.Location4.Trim) & ";")
            sb.Append(StripSemiColon(oPerson.Birthday) & ";")
            sb.Append(StripSemiColon(oPerson.Gender.Trim) & ";")
            sb.Append(StripSemiColon(oPerson.GetPrimaryAccountBalance) & ";")
            sb.Append(StripSemiColon(oPerson.EntityID))
            sb.Append(vbNewLine)
        Next

        Dim sFileName As String = System.IO.Path.Combine(GlobalSettings.UserOptions.CanteenResidentExportFolder, "resident.txt")

        If System.IO.File.Exists(sFileName) Then
            Dim ofi As New System.IO.FileInfo(sFileName)
            ofi.Delete()
        End If

        ' The file is written only after every resident is appended, so a failure inside the loop
        ' leaves no new file.
        Dim index As New TFFileFromString
        index.FileName = sFileName
        index.FileContents = sb.ToString()
        index.ExportFile()

    End Sub
End Class
