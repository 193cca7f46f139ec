' Backs the inmate user control's constructor, disposal and field-focus behaviour. The WithEvents
' service objects are created with the control, so their events can reach Handles clauses
' elsewhere in the class. The constructor sets its collections and modes, then builds the designer
' controls. Disposal releases the card reader before the designer components and the base class.
' Each Enter/Leave handler highlights or clears a caption through LabelFocus/LabelUnFocus, and
' several fields share one caption that is retitled on Enter and reset on Leave.
Imports log4net
Imports libLockdown

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinExplorerBar
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export

Imports Xceed.Ftp

Imports System.Data.SqlClient
Partial Public Class ucInmate
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Each service object is created by its field initializer, which runs before the constructor
    ''' body, so each one exists for the whole life of the control and its events are wired as soon
    ''' as it is assigned.
    ''' </summary>
    Private WithEvents _CysariaDebitService As New CysariaDebitTime
    Private WithEvents _RALSAVIADebitService As New RALSAVIADebitTime
    Private WithEvents _CTIDebitService As New CTIPhoneInterface
    Private WithEvents _DRABEVOPinDebitService As New DRABEVOPinServicePhoneTime
    Private WithEvents _GTLICMPinDebitService As New GTLICMPinServicePhoneTime
    Private WithEvents _GTLVACIDebitService As New GTLVACIPhoneTime
    Private WithEvents _TelmateDebitService As New TelmateInterface
    Private WithEvents _HomeWAVDebitService As New HomeWAVInterface
    Private WithEvents _InfinityDebitService As New InfinityDebit
    Private WithEvents _RelianceDebitService As New RelianceDebitTime
    Private WithEvents _LatticeDebitTime As New LatticeDebitTimeIO
    Private WithEvents _CalbemexDebitService As New CalbemexWebInterface
    Private WithEvents _LatticeDebitTimeRealtime As New LatticeDebitRealtimeTimeIO
    Private WithEvents _RenmerenDebitTimeRealtime As New RenmerenDebitTimeRealTimeIO
    Private WithEvents _LegacyInmatePhones As New LegacyInmatePhones
    Private WithEvents _ZenriVio As New ICSPhoneTimeWS
    Private WithEvents _QuaviLiaService As New TurnkeyInterface
    Private WithEvents _ComAppDebitTimeService As New ComAppWebInterface
    Private WithEvents _TALSALIARestService As New ImportExport.TALSALIARestService
    Private WithEvents _CSGRestService As New ImportExport.CSGRestService
    Private WithEvents _SyvedexDebitService As New SyvedexDebitService

    ''' <summary>
    ''' Every field here is set before InitializeComponent runs, so anything the designer code
    ''' triggers finds the lists and modes already assigned rather than Nothing.
    ''' </summary>
    Public Sub New()
        _Inmate = New FinancialEntity()
        _AddInmateMode = False
        _Contacts = New ContactList()
        _PayGrades = New JobPayGradesList()
        _Jobs = New ResidentWorkerJobList()
        ' By default the job assignment view starts filtered to active assignments at the user's
        ' own facility.
        _ShowJobAssignments = ShowJobAssignments.ActiveMyFacility
        _InPrimaryList = True
        _bExplorerBarToolClicked = False
        BondRefundTransactions = New TransactionList()
        _PaymentPlansEnabled = False
        _DebtLetterMode = FinancialEntity.DebtLetterTypes.First
        _EMOfficers = New UserList()
        _ReleasedCreditCards = New ArrayList()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Managed cleanup runs only when disposing is True. The order matters: card events are
    ''' switched off first, then the reader is released, then the designer components, and the base
    ''' class is always called last.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            'kills the smart card reader service if there is one
            Me.DisableCardEvents()

            ' The reader may never have been created, so DisposeSmartCard is called only when one
            ' exists. CmdClose_Click does the same check before it closes the screen.
            If Not _SmartCardReader Is Nothing Then
                DisposeSmartCard()
            End If

            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' The shared caption returns to "Name:" before validation runs. The empty Catch means leaving
    ''' the field never raises an error to the user, even if validation fails.
    ''' </summary>
    Private Sub txtFirstName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirstName.Leave
        Try
            lblFirstName.Text = "Name:"
            ValidateFirstName()
            LabelUnFocus(lblFirstName)
        Catch
        End Try
    End Sub

    Private Sub ValidateFirstName()
        Try
            ' "And" evaluates both sides. The error shows only for an empty name on a record whose
            ' ID is above zero. For example, an ID of 0 with a blank name clears the error. Text
            ' made only of spaces is not "" and so passes.
            If txtFirstName.Text = "" And nmID.Value > 0 Then
                EPError.SetError(txtFirstName, "First name must be filled in.")
            Else
                ' Setting an empty message removes the error icon from the control.
                EPError.SetError(txtFirstName, "")
            End If
        Catch
        End Try
    End Sub

    Private Sub ValidateLastName()
        Try
            ' Same rule as ValidateFirstName, applied to txtLastName's text. Both the message and
            ' its clearing are attached to txtSurname.
            If txtLastName.Text = "" And nmID.Value > 0 Then
                EPError.SetError(txtSurname, "Last name must be filled in.")
            Else
                EPError.SetError(txtSurname, "")
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Besides validating, while a new inmate is being added, leaving a last name that is non-blank
    ''' after trimming opens the duplicate list on top of the other controls and searches it.
    ''' </summary>
    Private Sub txtLastName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLastName.Leave
        Try
            lblFirstName.Text = "Name:"
            ValidateLastName()
            LabelUnFocus(lblFirstName)
            If Me.AddInmateMode Then
                If txtLastName.Text.Trim.Length > 0 Then
                    ucDuplicateList.Visible = True
                    ucDuplicateList.BringToFront()
                    ' The search gets the untrimmed text. Trimming is used only to decide whether
                    ' to search at all.
                    ucDuplicateList.FindDuplicates(txtLastName.Text)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub txtHeldForAgency_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHeldFor.Leave
        LabelUnFocus(lblHeldFor)
    End Sub

    Private Sub txtHeldForAgency_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHeldFor.Enter
        LabelFocus(lblHeldFor)
    End Sub

    Private Sub txtReleaseDisposition_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReleaseDisposition.Leave
        LabelUnFocus(lblReleaseDisposition)
    End Sub

    Private Sub txtReleaseDisposition_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReleaseDisposition.Enter
        LabelFocus(lblReleaseDisposition)
    End Sub

    ''' <summary>
    ''' The four name boxes share lblFirstName. Enter retitles it to say which part of the name is
    ''' being edited, and Leave sets it back to "Name:".
    ''' </summary>
    Private Sub txtFirstName_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirstName.Enter
        lblFirstName.Text = "First Name:"
        LabelFocus(lblFirstName)
    End Sub

    Private Sub txtMiddleName_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMiddleName.Enter
        lblFirstName.Text = "Middle Name:"
        LabelFocus(lblFirstName)
    End Sub

    Private Sub txtMiddleName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMiddleName.Leave
        lblFirstName.Text = "Name:"
        LabelUnFocus(lblFirstName)
    End Sub

    Private Sub txtLastName_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLastName.Enter
        lblFirstName.Text = "Last Name:"
        LabelFocus(lblFirstName)
    End Sub

    Private Sub txtSurname_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSurname.Enter
        lblFirstName.Text = "Suffix:"
        LabelFocus(lblFirstName)
    End Sub

    Private Sub txtSurname_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSurname.Leave
        lblFirstName.Text = "Name:"
        LabelUnFocus(lblFirstName)
    End Sub

    ''' <summary>
    ''' All four location combos highlight the same lblLocation1 caption, so moving between them
    ''' clears and re-highlights one label.
    ''' </summary>
    Private Sub txtLocation1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLocation1.Enter
        LabelFocus(lblLocation1)
    End Sub

    Private Sub txtLocation1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLocation1.Leave
        LabelUnFocus(lblLocation1)
    End Sub

    Private Sub txtLocation2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLocation2.Enter
        LabelFocus(lblLocation1)
    End Sub

    Private Sub txtLocation2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLocation2.Leave
        LabelUnFocus(lblLocation1)
    End Sub

    Private Sub txtLocation3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLocation3.Enter
        LabelFocus(lblLocation1)
    End Sub

    Private Sub txtLocation3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLocation3.Leave
        LabelUnFocus(lblLocation1)
    End Sub

    Private Sub txtLocation4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLocation4.Enter
        LabelFocus(lblLocation1)
    End Sub

    Private Sub txtLocation4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLocation4.Leave
        LabelUnFocus(lblLocation1)
    End Sub

    Private Sub txtGender_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGender.Enter
        LabelFocus(lblGender)
    End Sub

    Private Sub txtGender_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGender.Leave
        LabelUnFocus(lblGender)
    End Sub

    ''' <summary>
    ''' Both the Close button and the close picture run this handler. The smart card reader is
    ''' released first, then the parent's display stack removes this screen. The DirectCast requires
    ''' the hosting form to be a Form1.
    ''' </summary>
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles CmdClose.Click, picClose.Click
        If Not _SmartCardReader Is Nothing Then
            DisposeSmartCard()
        End If

        DirectCast(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    ''' <summary>
    ''' SelectAll lets a typed amount replace the current value instead of being added to it. Any
    ''' error is swallowed so that entering the field cannot fail.
    ''' </summary>
    Private Sub nmIntakeAmount_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles nmIntakeAmount.Enter
        Try
            LabelFocus(lblIntakeMoney)
            nmIntakeAmount.SelectAll()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub nmIntakeAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmIntakeAmount.Leave
        LabelUnFocus(lblIntakeMoney)
    End Sub

    Private Sub txtIntakeComment_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIntakeComment.Enter
        LabelFocus(lblIntakeComment)
    End Sub

    Private Sub txtIntakeComment_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIntakeComment.Leave
        LabelUnFocus(lblIntakeComment)
    End Sub

    Private Sub txtComment_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtComment.Enter
        LabelFocus(lblComment)
    End Sub

    Private Sub txtComment_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtComment.Leave
        LabelUnFocus(lblComment)
    End Sub

    Private Sub nmPrivilegeLevel_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmPrivilegeLevel.Enter
        LabelFocus(lblPrivilegeLevel)
    End Sub

    Private Sub nmPrivilegeLevel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmPrivilegeLevel.Leave
        LabelUnFocus(lblPrivilegeLevel)
    End Sub

    Private Sub cmbEthnic_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEthnic.Enter
        LabelFocus(lblEthnic)
    End Sub

    Private Sub cmbEthnic_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEthnic.Leave
        LabelUnFocus(lblEthnic)
    End Sub


    ''' <summary>
    ''' Address and City share lblAddress, the same way the name fields share lblFirstName. Leaving
    ''' Address writes "Address:" again, so the caption is correct whichever field had focus last.
    ''' </summary>
    Private Sub txtAddress_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddress.Enter
        lblAddress.Text = "Address:"
        LabelFocus(lblAddress)
    End Sub

    Private Sub txtAddress_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddress.Leave
        lblAddress.Text = "Address:"
        LabelUnFocus(lblAddress)
    End Sub

    ''' <summary>
    ''' Entering City retitles the shared caption to "City:" while it is highlighted.
    ''' </summary>
    Private Sub txtCity_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCity.Enter
        lblAddress.Text = "City:"
        LabelFocus(lblAddress)
    End Sub

End Class
