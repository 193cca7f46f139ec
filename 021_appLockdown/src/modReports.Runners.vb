Imports libLockdown

Partial Module modReports

    ''' <summary>
    ''' The PIN printout of one resident, in the layout the site prints on: the Calbemex layouts when
    ''' the Calbemex debit interface is on, the thermal layouts when receipts print on the 80 mm
    ''' thermal printer (then to the receipt printer).
    ''' </summary>
    Public Sub ChooseAndRunPinReport(ByVal Destination As ViewPrintEnum, ByVal Resident As FinancialEntity)
        Dim Report As Object = NewPinReport()
        Report.Resident = Resident
        ShowPinReport(Destination, Report)
    End Sub

    ''' <summary>The PIN printouts of every resident in the list, in the site's layout.</summary>
    Public Sub ChooseAndRunPinReport(ByVal Destination As ViewPrintEnum, ByVal Residents As FinancialEntityList)
        Dim Report As Object = NewPinReport()
        Report.FullList = True
        Report.Residents = Residents
        ShowPinReport(Destination, Report)
    End Sub

    Private Function PinReportIsThermal() As Boolean
        Return GlobalSettings.UserOptions.ReceiptPrintFormat = libLockdown.UserOptions.ReceiptPrintEnum.Thermal80MM
    End Function

    Private Function NewPinReport() As Object
        If GlobalSettings.UserOptions.CalbemexDebitInterfaceEnabled Then
            If PinReportIsThermal() Then Return New rptPinPrintoutCalbemexThermal
            Return New rptPinPrintoutCalbemex
        End If
        If PinReportIsThermal() Then Return New rptPinPrintoutThermal
        Return New rptPinPrintout
    End Function

    Private Sub ShowPinReport(ByVal Destination As ViewPrintEnum, ByVal Report As Object)
        ShowReport(Destination, CType(Report, GrapeCity.ActiveReports.SectionReport), If(PinReportIsThermal(), GlobalSettings.UserOptions.ReceiptPrinterName, ""), 1)
    End Sub

    ''' <summary>
    ''' The Wisconsin CR-203 bond form of one bond: the bond, its resident with the resident's primary
    ''' contact (the defendant's address), and the bond agency (the bond's secondary entity).
    ''' </summary>
    Public Sub WisconsonBondingCR203(ByVal Destination As ViewPrintEnum, ByVal BondTransactionID As Long)
        Dim Bonds As New TransactionList
        Bonds.DBFind(True, TransactionList.DBFindEnum.TransactionByID, BondTransactionID)
        If Bonds.Count = 0 Then Exit Sub
        Dim Entities As New FinancialEntityList
        Dim Report As New rptWisconsinBondingCR203
        Entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Bonds(0).PrimaryEntityID)
        If Entities.Count > 0 Then Report.Resident = Entities(0)
        Entities = New FinancialEntityList
        Entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Bonds(0).SecEntityID)
        If Entities.Count = 0 Then
            MsgBox("The bond agency of bond " & BondTransactionID & " was not found.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Report.Agency = Entities(0)
        Dim Contacts As New ContactList
        Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Bonds(0).PrimaryEntityID, Contact.ContactType.Primary)
        Report.Contact = If(Contacts.Count > 0, Contacts(0), New Contact)
        Report.BondTransactions = Bonds
        Report.Title = "CR-203"
        Report.SubTitle = "Bond " & BondTransactionID
        ShowReport(Destination, Report, "", 1)
    End Sub

    ''' <summary>
    ''' The debit card releases posted in the period, voids and work-release card loads left out,
    ''' whose card number (when it is numeric) lies in CardFrom to CardTo; a 0 bound is open.
    ''' </summary>
    Public Sub DebitCardReleaseReport(ByVal Destination As ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal CardFrom As Long, ByVal CardTo As Long)
        RunDebitReleases(Destination, DebitReleaseList.DBFindEnum.ByDatePostedNoVoidsNoWR, 0, StartDate, EndDate, CardFrom, CardTo, "Debit Card Releases", False)
    End Sub

    ''' <summary>One resident's debit card releases posted in the period.</summary>
    Public Sub DebitCardReleaseReport(ByVal Destination As ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Resident As FinancialEntity)
        RunDebitReleases(Destination, DebitReleaseList.DBFindEnum.ByDatePostedAndEntityID, Resident.EntityID, StartDate, EndDate, 0, 0, "Debit Card Releases - " & Resident.DisplayNameID, False)
    End Sub

    ''' <summary>The voided debit card releases posted in the period, in the card number range.</summary>
    Public Sub VoidedDebitCardReport(ByVal Destination As ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal CardFrom As Long, ByVal CardTo As Long)
        RunDebitReleases(Destination, DebitReleaseList.DBFindEnum.VoidedByDatePostedNoWR, 0, StartDate, EndDate, CardFrom, CardTo, "Voided Debit Card Releases", True)
    End Sub

    ''' <summary>The work-release debit card loads posted in the period, in the card number range.</summary>
    Public Sub WorkReleaseDebitCardLoadReport(ByVal Destination As ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal CardFrom As Long, ByVal CardTo As Long)
        RunDebitReleases(Destination, DebitReleaseList.DBFindEnum.WRDebitCardLoads, 0, StartDate, EndDate, CardFrom, CardTo, "Work Release Debit Card Loads", False)
    End Sub

    ''' <summary>The work-release debit card unloads posted in the period, in the card number range.</summary>
    Public Sub WorkReleaseDebitCardUnloadReport(ByVal Destination As ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal CardFrom As Long, ByVal CardTo As Long)
        RunDebitReleases(Destination, DebitReleaseList.DBFindEnum.WRDebitCardUnloads, 0, StartDate, EndDate, CardFrom, CardTo, "Work Release Debit Card Unloads", False)
    End Sub

    Private Sub RunDebitReleases(ByVal Destination As ViewPrintEnum, ByVal Find As DebitReleaseList.DBFindEnum, ByVal Value As Object, ByVal StartDate As Date, ByVal EndDate As Date, ByVal CardFrom As Long, ByVal CardTo As Long, ByVal Title As String, ByVal ShowVoids As Boolean)
        Dim Found As New DebitReleaseList
        Found.DBFind(True, Find, Value, StartDate, EndDate)
        Dim Releases As New DebitReleaseList
        For Each Release As DebitRelease In Found
            Dim Card As Long
            If (CardFrom > 0 OrElse CardTo > 0) AndAlso Long.TryParse(Release.CardNumber, Card) Then
                If CardFrom > 0 AndAlso Card < CardFrom Then Continue For
                If CardTo > 0 AndAlso Card > CardTo Then Continue For
            End If
            Releases.DBFind(False, DebitReleaseList.DBFindEnum.ByID, Release.DebitReleaseID)
        Next
        Dim Report As New rptDebitCardReleases
        Report._ShowVoids = ShowVoids
        If ShowVoids Then
            Report._VoidList = Releases
            Report._ReleaseList = New DebitReleaseList
        End If
        Report.DebitReleaseTransactions = Releases
        Report.Title = Title
        Report.SubTitle = StartDate.ToShortDateString & " to " & EndDate.ToShortDateString
        ShowReport(Destination, Report, "", 1)
    End Sub
End Module
