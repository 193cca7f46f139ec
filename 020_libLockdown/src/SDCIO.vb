Imports System.Text
Imports System.Xml

''' <summary>
''' The state debt collection (SDC) interface: the field rules a resident must meet before the debt
''' export (SDCDebtFile) sends them, and the import of the files the state sends back.
''' </summary>
Public Class SDCIO

    ''' <summary>
    ''' The kind of SDC file an Import read: an error file, a debtor results file (acknowledging the
    ''' debtors sent), a return file (debts handed back, with their reason) or a summary file (balances
    ''' and collection status).
    ''' </summary>
    Public Enum ImportType
        ErrorImport = 0
        RoleImport = 1
        LocationImport = 2
        BalanceImport = 3
    End Enum

    Private Const SDCNamespace As String = "http://www.revenue.wi.gov"

    Public Property FileImportType As ImportType

#Region "Field rules"

    Public Shared Function GetSsnString(ByVal Ssn As String) As String
        Return Ssn.Trim.Replace("-", "")
    End Function

    Public Shared Function SsnValid(ByVal Ssn As String) As Boolean
        If Ssn Is Nothing Then Return False
        Dim s As String = GetSsnString(Ssn)
        Return s.Length = 9 AndAlso AllDigits(s)
    End Function

    Public Shared Function GetDLNString(ByVal Dln As String) As String
        Return Dln.Trim.ToUpper
    End Function

    ''' <summary>
    ''' A letter, the initial of the last name, followed by 13 digits.
    ''' </summary>
    Public Shared Function DlnValid(ByVal Dln As String, ByVal LastName As String) As Boolean
        If Dln Is Nothing OrElse LastName Is Nothing OrElse LastName.Trim.Length = 0 Then Return False
        Dim s As String = GetDLNString(Dln)
        If s.Length <> 14 OrElse Not Char.IsLetter(s(0)) Then Return False
        If s(0) <> Char.ToUpper(LastName.Trim()(0)) Then Return False
        Return AllDigits(s.Substring(1))
    End Function

    Public Shared Function GetFirstNameString(ByVal FirstName As String) As String
        Return Cut(FirstName.Trim, 20)
    End Function

    Public Shared Function GetMiddleInitialString(ByVal MiddleName As String) As String
        Return Cut(MiddleName.Trim, 1)
    End Function

    Public Shared Function GetLastNameString(ByVal LastName As String) As String
        Return Cut(LastName.Trim, 32)
    End Function

    ''' <summary>
    ''' A first and a last name are required; the middle name may be empty. Names too long are cut,
    ''' not refused.
    ''' </summary>
    Public Shared Function NameValid(ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String) As Boolean
        Return FirstName IsNot Nothing AndAlso FirstName.Trim.Length > 0 AndAlso LastName IsNot Nothing AndAlso LastName.Trim.Length > 0
    End Function

    ''' <summary>
    ''' Letters, digits, spaces, '-' and '/', no two spaces together, at most 35 characters once trimmed.
    ''' </summary>
    Public Shared Function AddressLineValid(ByVal Line As String) As Boolean
        Return TextValid(Line, 35, True)
    End Function

    ''' <summary>
    ''' As an address line, but without digits and at most 22 characters.
    ''' </summary>
    Public Shared Function CityIsValid(ByVal City As String) As Boolean
        Return TextValid(City, 22, False)
    End Function

    Public Shared Function GetStateString(ByVal State As String) As String
        Return State.Trim.ToUpper
    End Function

    Public Shared Function StateIsValid(ByVal State As String) As Boolean
        If State Is Nothing Then Return False
        Return Array.IndexOf([Enum].GetNames(GetType(StateType)), GetStateString(State)) >= 0
    End Function

    Public Shared Function GetZipString(ByVal Zip As String) As String
        Return Zip.Trim.Replace("-", "")
    End Function

    ''' <summary>
    ''' Five or nine digits once hyphens are taken out.
    ''' </summary>
    Public Shared Function ZipIsValid(ByVal Zip As String) As Boolean
        If Zip Is Nothing Then Return False
        Dim s As String = GetZipString(Zip)
        Return (s.Length = 5 OrElse s.Length = 9) AndAlso AllDigits(s)
    End Function

    ''' <summary>
    ''' What keeps the resident out of the SDC export, one line each; empty when the resident can be
    ''' sent. The resident needs a valid SSN, a nine-character federal ID or a valid driver's license,
    ''' a name, and (unless IgnoreContact) a contact with a valid address, city, state and ZIP.
    ''' </summary>
    Public Shared Function CheckResidentInformation(ByVal Resident As FinancialEntity, ByVal ResidentContact As Contact, ByVal IgnoreContact As Boolean) As String
        Dim Errors As New StringBuilder
        If Not SsnValid(Resident.SocialSecurityID) AndAlso Resident.FederalID.Length <> 9 AndAlso Not DlnValid(Resident.DriversLicense, Resident.LastName) Then
            Errors.AppendLine("A valid SSN, federal ID or driver's license number is required.")
        End If
        If Not NameValid(Resident.FirstName, Resident.MiddleName, Resident.LastName) Then
            Errors.AppendLine("A first and last name are required.")
        End If
        If Not IgnoreContact Then
            If ResidentContact Is Nothing Then
                Errors.AppendLine("A contact with the resident's address is required.")
            Else
                If Not AddressLineValid(ResidentContact.HomeStreet) Then Errors.AppendLine("The street address is not valid: " & ResidentContact.HomeStreet)
                If Not CityIsValid(ResidentContact.HomeCity) Then Errors.AppendLine("The city is not valid: " & ResidentContact.HomeCity)
                If Not StateIsValid(ResidentContact.HomeState) Then Errors.AppendLine("The state is not valid: " & ResidentContact.HomeState)
                If Not ZipIsValid(ResidentContact.HomeZIP) Then Errors.AppendLine("The ZIP code is not valid: " & ResidentContact.HomeZIP)
            End If
        End If
        Return Errors.ToString.TrimEnd
    End Function

    Private Shared Function AllDigits(ByVal s As String) As Boolean
        For Each c As Char In s
            If Not Char.IsDigit(c) Then Return False
        Next
        Return True
    End Function

    Private Shared Function Cut(ByVal s As String, ByVal Length As Integer) As String
        If s.Length > Length Then Return s.Substring(0, Length)
        Return s
    End Function

    Private Shared Function TextValid(ByVal Text As String, ByVal MaxLength As Integer, ByVal AllowDigits As Boolean) As Boolean
        If Text Is Nothing Then Return False
        Dim s As String = Text.Trim
        If s.Length = 0 OrElse s.Length > MaxLength OrElse s.Contains("  ") Then Return False
        For Each c As Char In s
            If Not (Char.IsLetter(c) OrElse c = " "c OrElse c = "-"c OrElse c = "/"c OrElse (AllowDigits AndAlso Char.IsDigit(c))) Then Return False
        Next
        Return True
    End Function

#End Region

#Region "Import"

    ''' <summary>
    ''' Reads a file the state sent and returns what needs attention, empty when nothing does: the
    ''' errors of an error file, or one line for each debtor of a results, return or summary file whose
    ''' status is not ACCEPTED, with its debt and resident and the status or reason.
    ''' </summary>
    Public Function Import(ByVal FileName As String) As String
        Dim Doc As New XmlDocument
        Doc.Load(FileName)
        Dim Root As String = Doc.DocumentElement.LocalName

        If Root = "SDCFileError" Then
            FileImportType = ImportType.ErrorImport
            Dim ErrorFile As New SDCFileError
            ErrorFile.FileName = FileName
            xmlIO.import(Of SDCFileError)(ErrorFile)
            Return ErrorFile.Errors
        End If

        If Root.Contains("Return") Then
            FileImportType = ImportType.LocationImport
        ElseIf Root.Contains("Summary") Then
            FileImportType = ImportType.BalanceImport
        Else
            FileImportType = ImportType.RoleImport
        End If

        Dim Result As New StringBuilder
        For Each Debtor As XmlElement In Doc.GetElementsByTagName("Debtor", SDCNamespace)
            Dim Status As String = ChildText(Debtor, "Status")
            If Status.Length = 0 Then Status = ChildText(Debtor, "Reason")
            If Status.Length = 0 Then Status = ChildText(Debtor, "CollectionStatus")
            If Status.Length > 0 AndAlso Status <> ResultsTypeStatus.ACCEPTED.ToString Then
                Result.AppendLine("Debt " & ChildText(Debtor, "DebtID") & " resident " & ChildText(Debtor, "AIN") & ": " & Status)
            End If
        Next
        Return Result.ToString.TrimEnd
    End Function

    Private Shared Function ChildText(ByVal Parent As XmlElement, ByVal Name As String) As String
        Dim Found As XmlNodeList = Parent.GetElementsByTagName(Name, SDCNamespace)
        If Found.Count = 0 Then Return ""
        Return Found(0).InnerText.Trim
    End Function

#End Region

End Class
