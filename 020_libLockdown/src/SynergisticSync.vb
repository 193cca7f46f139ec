' Synchronises residents with a comma-separated file that lists every current resident. Residents
' in the file are created or updated, and active residents missing from it lose their locations
' and are released when their release balance is zero. BeforeImport loads all active residents
' into _Residents. ProcessImportLine looks up each line there first, adds its ID to
' _FoundResidents, and writes only when CompareInformationFields reports a change. AfterImport
' reloads the active list, closes residents whose IDs were never seen, logs the update and close
' counts, and raises ImportComplete.
Option Strict On

Imports System.Text.RegularExpressions

Public Class SynergisticSync
    Inherits TFFileFromString

    ''' <summary>
    ''' Holds the active residents loaded by BeforeImport; the same list is searched and reloaded
    ''' during and after the import.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' Every ID read from the file, duplicates included; CloseInactiveInmates treats any active
    ''' resident not listed here as gone.
    ''' </summary>
    Private _FoundResidents As ArrayList = New ArrayList
    ''' <summary>
    ''' Counts residents written because their fields differed; it is reported alongside
    ''' _ClosedResidents in the event log.
    ''' </summary>
    Private _UpdatedResidents As Integer = 0
    Private _ClosedResidents As Integer = 0
    Protected Overrides Function BeforeImport() As String
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
    End Function

    Protected Overrides Function AfterImport() As String
        ' Place import complete event here. 
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        CloseInactiveInmates()
        EventLogEntry(Me.GetType, "Synergistic Interface updated " & _UpdatedResidents.ToString & " residents and closed " & _ClosedResidents.ToString & " residents.", EventLogType.Information)
        RaiseEvent ImportComplete()
    End Function
    Public Event ImportComplete()

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim Resident As FinancialEntity
        Dim PrivilegeLevel As Integer = 0
        Dim Fields() As String
        Dim ImportLine As ImportLine
        Dim BondNum As String = ""

        Dim Database As clDatabase.Database = GlobalSettings.Database

        'Create and Parse
        ImportLine = ParseSynergisticResidentLine(Line, LineNumber)

        If ImportLine.ID.Trim.Length = 0 Then
            Exit Function
        ElseIf ImportLine.LastName.Trim.Length = 0 Then
            Exit Function
        End If

        ' The in-memory active list is tried first, so only residents not in it, whether new or
        ' inactive, cost a database lookup.
        Resident = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, ImportLine.ID)
        If Resident Is Nothing Then
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ImportLine.ID)
            If _Residents.Count = 0 Then
                Resident = _Residents.NewEntity
            Else
                Resident = _Residents.Item(0)
            End If
        End If

        'record list of all records we have so we know who to close later.
        _FoundResidents.Add(ImportLine.ID)

        'Lock down data breaks only update record when different.
        If Resident.CompareInformationFields(ImportLine.ID, Nothing, ImportLine.FirstName, ImportLine.MiddleName, ImportLine.LastName, Nothing, Nothing,
        If(IsDate(ImportLine.DOB), CDate(ImportLine.DOB), Nothing), New Date(1900, 1, 1), ImportLine.Location, Nothing, Nothing, Nothing, True, ImportLine.SSN, Nothing, Nothing, Nothing, Nothing, Nothing, 0) Then
            ' Reached only when CompareInformationFields reports a difference. An unparsable DOB
            ' is passed to that call as Nothing.
            _UpdatedResidents += 1
            ' Fields are written only inside this branch, so an unchanged resident is neither
            ' saved nor counted, and an inactive one whose fields match is not reopened.
            Resident.ResidentIDString = ImportLine.ID
            Resident.LastName = ImportLine.LastName
            Resident.FirstName = ImportLine.FirstName
            Resident.MiddleName = ImportLine.MiddleName
            Resident.PrivilegeLevel = 5
            Resident.Location1 = ImportLine.Location
            Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            If IsDate(ImportLine.DOB) Then
                Resident.Birthday = CDate(ImportLine.DOB)
            End If
            Select Case ImportLine.Race.ToUpper
                Case "W"
                    Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.White
                Case "B"
                    Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
                Case Else
                    Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
            End Select
            ' A new resident opens with a zero balance, an inactive one is reopened and an active
            ' one is saved; the parsed Balance is not applied.
            If Resident.IsNew Then
                Resident.OpenEntity(Database, 0, Transaction.AddTypeEnum.Import, "Imported " & CStr(DateNow), False, DateNow, DateNow, "", 0, 0, False)
            Else
                If Resident.IsActive = False Then
                    Resident.ReopenEntity(False, False)
                Else
                    Resident.DBUpdate(Nothing)
                End If
            End If
        End If

    End Function

    Private Function ParseSynergisticResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim Fields() As String
        Dim ImportLine As ImportLine

        ' Splits on commas outside double quotes. This format has eight columns, with DOB at index
        ' 5 and balance at index 7.
        Dim Pattern As String = ",(?=(?:[^" + Chr(34) + "]*" + Chr(34) + "[^" + Chr(34) + "]*" + Chr(34) + ")*(?![^" + Chr(34) + "]*" + Chr(34) + "))"
        Dim R As New Regex(Pattern)
        Fields = R.Split(Line)

        ' A line with fewer than eight fields throws on indexing, and a non-numeric balance throws
        ' in CDbl.
        ImportLine.ID = Fields(0).Trim(Chr(34))
        ImportLine.LastName = Fields(1).Trim(Chr(34))
        ImportLine.FirstName = Fields(2).Trim(Chr(34))
        ImportLine.MiddleName = Fields(3).Trim(Chr(34))
        ImportLine.Location = Fields(4).Trim(Chr(34))
        ImportLine.DOB = Fields(5).Trim(Chr(34))
        ImportLine.Race = Fields(6).Trim(Chr(34))
        ImportLine.Balance = CDbl(Fields(7).Trim(Chr(34)))

        Return ImportLine
    End Function

    Private Structure ImportLine
        Dim ID As String
        Dim LastName As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim Location As String
        Dim SSN As String
        Dim DOB As String
        Dim Race As String
        Dim Balance As Double
    End Structure


    ''' <summary>
    ''' This sub will close residents who should not be active.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CloseInactiveInmates()
        Dim Bonds As TransactionList
        For Each Resident As FinancialEntity In _Residents
            ' IDs are compared as exact strings, so an ID that differs in case or padding from the
            ' file counts as missing.
            If _FoundResidents.Contains(Resident.ResidentIDString) = False Then
                ' Locations are cleared and saved for every missing resident, including those that
                ' are not released below.
                If String.Concat(Resident.Location1, Resident.Location2, Resident.Location3, Resident.Location4).Length > 0 Then
                    'Remove locations
                    Resident.Location1 = ""
                    Resident.Location2 = ""
                    Resident.Location3 = ""
                    Resident.Location4 = ""
                    Resident.DBUpdate(Nothing)
                End If

                ' Only a zero release balance for the cash drawer's bank account lets the resident
                ' be released; the others stay active with no locations.
                If Resident.GetReleaseBalance(GlobalSettings.CashDrawer.BankAccountID, 0, False) = 0 Then
                    'close resident
                    Try
                        'Close open bonds.
                        Bonds = New TransactionList
                        Bonds.DBFind(True, TransactionList.DBFindEnum.BondsActiveByEntityID, Resident.EntityID)
                        Bonds.LoadDetailList()
                        For Each Bond As Transaction In Bonds
                            ' Each active bond is cancelled, using its loaded detail, before the
                            ' resident is released.
                            Transaction.CancelBond(Bond, Bond.Detail, TransactionDetail.BondStatuses.Cancelled, DateNow, DateNow, "")
                        Next
                        'End open bond cancel.
                        Resident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.Transfer, "", "", 0, 0, False, 0, 0, False, Now, Now, "", 0, 0, Nothing, 0, 0, Nothing, 0, 0, "", "", False, "", "", "", "", "", "", "", "", "", "", "", GlobalSettings.UserOptions.AutoPaymentRefundEnabled(""), False, False)
                        ' Counted only after bond cancellation and release both return without an
                        ' exception.
                        _ClosedResidents += 1
                    Catch ex As Exception
                        ' A failed close is logged and the loop continues, so one resident cannot
                        ' stop the rest from being processed.
                        EventLogEntry(Me.GetType, "Synergistic Interface could not close resident " & Resident.ResidentIDString & ": " & ex.Message, EventLogType.Information)
                    End Try
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Column order of the sync file; the values match the indices in ParseSynergisticResidentLine.
    ''' </summary>
    Public Enum SynergisticResidentFormat As Integer
        ID
        LastName
        FirstName
        MiddleName
        Location
        DOB
        Race
        Balance
    End Enum

End Class
