' Imports residents and their account balances from a comma-separated file, one row per
' ProcessImportLine call. ParseMeldarelResLine turns each row into an ImportLine. The row's inmate
' ID then looks up the resident through _Residents, and a new entity is made if none is found. The
' entity's personal, location and date fields are copied from the row. New residents are opened
' with the balance. Existing residents are saved and receive a receipt for the difference.
' Inactive rows end with a purge release. AfterImport raises ImportComplete.
Imports libLockdown.Globals
Public Class MeldarelBalanceConversion
    Inherits libLockdown.TFFileFromString

    ''' <summary>
    ''' Reloaded by DBFind on every row, so it only holds the residents matching the current row's
    ''' ID.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _Line As ImportLine
    ' --------------------------------------------------------------------------------
    Private Structure ImportLine
        ''' <summary>
        ''' Balance is in cents. DateofBirth, BookinDate and DateModified hold 1/1/1800 when the
        ''' file value could not be parsed.
        ''' </summary>
        Public InmateID As String
        Public LastName As String
        Public FirstName As String
        Public MiddleName As String
        Public Active As Boolean
        Public LOP As Boolean
        Public Notes As String
        Public SSN As String
        Public Race As String
        Public Sex As String
        Public DateofBirth As Date
        Public BookinDate As Date
        Public DateModified As Date
        Public Location As String
        Public Block As String
        Public Cell As String
        Public Pod As String
        Public Bed As String
        Public Balance As Long
    End Structure
    ' --------------------------------------------------------------------------------
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim TotalAmount As Integer = 0
        ' Rows numbered below 2 are skipped with no database change.
        If LineNumber < 2 Then Exit Function
        Dim p As ImportLine = ParseMeldarelResLine(Line, LineNumber)
        If Not IsNumeric(p.Balance) Then
            Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric balance.")
        End If
        ' The first matching resident is updated. When nothing matches, a new entity is created
        ' from the same list, and IsNew later chooses the opening path.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, p.InmateID.Trim)
        Dim Entity As FinancialEntity
        If _Residents.Count < 1 Then
            Entity = _Residents.NewEntity
        Else
            Entity = _Residents(0)
        End If
        Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        ' The comment is replaced on every import. A non-empty note is appended on a new line
        ' after a CR LF.
        Entity.Comment = "IMPORTED " & modMisc.DateNow.ToLongDateString
        If p.Notes.Trim.Length > 0 Then
            Entity.Comment &= Chr(13) & Chr(10) & "IMPORTED NOTE: " & p.Notes.Trim
        End If
        Entity.FirstName = p.FirstName.Trim
        Entity.LastName = p.LastName.Trim
        Entity.MiddleName = p.MiddleName.Trim
        Entity.Gender = p.Sex
        If p.Race.Trim = "A" Then
            Entity.EthnicCode = FinancialEntity.EthnicGroupEnum.Oriental
        ElseIf p.Race.Trim = "B" Then
            Entity.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
        ElseIf p.Race.Trim = "I" Then
            Entity.EthnicCode = FinancialEntity.EthnicGroupEnum.Native_American
        ElseIf p.Race.Trim = "H" Then
            Entity.EthnicCode = FinancialEntity.EthnicGroupEnum.Hispanic
        Else
            Entity.EthnicCode = FinancialEntity.EthnicGroupEnum.White
        End If
        ' LOP rows get privilege level 0, and every other row gets 5.
        If p.LOP Then
            Entity.PrivilegeLevel = 0
        Else
            Entity.PrivilegeLevel = 5
        End If
        ' Location parts come from the hyphen split in ParseMeldarelResLine. For example,
        ' "3-B-12-1" gives Location1 "3", Location2 "B", Location3 "12" and Location4 "1".
        Entity.Location1 = p.Pod.Trim
        Entity.Location2 = p.Block.Trim
        Entity.Location3 = p.Cell.Trim
        Entity.Location4 = p.Bed.Trim
        Entity.SocialSecurityID = p.SSN.Trim
        Entity.ResidentIDString = p.InmateID.Trim
        ' The 1/1/1800 marker means parsing failed, so the existing stored date is kept.
        If p.BookinDate <> New Date(1800, 1, 1) Then Entity.BookInDate = p.BookinDate
        If p.DateofBirth <> New Date(1800, 1, 1) Then Entity.Birthday = p.DateofBirth
        TotalAmount = p.Balance
        If Entity.IsNew Then
            ' A negative balance cannot be the opening amount. For -500, the account opens at 0
            ' and then 500 is billed to the site fund returned by OverShortEntityID, which brings
            ' the balance to -500.
            If TotalAmount >= 0 Then
                Entity.OpenEntity(GlobalSettings.Database, TotalAmount, Transaction.AddTypeEnum.Import, "IMPORTED BALANCE", False, Date.Now, Date.Now, "", 0, 0, False)
            Else
                Entity.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "IMPORTED BALANCE", False, Date.Now, Date.Now, "", 0, 0, False)
            End If
            If TotalAmount < 0 Then
                Entity.BillInternal(Nothing, GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.OverShortEntityID("")), (TotalAmount * -1), "Imported Negative Balance", Transaction.BillTypeEnum.SalesFees, 0, 0, DateNow(), DateNow(), "", 0, 0, 0, False, 0, False, False, Nothing, 0)
            End If
        Else
            ' Existing residents are saved, and the difference between the imported amount and the
            ' current account balance is then receipted. A zero difference posts nothing.
            Entity.DBUpdate(Nothing)
            ' Example: an imported 1000 against a current 750 receipts 250, and an imported 500
            ' against 800 receipts -300.
            Dim MissingAmount As Long = TotalAmount - Entity.GetPrimaryAccountBalance
            If MissingAmount <> 0 Then
                Entity.CashReceipt(GlobalSettings.Database, Nothing, MissingAmount, Entity.Comment, Transaction.AddTypeEnum.Import, modMisc.DateNow, modMisc.DateNow, "", 0, 0, False, Nothing, "", 0, Nothing, 0)
            End If
        End If
        ' The purge runs only after the balance has been posted, so an inactive resident is still
        ' created and balanced before release.
        If Not p.Active Then
            Entity.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.Purge, Entity.Name, "", 0, False, 0, False, Now, Now, "", 0, 0, Nothing, False)
        End If
    End Function
    ' --------------------------------------------------------------------------------
    Public Enum MeldarelResidentFormat
        ''' <summary>
        ''' Zero-based column positions in a split row. ParseMeldarelResLine indexes Row with these
        ''' values. LocationID, SpecialHandling and ReleaseDate are never read.
        ''' </summary>
        LocationID
        InmateID
        LastName
        FirstName
        MiddleName
        Balance
        Location
        Active
        SpecialHandling
        LOP
        Notes
        DateBooked
        DateModified
        Birthday
        ReleaseDate
        SSN
        Gender
        Race
    End Enum
    ' --------------------------------------------------------------------------------
    Protected Overrides Function BeforeImport() As String

    End Function

    ''' <summary>
    ''' BeforeImport does nothing, so ImportComplete is the only work done when the import ends.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function
    ' --------------------------------------------------------------------------------
    Public Event ImportComplete()
    ' --------------------------------------------------------------------------------
    Private Function ParseMeldarelResLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim Parseline As New ImportLine
        ' Splits on a comma only when an even number of double quotes follows it, so commas inside
        ' quoted fields stay in place. For example, 1,"Doe, John",5 gives three fields.
        Dim pattern As String = ",(?=(?:[^" & Chr(34) & "]*" & Chr(34) & "[^" & Chr(34) & "]*" & Chr(34) & ")*(?![^" & Chr(34) & "]*" & Chr(34) & "))"
        Dim splitLine As New Text.RegularExpressions.Regex(pattern)
        Dim Row() As String = splitLine.Split(Line)
        ' The quotes are trimmed from the ends, and every "NM" is removed from the ID, so "NM1234"
        ' becomes "1234".
        Parseline.InmateID = Row(MeldarelResidentFormat.InmateID).Trim(Chr(34)).Replace("NM", "")
        Parseline.LastName = Row(MeldarelResidentFormat.LastName).Trim(Chr(34))
        Parseline.FirstName = Row(MeldarelResidentFormat.FirstName).Trim(Chr(34))
        Parseline.MiddleName = Row(MeldarelResidentFormat.MiddleName).Trim(Chr(34))
        Parseline.Race = Row(MeldarelResidentFormat.Race).Trim(Chr(34))
        Parseline.Sex = Row(MeldarelResidentFormat.Gender).Trim(Chr(34))
        ' Only a case-insensitive "TRUE" sets Active (and LOP below). Blank or any other text
        ' means False.
        If Row(MeldarelResidentFormat.Active).Trim(Chr(34)).ToUpper = "TRUE" Then
            Parseline.Active = True
        Else
            Parseline.Active = False
        End If
        If Row(MeldarelResidentFormat.LOP).Trim(Chr(34)).ToUpper = "TRUE" Then
            Parseline.LOP = True
        Else
            Parseline.LOP = False
        End If
        Try
            ' The field is parsed as it stands, with no quote trimming. Any failure stores the
            ' 1/1/1800 marker that ProcessImportLine treats as "no date".
            Parseline.DateofBirth = Date.ParseExact(Row(MeldarelResidentFormat.Birthday), _
                                                    "M/d/yyyy", _
                                                    System.Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception
            Parseline.DateofBirth = New Date(1800, 1, 1)
        End Try
        Try
            ' Booking and modified dates must include an hour and minutes in the form M/d/yyyy
            ' H:mm. A date alone fails and becomes 1/1/1800.
            Parseline.BookinDate = Date.ParseExact(Row(MeldarelResidentFormat.DateBooked), _
                                                    "M/d/yyyy H:mm", _
                                                    System.Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception
            Parseline.BookinDate = New Date(1800, 1, 1)
        End Try
        Try
            Parseline.DateModified = Date.ParseExact(Row(MeldarelResidentFormat.DateModified), _
                                                "M/d/yyyy H:mm", _
                                                System.Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception
            Parseline.DateModified = New Date(1800, 1, 1)
        End Try
        Parseline.SSN = Row(MeldarelResidentFormat.SSN).Trim(Chr(34))
        Parseline.Location = Row(MeldarelResidentFormat.Location).Trim(Chr(34))
        ' Missing parts stay empty, and parts after the fourth are ignored.
        Dim loc() As String = Parseline.Location.Split("-"c)
        Parseline.Pod = ""
        Parseline.Block = ""
        Parseline.Cell = ""
        Parseline.Bed = ""
        If loc.Length > 0 Then Parseline.Pod = loc(0)
        If loc.Length > 1 Then Parseline.Block = loc(1)
        If loc.Length > 2 Then Parseline.Cell = loc(2)
        If loc.Length > 3 Then Parseline.Bed = loc(3)
        ' The dollar sign is removed and the amount is scaled to cents. "$12.34" becomes 1234,
        ' because the Double-to-Long conversion rounds away the floating-point error. A
        ' non-numeric value throws here.
        Parseline.Balance = CDbl(Row(MeldarelResidentFormat.Balance).Trim(Chr(34)).Replace("$", "")) * 100
        Parseline.Notes = Row(MeldarelResidentFormat.Notes).Trim(Chr(34))

        Return Parseline
    End Function
End Class
