''' <summary>
''' Test double for the inmate-roster service, backed by an in-memory DataTable whose columns are
''' named by the ODISGetInmateResult field-name constants and keyed on the inmate ID. Tests seed
''' rows with InsertRow, which replaces any earlier row for the same inmate and rejects unparseable
''' booking or birth dates. GetCurrentInmate ignores its credentials and wraps every stored row in
''' an ODISGetInmateResult. ClearData empties the table between tests without touching the schema.
''' </summary>
Public Class ODISServiceMock
    Implements IODIS

    Private Data As New DataTable("ODISResidents")
    Public Sub New()
        With Data
            ' The key column is created separately so it can be made the primary key below; it is
            ' added second, matching the argument order of the Rows.Add call in InsertRow.
            Dim PK As DataColumn = New DataColumn(ODISGetInmateResult.sInmateID)
            .Columns.Add(ODISGetInmateResult.sBookingID)
            .Columns.Add(PK)
            .Columns.Add(ODISGetInmateResult.sBookingNumber)
            .Columns.Add(ODISGetInmateResult.sBookingDate)
            .Columns.Add(ODISGetInmateResult.sLName)
            .Columns.Add(ODISGetInmateResult.sFName)
            .Columns.Add(ODISGetInmateResult.sMName)
            .Columns.Add(ODISGetInmateResult.sSex)
            .Columns.Add(ODISGetInmateResult.sRace)
            .Columns.Add(ODISGetInmateResult.sHGT)
            .Columns.Add(ODISGetInmateResult.sWGT)
            .Columns.Add(ODISGetInmateResult.sCTZ)
            .Columns.Add(ODISGetInmateResult.sCellNum)
            .Columns.Add(ODISGetInmateResult.sSSN)
            .Columns.Add(ODISGetInmateResult.sDOB)
            .Columns.Add(ODISGetInmateResult.sClassification)
            .Columns.Add(ODISGetInmateResult.sPinNumber)
            ' A primary key is needed for Rows.Find in InsertRow to look rows up by inmate ID.
            Dim Pkeys = {PK}
            .PrimaryKey = Pkeys
        End With
    End Sub

    Public Sub ClearData()
        Data.Rows.Clear()
    End Sub

    Public Sub InsertRow(BookingID As Integer, InmateID As Integer, BookingNumber As String, BookingDate As String, LName As String, FName As String, MName As String, Sex As String, Race As String, HGT As String, WGT As String, CellNum As String, SSN As String, DOB As String, Classification As String, PinNumber As String)

        'Check for duplicate
        Dim ExistingRow = Data.Rows.Find(InmateID)
        ' Replacing an existing row gives last-insert-wins for a repeated InmateID instead of a
        ' primary key violation from Rows.Add.
        If ExistingRow IsNot Nothing Then
            Data.Rows.Remove(ExistingRow)
        End If

        Dim DteBookingDate As DateTime = Nothing
        ' Parsing only validates the text and yields a DateTime for the booking-date column;
        ' failure throws before any row is added.
        If Not Date.TryParse(BookingDate, DteBookingDate) Then
            Throw New Exception($"Booking date {BookingDate} for Resident {InmateID} cannot be parsed to a DateTime format")
        End If
        Dim DteDOB As DateTime = Nothing
        ' DteDOB is used only for validation; the row below stores the original DOB string.
        If Not Date.TryParse(DOB, DteDOB) Then
            Throw New Exception($"DOB {DOB} for Resident {InmateID} cannot be parsed to a Date format")
        End If

        ' Values go in column order, so the literal "XX" fills the CTZ column, which InsertRow
        ' takes no argument for.
        Data.Rows.Add(BookingID, InmateID, BookingNumber, DteBookingDate, LName, FName, MName, Sex, Race, HGT, WGT, "XX", CellNum, SSN, DOB, Classification, PinNumber)
    End Sub

    Public Function GetCurrentInmate(Username As String, password As String, moduleName As String) As ODISGetInmateResult() Implements IODIS.GetCurrentInmate
        Dim Response As New List(Of ODISGetInmateResult)
        ' Rows are returned in table order with no filtering; an empty table yields an empty
        ' array, not Nothing.
        For Each row As DataRow In Data.Rows
            Response.Add(New ODISGetInmateResult(row))
        Next
        Return Response.ToArray()
    End Function
End Class
