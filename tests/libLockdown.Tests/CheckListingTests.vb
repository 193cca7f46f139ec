''' <summary>
''' The check listing export of the audit printing screen: checks written to an Excel 2.1 file
''' (BOF, fonts, formats, cells, EOF), one row a check and a totals row.
''' </summary>
Public Class CheckListingTests

    ''' <summary>
    ''' One record of the file: its type and its data without the four-byte header.
    ''' </summary>
    Private Structure Record
        Public Type As Integer
        Public Data() As Byte
    End Structure

    ''' <summary>
    ''' Walks the records one after another: a two-byte type, a two-byte length, then that many data
    ''' bytes, so a record of length 8 at position 0 puts the next at position 12.
    ''' </summary>
    Private Shared Function ReadRecords(ByVal Bytes() As Byte) As List(Of Record)
        Dim Records As New List(Of Record)
        Dim Pos As Integer = 0
        While Pos < Bytes.Length
            Dim Length As Integer = BitConverter.ToUInt16(Bytes, Pos + 2)
            Records.Add(New Record With {.Type = BitConverter.ToUInt16(Bytes, Pos), .Data = Bytes.Skip(Pos + 4).Take(Length).ToArray})
            Pos += 4 + Length
        End While
        Return Records
    End Function

    ''' <summary>
    ''' Single throws if no cell or more than one cell sits at the given row and column; the row is
    ''' in the first two data bytes, the column in the next two.
    ''' </summary>
    Private Shared Function CellAt(ByVal Records As List(Of Record), ByVal Row As Integer, ByVal Column As Integer) As Record
        Return Records.Single(Function(r) (r.Type = &H3 OrElse r.Type = &H4) AndAlso BitConverter.ToUInt16(r.Data, 0) = Row AndAlso BitConverter.ToUInt16(r.Data, 2) = Column)
    End Function

    ''' <summary>
    ''' Byte 7 of a text cell holds the length and the characters follow from byte 8.
    ''' </summary>
    Private Shared Function Text(ByVal r As Record) As String
        Return System.Text.Encoding.Default.GetString(r.Data, 8, r.Data(7))
    End Function

    <Fact>
    Public Sub ExportWritesOneRowEachCheckAndTheirTotal()
        Dim Listing As New CheckListing With {.StartDate = New Date(2026, 1, 1), .EndDate = New Date(2026, 1, 31, 23, 59, 0)}
        ' Amounts are in cents: 1550 is read back as 15.5.
        Listing.data = New List(Of CheckListingData) From {
            New CheckListingData With {.DateTime = New Date(2026, 1, 5), .CheckNumber = 1001, .ResidentID = "A100", .ResidentLastName = "SMITH", .PayTo = "JOHN SMITH", .Amount = 2500, .Void = ""},
            New CheckListingData With {.DateTime = New Date(2026, 1, 6), .CheckNumber = 1002, .ResidentID = "A200", .ResidentLastName = "DOE", .PayTo = "JANE DOE", .Amount = 1550, .Void = "VOID"}}
        ' A new file name for each run, deleted in Finally.
        Dim FileName As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString & ".xls")
        Try
            Listing.Export(FileName)
            Dim Records As List(Of Record) = ReadRecords(File.ReadAllBytes(FileName))

            Assert.Equal(&H9, Records.First.Type)
            Assert.Equal(&HA, Records.Last.Type)
            ' Each format record holds its length in byte 0 and the text after it; the list keeps
            ' file order, so a cell's format index picks from it.
            Dim Formats As List(Of String) = Records.Where(Function(r) r.Type = &H1E).Select(Function(r) System.Text.Encoding.Default.GetString(r.Data, 1, r.Data(0))).ToList

            ' Headers on row 4, the checks on rows 5 and 6.
            Assert.Equal("RESIDENT ID", Text(CellAt(Records, 4, 2)))
            ' A number cell holds its value as a double from byte 7.
            Assert.Equal(1001.0, BitConverter.ToDouble(CellAt(Records, 5, 1).Data, 7))
            Dim ResidentID As Record = CellAt(Records, 5, 2)
            Assert.Equal("A100", Text(ResidentID))
            ' The low three bits of byte 6 hold the alignment.
            Assert.Equal(CInt(Alignment.Right), ResidentID.Data(6) And &H7)
            Dim Amount As Record = CellAt(Records, 6, 8)
            Assert.Equal(15.5, BitConverter.ToDouble(Amount.Data, 7))
            ' The low six bits of byte 5 index the format list.
            Assert.Equal("$#,##0.00", Formats(Amount.Data(5) And &H3F))
            Assert.Equal("VOID", Text(CellAt(Records, 6, 9)))

            ' Two empty rows, then the count and the sum of the amounts.
            Assert.Equal("Number of Checks: 2", Text(CellAt(Records, 10, 3)))
            ' 25.00 + 15.50 = 40.50: the voided check counts in the total too.
            Assert.Equal(40.5, BitConverter.ToDouble(CellAt(Records, 10, 8).Data, 7))
        Finally
            File.Delete(FileName)
        End Try
    End Sub

    <Fact>
    Public Sub TwoNewRefundRetriesOfOneListGetKeysOfTheirOwn()
        Dim Retries As New PhoneTimeRefundRetriesList
        Dim First As PhoneTimeRefundRetries = Retries.NewPhoneTimeRefundRetries
        Dim Second As PhoneTimeRefundRetries = Retries.NewPhoneTimeRefundRetries
        ' Each call to NewPhoneTimeRefundRetries also adds its item to the list.
        Assert.Equal(2, Retries.Count)
        Assert.NotEqual(First.PhoneTimeRefundRetriesID, Second.PhoneTimeRefundRetriesID)
    End Sub

    <Fact>
    Public Sub ABalanceTypeBuiltOnItsOwnIsAddedToTheList()
        Dim Types As New ResidentBalanceTypeList
        ' Made with New and not through the list, then added.
        Dim Savings As New ResidentBalanceType
        Savings.Name = "Savings"
        Types.Add(Savings)
        Assert.Equal("Savings", Types(0).Name)
    End Sub

    <Fact>
    Public Sub TwoNewRestrictionOverridesOfOneListGetKeysOfTheirOwn()
        Dim Links As New RestrictionOverrideList
        Dim First As RestrictionOverride = Links.NewRestrictionOverride
        Dim Second As RestrictionOverride = Links.NewRestrictionOverride
        Assert.NotEqual(First.RestrictionOverrideID, Second.RestrictionOverrideID)
        ' Removing one leaves the other with its own key.
        Links.Remove(First)
        Assert.Equal(Second.RestrictionOverrideID, Assert.Single(Links).RestrictionOverrideID)
    End Sub

    <Fact>
    Public Sub ARefundRetryBuiltOnItsOwnIsAddedToTheList()
        Dim Retries As New PhoneTimeRefundRetriesList
        Dim Retry As New PhoneTimeRefundRetries
        Retry.Amount = 250
        Retries.Add(Retry)
        Assert.Equal(250, Retries(0).Amount)
    End Sub

End Class
