' Applies a comma-separated resident roster to FinancialEntity records one line at a time, with
' the dash-free resident ID as the ResidentIDString key. Each line is parsed, matched or created,
' has its fields overwritten unconditionally, and is then opened, reopened, closed or saved
' according to its active flag. BeforeImport does nothing and AfterImport only raises
' ImportComplete, so residents missing from the file are left as they are.
Imports clDatabase
Imports System.IO.Path
Imports System.Globalization
Imports System.Text.RegularExpressions

Public Class SouthernSoftwareAlternateResidentIO
    Inherits TFFileFromString

    Public Enum SouthernResidentFormat
        ResidentID = 0
        LastName = 1
        FirstName = 2
        MiddleName = 3
        EthnicGroup = 4
        Gender = 5
        DOB = 6
        SSN = 7
        Location = 8
        Active = 9
    End Enum

    Private Structure ImportLine
        Dim ResidentID As String
        Dim LastName As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim Location As String
        Dim DOB As DateTime
        Dim Gender As String
        Dim EthnicGroup As String
        Dim SSN As String
        Dim IsActive As String
    End Structure

    Private _Residents As New FinancialEntityList
    Private _Line As ImportLine


    Public Event ImportComplete()

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim MyEntity As FinancialEntity
        Dim rsContact As New ContactList
        Dim rsC As Contact
        Dim astr() As String
        Dim MyLine As ImportLine
        Dim strError As String = ""

        ' Every line is parsed with no header skip, so each one, the first included, needs ten
        ' fields and a readable date. The date has no fallback, so a bad value throws out of this
        ' method.
        MyLine = ParseCyrelorResidentLine(Line, LineNumber)

        ' A line whose ID is empty after quotes and dashes are removed is ignored.
        If MyLine.ResidentID.Length > 0 Then

            'Instructions:
            '1.  The Account Number in our system is the Inmate Number in Cyrelor's system.
            '2.  If the name changes, or the Tier/Cell changes, or the Date of Birth changes, change those values in your database.

            'Called from;  TFFile

            'Import RESIDENT data

            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, MyLine.ResidentID.Trim)

            If _Residents.Count < 1 Then
                MyEntity = _Residents.NewEntity()
            Else
                MyEntity = _Residents.Item(0)
            End If

            ' Matched or new, the entity takes every field from the line on each run, and its
            ' privilege level is reset to 5 even when the resident already exists.
            MyEntity.ResidentIDString = MyLine.ResidentID.Trim
            MyEntity.LastName = MyLine.LastName.Trim
            MyEntity.FirstName = MyLine.FirstName.Trim
            MyEntity.MiddleName = MyLine.MiddleName.Trim
            MyEntity.Gender = MyLine.Gender.Trim
            MyEntity.SocialSecurityID = MyLine.SSN.Trim
            MyEntity.PrivilegeLevel = 5
            MyEntity.Location1 = MyLine.Location.Trim
            MyEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            If IsDate(MyLine.DOB) Then
                MyEntity.Birthday = MyLine.DOB
            End If

            ' Only a new entity whose line says active is opened; a new entity with any other
            ' status goes through the remaining branches and ends at the final DBUpdate.
            If MyEntity.IsNew AndAlso MyLine.IsActive.ToUpper = "ACTIVE" Then
                MyEntity.OpenEntity(
                                                Globals.GlobalSettings.Database,
                                                0,
                                                Transaction.AddTypeEnum.Import,
                                                "",
                                                Globals.GlobalSettings.UserOptions.AdmitKitEnabled,
                                                Date.Now,
                                                Date.Now,
                                                "",
                                                0, 0,
                                                Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled
                                            )

            Else
                If Not MyEntity.IsActive AndAlso MyLine.IsActive.ToUpper = "ACTIVE" Then
                    ' Reopening passes the configured admit kit options.
                    MyEntity.ReopenEntity(Globals.GlobalSettings.UserOptions.AdmitKitEnabled, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                ElseIf MyEntity.IsActive AndAlso MyLine.IsActive.ToUpper <> "ACTIVE" Then

                    ' A resident marked not active is closed only at a zero primary balance;
                    ' otherwise the changes are saved and the resident stays active.
                    If MyEntity.GetPrimaryAccountBalance = 0 Then
                        MyEntity.CloseEntity()
                    Else
                        MyEntity.DBUpdate()
                    End If
                Else
                    MyEntity.DBUpdate()
                End If
            End If
        End If
    End Function

    Protected Overrides Function BeforeImport() As String
        'Do Nothing
    End Function

    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function

    Private Function ParseCyrelorResidentLine(Line As String, LineNumber As Integer) As ImportLine
        Dim SearchString As String = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
        Dim Regex1 As New Regex(SearchString)
        Dim FieldArray() As String = Regex1.Split(Line)
        Dim ReturnValue As New ImportLine

        ' Dashes are removed from the ID, so 12-345 and 12345 match the same resident.
        ReturnValue.ResidentID = FieldArray(SouthernResidentFormat.ResidentID).Trim(Char.Parse("""")).Replace("-", "")
        ReturnValue.LastName = FieldArray(SouthernResidentFormat.LastName).Trim(Char.Parse(""""))
        ReturnValue.FirstName = FieldArray(SouthernResidentFormat.FirstName).Trim(Char.Parse(""""))
        ReturnValue.MiddleName = FieldArray(SouthernResidentFormat.MiddleName).Trim(Char.Parse(""""))
        ReturnValue.Location = FieldArray(SouthernResidentFormat.Location).Trim(Char.Parse(""""))

        ' Expects year, month and day as eight digits, so 19800215 becomes 15 February 1980; there
        ' is no fallback value for an unreadable date.
        ReturnValue.DOB = DateTime.ParseExact(FieldArray(SouthernResidentFormat.DOB).Trim(Char.Parse("""")), "yyyyMMdd", DateTimeFormatInfo.InvariantInfo)
        ReturnValue.Gender = FieldArray(SouthernResidentFormat.Gender).Trim(Char.Parse(""""))
        ReturnValue.EthnicGroup = FieldArray(SouthernResidentFormat.EthnicGroup).Trim(Char.Parse(""""))
        ReturnValue.SSN = FieldArray(SouthernResidentFormat.SSN).Trim(Char.Parse(""""))
        ReturnValue.IsActive = FieldArray(SouthernResidentFormat.Active).Trim(Char.Parse(""""))

        Return ReturnValue
    End Function
End Class
