' Imports semicolon-delimited resident records that may each carry a bill, creating or updating
' the resident and recording each bill only once. ProcessImportLine parses a line with
' ParseSmartResidentLine and throws if its billing transaction ID is already stored under the
' OSSIWithBilling interface code. It then finds or creates the resident by ID, copies the fields,
' and opens or reopens them. Next it bills the configured site fund and saves an
' InterfaceTransactionDetail linking the external billing ID to the new transaction.
' RemoveOtherBookingIDs then clears the same booking ID from every other resident, and AfterImport
' raises ImportComplete.
Option Strict On


Public Class SunGardOSSIWithBillingZalnoria
    Inherits TFFileFromString

    Private _Residents As New FinancialEntityList
    Private _Line As ImportLine

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim Fields() As String
        Dim BondNum As String = ""
        Dim AdmitCents As Integer = 0

        Dim Resident As FinancialEntity

        Dim Bonds As InterfaceTransactionDetailList

        Bonds = New InterfaceTransactionDetailList

        Dim Import As ImportLine = ParseSmartResidentLine(Line, LineNumber)

        ' The duplicate check runs before any resident change, so a repeated billing line throws
        ' without touching the resident. The detail saved further down is what this lookup finds
        ' on a later run.
        If Import.BillingTransID > 0 Then
            'check billing transaction ID dupes
            Bonds.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceTransactionID, Import.BillingTransID)
            Bonds.ActivateFilter("InterfaceCode = " & InterfaceTransactionDetail.InterfaceCodes.OSSIWithBilling, "", DataViewRowState.CurrentRows)

            If Bonds.Count > 0 Then
                'transId already exists
                Throw New Exception("The Lockdown interface has encountered a duplicate billing transaction.")
            End If

        End If

        Dim iBookingID As String
        ' An empty booking ID is stored as "0", the same value RemoveOtherBookingIDs gives
        ' residents that lose a booking.
        If Import.InternalBookingID.Length = 0 Then
            iBookingID = CStr(0)
        Else
            iBookingID = Import.InternalBookingID.Trim
        End If

        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, Import.InmateID.Trim)
        If _Residents.Count < 1 Then
            'new resident
            Resident = _Residents.NewEntity
        Else
            Resident = _Residents.Item(0)
        End If
        Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        Resident.FirstName = Import.FirstName.Trim
        Resident.LastName = Import.LastName.Trim
        Resident.MiddleName = Import.MiddleName.Trim
        Resident.SurName = Import.Suffix.Trim

        ' Any value other than "F" or "f", including blank, is stored as male.
        If String.Compare(Import.Sex.Trim, "F", True) = 0 Then
            Resident.Gender = "F"
        Else
            Resident.Gender = "M"
        End If
        If Import.Race.Trim.Length > 0 Then
            ' CType converts the race text to the enum as a number, so non-numeric race text
            ' throws here.
            Resident.EthnicCode = CType(Import.Race, FinancialEntity.EthnicGroupEnum)
        Else
            Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
        End If

        Resident.PrivilegeLevel = Import.PrivilegeLevel
        Resident.Location1 = Import.Location1.Trim
        Resident.Location2 = Import.Location2.Trim
        Resident.Location3 = Import.Location3.Trim
        Resident.Location4 = Import.Location4.Trim
        Resident.ResidentIDString = Import.InmateID.Trim
        Resident.BookingID = iBookingID

        If IsDate(Import.BookinDate) = True Then
            Resident.BookInDate = CDate(Import.BookinDate)
        End If
        If IsDate(Import.DateofBirth) = True Then
            Resident.Birthday = CDate(Import.DateofBirth)
        End If

        ' New residents open with a zero admit amount. Admit kit flags come from user options for
        ' both new and reopened residents.
        If Resident.IsNew Then
            Resident.OpenEntity(GlobalSettings.Database, AdmitCents, Transaction.AddTypeEnum.Import, "IMPORTED", GlobalSettings.UserOptions.AdmitKitEnabled(""), Date.Now, Date.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
        Else
            Resident.DBUpdate(Nothing)

            ' Field changes are saved first, then an inactive resident is reopened with the same
            ' admit kit options a new one gets.
            If Resident.IsActive = False Then
                'need to reopen this resident
                Resident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled(""), GlobalSettings.UserOptions.SecondAdmitKitEnabled(""), False)
            End If
        End If

        ' Both the ID and the amount must be positive. A line with an ID but no amount is not
        ' billed and leaves no detail record, so the same ID is accepted again later.
        If Import.BillingTransID > 0 And Import.BillAmount > 0 Then
            Dim SiteFund As FinancialEntity
            SiteFund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.OSSIWithBillingFund(""))
            Dim BillingTrans As InterfaceTransactionDetail

            BillingTrans = Bonds.NewInterfaceTransactionDetail
            ' The amount is passed in cents (12.34 becomes 1234), and the returned transaction ID
            ' ties the detail record to this bill.
            BillingTrans.TransactionID = CInt(Resident.BillInternal(Nothing, SiteFund, CLng(Import.BillAmount * 100), "Billing ID#" & Import.BillingTransID, Transaction.BillTypeEnum.SalesFees, 0, Nothing, DateNow, DateNow, "", 0, 0, Nothing, True, 0, False, True, Nothing, 0))
            BillingTrans.InterfaceTransactionID = CStr(Import.BillingTransID)
            BillingTrans.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.OSSIWithBilling

            ' Saving this detail is what makes the duplicate check at the top of ProcessImportLine
            ' reject the same billing ID afterwards.
            BillingTrans.DBNew(Nothing)
        End If

        RemoveOtherBookingIDs(Resident)
    End Function
    Private Sub RemoveOtherBookingIDs(ByVal Resident As FinancialEntity)
        ' Gives a booking ID a single owner: every other resident holding it is reset to "0" and
        ' saved. When the current resident's booking ID is itself "0", every other resident with
        ' "0" is matched and saved again with the same value.
        Dim Residents As New FinancialEntityList

        Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, Resident.BookingID)

        For Each EntityInstance As FinancialEntity In Residents
            If EntityInstance.ResidentIDString <> Resident.ResidentIDString Then
                EntityInstance.BookingID = CStr(0)
                EntityInstance.DBUpdate(Nothing)
            End If
        Next
    End Sub
    Protected Overrides Function BeforeImport() As String

    End Function

    Protected Overrides Function AfterImport() As String
        ' Place import complete event here. 
        RaiseEvent ImportComplete()
    End Function
    Public Event ImportComplete()

    Private Structure ImportLine
        Dim InternalBookingID As String
        Dim InmateID As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim LastName As String
        Dim Suffix As String
        Dim Race As String
        Dim Sex As String
        Dim DateofBirth As String
        Dim BookinDate As String
        Dim Location1 As String
        Dim Location2 As String
        Dim Location3 As String
        Dim Location4 As String
        Dim PrivilegeLevel As Integer
        Dim BillingTransID As Integer
        Dim BillDate As Date
        Dim BillAmount As Double
    End Structure

    Private Function ParseSmartResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim Fields() As String
        ' Fields 0 to 14 must all be present or indexing throws. Fields 15 to 17 (billing ID, bill
        ' date, bill amount) are optional and read only when the line is long enough.
        Fields = Line.Split(New Char() {";"c})
        Dim ImportLine As ImportLine

        ImportLine.InternalBookingID = Fields(0)
        ' Leading zeros are stripped, so "000123" becomes "123" and padded IDs match unpadded
        ' ones; an all-zero ID becomes empty.
        ImportLine.InmateID = Fields(1).TrimStart(New Char() {"0"c})
        ImportLine.LastName = Fields(4)
        ImportLine.FirstName = Fields(2)
        ImportLine.MiddleName = Fields(3)
        ImportLine.Suffix = Fields(5)
        ImportLine.Race = Fields(6)
        ImportLine.Sex = Fields(7)
        ' An unparsable date leaves the field Nothing, which the IsDate checks in
        ' ProcessImportLine skip, so the resident keeps the stored date.
        If IsDate(Fields(8)) Then ImportLine.DateofBirth = Fields(8)
        If IsDate(Fields(9)) Then ImportLine.BookinDate = Fields(9)
        ImportLine.Location1 = Fields(10)
        ImportLine.Location2 = Fields(11)
        ImportLine.Location3 = Fields(12)
        ImportLine.Location4 = Fields(13)
        ' A blank privilege level defaults to 5; non-numeric text throws.
        If Fields(14).Length = 0 Then
            ImportLine.PrivilegeLevel = 5
        Else
            If IsNumeric(Fields(14)) Then
                ImportLine.PrivilegeLevel = CInt(Fields(14))
            Else
                Throw New Exception("Privilege Level must be numeric")
            End If
        End If
        If Fields.Length > 15 Then
            ' A non-numeric billing ID stays 0, which ProcessImportLine treats as no bill.
            If IsNumeric(Fields(15)) Then ImportLine.BillingTransID = CInt(Fields(15))

        End If
        If Fields.Length > 16 Then
            If IsDate(Fields(16)) Then ImportLine.BillDate = CDate(Fields(16))
        End If

        If Fields.Length > 17 Then
            If IsNumeric(Fields(17)) Then ImportLine.BillAmount = CDbl(Fields(17))
        End If

        Return ImportLine
    End Function

    ''' <summary>
    ''' Values equal the semicolon field indices that ParseSmartResidentLine reads.
    ''' </summary>
    Public Enum LockdownGenericFormat As Integer
        InternalBookingID
        InmateID
        FirstName
        MiddleName
        LastName
        Suffix
        Race
        Sex
        DateofBirth
        BookinDate
        Location1
        Location2
        Location3
        Location4
        PrivilegeLevel
        BillingTransID
        BillDate
        BillAmount
    End Enum

End Class
