' Serializes the Charges list into an in-memory UTF-8 XML document, with the site codes as
' attributes of a Root element and one Charge element per charge. ExportToWeb hands the stream to
' the LockdownTransfer upload, and Export writes its bytes to FileName. Each export builds a fresh
' stream through WriteXml and disposes it after use. Charges should be filled first, and FileName
' must be set for Export.
Imports System.IO
Imports System.Xml
Imports libLockdown.LockdownTransfer

''' <summary>
''' The residents' charges that a charge interface read, written as XML: uploaded to the web
''' (ExportToWeb) or written to FileName (Export).
''' </summary>
Public Class XMLResidentChargeExport

    ''' <summary>
    ''' CrimeType is written as the member name, so renaming a member changes the exported text.
    ''' Ignore drops the charge from the output entirely.
    ''' </summary>
    Public Enum CrimeTypeEnum
        Unknown = 0
        Felony = 1
        Misdemeanor = 2
        Violation = 3
        Ignore = 4
    End Enum

    ''' <summary>
    ''' One charge of one resident; CountNum is how many counts of it the resident faces.
    ''' </summary>
    Public Class ResidentCharge
        Public Property ResidentID As String = ""
        Public Property Description As String = ""
        Public Property CountNum As Integer
        Public Property CaseNumber As String = ""
        Public Property ChargeCode As String = ""
        Public Property ChargeStatus As String = ""
        Public Property ChargeClass As String = ""
        Public Property StatuteCode As String = ""
        ''' <summary>
        ''' This default stands when no court date was set, and it is written like any other date.
        ''' </summary>
        Public Property CourtDate As Date = #1/1/1900#
        Public Property CourtHouse As String = ""
        Public Property CrimeType As CrimeTypeEnum = CrimeTypeEnum.Unknown
        ''' <summary>
        ''' Written as 32 hex digits without dashes (format "N").
        ''' </summary>
        Public Property GUIDRef As Guid
    End Class

    ''' <summary>
    ''' The ResidentCharge items to export.
    ''' </summary>
    Public Property Charges As ArrayList

    Public Property FileName As String = ""

    Private Function WriteXml() As MemoryStream
        Dim MS As New MemoryStream
        Dim Writer As New XmlTextWriter(MS, System.Text.Encoding.UTF8)
        Writer.Formatting = Formatting.Indented
        Writer.WriteStartDocument()
        Writer.WriteStartElement("Root")
        Writer.WriteAttributeString("CreditCardSiteCode", GlobalSettings.UserOptions.CreditCardSiteCode(""))
        Writer.WriteAttributeString("EmailSiteCode", CType(GlobalSettings.UserOptions.EmailSiteCode(""), String))
        ' A Nothing list still produces a Root element with its attributes and no Charge elements.
        If Charges IsNot Nothing Then
            For Each Charge As ResidentCharge In Charges
                ' Charges the interface marked Ignore are left out.
                If Charge.CrimeType = CrimeTypeEnum.Ignore Then Continue For
                Writer.WriteStartElement("Charge")
                Writer.WriteElementString("GUID", Charge.GUIDRef.ToString("N"))
                Writer.WriteElementString("ResidentID", Charge.ResidentID)
                Writer.WriteElementString("Description", Charge.Description)
                Writer.WriteElementString("Counts", CStr(Charge.CountNum))
                Writer.WriteElementString("CaseNumber", Charge.CaseNumber)
                Writer.WriteElementString("ChargeCode", Charge.ChargeCode)
                Writer.WriteElementString("ChargeStatus", Charge.ChargeStatus)
                Writer.WriteElementString("ChargeClass", Charge.ChargeClass)
                Writer.WriteElementString("StatuteCode", Charge.StatuteCode)
                ' hh with tt gives a 12-hour time, so 14:30 is written as 02:30 PM. The "/"
                ' separators and the AM/PM text follow the current culture.
                Writer.WriteElementString("CourtDate", Charge.CourtDate.ToString("MM/dd/yyyy hh:mm tt"))
                Writer.WriteElementString("CourtHouse", Charge.CourtHouse)
                Writer.WriteElementString("CrimeType", Charge.CrimeType.ToString)
                Writer.WriteEndElement()
            Next
        End If
        Writer.WriteEndElement()
        Writer.WriteEndDocument()
        ' Flush pushes the buffered text into MS before it is rewound. The writer is not closed,
        ' because closing an XmlTextWriter also closes the stream it writes to.
        Writer.Flush()
        ' The stream is rewound so the upload reads from the start; Export uses ToArray, which
        ' ignores Position.
        MS.Position = 0
        Return MS
    End Function

    Public Function ExportToWeb() As ILockdownTransferwsAuthenticatedResponse
        Using MS As MemoryStream = WriteXml()
            Dim Client As ILockdownTransferSvc = Global.libLockdown.ServiceWrappers.GetLockdownTransfer()
            ' The stream is disposed as soon as UploadResidentCharges returns, so the upload must
            ' finish reading it within the call.
            Return Client.UploadResidentCharges(MS)
        End Using
    End Function

    Public Sub Export()
        Using MS As MemoryStream = WriteXml()
            ' WriteAllBytes replaces any existing file at FileName, and it throws when FileName is
            ' empty.
            File.WriteAllBytes(FileName, MS.ToArray)
        End Using
    End Sub

End Class
