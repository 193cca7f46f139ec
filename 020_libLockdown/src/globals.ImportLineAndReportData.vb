''' <summary>
''' Defines the import-line field names and two report row structures, one for detailed resident
''' balances and one for void-check listings.
''' </summary>
Public Enum ImportLine
    ''' <summary>
    ''' Without explicit values, members run from 0 for InmateID to 14 for Privilege in declared
    ''' order, so inserting a member shifts every later number.
    ''' </summary>
    InmateID
    Balance
    LastName
    FirstName
    MiddleName
    Suffix
    Race
    Gender
    Birthdate
    BookinDate
    Location1
    Location2
    Location3
    Location4
    Privilege
End Enum

Public Structure ResidentDetailedBalancesData
    Dim ResidentID As String
    Dim LastName As String
    Dim FirstName As String
    Dim Loc1 As String
    Dim Loc2 As String
    Dim Loc3 As String
    Dim Loc4 As String
    Dim Location As String
    Dim Balance As Long
    Dim Held As Long
    Dim SpendBal As Long
    Dim Debt As Long
    Dim Active As String
End Structure

Public Structure VoidCheckListingData
    Dim DateTime As Date
    Dim CheckNumber As String
    Dim ResidentID As String
    Dim ResidentLastName As String
    Dim ResidentFirstName As String
    Dim ResidentMiddleName As String
    Dim PayTo As String
    Dim Comment As String
    Dim Amount As Long
    Dim VoidedDateTime As Date
    Dim VoidedBy As String
    Dim VoidComment As String
End Structure
