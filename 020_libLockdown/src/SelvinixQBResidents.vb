' Imports resident accounts from a comma-separated ledger export, one line per account, creating
' or updating financial entities and booking opening balances in cents. ParseQBConversionLine
' turns a line into an ImportLine, skipping a fixed set of non-resident account names and pulling
' name parts and an integer resident ID from the first field; ProcessImportLine then finds or
' creates the resident and books the balance. Suffixes must be filled by BeforeImport before any
' line is parsed, and the running totals and duplicates file held in fields are reported and
' closed by AfterImport.
Imports System.Windows.Forms
Imports libLockdown.Globals

Public Class SelvinixQBResidents
    Inherits TFFileFromString


    Private Enum QBResFormat
        NameAndID
        Balance
    End Enum

    Public Structure ImportLine
        Public ResidentID As String
        Public FirstName As String
        Public LastName As String
        Public MiddleName As String
        Public Suffix As String
        Public Balance As Integer
    End Structure

    Private Suffixes As New ArrayList
    Private _Residents As New FinancialEntityList
    Private _DebtFund As FinancialEntity
    Public Property DebtFund() As FinancialEntity
        Get
            Return _DebtFund
        End Get
        Set(ByVal value As FinancialEntity)
            _DebtFund = value
        End Set
    End Property
    ''' <summary>
    ''' Running totals in cents: each positive and negative pair splits amounts between residents
    ''' created for the line and residents that already existed, while the Read and LinesRead
    ''' counters are set by the parser for every non-ignored line.
    ''' </summary>
    Private _DuplicatePositiveAmount As Integer
    Private _DuplicateNegativeAmount As Integer
    Private _NegativeAmount As Integer
    Private _PositiveAmount As Integer
    Private _ReadPositiveBalance As Integer
    Private _PositiveLinesRead As Integer
    Private _NegAndZeroLinesRead As Integer
    ''' <summary>
    ''' Maps each resident ID to the first raw line seen with it, so later lines with that ID can be
    ''' written out beside it.
    ''' </summary>
    Private Lines As New Hashtable
    ''' <summary>
    ''' The file is created when the object is constructed and is closed only in AfterImport.
    ''' </summary>
    Private DupeFile As New IO.StreamWriter("C:\Users\Public\Customers\SelvinixTN\Duplicates.txt")
    ''' <summary>
    ''' Returns Nothing for every line.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim l As ImportLine = ParseQBConversionLine(Line)
        If Not l.ResidentID = "IGNORE" Then
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, l.ResidentID)

            Dim mod_resident As FinancialEntity
            If _Residents.Count = 0 Then
                ' A created resident gets fixed defaults: gender M, active, privilege level 5, and
                ' the name suffix stored in SurName.
                mod_resident = _Residents.NewEntity
                mod_resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                mod_resident.Comment = "IMPORTED " & DateNow().ToLongDateString
                mod_resident.FirstName = l.FirstName.Trim
                mod_resident.LastName = l.LastName.Trim
                mod_resident.MiddleName = l.MiddleName.Trim
                mod_resident.SurName = l.Suffix.Trim
                mod_resident.Gender = "M"
                mod_resident.IsActive = True
                mod_resident.PrivilegeLevel = 5
                mod_resident.ResidentIDString = l.ResidentID.Trim
            Else
                mod_resident = _Residents.Item(0)
                ' Appends a note naming this line's account to the account's existing comment.
                mod_resident.Comment = mod_resident.Comment & vbCrLf & "Transactions from duplicate quickbooks account " & l.LastName & "," & l.FirstName & " " & l.MiddleName & " " & l.ResidentID & vbCrLf & " are included in this account."
            End If
            ' Each later line with an already seen ID writes the stored first line, the current
            ' line and a blank separator to the duplicates file, so the first line is repeated
            ' once per later duplicate.
            If Lines.Contains(l.ResidentID) Then
                DupeFile.WriteLine(Lines(l.ResidentID))
                DupeFile.WriteLine(Line)
                DupeFile.WriteLine(System.Environment.NewLine)
            Else
                Lines.Add(l.ResidentID, Line)
            End If
            Dim Bal As Integer = l.Balance
            ' A negative balance on a newly created resident is parked in SalesTaxRate and the
            ' account is opened at zero; a zero or positive balance is opened as given.
            If mod_resident.IsNew Then
                If Bal < 0 Then
                    _NegativeAmount += Bal
                    mod_resident.SalesTaxRate = Bal '  add to the security deposit field
                    Bal = 0 '   set balance to zero for now
                Else
                    _PositiveAmount += Bal
                End If
                mod_resident.OpenEntity(GlobalSettings.Database, Bal, Transaction.AddTypeEnum.Import, "IMPORTED BALANCE", False, Now, Now, "", 0, 0, False)
            Else
                ' For an existing resident, a positive balance is booked as a cash receipt and
                ' anything else is added to SalesTaxRate and saved, so a zero balance adds 0 to
                ' the duplicate negative total.
                If Bal > 0 Then
                    _DuplicatePositiveAmount += Bal
                    mod_resident.CashReceipt(GlobalSettings.Database, Nothing, Bal, "Receipt from duplicate Quickbooks account" & l.LastName & "," & l.FirstName & " " & l.MiddleName & " " & l.ResidentID, Transaction.AddTypeEnum.Import, DateNow, DateNow, "", 0, 0, False, Nothing, "", 0, Nothing, 0)
                Else
                    mod_resident.SalesTaxRate += Bal '  add to the security deposit field
                    mod_resident.DBUpdate(Nothing)
                    _DuplicateNegativeAmount += Bal
                End If

            End If

        End If

    End Function
    Private Function ParseQBConversionLine(ByVal Line As String) As ImportLine
        ' Splits only on commas followed by an even number of double quotes up to the end of the
        ' line, so commas inside a quoted field are kept: "DOE JANE A JR 4521","-12.50" yields two
        ' fields with their quotes still attached.
        Dim pat As String = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
        Dim r As New System.Text.RegularExpressions.Regex(pat)

        Dim l() As String = r.Split(Line)
        Dim il As ImportLine
        il.FirstName = ""
        il.MiddleName = ""
        il.Suffix = ""
        ' The comparison includes the surrounding quotes, so only an exactly quoted field matches;
        ' such lines are marked IGNORE and leave every counter untouched.
        If l(0) = """TELDAZO COMMISSARY""" _
           Or l(0) = """TELDAZO HAIRCUTS""" _
           Or l(0) = """TELDAZO MEDICAL""" _
           Or l(0) = """US POSTAL SERVICE""" _
           Or l(0) = """STATE TREASURER OF TENN""" _
           Or l(0) = """SELVINIX COUNTY TRUSTEE""" Then
            il.ResidentID = "IGNORE"
        Else
            Dim ss(1) As Char
            ss(0) = ","
            ss(1) = Chr(34)

            ' Each space-separated token loses commas and quotes at its ends, the watch markers
            ' and every asterisk.
            Dim sname() As String = l(0).Split(" ")
            Dim i As Integer
            For i = 0 To sname.Length - 1
                sname(i) = sname(i).Trim(ss)
                sname(i) = sname(i).Replace("**WATCH**", "")
                sname(i) = sname(i).Replace("**8WATCH**", "")
                sname(i) = sname(i).Replace("*8WATCH**OWES", "")
                ' Removes "OWES" only when it is the whole token, not letters inside a name.
                If sname(i).Trim("*"c) = "OWES" Then sname(i) = ""
                sname(i) = sname(i).Replace("*", "")
            Next
            ' Token 0 is the last name and token 1 the first; tokens 2 to 4 are tested as suffix,
            ' integer resident ID or middle name. For DOE JANE A JR 4521, token 2 gives middle
            ' name A, token 3 suffix JR and token 4 ID 4521. With no integer token, ResidentID
            ' stays Nothing.
            il.LastName = sname(0)

            If sname.Length > 1 Then il.FirstName = sname(1)

            If sname.Length > 2 Then
                If Me.Suffixes.Contains(sname(2).ToUpper) Then
                    il.Suffix = sname(2)
                Else
                    If IsInteger(sname(2)) Then
                        il.ResidentID = sname(2)
                    Else
                        il.MiddleName = sname(2)
                    End If
                End If
            End If
            ' An integer in token 3 overrides an ID already taken from token 2; a token 3 that is
            ' neither integer nor listed suffix is dropped.
            If sname.Length > 3 Then
                If IsInteger(sname(3)) Then
                    il.ResidentID = sname(3)
                Else
                    If Me.Suffixes.Contains(sname(3).ToUpper) Then
                        il.Suffix = sname(3)
                    End If
                End If
            End If


            If sname.Length > 4 Then
                ' Token 4 is used only when no earlier token supplied an ID.
                If Len(il.ResidentID) = 0 And IsInteger(sname(4)) Then
                    il.ResidentID = sname(4)
                End If
            End If
            ' The quoted amount is converted implicitly, negated and scaled to cents, so -12.50
            ' gives a balance of 1250 and 3.00 gives -300; zero is counted with the negative
            ' lines.
            il.Balance = l(1).Trim(Chr(34)) * -1 * 100
            If il.Balance > 0 Then
                _PositiveLinesRead += 1
                _ReadPositiveBalance += il.Balance
            Else
                _NegAndZeroLinesRead += 1
            End If
        End If
        Return il


    End Function
    ''' <summary>
    ''' Entries are upper case because the parser upper-cases each token before testing it against
    ''' this list.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        Me.Suffixes.Add("JR")
        Me.Suffixes.Add("SR")
        Me.Suffixes.Add("III")
        Me.Suffixes.Add("IV")
        Me.Suffixes.Add("V")
        Me.Suffixes.Add("VI")


        Return Nothing
    End Function
    ''' <summary>
    ''' All amounts shown are in cents. For lines processed without error, the positive amount plus
    ''' its duplicate figure equals Read Inmate Money, since every positive line lands in one of the
    ''' two and a zero balance on a new resident adds nothing.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        Me.DupeFile.Close()
        MessageBox.Show("Inmate Money/Duplicates: " & _PositiveAmount & " / " & _DuplicatePositiveAmount _
                        & vbCrLf & "Read Inmate Money: " & _ReadPositiveBalance _
                        & vbCrLf & "Positive Lines Read: " & _PositiveLinesRead _
                        & vbCrLf & "Inmate Debt/Duplicates: " & _NegativeAmount & " / " & _DuplicateNegativeAmount _
                        & vbCrLf & " Negative Lines Read: " & _NegAndZeroLinesRead)
        Return Nothing
    End Function

End Class
