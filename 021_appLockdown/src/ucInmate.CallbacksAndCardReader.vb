' Handles smart-card reads and search setup for the resident screen, and refreshes a resident's
' contact from the Spillman 46 service. A card-insert event is moved onto the UI thread, read
' through modSmartCards and then turned into a resident search in UcAccountFind1.
' DisableCardEvents and EnableCardEvents attach and detach that handler on the shared
' _SmartCardReader. Spillman46Reopen reads the current _Inmate, merges the service data into it
' and its first contact, and saves the contact.
Imports System.ServiceProcess
Imports libLockdown
Imports System.Data.SqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class ucInmate
    Inherits System.Windows.Forms.UserControl

#Region "Declarations"


    ''' <summary>
    ''' These fifteen delegate types all share one signature: a flag for whether to show a balance,
    ''' and the integer balance.
    ''' </summary>
    Private Delegate Sub SyvedexWSCallBack(ByVal ShowBalance As Boolean, ByVal Balance As Integer)
    Private Delegate Sub InfinityDebitServiceCallback(ByVal ShowBalance As Boolean, ByVal Balance As Integer)
    Private Delegate Sub CPCWSCallBack(ByVal ShowBalance As Boolean, ByVal Balance As Integer)
    Private Delegate Sub RelianceWSCallback(ByVal ShowBalance As Boolean, ByVal Balance As Integer)
    Private Delegate Sub RenmerenWSCallBack(ByVal ShowBalance As Boolean, ByVal Balance As Integer)
    Private Delegate Sub NCICWSCallback(ByVal ShowBalance As Boolean, ByVal Balance As Integer)
    Private Delegate Sub CSGWSCallBack(ByVal ShowBalance As Boolean, ByVal Balance As Integer)
    Private Delegate Sub ICSWSCallBack(ByVal ShowBalance As Boolean, ByVal Balance As Integer)
    Private Delegate Sub CysariaWSCallback(ByVal ShowBalance As Boolean, ByVal Balance As Integer)
    Private Delegate Sub TelmateWSCallback(ByVal ShowBalance As Boolean, ByVal Balance As Integer)
    Private Delegate Sub TurnkeyWSCallback(ByVal ShowBalance As Boolean, ByVal Balance As Integer)
    Private Delegate Sub LatticeWSCallback(ByVal ShowBalance As Boolean, ByVal Balance As Integer)
    Private Delegate Sub ComAppWSCallback(ByVal ShowBalance As Boolean, ByVal Balance As Integer)
    Private Delegate Sub HomeWAVWSCallback(ByVal ShowBalance As Boolean, ByVal Balance As Integer)
    Private Delegate Sub LegacyWSCallBack(ByVal ShowBalance As Boolean, ByVal Balance As Integer)
    ''' <summary>
    ''' Matches the insert handler's signature, so the handler can pass itself to Me.Invoke.
    ''' </summary>
    Private Delegate Sub CardInserted(ByVal sender As Object, ByVal e As EventArgs) 'Smart Card

    ''' <summary>
    ''' VB numbers these values 0 to 2 in declaration order.
    ''' </summary>
    Private Enum ShowJobAssignments
        ActiveMyFacility
        ActiveInactiveMyFacility
        All
    End Enum

#End Region

    ''' <summary>
    ''' Rebuilds the district combo from the District load with zero arguments. Each row's District
    ''' column is both the shown text and the value.
    ''' </summary>
    Private Sub UpdateDistrictCombo()

        'Reset combo

        Dim ds As DataSet

        ds = FinancialEntityList.DBLoadDS(FinancialEntityList.DBLoadEnum.District, 0, 0, 0)

        ' Clearing first keeps repeated calls from adding duplicate districts.
        Me.cmbDistrict.Items.Clear()

        'Apply to combo
        For Each dr As DataRow In ds.Tables(0).Rows
            Dim vli As New Infragistics.Win.ValueListItem
            vli.DisplayText = CStr(dr("District"))
            vli.DataValue = dr("District")
            cmbDistrict.Items.Add(vli)
        Next

        Return
    End Sub


    ''' <summary>
    ''' The reader may raise this event off the UI thread, so the handler first re-enters itself on
    ''' the control's thread before touching any controls.
    ''' </summary>
    Private Sub _SmartCardReader_CardInserted(ByVal sender As Object, ByVal e As EventArgs)
        Try

            If Me.InvokeRequired Then
                ' Invoke waits until the UI thread has run the handler, and that nested call takes
                ' the Else branch.
                Me.Invoke(New CardInserted(AddressOf _SmartCardReader_CardInserted), New Object() {sender, e})
            Else
                Dim sceInterface As ISmartCardErrorsInterface

                Debug.WriteLine("(" & AppDomain.GetCurrentThreadId() & ") Card Insert Handler")

                ' ReadSmartCard fills this error object, and its ErrorCode then decides which
                ' branch runs.
                sceInterface = ServiceWrappers.GetSmartCardError()
                modSmartCards.ReadSmartCard(sceInterface)

                If sceInterface.ErrorCode <> libLockdown.ISmartCardErrorsInterface.SmartCardErrorEnum.Success Then
                    'Don't show Multiple card errors (not an error condition).
                    If sceInterface.ErrorMessage.IndexOf("Multiple") = -1 Then
                        MessageBox.Show("Card Read Error: " & sceInterface.ErrorMessage)
                    End If
                Else
                    ' A read can succeed and still return resident ID 0, which means the card has
                    ' no resident assigned.
                    If Me._SmartCardReader.ResidentID = 0 Then
                        MessageBox.Show("This card is not assigned to a resident.")
                    Else
                        ' The ID goes into the find box's text and is also passed to FindResident.
                        UcAccountFind1.Text = CStr(Me._SmartCardReader.ResidentID)

                        Me.UcAccountFind1.FindResident(CStr(Me._SmartCardReader.ResidentID), False, True)
                    End If

                End If
            End If

        Catch ex As Exception
            ' Any exception, including one raised inside the marshalled call, is shown to the user
            ' rather than passed back to the reader.
            MessageBox.Show("Card Read Error: " & ex.Message)
        End Try
    End Sub

#Region "Spillman 46 Immediate Lookup"

    ''' <summary>
    ''' Fills newInmate and contact from the service by resident ID. Only when both come back does
    ''' it merge them into _Inmate and its stored contact; otherwise it does nothing.
    ''' </summary>
    Private Sub Spillman46Reopen()
        Try
            Dim newInmate As New FinancialEntity
            Dim contact As New Contact

            clSpillmanWS46.GetSpillmanResident(Me._Inmate.ResidentIDString, newInmate, contact)

            If newInmate IsNot Nothing AndAlso contact IsNot Nothing Then
                Dim oContacts As New ContactList
                Dim oContact As Contact

                'Get contact info
                oContacts.DBFind(ContactList.DBFindEnum.ByEntityID, Me._Inmate.EntityID)

                ' When several contacts exist, only the first is updated.
                If oContacts.Count > 0 Then
                    oContact = oContacts.Item(0)
                Else
                    oContact = New Contact
                End If

                Me.AutoFillInFields(newInmate, contact, Me._Inmate, oContact)

                'Save contact
                Try
                    ' A new contact is stored as the Primary contact under the resident's entity,
                    ' with a fixed first name.
                    If oContact.IsNew Then
                        'Save Contact
                        oContact.EntityID = _Inmate.EntityID
                        oContact.Type = Contact.ContactType.Primary
                        oContact.FirstName = "Resident Address"
                        oContact.DBNew(Nothing)
                    Else
                        oContact.DBUpdate(Nothing)
                    End If
                Catch ex As Exception
                    ' Rethrowing sends a save failure to the outer handler, which shows it and
                    ' writes it to the event log.
                    Throw
                End Try
            End If
        Catch ex As Exception
            MsgBox("There was a problem updating with the Spillman interface." & vbCrLf & ex.Message, , "Error")
            Dim errorMsg As String = "Spillman 46 Immediate Look-up re-open error"
            ' Keeps the logging from failing again when no resident is loaded.
            If Me._Inmate IsNot Nothing Then
                errorMsg &= " while trying to re-open inmate " & Me._Inmate.ResidentIDString
            End If
            errorMsg &= ": " & ex.Message & vbCrLf & ex.StackTrace
            EventLogEntry(Me.GetType, errorMsg, EventLogType.Error)
        End Try
    End Sub

#End Region 'Spillman Immediate Lookup

#Region "Events"

    Private Sub cmdSave_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.EnabledChanged

        ' Whenever the button becomes enabled for a user without EditResidents, it is switched off
        ' again. That change raises this event once more, but the condition is then false, so
        ' there is no loop.
        If Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.EditResidents) AndAlso Me.cmdSave.Enabled Then
            Me.cmdSave.Enabled = False
        End If

    End Sub
#End Region

#Region "Card Reader Events"
    Private Sub DisableCardEvents()

        If Me._SmartCardReader IsNot Nothing Then
            ' RemoveHandler drops one subscription, so Enable and Disable calls must be paired.
            ' Two Enable calls would make each card insert run the handler twice.
            RemoveHandler Me._SmartCardReader.CardInserted, AddressOf Me._SmartCardReader_CardInserted
        End If

    End Sub

    Private Sub EnableCardEvents()

        If Me._SmartCardReader IsNot Nothing Then
            AddHandler Me._SmartCardReader.CardInserted, AddressOf Me._SmartCardReader_CardInserted
        End If

    End Sub


#End Region

    Private Sub chkResidentAvgBalance_CheckChanged(sender As Object, e As EventArgs) Handles chkResidentAvgBalance.CheckedChanged
        ' The dates option can only be used while average balance is checked.
        Me.chkAverageBalanceUseDates.Enabled = Me.chkResidentAvgBalance.Checked
    End Sub

    Private Sub gridBonds_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridBonds.InitializeLayout


    End Sub

    Private Function GetEntryPrompt() As String
        Dim prompt As String

        ' The prompt mentions booking IDs only when the user option enables booking ID search.
        If Globals.GlobalSettings.UserOptions.SearchByBookingIdOnResidentSearch Then
            prompt = "Enter a resident ID, booking ID or name to search."
        Else
            prompt = "Enter a resident ID or name to search."
        End If

        Return prompt
    End Function

End Class
