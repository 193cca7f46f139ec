''' <summary>
''' Loads a CSV file and, for each grid row whose key cell matches a CSV row's key column (compared
''' as strings), copies every other CSV field into the cell of the same key and paints it yellow.
''' </summary>
Public Class GridImporter
    Public Shared Sub Import(ByVal FileName As String, ByVal Grid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal RowKey As String)
        Dim myImporter As New libLockdown.CsvImporter
        myImporter.Import(FileName)
        For Each Row As Infragistics.Win.UltraWinGrid.UltraGridRow In Grid.Rows
            For Each CSVRow As Hashtable In myImporter.Rows
                ' Every CSV row is checked against every grid row, so when several CSV rows share
                ' a key, the last one's values are the ones left in the cells.
                If CStr(CSVRow(RowKey)) = CStr(Row.Cells(RowKey).Value) Then
                    For Each Column As String In myImporter.Fields
                        If Column <> RowKey Then
                            SetGridImportValue(Row, Column, CStr(CSVRow(Column)))
                        End If
                    Next Column
                End If
            Next CSVRow
        Next Row
    End Sub

    Private Shared Sub SetGridImportValue(ByVal GridRow As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal Key As String, ByVal Value As String)
        GridRow.Cells(Key).Value = Value
        GridRow.Cells(Key).Appearance.BackColor = Color.Yellow
    End Sub
End Class
