''' <summary>
''' Backs up and restores the products' average costs. ExportAvgCost writes AverageCostBackup.txt
''' in the site folder, one line per product of the form OrderCode;AverageCost (cents); Import reads
''' such a file from FileName and puts each average cost back on the product with that order code.
''' Lines whose order code matches no product are counted in the returned text.
''' </summary>
Public Class clAvgCostExport
    Inherits TFFileFromString

    Private _Products As ProductList
    Private _Missing As Integer

    Public Sub ExportAvgCost()
        Dim Products As New ProductList
        Products.DBFind(True, ProductList.DBFindEnum.All, 0)
        For Each Row As DataRow In Products.BaseDataset.Tables(0).Rows
            AddExportField(DBToString(Row("OrderCode")))
            AddExportField(DBToString(Row("AverageCost")))
            AddNewLine(False)
        Next
        FileName = IO.Path.Combine(GlobalSettings.StationConfig.SiteFolder, "AverageCostBackup.txt")
        ExportFile()
    End Sub

    Protected Overrides Function BeforeImport() As String
        _Products = New ProductList
        _Products.DBFind(True, ProductList.DBFindEnum.All, 0)
        _Missing = 0
        Return ""
    End Function

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim Fields() As String = Line.Split(";"c)
        If Fields.Length < 2 OrElse Not IsNumeric(Fields(0)) OrElse Not IsNumeric(Fields(1)) Then Return ""
        Dim Found() As DataRow = _Products.BaseDataset.Tables(0).Select("OrderCode = " & CInt(Fields(0)))
        If Found.Length = 0 Then
            _Missing += 1
        Else
            For Each Row As DataRow In Found
                Row("AverageCost") = CInt(Fields(1))
            Next
        End If
        Return ""
    End Function

    Protected Overrides Function AfterImport() As String
        _Products.DBUpdate()
        If _Missing > 0 Then Return _Missing & " average costs name an order code no product has." & vbCrLf
        Return ""
    End Function
End Class
