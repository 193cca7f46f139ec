' Shows one bond's identifying numbers and lets the user pick a cancellation status for it. A
' caller fills the labels through AddDetails, shows the form, then reads SelectedReason and
' UseSameReason after it closes. Load fills the reason list; Select stores the chosen status and
' Cancel resets it before closing.
Imports libLockdown

Public Class frmMultipleBondCancel

#Region "Properties"

    ''' <summary>
    ''' Starts at the enum's zero value, the same value Cancel sets, so a caller cannot tell a
    ''' cancel from closing the window.
    ''' </summary>
    Private _SelectedReason As TransactionDetail.BondStatuses = Nothing
    ''' <summary>
    ''' Guards LoadCancelReasons so another Load on the same instance does not add the five items
    ''' twice.
    ''' </summary>
    Private PreviouslyLoaded As Boolean

    Public ReadOnly Property SelectedReason() As TransactionDetail.BondStatuses
        Get
            Return _SelectedReason
        End Get
    End Property

    Public ReadOnly Property UseSameReason() As Boolean
        Get
            Return chkSameReason.Checked
        End Get
    End Property

#End Region

#Region "Screen Events"

    Private Sub frmBondCancel_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        LoadCancelReasons()

    End Sub

    Private Sub LoadCancelReasons()

        If Not PreviouslyLoaded Then

            Dim ddi As New Infragistics.Win.ValueListItem

            ddi.DisplayText = "Released to Agency"
            ddi.DataValue = TransactionDetail.BondStatuses.ReleasedtoAgency
            cmbCancelReason.Items.Add(ddi)

            ddi = New Infragistics.Win.ValueListItem

            ddi.DisplayText = "Paid at Clerk"
            ddi.DataValue = TransactionDetail.BondStatuses.PaidAtClerk
            cmbCancelReason.Items.Add(ddi)

            ddi = New Infragistics.Win.ValueListItem

            ddi.DisplayText = "Paid Elsewhere"
            ddi.DataValue = TransactionDetail.BondStatuses.PaidElsewhere
            cmbCancelReason.Items.Add(ddi)

            ddi = New Infragistics.Win.ValueListItem

            ddi.DisplayText = "Cancel"
            ddi.DataValue = TransactionDetail.BondStatuses.Cancelled
            cmbCancelReason.Items.Add(ddi)

            ddi = New Infragistics.Win.ValueListItem

            ddi.DisplayText = "Converted to Signature"
            ddi.DataValue = TransactionDetail.BondStatuses.ConvertedToSignature
            cmbCancelReason.Items.Add(ddi)

            ' Preselects Released to Agency, so Select has an item to read even if the list is
            ' never opened.
            cmbCancelReason.SelectedIndex = 0
            PreviouslyLoaded = True

        End If

    End Sub

    Private Sub cmdSelect_Click(sender As System.Object, e As System.EventArgs) Handles cmdSelect.Click

        ' DataValue holds the enum boxed as Object; CInt unboxes it and the assignment converts it
        ' back to BondStatuses.
        _SelectedReason = CInt(cmbCancelReason.SelectedItem.DataValue)
        Me.Close()

    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click

        _SelectedReason = Nothing
        Me.Close()

    End Sub

#End Region

#Region "Method"

    Public Sub AddDetails(Detail As TransactionDetail, Remaining As Integer)

        If Remaining = 0 Then chkSameReason.Hide()

        lblCaseNum.Text = "Court Case #: " + Detail.CaseNumber

        lblWarrantNum.Text = "Warrant #: " + Detail.WarrantNumber

        lblCitationNum.Text = "Citation #: " + Detail.CitationNumber

        lblArrestNum.Text = "CR/Agency Arrest #:" & Detail.ArrestNumber

        lblCauseNum.Text = "Cause #:" & Detail.CauseNumber

        chkSameReason.Text = "Do this for the next " & Remaining & " bonds"

    End Sub

#End Region

End Class
