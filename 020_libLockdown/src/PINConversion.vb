' Imports comma-separated PIN lines and sets the phone password of matching active residents.
' BeforeImport loads the active residents once, and each line is then matched in memory against
' that list. A resident is saved only when the line's PIN differs from the stored one.
Imports clDatabase

Public Class PINConversion

    Inherits TFFileFromString

    Private _Residents As New FinancialEntityList

    ''' <summary>
    ''' These are column positions: the PIN is field 0 and the resident ID is field 1. For example,
    ''' 4821,00-12345 gives PIN 4821 and, once dashes are removed, ID 0012345.
    ''' </summary>
    Enum PINImport

        ResidentID = 1
        PIN = 0

    End Enum

    Private Structure ImportLine

        Dim ResidentID As String
        Dim PIN As String
    End Structure

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String

        Dim DB As clDatabase.Database = Globals.GlobalSettings.Database

        Dim ThisResident As FinancialEntity = Nothing
        Dim ParseLine As New ImportLine

        ParseLine = ParsePINImportLine(Line, LineNumber)
        ParseLine.ResidentID = ParseLine.ResidentID.Replace("-", "")

        ' Tries the ID as a resident ID, then as a booking number, then both again with leading
        ' zeros stripped, so 0012345 can match 12345. Lines that match nobody are skipped
        ' silently.
        ThisResident = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, ParseLine.ResidentID)
        If ThisResident Is Nothing Then
            ThisResident = _Residents.Find(FinancialEntityList.FindEnum.ByBookingNumber, ParseLine.ResidentID)
            If ThisResident Is Nothing Then
                ThisResident = _Residents.Find(FinancialEntityList.FindEnum.ByBookingNumber, ParseLine.ResidentID.TrimStart("0"c))
                If ThisResident Is Nothing Then
                    ThisResident = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, ParseLine.ResidentID.TrimStart("0"c))
                End If
            End If
        End If

        If ThisResident IsNot Nothing AndAlso ThisResident.PhonePassword <> ParseLine.PIN.Trim Then
            ' CInt drops leading zeros, so PIN 0123 is stored as 123, and a non-numeric PIN
            ' throws.
            ThisResident.PhonePassword = CInt(ParseLine.PIN.Trim)
            ThisResident.DBUpdate(Nothing)

        End If

        Return Nothing
    End Function

    Private Function ParsePINImportLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim FieldSet() As String = Line.Split(","c)
        Return New ImportLine With {
                .ResidentID = FieldSet(PINImport.ResidentID).Trim,
                .PIN = FieldSet(PINImport.PIN).Trim
            }
    End Function

    Protected Overrides Function BeforeImport() As String

        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

        Return Nothing

    End Function

End Class
