''' <summary>
''' The item tax rates file that comes with the cashless product file
''' (TaxJurisdictions_ItemTaxRates.txt): one quoted, comma-separated line per item, order code then
''' tax rate in percent ("A1","7.25"), in the product file's form. Each known product gets the rate;
''' a header or an unknown order code is skipped.
''' </summary>
Public Class CashlessTaxImport
    Inherits TFFileFromString

    Private _Products As ProductList

    Protected Overrides Function BeforeImport() As String
        _Products = New ProductList
        _Products.DBFind(True, ProductList.DBFindEnum.AllProducts)
        Return ""
    End Function

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim Fields() As String = Line.Replace(""",""", "|").Replace("""", "").Split("|"c)
        If Fields.Length < 2 OrElse Not IsNumeric(Fields(1)) Then Return ""
        Dim P As Product = _Products.Find(ProductList.FindEnum.ByOrderCode, Fields(0).Trim)
        If P Is Nothing Then Return ""
        P.TaxRatePercent = CDbl(Fields(1)) / 100
        P.DBUpdate()
        Return ""
    End Function

End Class
