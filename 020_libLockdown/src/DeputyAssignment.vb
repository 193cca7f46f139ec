' Picks a bonding agency ID for a case by testing its case number and charge text against rules
' read from a semicolon-delimited text file in a configured folder. The constructor calls
' LoadBusinessRules, whose inherited Import passes each line to ProcessImportLine; that line is
' parsed into a rule and appended to Rules. GetAgencyID checks every rule, treats each filled-in
' criterion as an AND condition, and keeps the matching rule with the highest priority. If no rule
' matches, it falls back to the configured default. Add appends a rule and rewrites the whole file
' through SaveBusinessRules, which writes the fields in the same order the parse enum reads them.
Imports clDatabase
Imports System.IO

Public Class SelvinixBondingAgencyBusinessRules
    Inherits TFFileIOBase

    ''' <summary>
    ''' Rules creates this list on first read, so callers never get Nothing; it holds the rules
    ''' loaded from file plus those added through Add.
    ''' </summary>
    Private _Rules As ArrayList

    Private Const SelvinixFileName As String = "SelvinixBusinessRules.txt"

    Public Property Rules As ArrayList
        Get
            If _Rules Is Nothing Then
                _Rules = New ArrayList
            End If
            Return _Rules
        End Get
        Set(value As ArrayList)
            _Rules = value
        End Set
    End Property

    ''' <summary>
    ''' Any criterion left empty, zero or False is skipped, so a rule with none set matches every
    ''' case. Example: a rule with prefix "CR" and length 8 matches "CR123456" but not "CR12345".
    ''' </summary>
    Public Function GetAgencyID(ByVal CaseNumber As String, ByVal Charge As String) As Integer
        Dim iPriority As Integer = -1
        Dim bMatch As Boolean = True

        Dim iAgencyIDToAssign As Integer

        For Each r As SelvinixBondingAgencyBusinessRule In Rules
            bMatch = True

            ' Once bMatch turns False, each later test is guarded by it and cannot set it back. A
            ' Nothing CaseNumber or Charge throws as soon as a criterion that reads it is set.
            If r.CaseNumberPrefix.Length > 0 Then
                If CaseNumber.StartsWith(r.CaseNumberPrefix) = False Then bMatch = False
            End If

            If r.CaseNumberLength > 0 Then
                If bMatch = True AndAlso Not CaseNumber.Length = r.CaseNumberLength Then
                    bMatch = False
                End If
            End If

            If r.ChargeContains.Length > 0 Then
                If bMatch = True AndAlso Not Charge.IndexOf(r.ChargeContains) >= 0 Then
                    bMatch = False
                End If
            End If

            If r.CaseNumberContains.Length > 0 Then
                If bMatch = True AndAlso Not CaseNumber.IndexOf(r.CaseNumberContains) >= 0 Then
                    bMatch = False
                End If
            End If

            If r.CaseNumberIsNumeric = True Then
                ' This uses VB IsNumeric, so any text convertible to a number passes, not only
                ' plain digits.
                If bMatch = True AndAlso Not IsNumeric(CaseNumber) Then
                    bMatch = False
                End If
            End If

            If r.CaseNumberSuffix.Length > 0 Then
                If bMatch = True AndAlso CaseNumber.EndsWith(r.CaseNumberSuffix) = False Then
                    bMatch = False
                End If
            End If

            If bMatch = True Then
                ' The comparison is strictly greater, so when two matching rules share a priority
                ' the earlier one in the list wins.
                If r.Priority > iPriority Then
                    iPriority = r.Priority
                    iAgencyIDToAssign = r.AgencyIDToAssign
                End If

            End If

        Next

        ' A value still at -1 means nothing matched, or only rules with priority -1 or lower
        ' matched; either way the default agency is returned.
        If iPriority = -1 Then
            iAgencyIDToAssign = GlobalSettings.UserOptions.BondAgencyIDDefault
        End If

        Return iAgencyIDToAssign
    End Function

    Public Sub LoadBusinessRules()
        Dim di As DirectoryInfo = New DirectoryInfo(GlobalSettings.UserOptions.SelvinixBusinessRulesForAgenciesLocation)

        ' Sets the inherited FileName before Import is called.
        FileName = Path.Combine(GlobalSettings.UserOptions.SelvinixBusinessRulesForAgenciesLocation, SelvinixFileName)

        Dim fi As FileInfo = New FileInfo(FileName)
        ' With no file, Rules stays empty and every lookup returns the default agency.
        If fi.Exists Then
            Import()
        End If
    End Sub

    ''' <summary>
    ''' These are field positions in one file line. SaveBusinessRules writes the fields in this same
    ''' order, so both must change together.
    ''' </summary>
    Private Enum BusinessRulesEnumFormat
        RuleName = 0
        CaseNumberPrefix = 1
        CaseNumberSuffix = 2
        CaseNumberLength = 3
        CaseNumberContains = 4
        ChargeContains = 5
        Priority = 6
        CaseNumberIsNumeric = 7
        AgencyIDToAssign = 8

    End Enum


    ''' <summary>
    ''' These export overrides return Nothing; the file is written by SaveBusinessRules using a
    ''' separate exporter.
    ''' </summary>
    Protected Overrides Function ExportContents() As String
        Return Nothing
    End Function

    Protected Overrides Function ExportTestLine(ByVal LineNumber As Long) As String
        Return Nothing
    End Function

    ''' <summary>
    ''' Each imported line becomes one rule. A line with fewer than nine fields, such as a blank
    ''' line, makes ParseLine throw IndexOutOfRangeException.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Rules.Add(ParseLine(Line))
        Return Nothing
    End Function

    Private Function ParseLine(ByVal Line As String) As SelvinixBondingAgencyBusinessRule
        Dim sDelim As String = ";"
        Dim saFields() As String

        ' Saved lines end with ";", so the split yields a trailing empty field after
        ' AgencyIDToAssign, and that field is ignored.
        saFields = Line.Split(sDelim)

        Dim rule As SelvinixBondingAgencyBusinessRule = New SelvinixBondingAgencyBusinessRule
        ' Numeric fields are converted implicitly from text, so a non-numeric value throws
        ' InvalidCastException.
        rule.AgencyIDToAssign = saFields(BusinessRulesEnumFormat.AgencyIDToAssign)
        rule.CaseNumberContains = saFields(BusinessRulesEnumFormat.CaseNumberContains)
        ' The comparison ignores case, which matches the "True"/"False" text that
        ' SaveBusinessRules produces when it concatenates a Boolean.
        If saFields(BusinessRulesEnumFormat.CaseNumberIsNumeric).ToLower = "true" Then
            rule.CaseNumberIsNumeric = True
        Else
            rule.CaseNumberIsNumeric = False
        End If
        rule.CaseNumberLength = saFields(BusinessRulesEnumFormat.CaseNumberLength)
        rule.CaseNumberPrefix = saFields(BusinessRulesEnumFormat.CaseNumberPrefix)
        rule.CaseNumberSuffix = saFields(BusinessRulesEnumFormat.CaseNumberSuffix)
        rule.Priority = saFields(BusinessRulesEnumFormat.Priority)
        rule.RuleName = saFields(BusinessRulesEnumFormat.RuleName)
        rule.ChargeContains = saFields(BusinessRulesEnumFormat.ChargeContains)
        Return rule

    End Function

    Public Sub SaveBusinessRules()
        Dim FileBuilder As System.Text.StringBuilder = New System.Text.StringBuilder

        Dim di As DirectoryInfo = New DirectoryInfo(GlobalSettings.UserOptions.SelvinixBusinessRulesForAgenciesLocation)

        FileName = Path.Combine(GlobalSettings.UserOptions.SelvinixBusinessRulesForAgenciesLocation, SelvinixFileName)

        ' When the list is empty, the file is deleted instead of written, so the next load yields
        ' no rules.
        If Rules.Count > 0 Then
            For Each r As SelvinixBondingAgencyBusinessRule In Rules
                ' Each rule is written as nine ";"-terminated fields followed by CRLF.
                FileBuilder.Append(r.RuleName & ";")
                FileBuilder.Append(r.CaseNumberPrefix & ";")
                FileBuilder.Append(r.CaseNumberSuffix & ";")
                FileBuilder.Append(r.CaseNumberLength & ";")
                FileBuilder.Append(r.CaseNumberContains & ";")
                FileBuilder.Append(r.ChargeContains & ";")
                FileBuilder.Append(r.Priority & ";")
                FileBuilder.Append(r.CaseNumberIsNumeric & ";")
                FileBuilder.Append(r.AgencyIDToAssign & ";")
                FileBuilder.Append(vbCrLf)
            Next

            ' The existing file is removed first, so the export writes a fresh file containing
            ' only the current rules.
            Dim fi As FileInfo = New FileInfo(FileName)
            If fi.Exists Then
                fi.Delete()
            End If


            Dim Exporter As TFFileFromString = New TFFileFromString
            Exporter.FileName = FileName
            Exporter.FileContents = FileBuilder.ToString

            Exporter.ExportFile(Nothing)

        Else
            If File.Exists(FileName) Then File.Delete(FileName)
        End If

    End Sub

    ''' <summary>
    ''' Every Add rewrites the entire file immediately, so the new rule persists without a separate
    ''' save.
    ''' </summary>
    Public Sub Add(Rule As SelvinixBondingAgencyBusinessRule)
        Rules.Add(Rule)
        SaveBusinessRules()
    End Sub

    ''' <summary>
    ''' Loading in the constructor means each new instance reflects the file as it stands at that
    ''' moment.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        LoadBusinessRules()

    End Sub

End Class

''' <summary>
''' Holds one rule's matching criteria, where empty strings, zero and False mean "not used".
''' Priority starts at 1, so a rule saved without an explicit priority still beats the -1 sentinel
''' in GetAgencyID.
''' </summary>
Public Class SelvinixBondingAgencyBusinessRule
    Private _RuleName As String
    Private _CaseNumberPrefix As String
    Private _CaseNumberSuffix As String
    Private _CaseNumberLength As Integer
    Private _CaseNumberContains As String
    Private _ChargeContains As String
    Private _Priority As Integer
    Private _CaseNumberIsNumeric As Boolean
    Private _AgencyIDToAssign As Integer

    Public Property RuleName As String
        Get
            Return _RuleName
        End Get
        Set(value As String)
            _RuleName = value
        End Set
    End Property

    Public Property CaseNumberPrefix As String
        Get
            Return _CaseNumberPrefix
        End Get
        Set(value As String)
            _CaseNumberPrefix = value
        End Set
    End Property

    Public Property CaseNumberLength As Integer
        Get
            Return _CaseNumberLength
        End Get
        Set(value As Integer)
            _CaseNumberLength = value
        End Set
    End Property

    Public Property CaseNumberContains As String
        Get
            Return _CaseNumberContains
        End Get
        Set(value As String)
            _CaseNumberContains = value
        End Set
    End Property

    Public Property ChargeContains As String
        Get
            Return _ChargeContains
        End Get
        Set(value As String)
            _ChargeContains = value
        End Set
    End Property

    Public Property Priority As Integer
        Get
            Return _Priority
        End Get
        Set(value As Integer)
            _Priority = value
        End Set
    End Property

    Public Property CaseNumberIsNumeric As Boolean
        Get
            Return _CaseNumberIsNumeric
        End Get
        Set(value As Boolean)
            _CaseNumberIsNumeric = value
        End Set
    End Property

    Public Property CaseNumberSuffix As String
        Get
            Return _CaseNumberSuffix
        End Get
        Set(value As String)
            _CaseNumberSuffix = value
        End Set
    End Property

    Public Property AgencyIDToAssign As Integer
        Get
            Return _AgencyIDToAssign
        End Get
        Set(value As Integer)
            _AgencyIDToAssign = value
        End Set
    End Property

    Public Sub New()
        RuleName = ""
        AgencyIDToAssign = 0
        CaseNumberContains = ""
        CaseNumberIsNumeric = False
        CaseNumberLength = 0
        CaseNumberPrefix = ""
        CaseNumberSuffix = ""
        ChargeContains = ""
        Priority = 1
    End Sub

End Class
