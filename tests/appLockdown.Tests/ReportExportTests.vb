Imports NPOI.HSSF.UserModel

''' <summary>
''' A report of the program run with data made here and exported through the program's own path:
''' the PPS collection spreadsheet (modReports.RunPPSCollection runs rptPPSCollection and writes its
''' pages with the report engine's XLS export).
''' </summary>
<Collection("Program")>
Public Class ReportExportTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub PPSCollectionSpreadsheetListsTheResidentsAndAmounts()
        Dim Residents As New ArrayList From {OpenSite.OpenEntity("Quincy", FinancialEntity.EntityGroupEnum.Resident, 0),
                                             OpenSite.OpenEntity("Rosalind", FinancialEntity.EntityGroupEnum.Resident, 0)}
        Dim FileName As String = Path.Combine(Path.GetTempPath(), "pps-" & Guid.NewGuid().ToString("N") & ".xls")
        Try
            ' modReports is a Friend module of the program, reached as its screens reach it.
            GetType(Form1).Assembly.GetType("appLockdown.modReports").GetMethod("RunPPSCollection").Invoke(Nothing, {FileName, Residents, New ArrayList From {1234L, 56789L}, New ArrayList From {1, -1}})

            Dim Cells As New List(Of String)
            Using Stream As FileStream = File.OpenRead(FileName)
                Dim Sheet = New HSSFWorkbook(Stream).GetSheetAt(0)
                For r As Integer = Sheet.FirstRowNum To Sheet.LastRowNum
                    If Sheet.GetRow(r) Is Nothing Then Continue For
                    Cells.AddRange(Sheet.GetRow(r).Cells.Select(Function(c) c.ToString()))
                Next
            End Using
            Dim Text As String = String.Join(" ", Cells)
            Assert.Contains("Quincy", Text)
            Assert.Contains("Rosalind", Text)
            Assert.Contains("12.34", Text)
            Assert.Contains("567.89", Text)
        Finally
            File.Delete(FileName)
        End Try
    End Sub

End Class
