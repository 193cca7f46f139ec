' Captures a card swipe for a resident and stores it as a physical/virtual card through the debit
' library. When Enter is pressed in the swipe box, the swiped text is turned into encrypted track
' data. A billing address is then chosen from the resident's primary contact or the site's, and
' the card is saved with the resident's identity and the configured site and client settings. On
' success the dialog closes with OK; on failure it stays open for another swipe. The caller must
' set Resident before the first Enter.
Imports libLockdown

Public Class frmDebitStoreSwipe

#Region "Declarations"
    ''' <summary>
    ''' Backing field for Resident; the Enter handler reads it without a null check, so it must be
    ''' set before a swipe completes.
    ''' </summary>
    Private _Resident As FinancialEntity
#End Region

#Region "Properties"
    Public Property Resident() As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal value As FinancialEntity)
            _Resident = value
        End Set
    End Property

#End Region


    ''' <summary>
    ''' Hides the manual-entry label and puts focus on the swipe box, because swipe input is typed
    ''' into txtSwipe and only acted on at Enter.
    ''' </summary>
    Private Sub frmCCSwipe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblManual.Visible = False
        txtSwipe.Focus()
    End Sub

    ''' <summary>
    ''' Refocuses the swipe box each time the form is reactivated, so keystrokes from a swipe are
    ''' not lost to another control.
    ''' </summary>
    Private Sub frmCCSwipe_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtSwipe.Focus()
    End Sub

    Private Sub txtSwipe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSwipe.KeyPress
        ' Only the Enter key triggers storage; every other character is left to accumulate in
        ' txtSwipe as the swipe text.
        If e.KeyChar = Chr(Keys.Enter) Then

            ' Stays False unless the save call reports success, which decides whether the dialog
            ' closes.
            Dim tempStorageOK As Boolean = False

            Dim EncryptedCCNumber() As Byte
            Dim EncryptedData() As Byte
            Dim EncryptedCSCData() As Byte

            ' Passes the full swipe text with the three uninitialised arrays; whatever they hold
            ' afterwards goes to the save call unchanged.
            libLockdown.CreditCard.GetEncryptedTrackData(txtSwipe.Text, EncryptedCCNumber, EncryptedData, EncryptedCSCData)

            'Find the primary contact for the resident
            Dim contactsFound As New ContactList
            Dim primaryResidentContact As Contact = Nothing
            ' Looks up contacts of type Primary for this resident's entity ID.
            contactsFound.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Resident.EntityID, Contact.ContactType.Primary)

            ' If several primary contacts exist, only the first returned is used; with none, the
            ' contact stays Nothing.
            If contactsFound.Count > 0 Then
                'We found a contact with this resident as our primary
                'This will be billing contact
                primaryResidentContact = contactsFound(0)
            End If

            ' When this option is on, the site's primary contact replaces the resident's contact
            ' even if one was found. If the site has none, the address-less branch below is taken.
            If Globals.GlobalSettings.UserOptions.UseSiteAddressOnDebitReleases("") Then
                primaryResidentContact = Globals.GlobalSettings.Site.GetPrimaryContact
            End If

            ' No contact means the card is saved with empty address, phone and second-line fields,
            ' but still with name, GUID reference and social security ID.
            If primaryResidentContact Is Nothing Then
                tempStorageOK = libDebitCards.ModGeneral.SavePhysicalVirtualCard(libDebitCards.ModGeneral.DebitLibrary.dlDebitStore, _
                                                    Globals.GlobalSettings.UserOptions.CreditCardSiteCode(""), _
                                                    Resident.GUIDRef, _
                                                    Resident.LastName, _
                                                    Resident.FirstName, _
                                                    "", _
                                                    "", _
                                                    "", _
                                                    "", _
                                                    "", _
                                                    Resident.SocialSecurityID, _
                                                    "", _
                                                    libDebitCards.ModGeneral.CardStatus.csActive, _
                                                    True, _
                                                    EncryptedCCNumber, _
                                                    EncryptedData, _
                                                    EncryptedCSCData, _
                                                    Globals.GlobalSettings.UserOptions.TransysaClientID(""), _
                                                    Globals.GlobalSettings.UserOptions.TransysaANI(""), _
                                                    Globals.GlobalSettings.UserOptions.TransysaAgentNumber(""), _
                                                    Globals.GlobalSettings.UserOptions.TransysaVirtualANI(""), _
                                                    Globals.GlobalSettings.UserOptions.TransysaVirtualAgentNumber(""),
                                                    libLockdown.WSTokenManager.GetServiceAnswerComponents(Of libDebitCards.SecureDebitCards.AccessTokenAnswerComponents)(modMisc.GetCreds()))
            Else
                ' Same call as above, but street, city, state, ZIP and phone come from the chosen
                ' contact. The second address-line argument is still always empty.
                tempStorageOK = libDebitCards.ModGeneral.SavePhysicalVirtualCard(libDebitCards.ModGeneral.DebitLibrary.dlDebitStore, _
                                                                                    Globals.GlobalSettings.UserOptions.CreditCardSiteCode(""), _
                                                                                    Resident.GUIDRef, _
                                                                                    Resident.LastName, _
                                                                                    Resident.FirstName, _
                                                                                    primaryResidentContact.HomeStreet, _
                                                                                    "", _
                                                                                    primaryResidentContact.HomeCity, _
                                                                                    primaryResidentContact.HomeState, _
                                                                                    primaryResidentContact.HomeZIP, _
                                                                                    Resident.SocialSecurityID, _
                                                                                    primaryResidentContact.HomePhone, _
                                                                                    libDebitCards.ModGeneral.CardStatus.csActive, _
                                                                                    True, _
                                                                                    EncryptedCCNumber, _
                                                                                    EncryptedData, _
                                                                                    EncryptedCSCData,
                                                                                    Globals.GlobalSettings.UserOptions.TransysaClientID(""), _
                                                                                    Globals.GlobalSettings.UserOptions.TransysaANI(""), _
                                                                                    Globals.GlobalSettings.UserOptions.TransysaAgentNumber(""), _
                                                                                    Globals.GlobalSettings.UserOptions.TransysaVirtualANI(""), _
                                                                                    Globals.GlobalSettings.UserOptions.TransysaVirtualAgentNumber(""),
                                                                                    libLockdown.WSTokenManager.GetServiceAnswerComponents(Of libDebitCards.SecureDebitCards.AccessTokenAnswerComponents)(modMisc.GetCreds()))
            End If

            ' Marks the Enter keystroke as handled so the text box does not process it, whether or
            ' not storage succeeded.
            e.Handled = True
            ' Setting DialogResult on a modally shown form closes it and returns OK to the caller.
            If tempStorageOK Then

                'If storage was successful, return.
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Else
                ' On failure the form stays open with a message. The box is cleared so the next
                ' swipe does not append to the old text, and refocused so the reader's input lands
                ' there.
                lblMessage.Text = "Card storage failed.  Please swipe again."
                lblMessage.Visible = True
                txtSwipe.Clear()
                txtSwipe.Focus()
            End If

        End If
    End Sub

    Public Sub ValidateCardSwipe(ByVal ManualEntry As Boolean, _
                                 ByVal LName As String, _
                                 ByVal FName As String, _
                                 ByVal TempCCNumber As String, _
                                 ByVal TempCCExpiration As String, _
                                 ByVal ExpirationMonth As String, _
                                 ByVal ExpirationYear As String)

    End Sub

    Private Sub lblCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCancel.Click
        ' Returns Cancel so the caller knows no card was stored.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancels on mouse-down as well as click, so the dialog closes as soon as the label is pressed
    ''' rather than on release.
    ''' </summary>
    Private Sub lblCancel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblCancel.MouseDown
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
