' Builds a semicolon-delimited account forfeiture file in memory and writes it to the shared
' folder. Callers call AddReportLine once per resident, which appends one record to this
' instance's buffer, and then call ExportReport once. ExportReport archives any existing
' AccountForfeiture.txt and writes the buffer through a new instance. ForfeitureFund must be set
' before lines are added, or the balance field stays empty.
Imports System.IO

Public Class AccountForfeitureExport
    Inherits TFFileFromString
    Public Property ForfeitureFund As FinancialEntity = Nothing

    ''' <summary>
    ''' Every record starts with CT05, and every field, including the last, ends with a semicolon
    ''' before the CRLF. Empty fields are still written so that each value keeps its column.
    ''' </summary>
    Public Function AddReportLine(Resident As FinancialEntity, EndDate As Date, Contact As Contact, ExportTrans As Transaction)
        Dim [MyClass] As New AccountForfeitureExport

        _FileContents.Append("CT05" & ";")
        If GlobalSettings.UserOptions.ResidentSSNTracked Then
            ' The SSN is written only when SSN tracking is on and the value is not empty;
            ' otherwise an empty field holds its place.
            If Resident.SocialSecurityID <> "" Then _FileContents.Append(Resident.SocialSecurityID & ";") Else _FileContents.Append(";")
        Else
            _FileContents.Append(";")
        End If
        _FileContents.Append(";") 'docket number
        _FileContents.Append("IO;")
        _FileContents.Append(";") 'booking number
        _FileContents.Append(Resident.LastName & ";")
        _FileContents.Append(Resident.FirstName & ";")

        _FileContents.Append(Resident.MiddleName & ";")
        _FileContents.Append(Resident.SurName & ";")
        If Contact IsNot Nothing Then
            _FileContents.Append(Contact.HomeStreet & ";") 'address
            _FileContents.Append(";") 'Line2
            _FileContents.Append(";") 'Line3 
            _FileContents.Append(Contact.HomeCity & ";") 'city
            _FileContents.Append(Contact.HomeState & ";") 'state 
            _FileContents.Append(Contact.HomeZIP & ";") 'zip
        Else
            ' Six separators stand in for street, the two extra address lines, city, state and ZIP
            ' when there is no contact.
            _FileContents.Append(";;;;;;")
        End If
        _FileContents.Append(";") 'sex
        _FileContents.Append(";") 'race
        _FileContents.Append(";") 'height
        _FileContents.Append(";") 'weight
        If GlobalSettings.UserOptions.ResidentBirthdayTracked Then
            _FileContents.Append(Resident.Birthday.ToShortDateString & ";")
        Else
            _FileContents.Append(";")
        End If
        _FileContents.Append(";") 'build
        _FileContents.Append(Resident.ResidentIDString & ";") ' Prison ID

        _FileContents.Append(";")
        _FileContents.Append(";") 'Max release
        ' EndDate goes through Visual Basic's implicit Date-to-String conversion, which appends
        ' the time when it is not midnight, unlike the ToShortDateString used for the birthday.
        _FileContents.Append(EndDate & ";")
        _FileContents.Append(";") ' Cell Block
        _FileContents.Append(";") 'Cell Number
        If IsNothing(ExportTrans) = False AndAlso IsNothing(ForfeitureFund) = False Then
            ' Dividing by 100 gives a fractional value written without padding, so an adjusted
            ' amount of 1250 becomes 12.5, using the current culture's decimal separator.
            _FileContents.Append(ExportTrans.AdjustAmount(ForfeitureFund) / 100 & ";") 'Account Balance
        Else
            _FileContents.Append(";") 'Account Balance
        End If
        ' From here to the end of the record, every field is empty and serves only to keep the
        ' column count.
        _FileContents.Append(";") 'Account Description
        _FileContents.Append(";") 'MidCell
        _FileContents.Append(";") ' Alias 1
        _FileContents.Append(";") ' A2
        _FileContents.Append(";") ' A3
        _FileContents.Append(";") ' A4
        _FileContents.Append(";") ' Account Amount Held
        _FileContents.Append(";") 'Detainee Type
        _FileContents.Append(";") 'Funds Held
        _FileContents.Append(";") 'Held Account Funds 1
        _FileContents.Append(";") 'Held Account Funds 2 - 
        _FileContents.Append(";") 'Held Account Funds 3 
        _FileContents.Append(";") 'Held Account Funds 4
        _FileContents.Append(";") 'Held Account Funds 5
        _FileContents.Append(";") 'Notes 1
        _FileContents.Append(";") 'Notes 2
        _FileContents.Append(";") 'Notes 3
        _FileContents.Append(";") 'Notes 4
        _FileContents.Append(";") 'Notes 5
        _FileContents.Append(";") ' Restriction
        _FileContents.Append(";") ' Restriction
        _FileContents.Append(";") 'ReleaseTypeID
        _FileContents.Append(";") 'Account Closed
        _FileContents.Append(";") 'docketNumber
        _FileContents.Append(";") 'BookingNum
        _FileContents.Append(";") 'Building
        _FileContents.Append(";") 'InmateID
        _FileContents.Append(";") 'Cell
        _FileContents.Append(";") 'Race
        _FileContents.Append(";") 'HairColor
        _FileContents.Append(";") 'EyeColor
        _FileContents.Append(";") 'MaxRelease
        _FileContents.Append(";") 'WebIP
        _FileContents.Append(";") 'APIID
        _FileContents.Append(";") 'APIName
        _FileContents.Append(";") 'AccountBalance
        _FileContents.Append(";") 'AS_AccountName
        _FileContents.Append(";") 'AS_Description
        _FileContents.Append(";") 'AS_DebitCardID
        _FileContents.Append(";") 'AS_AccountNumer
        _FileContents.Append(vbCrLf)
    End Function

    ''' <summary>
    ''' Output goes through a fresh instance that receives this instance's buffer and the fixed
    ''' target name; this buffer is not cleared.
    ''' </summary>
    Public Function ExportReport()
        Dim [MyClass] As New AccountForfeitureExport

        Try
            Dim ExportDir As DirectoryInfo
            Dim ModuleDir As String
            Dim ExistFile As FileInfo
            Dim ExportFiles As FileInfo()
            ModuleDir = Path.Combine(GlobalSettings.StationConfig.SharedFolder, "AccountForfeiture")
            ExportDir = New DirectoryInfo(ModuleDir)
            If ExportDir.Exists = False Then ExportDir.Create()

            ' The pattern has no wildcard, so only a file with the fixed report name is moved to
            ' Archive.
            ExportFiles = ExportDir.GetFiles("AccountForfeiture.txt")
            For Each ExistFile In ExportFiles
                If ExistFile.Exists Then
                    If Directory.Exists(Path.Combine(ExportDir.FullName, "Archive")) = False Then Directory.CreateDirectory(Path.Combine(ExportDir.FullName, "Archive"))
                    ' The timestamp is appended after ".txt" as MMddyyyyHHmmss. HH is the 24-hour
                    ' clock.
                    ExistFile.MoveTo(Path.Combine(ExportDir.FullName, "Archive\" & ExistFile.Name & DateTime.Now.ToString("MMddyyyyHHmmss")))
                End If
            Next
            ' Reports
            [MyClass].FileName = ExportDir.FullName & "\AccountForfeiture.txt"
            ' This name begins with the literal [SharedFolder] token instead of the real folder
            ' path.
            [MyClass].SharedDocumentFileName = Path.Combine("[SharedFolder]", "AccountForfeiture", "AccountForfeiture.txt")
        Catch ex As Exception
            Throw ex
        End Try
        ' Contents are copied only after archiving succeeds; an exception in the block above
        ' propagates, and nothing is written.
        [MyClass].FileContents = _FileContents.ToString

        ' AllowSharedFolders alone decides which writer is used.
        If GlobalSettings.StationConfig.AllowSharedFolders Then
            [MyClass].ExportFile()
        Else
            [MyClass].ExportSharedFolder()
        End If


    End Function
End Class
