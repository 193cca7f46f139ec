Public Class SettlementAchImport
    Inherits TFFileFromString

    ''' <summary>
    ''' Field positions on a line: transaction ID first, then amount.
    ''' </summary>
    Private Enum SettlementAchFormat
        TransactionID
        Amount
    End Enum
    Private Structure ImportInfo
        Dim TransactionID As Integer
        Dim Amount As Integer
    End Structure

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String

    End Function
End Class
