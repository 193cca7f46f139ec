''' <summary>
''' One check of the check listing (rptCheckListing and the CheckListing spreadsheet). Amount is in
''' cents.
''' </summary>
Public Structure CheckListingData
    Public Property DateTime As Date
    Public Property CheckNumber As Long
    Public Property ResidentID As String
    Public Property ResidentLastName As String
    Public Property ResidentFirstName As String
    Public Property ResidentMiddleName As String
    Public Property PayTo As String
    Public Property Comment As String
    Public Property Amount As Long
    Public Property Void As String
End Structure
