''' <summary>
''' The credit card agreement of a phone-system card deposit (sent when the PrintBondCCAgree option
''' is on or the deposit is over $100): one delimited line with the resident, the deposit and its
''' gift card number, written to the shared folder, or handed to the pending exports where the
''' station has no shared folder.
''' </summary>
Public Class clCreditCardAgreeIO
    Inherits TFFileFromString

    Public Sub ExportAgreement(ByVal Resident As FinancialEntity, ByVal Deposit As Transaction, ByVal GCNumber As Integer)
        Dim AgreementFile As String = "CreditCardAgreement_" & GCNumber.ToString & ".txt"
        FileName = System.IO.Path.Combine(GlobalSettings.StationConfig.SharedFolder, AgreementFile)
        SharedDocumentFileName = System.IO.Path.Combine("[SharedFolder]", AgreementFile)

        _FileContents.Length = 0
        AddExportField(Resident.ResidentIDString)
        AddExportField(Resident.Name)
        AddExportField(Deposit.TransactionID.ToString)
        AddExportField(Deposit.DateWritten.ToString("MM/dd/yyyy HH:mm:ss"))
        AddExportField(MoneyFormatShort(Deposit.WriteAmount))
        AddExportField(GCNumber.ToString)
        AddExportField(Deposit.CommentOrig)
        AddNewLine()

        ExportFileIfAllowSharedFolders()
    End Sub

End Class
