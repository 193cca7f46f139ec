' Creates or updates resident records from semicolon-separated lines of sixteen fields, keyed by
' inmate ID. Each line is parsed into an ImportLine, matched to an existing resident or a new one,
' has its name, gender, ethnic code, locations, IDs and dates copied in, and then its active flag
' decides whether the resident is opened, reopened, closed or just saved. BeforeImport does
' nothing and AfterImport only raises ImportComplete.
Imports System.IO.Compression
Public Class clEZMarLANDAVELInterface
    Inherits TFFileFromString
    ''' <summary>
    ''' Parsed row; dates stay as text and are checked with IsDate again when applied.
    ''' </summary>
    Private Structure ImportLine
        Dim InternalBookingID As String
        Dim InmateID As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim LastName As String
        Dim Suffix As String
        Dim Race As String
        Dim Sex As String
        Dim DateofBirth As String
        Dim BookinDate As String
        Dim Location1 As String
        Dim Location2 As String
        Dim Location3 As String
        Dim Location4 As String
        Dim PrivilegeLevel As Integer
        Dim IsActive As Boolean
    End Structure
    ''' <summary>
    ''' Column positions in a row; the ordinal of each member is the field index, so a row needs
    ''' sixteen fields.
    ''' </summary>
    Public Enum LockdownGenericFormat
        InternalBookingID
        InmateID
        FirstName
        MiddleName
        LastName
        Suffix
        Race
        Sex
        DateofBirth
        BookinDate
        Location1
        Location2
        Location3
        Location4
        PrivilegeLevel
        IsActive
    End Enum

    ''' <summary>
    ''' Reused for every row; each row queries it by resident ID and takes the first match.
    ''' </summary>
    Dim _Residents As New FinancialEntityList
    Private _Line As ImportLine
    Public Event ImportComplete()
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim TAGLine As ImportLine
        Dim Bin As String = ""
        Dim UDIC As Integer = 0
        Dim Resident1 As FinancialEntity
        Dim ItemDetail As InterfaceTransactionDetailList

        ItemDetail = New InterfaceTransactionDetailList
        TAGLine = ParseSmartResidentLine(Line, LineNumber)
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, TAGLine.InmateID.Trim)
        If _Residents.Count() < 1 Then
            Resident1 = _Residents.NewEntity
        Else
            Resident1 = _Residents.Item(0)
        End If
        With Resident1
            .EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            .FirstName = TAGLine.FirstName.Trim
            .LastName = TAGLine.LastName.Trim
            .MiddleName = TAGLine.MiddleName.Trim
            .SurName = TAGLine.Suffix.Trim
            ' Only "F" in any case gives female; every other value, including blank, gives "M".
            If String.Compare(TAGLine.Sex.Trim, "F", True) = 0 Then
                .Gender = "F"
            Else
                .Gender = "M"
            End If
            If TAGLine.Race.Trim.Length > 0 Then
                ' A non-blank race must be numeric, since it is converted straight to the ethnic
                ' code.
                .EthnicCode = CInt(TAGLine.Race)
            Else
                .EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
            End If

            .Location1 = TAGLine.Location1.Trim
            .Location2 = TAGLine.Location2.Trim
            .Location3 = TAGLine.Location3.Trim
            .Location4 = TAGLine.Location4.Trim
            .ResidentIDString = TAGLine.InmateID.Trim
            .PhoneOrderID = TAGLine.InmateID.Trim
            ' An empty booking ID falls back to the inmate ID.
            If TAGLine.InternalBookingID.Length = 0 Then
                .BookingID = TAGLine.InmateID.Trim
            Else
                .BookingID = TAGLine.InternalBookingID.Trim
            End If
            If IsDate(TAGLine.BookinDate) Then
                .BookInDate = CDate(TAGLine.BookinDate)
            End If
            If IsDate(TAGLine.DateofBirth) Then
                .Birthday = CDate(TAGLine.DateofBirth)
            End If
            ' A new resident is saved only when the row is active; an inactive existing resident
            ' is reopened when the row is active.
            If .IsNew Then
                If TAGLine.IsActive Then
                    .PrivilegeLevel = TAGLine.PrivilegeLevel
                    .OpenEntity(GlobalSettings.Database, UDIC, Transaction.AddTypeEnum.Import, "IMPORTED", GlobalSettings.UserOptions.AdmitKitEnabled, Now, Now, , , , GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                End If
            ElseIf Not .IsActive And TAGLine.IsActive Then
                .PrivilegeLevel = TAGLine.PrivilegeLevel
                .ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
            ElseIf .IsActive And Not TAGLine.IsActive Then
                ' An active resident marked inactive is closed only with a zero primary balance;
                ' otherwise the record is left unsaved, including the field changes above.
                If .GetPrimaryAccountBalance = 0 Then
                    .CloseEntity(Nothing)
                    .DBUpdate()
                End If
            Else
                ' When the stored and file active states agree, only the copied fields are saved.
                .DBUpdate()
            End If
        End With

    End Function
    Protected Overrides Function BeforeImport() As String

    End Function
    Protected Overrides Function AfterImport() As String
        ' Lets callers react once the whole file has been processed.
        RaiseEvent ImportComplete()
    End Function
    Private Function ParseSmartResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim Parts() As String
        Dim TAGLine As ImportLine

        Parts = Line.Split(CChar(";"))
        ' Dashes are removed from both IDs, so "12-345" becomes "12345".
        TAGLine.InternalBookingID = Parts(LockdownGenericFormat.InternalBookingID).Replace("-", "")
        TAGLine.InmateID = Parts(LockdownGenericFormat.InmateID).Replace("-", "").Trim
        TAGLine.LastName = Parts(LockdownGenericFormat.LastName)
        TAGLine.FirstName = Parts(LockdownGenericFormat.FirstName)
        TAGLine.MiddleName = Parts(LockdownGenericFormat.MiddleName)
        TAGLine.Suffix = Parts(LockdownGenericFormat.Suffix)
        TAGLine.Race = Parts(LockdownGenericFormat.Race)
        TAGLine.Sex = Parts(LockdownGenericFormat.Sex)
        ' Unparseable dates leave the field empty so the update keeps the stored date.
        If IsDate(Parts(LockdownGenericFormat.DateofBirth)) Then TAGLine.DateofBirth = Parts(LockdownGenericFormat.DateofBirth)
        If IsDate(Parts(LockdownGenericFormat.BookinDate)) Then TAGLine.BookinDate = Parts(LockdownGenericFormat.BookinDate)
        TAGLine.Location1 = Parts(LockdownGenericFormat.Location1)
        TAGLine.Location2 = Parts(LockdownGenericFormat.Location2)
        TAGLine.Location3 = Parts(LockdownGenericFormat.Location3)
        TAGLine.Location4 = Parts(LockdownGenericFormat.Location4)
        ' A blank privilege level defaults to 5; non-numeric text stops the import with an
        ' exception.
        If Parts(LockdownGenericFormat.PrivilegeLevel).Length = 0 Then
            TAGLine.PrivilegeLevel = 5
        ElseIf IsNumeric(Parts(LockdownGenericFormat.PrivilegeLevel)) Then
            TAGLine.PrivilegeLevel = CInt(Parts(LockdownGenericFormat.PrivilegeLevel))
        Else
            Throw New Exception("Privilege Level must be numeric")
        End If
        ' CBool accepts "True", "False" or numeric text such as "1" and "0"; other text throws.
        TAGLine.IsActive = CBool(Parts(LockdownGenericFormat.IsActive))
        ParseSmartResidentLine = TAGLine
    End Function

End Class
