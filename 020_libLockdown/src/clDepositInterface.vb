' Builds one upload request of inmate records and either sends it to a web service or serializes
' it to an XML file. Export chooses the residents, maps each one through MakeInmate, and sets the
' full-load flag. Both routes carry the same request object, so the file and the upload have
' identical content.
Imports System.IO
Imports System.Xml.Serialization
Imports libLockdown.Globals

''' <summary>
''' Sends the resident roster to the Calrevel deposit system: one resident after a save (Mode "P")
''' or every active resident (Mode "F", a full load). With CalrevelWebUploadEnabled the roster goes
''' to the inmate repository upload service at CalrevelWebUploadEndPoint; otherwise it is written as
''' an XML file into CalrevelExportFolder.
''' </summary>
Public Class clDepositInterface

    Private Shared Function MakeInmate(ByVal Resident As FinancialEntity) As CalrevelUploadService.Inmate
        Dim i As New CalrevelUploadService.Inmate
        i.InmateNumber = Resident.ResidentIDString
        i.FirstName = Resident.FirstName
        i.MiddleName = Resident.MiddleName
        i.LastName = Resident.LastName
        i.Gender = Resident.Gender
        i.Location1 = Resident.Location1
        i.Location2 = Resident.Location2
        i.Location3 = Resident.Location3
        i.Location4 = Resident.Location4
        ' Status has only two values, driven by IsActive.
        i.Status = If(Resident.IsActive, "Active", "Released")
        Return i
    End Function

    Public Sub Export(ByVal Resident As FinancialEntity, ByVal Mode As Char)
        Dim Residents As New List(Of FinancialEntity)
        ' A Nothing resident also loads the whole active roster, but IsFullLoad depends on Mode
        ' alone. So Mode "P" with Nothing sends every active resident marked "false".
        If Mode = "F"c OrElse Resident Is Nothing Then
            Dim All As New FinancialEntityList
            All.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
            For Each R As FinancialEntity In All
                Residents.Add(R)
            Next
        Else
            Residents.Add(Resident)
        End If
        Dim Request As New CalrevelUploadService.UploadInmatesRequest
        Request.Inmates = Residents.ConvertAll(AddressOf MakeInmate).ToArray
        ' The flag is sent as the text "true" or "false", not as a Boolean.
        Request.IsFullLoad = If(Mode = "F"c, "true", "false")

        If GlobalSettings.UserOptions.CalrevelWebUploadEnabled Then
            Dim Service As New CalrevelUploadService.InmateRepositoryUploadService
            Service.Url = GlobalSettings.UserOptions.CalrevelWebUploadEndPoint
            Service.Credentials = New Net.NetworkCredential(GlobalSettings.UserOptions.CalrevelWebUploadUser, GlobalSettings.UserOptions.CalrevelWebUploadPassword)
            Dim Response As CalrevelUploadService.UploadInmatesResponse = Service.UploadInmatesToRepository(Request)
            ' Only a nonzero ErrorCode throws. A Nothing response is treated as success.
            If Response IsNot Nothing AndAlso Response.ErrorCode <> 0 Then Throw New Exception("Calrevel upload failed: " & Response.ErrorCode & " - " & Response.ErrorText)
        Else
            Dim Folder As String = GlobalSettings.UserOptions.CalrevelExportFolder
            If Not Directory.Exists(Folder) Then Directory.CreateDirectory(Folder)
            ' The name holds the mode and a millisecond timestamp, giving
            ' Inmates_<Mode>_yyyyMMddHHmmssfff.xml. FileMode.Create overwrites a file that has the
            ' same name.
            Using Stream As New FileStream(Path.Combine(Folder, "Inmates_" & Mode & "_" & Date.Now.ToString("yyyyMMddHHmmssfff") & ".xml"), FileMode.Create)
                Dim Serializer As New XmlSerializer(GetType(CalrevelUploadService.UploadInmatesRequest))
                Serializer.Serialize(Stream, Request)
            End Using
        End If
    End Sub
End Class
