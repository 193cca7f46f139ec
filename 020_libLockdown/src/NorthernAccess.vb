' Turns each whitespace-aligned balance report line into a new resident with opening and savings
' balances. ProcessImportLine splits the line on runs of two or more whitespace characters and
' filters by the ID field. It hands the pieces to ParseNorthAccessLine, which reads the ID and
' name from the front and the amounts from the end. Amounts become whole hundredths by dropping
' the decimal point. The public DebtFund field, assigned by the caller, receives the debt from any
' negative drawing balance.
Imports System.Text.RegularExpressions

Public Class NorthernAccess
    Inherits TFFileFromString

    Public Residents As FinancialEntityList
    Public DebtFund As FinancialEntity

    ''' <summary>
    ''' Only InmateID and Name are used as indexes, each plus one. Amounts are read by position from
    ''' the end of the split array.
    ''' </summary>
    Enum ImportFields
        InmateID = 0
        Name = 1
        DrawingBalance = 4
        Checking = 3
        Voluntary = 2
        Mandatory = 1
    End Enum
    ''' <summary>
    ''' Amounts are held as text with the decimal point removed, so 12.34 is kept as 1234.
    ''' </summary>
    Structure ImportLine
        Dim InmateID As String
        Dim FirstName As String
        Dim LastName As String
        Dim DrawBalance As String
        Dim Voluntary As String
        Dim Mandatory As String
    End Structure

    Sub New()
        Residents = New FinancialEntityList

    End Sub

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim Result As String = ""
        Dim sResidentFields() As String

        ' Single spaces survive inside a field, so SMITH, JOHN stays one element.
        sResidentFields = Regex.Split(Line, "\s{2,}")

        If sResidentFields.Length > 2 Then


            If IsNumeric(sResidentFields(ImportFields.InmateID + 1)) Then
                ' A numeric ID is skipped only when it is exactly three characters starting with
                ' 8. For example, 812 is skipped, while 8123 and 712 are imported.
                If sResidentFields(ImportFields.InmateID + 1).Trim.Substring(0, 1) <> "8" OrElse sResidentFields(ImportFields.InmateID + 1).Trim.Length <> 3 Then
                    Dim CurrentImportedBalances As ImportLine, CurrentResident As FinancialEntity
                    Dim NewBalance As Long
                    CurrentImportedBalances = ParseNorthAccessLine(sResidentFields, LineNumber)

                    ' There is no lookup by ID, so each accepted line opens a new resident.
                    CurrentResident = Residents.NewEntity
                    CurrentResident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                    CurrentResident.FirstName = CurrentImportedBalances.FirstName
                    CurrentResident.LastName = CurrentImportedBalances.LastName
                    CurrentResident.ResidentIDString = CurrentImportedBalances.InmateID
                    CurrentResident.BookingID = CurrentImportedBalances.InmateID


                    ' Only a positive drawing balance opens the account; a negative one is billed
                    ' below.
                    If CLng(CurrentImportedBalances.DrawBalance) > 0 Then
                        NewBalance = CurrentImportedBalances.DrawBalance
                    Else
                        NewBalance = 0
                    End If

                    CurrentResident.OpenEntity(GlobalSettings.Database, NewBalance, Transaction.AddTypeEnum.Import, "Balance Imported", GlobalSettings.UserOptions.AdmitKitEnabled, , , , , , GlobalSettings.UserOptions.SecondAdmitKitEnabled)

                    ' Savings are receipted as one sum into the savings drawer and then split.
                    ' Mandatory 1000 and Voluntary 250 give a 1250 receipt, followed by a 1000
                    ' transfer and a 250 transfer to SavingsSecondary.
                    NewBalance = CLng(CurrentImportedBalances.Mandatory) + CLng(CurrentImportedBalances.Voluntary)



                    If NewBalance > 0 Then
                        CurrentResident.CashReceipt(GlobalSettings.Database, Nothing, NewBalance, "Imported Savings Balance", Transaction.AddTypeEnum.Import, , , , , , True, , , GlobalSettings.SavingsCashDrawer.CashDrawerID)
                    End If

                    If CLng(CurrentImportedBalances.Mandatory) > 0 Then
                        CurrentResident.TransferToSavings(GlobalSettings.Database, Nothing, CurrentImportedBalances.Mandatory, "Imported Mandatory Savings", True, DateNow, DateNow, "", 0, 0, GlobalSettings.SavingsCashDrawer.BankAccountID, False)
                        CurrentImportedBalances.Mandatory = 0
                    End If
                    If CLng(CurrentImportedBalances.Voluntary) > 0 Then
                        CurrentResident.TransferToSavings(GlobalSettings.Database, Nothing, CurrentImportedBalances.Voluntary, "Imported Voluntary Savings", True, DateNow, DateNow, "", 0, 0, GlobalSettings.SavingsCashDrawer.BankAccountID, False, ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary)
                        CurrentImportedBalances.Voluntary = 0
                    End If

                    If CLng(CurrentImportedBalances.DrawBalance) < 0 Then
                        ' A drawing balance of -1500 bills 1500 to DebtFund.
                        CurrentResident.BillInternal(, Me.DebtFund, Math.Abs(CLng(CurrentImportedBalances.DrawBalance)), "Imported Debt")
                    End If
                End If
            End If
        End If


        Return ""
    End Function

    ''' <summary>
    ''' The name element must contain a comma, since the last name is cut before it, and the first
    ''' name is the trimmed text after it. DrawBalance is the fourth element from the end, Voluntary
    ''' the second from the end and Mandatory the last.
    ''' </summary>
    Public Function ParseNorthAccessLine(sFields() As String, LineNumber As Integer) As ImportLine
        Dim Result As ImportLine = New ImportLine

        Result.InmateID = sFields(ImportFields.InmateID + 1)

        Result.LastName = sFields(ImportFields.Name + 1).Substring(0, sFields(ImportFields.Name + 1).IndexOf(","))
        If sFields(ImportFields.Name).IndexOf(",") + 1 < sFields(ImportFields.Name).Length Then
            Result.FirstName = sFields(ImportFields.Name + 1).Substring(sFields(ImportFields.Name + 1).IndexOf(",") + 1, sFields(ImportFields.Name + 1).Length - sFields(ImportFields.Name + 1).IndexOf(",") - 1).Trim
        Else
            Result.FirstName = ""
        End If
        Result.Voluntary = sFields(sFields.Length - 2).Replace(".", "")
        Result.Mandatory = sFields(sFields.Length - 1).Replace(".", "")

        Result.DrawBalance = sFields(sFields.Length - 4).Replace(".", "")

        Return Result
    End Function

End Class
