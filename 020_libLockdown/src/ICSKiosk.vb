' Builds ICS kiosk export files as text in the TFFileFromString buffer and writes them out. The
' resident export collects residents through the Resident property, then Export writes one XML
' profile record per resident, each with a generated transaction ID and escaped names. The
' confirmation export writes a string supplied by the caller as it stands.
Imports libLockdown.Globals

Public Class ICSKioskResidentExport
    Inherits TFFileFromString
    Private _Resident As FinancialEntity
    Public Residents As FinancialEntityList
    Public ResidentCounter As Integer
    Public Sub New()
        Residents = New FinancialEntityList

        ResidentCounter = 0
    End Sub
    ''' <summary>
    ''' Each assignment adds the entity's data row to Residents, so assigning the same resident
    ''' twice exports it twice; assigning Nothing fails on the DataRow access.
    ''' </summary>
    Public Property Resident As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(value As FinancialEntity)
            _Resident = value
            Residents.AddRow(_Resident.DataRow)
        End Set

    End Property
    Public Sub Export()
        Dim Rand As New Random()

        _FileContents.Append("<?xml version=""1.0""?>")
        _FileContents.Append("<IPAY>" & vbCrLf)
        For Each Resident As FinancialEntity In Residents
            _FileContents.Append("<INMATE-PROFILE-RECORD ACTION=""MODIFY"">" & vbCrLf)
            ' The ID is a timestamp down to milliseconds with the cycling counter appended; for
            ' example, counter 7 adds a trailing "7" after the 17 timestamp digits.
            _FileContents.Append("<TRANSACTION-ID>" & Date.Now.ToString("yyyyMMddhhmmssfff") & ResidentCounter.ToString & "</TRANSACTION-ID>" & vbCrLf)
            _FileContents.Append("<FACILITY-ID>" & GlobalSettings.UserOptions.ICSAgencyID("") & "</FACILITY-ID>" & vbCrLf)
            _FileContents.Append("<INMATE-ID>" & Resident.ResidentIDString & "</INMATE-ID>" & vbCrLf)
            ' SecurityElement.Escape turns XML special characters such as & and < into entities so
            ' names cannot break the markup.
            _FileContents.Append("<FIRST-NAME>" & System.Security.SecurityElement.Escape(Resident.FirstName) & "</FIRST-NAME>" & vbCrLf)
            _FileContents.Append("<MIDDLE-NAME>" & System.Security.SecurityElement.Escape(Resident.MiddleName) & "</MIDDLE-NAME>" & vbCrLf)
            _FileContents.Append("<LAST-NAME>" & System.Security.SecurityElement.Escape(Resident.LastName) & "</LAST-NAME>" & vbCrLf)
            If Resident.IsActive Then
                _FileContents.Append("<DISPOSITION>ACTIVE</DISPOSITION>" & vbCrLf)
            ElseIf Not Resident.IsActive Then
                _FileContents.Append("<DISPOSITION>INACTIVE</DISPOSITION>" & vbCrLf)
            Else

            End If
            _FileContents.Append("</INMATE-PROFILE-RECORD>" & vbCrLf)

            ' The counter runs 0 through 999 and then goes back to 0, and it carries over between
            ' Export calls on the same instance.
            If ResidentCounter < 999 Then
                ResidentCounter += 1
            Else
                ResidentCounter = 0
            End If
        Next
        _FileContents.Append("</IPAY>")
        ' The setting chooses between ExportFile and ExportSharedFolder as the way the file is
        ' written.
        If GlobalSettings.StationConfig.AllowSharedFolders Then
            ExportFile(Nothing)
        Else
            ExportSharedFolder()
        End If
    End Sub
End Class
Public Class ICSKioskTransactionConfirmationExport
    Inherits TFFileFromString
    Public _FileConfirmationExport As String

    Public Sub Export()

        ' The field must already hold the complete file text, since nothing is added around it.
        _FileContents.Append(_FileConfirmationExport)


        ExportFile(Nothing)
    End Sub
End Class
