''' <summary>
''' Builds a lookup table from the semicolon-separated "ReconcileImport.txt" in the user's
''' reconciliation import folder. ImportReconcile sets the file name first, runs the base-class
''' Import (whose line handler is ProcessImportLine), then returns the shared table.
''' </summary>
Public Class clImportReconcile
    Inherits TFFileFromString
#Region "ImportParams"

#End Region

    Dim _Transactions As New TransactionList
    Dim _Transaction As Transaction

    Dim _ImportHash As New Hashtable

    Public Function ImportReconcile() As Hashtable
        BeforeImport()
        Import()

        ImportReconcile = _ImportHash

    End Function

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String

        ' The limit of 3 keeps any further semicolons inside the third field.
        Dim LineArray() As String = Line.Split(New Char() {";"c}, 3)

        'Why did I put the text last instead of the value?????  
        If LineArray(0) <> 0 Then
            ' Add throws if the same nonzero first field appears twice.
            _ImportHash.Add(LineArray(0), LineArray(2))
        ElseIf LineArray(1) <> "" Then
            ' The last line with a given second field wins, while the concatenated key counts
            ' repeats, e.g. "A" and "10" give key "A10" counting 1, then 2.
            _ImportHash(LineArray(1)) = LineArray(2)
            If _ImportHash(LineArray(1) & LineArray(2)) Is Nothing Then
                _ImportHash.Add(LineArray(1) & LineArray(2), 1)
            Else
                _ImportHash(LineArray(1) & LineArray(2)) = _ImportHash(LineArray(1) & LineArray(2)) + 1
            End If
        End If

    End Function

    Private Sub BeforeImport()

        FileName = System.IO.Path.Combine(GlobalSettings.UserOptions.ReconciliationIMportPath, "ReconcileImport.txt")

    End Sub

    Private Enum ImportFormat
        CheckNo
        WriteDate
        [Amount]

    End Enum
End Class
