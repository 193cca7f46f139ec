''' <summary>
''' Imports a fixed-width resident balance report, creating or updating each resident and setting
''' their balance to the reported figure. A line starting with "Active" switches on _ActiveInmates,
''' which never switches off again. Resident lines read before that header are therefore treated as
''' inactive, and lines after it as active. Existing residents are reopened or closed to match their
''' section. The gap between the reported balance and the current primary balance is posted as a
''' cash receipt.
''' </summary>
Public Class CyrelorFilePrintResidents
    Inherits TFFileFromString
    'For Cyrelor's Format #1: CYRELOR_FORMAT_1_FILE where filename equals "brsenh2.txt" with no file extension.

    Private _ActiveInmates As Boolean
    Private _Residents As New FinancialEntityList
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String

        If Line.StartsWith("Active") Then
            _ActiveInmates = True
        End If

        'Throw Out Short Lines
        If Line.Length < 85 Then Exit Function
        If Not IsNumeric(Line.Substring(0, 15)) Then Exit Function
        Dim Import As ImportLine = ParseImportLine(Line)

        If Not IsNumeric(Import.Balance) Then
            Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric balance.")
        End If

        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, Import.ID.Trim)
        Dim Resident As FinancialEntity
        If _Residents.Count < 1 Then
            Resident = _Residents.NewEntity
        Else
            Resident = _Residents.Item(0)
        End If
        ' Comment carries the import date and is also used as the cash receipt description below.
        Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        Resident.Comment = "IMPORTED " & DateNow.ToLongDateString
        Resident.FirstName = Import.FirstName.Trim
        Resident.LastName = Import.LastName.Trim

        Dim NewBalance As Integer

        Dim WasInactive As Boolean = False
        ' WasInactive marks an existing closed resident that appears after the "Active" header; it
        ' is reopened after the field update is saved.
        If Resident.IsNew = False Then
            If Resident.IsActive = False Then
                If _ActiveInmates = True Then
                    WasInactive = True
                End If
            End If
        End If
        Dim OpenEResident As Boolean = False
        ' OpenEResident marks an existing open resident that appears before the "Active" header;
        ' it is closed after the field update is saved.
        If Resident.IsNew = False Then
            If Resident.IsActive = True Then
                If _ActiveInmates = False Then
                    OpenEResident = True
                End If
            End If
        End If
        Resident.IsActive = _ActiveInmates
        Resident.PrivilegeLevel = 5
        Resident.ResidentIDString = Import.ID.Trim
        ' Whole cents; for example, a reported 12.50 gives 1250.
        NewBalance = CInt(Import.Balance * 100)
        If Resident.IsNew Then
            ' New residents open at zero and get no cash receipt, so the reported balance is not
            ' applied on the pass that creates them.
            NewBalance = 0
            Resident.OpenEntity(GlobalSettings.Database, NewBalance, Transaction.AddTypeEnum.Import, "IMPORTED BALANCE", False, Date.Now, Date.Now, "", 0, 0, False)
        Else
            Resident.DBUpdate(Nothing)
            If WasInactive = True Then
                Resident.ReopenEntity(False, False)
            ElseIf OpenEResident = True Then
                Resident.CloseEntity(Nothing)
            End If

            Dim Difference As Long
            ' Posting only the difference makes the balance match the report: 1250 reported
            ' against 1000 held posts 250, and against 1500 held posts -250.
            Difference = NewBalance - Resident.GetPrimaryAccountBalance()
            If Difference <> 0 Then
                Resident.CashReceipt(GlobalSettings.Database, Nothing, Difference, Resident.Comment, Transaction.AddTypeEnum.Import, DateNow, DateNow, "", 0, 0, False, Nothing, "", 0, Nothing, 0)
            End If
        End If

    End Function

    Private Function ParseImportLine(ByVal Line As String) As ImportLine
        Dim PrintLine As ImportLine
        PrintLine.ID = Line.Substring(0, 15)
        Dim Name As String
        Name = Line.Substring(16, 50)
        Dim SplitName() As String

        ' The name field is space-padded to 50 characters, so "DOE, JOHN" splits into "DOE,",
        ' "JOHN" and many empty tokens. Because that gives more than three tokens, MiddleName
        ' takes the third token, which here is an empty string.
        SplitName = Name.Split(CChar(" "))

        PrintLine.LastName = SplitName(0).Trim(CChar(","))

        If SplitName.Length > 1 Then
            PrintLine.FirstName = SplitName(1)
        End If
        If SplitName.Length > 3 Then
            PrintLine.MiddleName = SplitName(2)
        End If

        PrintLine.Balance = CDbl(Line.Substring(66, 8))
        PrintLine.DebtBalance = CDbl(Line.Substring(77, 8))

        Return PrintLine
    End Function

    Private Structure ImportLine
        Public ID As String
        Public FirstName As String
        Public MiddleName As String
        Public LastName As String
        Public Suffix As String
        Public Balance As Double
        Public DebtBalance As Double
    End Structure

    Public Enum CyrelorResidentFormat As Integer
        ID_Start = 0
        ID_Length = 15
        NAME_Start = 16
        NAME_Length = 50
        BALANCE_Start = 66
        BALANCE_Length = 8
        DEBTBALANCE_Start = 77
        DEBTBALANCE_Length = 8

    End Enum

End Class
