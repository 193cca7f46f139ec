' Prints one detail row per resident from lists the caller sets before the report runs: Residents,
' Amounts and DebtNumbers are read in parallel by the same index. When the report starts, it
' builds one ID list from the residents and loads two contact lists with it. Each FetchData call
' advances the shared _iIndex and ends the data once it passes the last resident. Detail_Format
' then fills the labels from the entries at that index and looks up each resident's contacts by
' entity ID.
Imports System.ComponentModel
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports libLockdown

Partial Public Class rptPPSCollection
    Private _Transactions As New libLockdown.TransactionList
    Private _Fund As libLockdown.FinancialEntity
    Private _Residents As ArrayList
    Private _DebtNumbers As ArrayList
    Private _Amounts As ArrayList
    Private _Contacts As New libLockdown.ContactList
    Private _EmployerContacts As New libLockdown.ContactList
    ''' <summary>
    ''' Starts at -1 so that the first FetchData call moves it to 0, the first resident, before the
    ''' first Detail_Format runs.
    ''' </summary>
    Private _iIndex As Long = -1

    Public Property Fund() As libLockdown.FinancialEntity
        Get
            Return _Fund
        End Get
        Set(ByVal Value As libLockdown.FinancialEntity)
            _Fund = Value
        End Set
    End Property
    Public Property Residents() As ArrayList
        Get
            Return _Residents
        End Get
        Set(ByVal Value As ArrayList)
            _Residents = Value
        End Set
    End Property
    Public Property DebtNumbers() As ArrayList
        Get
            Return _DebtNumbers
        End Get
        Set(ByVal Value As ArrayList)
            _DebtNumbers = Value
        End Set
    End Property
    Public Property Amounts() As ArrayList
        Get
            Return _Amounts
        End Get
        Set(ByVal Value As ArrayList)
            _Amounts = Value
        End Set
    End Property
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim sIDs As String
        Dim Holder As FinancialEntity

        ' Keeps each resident's detail section together on one page.
        Detail.KeepTogether = True

        ' Seeding the list with -1 keeps it from ever being empty; for example, residents with IDs
        ' 5 and 9 give "(-1, 5, 9)", and no residents gives "(-1)".
        sIDs = "(-1"
        For Each Holder In _Residents
            sIDs = sIDs & ", " & Holder.EntityID
        Next Holder
        sIDs = sIDs & ")"

        _Contacts.DBFind(libLockdown.ContactList.DBFindEnum.EntityIDListAndType, sIDs, 1)
        ' The same ID list is used with a different type argument; Detail_Format takes employer
        ' name and phone from this list and address and home phone from _Contacts.
        _EmployerContacts.DBFind(libLockdown.ContactList.DBFindEnum.EntityIDListAndType, sIDs, 4)
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        Dim ecTemp As Contact
        Dim ecEmployer As Contact

        ' Guards the index reads, because Detail_Format relies on FetchData having already set
        ' _iIndex.
        If _Residents.Count > _iIndex Then
            ecTemp = _Contacts.Find(libLockdown.ContactList.FindEnum.ByEntityID, CType(_Residents(_iIndex), FinancialEntity).EntityID)
            ecEmployer = _EmployerContacts.Find(libLockdown.ContactList.FindEnum.ByEntityID, CType(_Residents(_iIndex), FinancialEntity).EntityID)

            lblAccountNumber.Text = CType(_Residents(_iIndex), FinancialEntity).ResidentIDString
            lblLastName.Text = CType(_Residents(_iIndex), FinancialEntity).LastName
            ' Shows only the first letter of the middle name, or a space when there is none.
            If CType(_Residents(_iIndex), FinancialEntity).MiddleName.Length > 0 Then
                lblMI.Text = CType(_Residents(_iIndex), FinancialEntity).MiddleName.Substring(0, 1)
            Else
                lblMI.Text = " "
            End If
            ' A birthday of 1/1/1800 is treated as unknown and printed blank.
            If CDate(CType(_Residents(_iIndex), FinancialEntity).Birthday) <> CDate("1/1/1800") Then
                lblDOB.Text = CType(_Residents(_iIndex), FinancialEntity).Birthday
            Else
                lblDOB.Text = ""
            End If

            ' Residents with no matching contact get single-space placeholders.
            If Not ecTemp Is Nothing Then
                lblAddress.Text = ecTemp.HomeStreet
                lblCity.Text = ecTemp.HomeCity
                lblST.Text = ecTemp.HomeState
                lblZipCode.Text = ecTemp.HomeZIP
                lblHomePhone.Text = ecTemp.HomePhone
                lblOtherContact.Text = " "
            Else
                lblAddress.Text = " "
                lblCity.Text = " "
                lblST.Text = " "
                lblZipCode.Text = " "
                lblHomePhone.Text = " "
                lblOtherContact.Text = " "
            End If

            lblSSN.Text = CType(_Residents(_iIndex), FinancialEntity).SocialSecurityID
            lblDLN.Text = CType(_Residents(_iIndex), FinancialEntity).DriversLicense
            If Not ecEmployer Is Nothing Then
                lblPlaceOfEmployment.Text = ecEmployer.DisplayName
                lblPlaceOfEmploymentPhoneNumber.Text = ecEmployer.HomePhone
            Else
                lblPlaceOfEmployment.Text = " "
                lblPlaceOfEmploymentPhoneNumber.Text = " "
            End If

            lblServiceDate.Text = " "
            lblDelinquencyDate.Text = " "
            lblServiceFine.Text = " "
            lblFirstName.Text = CType(_Residents(_iIndex), FinancialEntity).FirstName
            ' Amounts must line up with Residents and hold values convertible to Long.
            lblAmountDue.Text = MoneyFormat(CType(_Amounts(_iIndex), Long))
            lblOrginalBalance.Text = " "
            lblPayments.Text = " "
            lblAdjustments.Text = " "


            ' A DebtNumbers entry of -1 prints "N"; any other value prints "Y".
            If _DebtNumbers(_iIndex) = -1 Then
                lblTrip.Text = "N"
            Else
                lblTrip.Text = "Y"
            End If
            lblCourtCase.Text = " "
        End If
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        _iIndex += 1
        ' With three residents, indexes 0, 1 and 2 each produce a row, and at index 3 EOF ends the
        ' report.
        If _Residents.Count - 1 < _iIndex Then
            eArgs.EOF = True
        Else
            eArgs.EOF = False
        End If
    End Sub

End Class
