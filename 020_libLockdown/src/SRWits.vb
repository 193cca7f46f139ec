' Imports a comma-separated resident file into Entities, creating or updating one resident per
' line and bringing each resident's primary balance in line with the file. BeforeImport first
' snapshots the currently active residents, then marks every row with EntityGroup 4 inactive and
' flags its privilege levels below 6 with -1. ProcessImportLine reactivates each resident it sees,
' resets a flagged level to 5 and reopens residents missing from the snapshot. New residents open
' with the file balance, and existing ones get a cash receipt for the difference. AfterImport
' closes the global cash drawer over the uncounted import transactions and raises ImportComplete.
Imports libLockdown.Globals

Public Class SRWits
    Inherits TFFileFromString

    ''' <summary>
    ''' Zero-based column positions in each comma-separated line: ID is cell 0 and Balance is cell
    ''' 4.
    ''' </summary>
    Public Enum SRWitsResidentFormat
        ID
        LastName
        FirstName
        Location
        Balance
    End Enum

    ''' <summary>
    ''' Residents that were active before the import started, so that ProcessImportLine can tell
    ''' which existing residents need reopening.
    ''' </summary>
    Private _ActiveResidents As New FinancialEntityList
    Private _Residents As New FinancialEntityList
    Private Structure ImportLine
        Public ID As String
        Public LastName As String
        Public FirstName As String
        Public Location As String
        Public Balance As Double
    End Structure
    Private _Line As ImportLine

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim Post As FinancialEntity
        Dim ResidentContacts As New ContactList
        Dim ResidentContact As Contact
        Dim Spaces() As String
        Dim Parse As ImportLine

        Dim LineMsg As String = ""

        Parse = ParseSRWitsResidentLine(Line, LineNumber)

        ' An empty result creates a new entity, and otherwise the first match is updated.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, Parse.ID.Trim)
        If _Residents.Count < 1 Then
            Post = _Residents.NewEntity()
        Else
            Post = _Residents.Item(0)
        End If

        Post.ResidentIDString = Parse.ID.Trim
        Post.LastName = Parse.LastName.Trim
        Post.FirstName = Parse.FirstName.Trim
        ' -1 is the flag BeforeImport sets on levels below 6, so only those are reset to 5 and
        ' higher levels keep their value.
        If Post.PrivilegeLevel = -1 Then Post.PrivilegeLevel = 5
        ' Residents absent from the file stay inactive from BeforeImport.
        Post.IsActive = True
        Post.Location1 = Parse.Location.Trim
        Post.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

        If Post.IsNew Then
            ' The balance in dollars is converted to cents: 12.34 becomes 1234.
            Post.OpenEntity(GlobalSettings.Database, CLng(Parse.Balance * 100), Transaction.AddTypeEnum.Import, "IMPORTED BALANCE", False, Now, Now, "", 0, 0, False)
        Else
            Post.DBUpdate(Nothing)
            If IsNothing(_ActiveResidents.Find(Post.EntityID)) Then
                Post.ReopenEntity(False, False)
            End If
            Dim BalanceChange As Long
            ' A file balance of 25.00 against a primary balance of 1000 posts 2500 - 1000 = 1500,
            ' and a lower file balance posts a negative amount.
            BalanceChange = CLng(Parse.Balance * 100 - Post.GetPrimaryAccountBalance)
            If Not BalanceChange = 0 Then
                Post.CashReceipt(GlobalSettings.Database, Nothing, BalanceChange, Post.Comment, Transaction.AddTypeEnum.Import, DateNow(), DateNow(), "", 0, 0, False, Nothing, "", 0, Nothing, 0)
            End If
        End If

        Return vbNullString
    End Function

    Protected Overrides Function BeforeImport() As String
        ' This must run before the updates below clear IsActive, or every existing resident would
        ' look inactive and be reopened.
        _ActiveResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident, Nothing, False)
        GlobalSettings.Database.SQLNonQuery("UPDATE Entities SET PrivilegeLevel = -1 WHERE EntityGroup = " & 4 & " AND PrivilegeLevel < 6")
        GlobalSettings.Database.SQLNonQuery("UPDATE Entities SET IsActive = 0 WHERE EntityGroup = " & 4)
        Return vbNullString
    End Function

    Protected Overrides Function AfterImport() As String
        Dim [Imports] As New TransactionList
        [Imports].DBFind(True, TransactionList.DBFindEnum.UncountedImportsByDrawer, GlobalSettings.CashDrawer.CashDrawerID)
        If [Imports].Count > 0 Then
            ' All uncounted import transactions for the drawer are closed out together under their
            ' total.
            GlobalSettings.CashDrawer.CloseDrawer([Imports], [Imports].TotalCashDrawerAmount, "IMPORT " & DateNow(), DateNow(), DateNow(), "")
        End If
        RaiseEvent ImportComplete()
        Return vbNullString
    End Function

    Public Event ImportComplete()

    Private Function ParseSRWitsResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        ' Surrounding double quotes are stripped from each cell. A line with fewer than five cells
        ' throws, and so does a non-numeric balance in CDbl.
        Dim Cells() As String = Line.Split(CChar(","))
        Dim rvalue As ImportLine
        rvalue.ID = Cells(SRWitsResidentFormat.ID).Trim(CChar(""""))
        rvalue.LastName = Cells(SRWitsResidentFormat.LastName).Trim(CChar(""""))
        rvalue.FirstName = Cells(SRWitsResidentFormat.FirstName).Trim(CChar(""""))
        rvalue.Location = Cells(SRWitsResidentFormat.Location).Trim(CChar(""""))
        rvalue.Balance = CDbl(Cells(SRWitsResidentFormat.Balance).Trim(CChar("""")))
        Return rvalue
    End Function

End Class
