''' <summary>
''' The GTL (DRABEVO) deposit interface. Export writes the active residents to FileName, one line
''' each of resident ID, last, first and middle name, birthday and location, separated by
''' Delimiter. Import reads the vendor's deposit lines (resident ID, amount in dollars, the vendor's
''' reference and the depositor, separated by Delimiter or commas) and posts each as a deposit to
''' the resident; a reference already on record is skipped, so a file can be read twice.
''' </summary>
Public Class GTLIO
    Inherits TFFileFromString

    Private Enum DepositFields
        ResidentID
        Amount
        Reference
        Depositor
    End Enum

    Public Sub Export()
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        For Each Resident As FinancialEntity In Residents
            AddExportField(Resident.ResidentIDString)
            AddExportField(Resident.LastName)
            AddExportField(Resident.FirstName)
            AddExportField(Resident.MiddleName)
            AddExportField(Resident.Birthday.ToString("MM/dd/yyyy"))
            AddExportField(Resident.Location1)
            AddNewLine(False)
        Next
        ExportFile()
    End Sub

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        If Line.Trim.Length = 0 Then Return ""
        Dim Fields() As String = Line.Split(If(Line.Contains(Delimiter), Delimiter, ",").ToCharArray)
        If Fields.Length <= DepositFields.Reference Then Throw New Exception("Line " & LineNumber & " has too few fields.")
        Dim ResidentID As String = Fields(DepositFields.ResidentID).Trim(""""c, " "c)
        Dim AmountText As String = Fields(DepositFields.Amount).Trim(""""c, " "c)
        ' A header line carries no amount and is skipped.
        If Not IsNumeric(AmountText) Then Return ""
        Dim Amount As Long = CLng(CDec(AmountText) * 100)
        Dim Reference As String = Fields(DepositFields.Reference).Trim(""""c, " "c)
        Dim Depositor As String = If(Fields.Length > DepositFields.Depositor, Fields(DepositFields.Depositor).Trim(""""c, " "c), "")

        Dim Done As New TransactionList
        Done.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, Reference)
        If Done.Count > 0 Then Return ""

        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ResidentID)
        If Residents.Count = 0 Then Throw New Exception("Line " & LineNumber & ": resident " & ResidentID & " not found.")
        Residents(0).CashReceipt(GlobalSettings.Database, Nothing, Amount, "GTL deposit" & If(Depositor.Length > 0, " from " & Depositor, ""), Transaction.AddTypeEnum.Deposit, DateNow, DateNow, Reference)
        Return ""
    End Function
End Class
