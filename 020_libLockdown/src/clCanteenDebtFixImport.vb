Imports CDBNETCL

Public Class clCanteenDebtFixImport
    '^ About the site's canteen debt.  The banking program, which takes a specified percentage of a resident's debt
    'each time he or she receives a deposit, has not handled the decimal points in these calculations correctly. Specifically, they
    'have not been rounded correctly.  So, to correct this, we have to go in retroactively and fix those.
    Inherits TFFileFromString

    Private _OrigDate As Date
    Private _Bills As TransactionList = New TransactionList
    Private _Residents As FinancialEntityList = New FinancialEntityList

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        'So, all we need to do for each line here is go into the Import transactions for a given resident, sum them,
        'and then if the sum is greater than the amount transferred to the site, bill a discount (crediting back the 
        'amount that is too high).  If the sum is less than the amount transferred to the site, bill the difference.
        Dim Items As String()
        'Relevant fields:
        '0 - Resident ID
        '1 - Facility Name
        '2 - The delta between the amount overbilled and the amount that should have been billed.
        Dim ResID As String
        Dim FacName As String
        Dim ErrorMarginAmt As Integer
        Dim Facility As FinancialEntity
        Dim Resident As FinancialEntity

        ' The first line holds only the conversion date. It fixes the one-day window used to
        ' search for bills.
        If LineNumber = 1 Then
            _OrigDate = CDate(Line)
        Else
            ' Data lines are separated by semicolons, not pipes.
            Items = Line.Split(";"c)
            ResID = Items(0)
            FacName = Items(1)
            ErrorMarginAmt = CInt(Items(2))
            ' A zero delta needs no correction and is skipped.
            If ErrorMarginAmt <> 0 Then
                Facility = GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, FacName.Trim)
                ' This searches the in-memory list loaded in BeforeImport, so BeforeImport must
                ' run first.
                Resident = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, ResID)

                If Resident Is Nothing OrElse Facility Is Nothing Then
                    ' A resident or facility that is not found cannot be corrected and is skipped.
                ElseIf ErrorMarginAmt < 0 Then
                    'overbilled.
                    _Bills.DBFind(True, TransactionList.DBFindEnum.ActiveBillsByPrimaryAndSecEntities, Resident.EntityID, Facility.EntityID, 0, _OrigDate, MaxDayDate(_OrigDate))
                    ' The credit goes against the first bill in the window that is strictly larger
                    ' than it. For example, with a delta of -3 and bills of 2 and 10, the 10 bill
                    ' is credited 3. If no bill is larger, nothing is credited.
                    For Each BillLine As Transaction In _Bills
                        If BillLine.WriteAmount > Math.Abs(ErrorMarginAmt) Then
                            BillLine.BillCredit(BillLine, Nothing, Math.Abs(ErrorMarginAmt), 0, _
                                            "Crediting back amount overbilled on initial data conversion due to rounding debt to the whole dollar.", 0, Date.Now, Date.Now, "", True, False)
                            Exit For
                        End If
                    Next
                Else
                    'underbilled.
                    Resident.BillInternal(Nothing, Facility, ErrorMarginAmt, "Billing remainder of amount that was not billed on initial data conversion due to rounding debt to the whole dollar.", Transaction.BillTypeEnum.SalesFees, GlobalSettings.CashDrawer.BankAccountID, 0, Date.Now, Date.Now, "", 0, 0, 0, False, 0, False, False, Nothing, 0)
                End If
            End If
        End If

    End Function
    Protected Overrides Function BeforeImport() As String
        'Just use the active residents list that already exists.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)
    End Function
End Class
