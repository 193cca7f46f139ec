' Builds a semicolon-separated kiosk account file in the inherited _FileContents buffer and passes
' it to ExportFile. ExportKioskList loads residents, appends one line per resident, then prepends
' a header. The header's record count is taken from the lines already written, so AddTFHeader must
' run after every resident line.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Public Class TFKioskIO

    Inherits TFFileFromString

    Public Enum TFFormatEnum
        ID
        INTERNALID
        FIRSTNAME
        MIDDLENAME
        LASTNAME
        SURNAME
        AGE
        COMMENT
    End Enum

    Private _ImportProducts As ProductList
    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' -1 means no balance filter; any value of 0 or more selects the balance-below query.
    ''' </summary>
    Private _MaxBalance As Decimal = -1

    Public Property MaxBalance As Decimal
        Get
            Return _MaxBalance
        End Get
        Set(value As Decimal)
            _MaxBalance = value
        End Set
    End Property

    Protected Overrides Function ExportContents() As String
        Return _FileContents.ToString
    End Function

    Public Function ExportKioskList()

        Dim db = GlobalSettings.Database
        If _MaxBalance >= 0 Then
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentsActiveWithBalanceBelow, _MaxBalance)
        Else
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        End If
        For Each Resident In _Residents
            AddTFResidentLine(Resident)
        Next
        AddTFHeader()
        Dim s As Stream = Nothing

        ExportFile(s)

    End Function


    Public Function AddTFHeader()

        Dim sb As New Text.StringBuilder
        Dim LineCount As Integer
        Dim Contents As String = _FileContents.ToString
        Dim Lines() As String = Contents.Split(ControlChars.Cr)
        ' Each resident line ends in CrLf, so splitting on Cr leaves one extra trailing piece: two
        ' lines give three pieces and a count of 2.
        LineCount = Lines.Length - 1
        sb.Append(StripSemiColon("Accounts") + ";")
        sb.Append(StripSemiColon("1") + ";")
        sb.Append(StripSemiColon(CStr(Now)) + ";")
        sb.Append(StripSemiColon(CStr(LineCount)) + ";")
        ' The last header field, CRC in TFKioskAccountHeader, is left empty.
        sb.Append(StripSemiColon("") + vbCrLf)

        ' Inserted at position 0 so the header comes before the resident lines already appended.
        _FileContents.Insert(0, sb.ToString)

    End Function

    Private Enum TFKioskAccountHeader
        FILETYPE
        VERSION
        DATESENT
        RECORDCOUNT
        CRC
    End Enum


    Public Function AddTFResidentLine(ByRef Resident As FinancialEntity)

        ' Writes eight fields in TFFormatEnum order.
        _FileContents.Append(StripSemiColon(Resident.ResidentIDString) + ";")
        _FileContents.Append(StripSemiColon(CStr(Resident.EntityID)) + ";")
        _FileContents.Append(StripSemiColon(Resident.FirstName) + ";")
        _FileContents.Append(StripSemiColon(Resident.MiddleName) + ";")
        _FileContents.Append(StripSemiColon(Resident.LastName) + ";")
        _FileContents.Append(StripSemiColon(Resident.SurName) + ";")
        ' Ages above 125 are written as an empty field.
        If Resident.Age > 125 Then
            _FileContents.Append(StripSemiColon("") + ";")
        Else
            _FileContents.Append(StripSemiColon(CStr(Resident.Age)) + ";")
        End If
        ' The COMMENT field is always empty.
        _FileContents.Append(StripSemiColon("") + ";")

        _FileContents.Append(vbCrLf)
    End Function

End Class
