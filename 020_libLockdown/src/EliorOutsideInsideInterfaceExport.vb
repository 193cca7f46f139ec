' Writes a comma-separated roster of active residents: a header row, then one row per resident not
' excluded by a configured restriction. Export loads the residents and loads that restriction's
' rules once. For each resident it checks for an active assignment of the restriction and then the
' rules, and passes non-excluded residents to ExportResidentRecord. Finally it writes the file and
' logs the elapsed time.
Imports System.IO

Public Class EliorOutsideInsideInterfaceExport
    Inherits TFFileFromString

    ''' <summary>
    ''' Column order of the export; ExportFileHeader writes these names in the same order that
    ''' ExportResidentRecord writes the values.
    ''' </summary>
    Enum EliorOutsideInsideExportFormat
        inmate_id = 0
        last_name = 1
        first_name = 2
        middle_name = 3
        gender = 4
        dob = 5
        location1 = 6
        location2 = 7
        location3 = 8
        balance = 9
        privilege = 10
    End Enum

    'FOR RESTRICTION EXCLUSION
    Private _RestrictRules As New RestrictionRuleList
    ''' <summary>
    ''' Rules and per-resident assignments for the excluded restriction; both stay empty when no
    ''' restriction ID is configured, so nobody is excluded.
    ''' </summary>
    Private _RestrictionAssignments As New RestrictionAssignmentList

    Public Sub New()
    End Sub

    Public Sub BeforeExport()
        Me.ExportFileHeader()
    End Sub

    Public Sub AfterExport()

    End Sub

    Private Sub ExportFileHeader()
        Me.Delimiter = ","
        Me.AddExportField("inmate_id")
        Me.AddExportField("last_name")
        Me.AddExportField("first_name")
        Me.AddExportField("middle_name")
        Me.AddExportField("gender")
        Me.AddExportField("dob")
        Me.AddExportField("location1")
        Me.AddExportField("location2")
        Me.AddExportField("location3")
        Me.AddExportField("balance")
        Me.AddExportField("privilege")

        Me.AddNewLine(False)

    End Sub

    ''' <summary>
    ''' Rows are written only for residents with both a Location1 and a first name, and text fields
    ''' are cut to 20 characters. Gender must be non-empty because Substring(0, 1) throws on an
    ''' empty string.
    ''' </summary>
    Private Sub ExportResidentRecord(ByVal Resident As FinancialEntity)
        Me.Delimiter = ","
        Dim zCreateLine As Boolean = True

        ' If no location info exist then don't export...
        If Resident.Location1 = String.Empty OrElse Resident.FirstName = String.Empty Then
            zCreateLine = False
        Else

            Me.AddExportField(Resident.ResidentIDString)
            Me.AddExportField(If(Resident.LastName.Length > 20, Resident.LastName.Substring(0, 20), Resident.LastName))
            Me.AddExportField(If(Resident.FirstName.Length > 20, Resident.FirstName.Substring(0, 20), Resident.FirstName))
            Me.AddExportField(If(Resident.MiddleName.Length > 20, Resident.MiddleName.Substring(0, 20), Resident.MiddleName))
            Me.AddExportField(Resident.Gender.Substring(0, 1))
            ' Example: a birthday of March 7, 1985 is written as 03/07/1985.
            Me.AddExportField(Resident.Birthday.ToString("MM/dd/yyy"))
            Me.AddExportField(If(Resident.Location1.Length > 20, Resident.Location1.Substring(0, 20), Resident.Location1))
            Me.AddExportField(If(Resident.Location2.Length > 20, Resident.Location2.Substring(0, 20), Resident.Location2))
            Me.AddExportField(If(Resident.Location3.Length > 20, Resident.Location3.Substring(0, 20), Resident.Location3))
            ' The primary balance is divided by 100, e.g. 1250 is written as 12.5.
            Me.AddExportField(Resident.GetPrimaryAccountBalance / 100)
            Me.AddExportField(Resident.PrivilegeLevel)
        End If

        If zCreateLine Then Me.AddNewLine(False)

    End Sub

    Public Sub Export()
        Dim zRT As DateTime = DateTime.Now
        Me.BeforeExport()


        Dim zResident As FinancialEntity
        Dim zResidents As New FinancialEntityList
        zResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident, Nothing, False)

        ' Used to Exclude Residents on a certain restriction
        Dim zExcludedRestriction As Integer = GlobalSettings.UserOptions.EliorOutsideInsideRestrictionIDExclude("")
        ' Rules are loaded once for the whole run, while assignments are queried per resident
        ' below.
        If Not IsNothing(zExcludedRestriction) AndAlso zExcludedRestriction <> 0 Then
            Me._RestrictRules.DBFind(RestrictionRuleList.DBFindEnum.ByRestrictionID, zExcludedRestriction)
        End If


        For Each zResident In zResidents

            Dim zValid As Boolean = False

            If Not IsNothing(zExcludedRestriction) AndAlso zExcludedRestriction <> 0 Then
                Me._RestrictionAssignments.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionAndEntityIDActive, zExcludedRestriction, zResident.EntityID)
            End If

            ' An active assignment of the excluded restriction excludes the resident outright,
            ' without consulting the rules.
            If Me._RestrictionAssignments.Count > 0 Then
                zValid = True
            End If

            ' If not found in the restriction assignments then check the rules
            If Not zValid Then

                ' Any single matching rule is enough to exclude the resident.
                For Each R As RestrictionRule In Me._RestrictRules
                    If R.IsMatch(zResident) Then
                        zValid = True
                        Exit For
                    End If
                Next

            End If

            If Not zValid Then
                Me.ExportResidentRecord(zResident)
            End If


        Next

        Dim zStream As Stream = Nothing
        Me.ExportFile(zStream)
        Me.AfterExport()

        ' Elapsed milliseconds become seconds, e.g. 2500 ms is logged as 2.5.
        Dim ts As Double = System.DateTime.Now.Subtract(zRT).TotalMilliseconds
        ts /= 1000
        EventLogEntry(Me.GetType, "Elior Outside/Inside Export Completed in " & ts.ToString & " seconds.", EventLogType.Information)

    End Sub


End Class
