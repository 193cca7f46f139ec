' Implements a user control that collects debit cards for a release, for a balance inquiry, or for
' a work-release sign-up, one card per Enter key press. Setting ReleaseBalance works out how many
' cards are required and refreshes the prompt. Each Enter in txtSwipe or txtManualEnter runs
' txtSwipe_KeyPress. That handler reads the card from a barcode scan, a plain swipe (through
' ParseSwipe) or an encrypted swipe, then acts according to SwipeMode. Accepted cards go into
' CardProxys, CardNumbers or KSNHash, and DoneSwiping is raised once enough cards are loaded.
Imports libLockdown
Imports libDebitCards

Public Class ucDebitCardRelease
    ''' <summary>
    ''' Amount to release; negative values are not checked when it is set.
    ''' </summary>
    Private _ReleaseBalance As Long = 0
    ''' <summary>
    ''' Total number of cards this release requires, computed in the ReleaseBalance setter;
    ''' CardsNeeded subtracts the cards already loaded from it.
    ''' </summary>
    Private _CardsNeeded As Integer = 1
    ''' <summary>
    ''' Verb inserted into every prompt; the constructor switches it to "scan" when a barcode
    ''' scanner is configured.
    ''' </summary>
    Private _Method As String = "swipe"
    ''' <summary>
    ''' Most recent card number or proxy read by txtSwipe_KeyPress, shared between its reading step
    ''' and its mode-specific handling.
    ''' </summary>
    Private _CardNumber As String = ""
    Private _CardsLoaded As Integer

    Public ReadOnly Property CardsLoaded() As Integer
        Get
            Return _CardsLoaded
        End Get
    End Property

    Public Enum SwipeModes
        Release
        Inquiry
        PerDiemSignup
        WorkReleaseDDSignup
    End Enum

    ''' <summary>
    ''' Selects what txtSwipe_KeyPress does with a card and how the ReleaseBalance setter and
    ''' SetCardText word the prompt.
    ''' </summary>
    Public Property SwipeMode As SwipeModes

    ''' <summary>
    ''' Plain card numbers accepted from unencrypted swipes; the release duplicate check looks them
    ''' up here.
    ''' </summary>
    Private _CardNumbers As New ArrayList
    Public ReadOnly Property CardNumbers() As ArrayList
        Get
            Return _CardNumbers
        End Get
    End Property

    ''' <summary>
    ''' Card numbers or proxies accepted from the barcode scanner, plus any card accepted in the two
    ''' sign-up modes.
    ''' </summary>
    Private _CardProxys As New List(Of String)
    Public ReadOnly Property CardProxys() As List(Of String)
        Get
            Return _CardProxys
        End Get
    End Property

    ''' <summary>
    ''' Cleared by every assignment to ReleaseBalance, whatever the card count.
    ''' </summary>
    Public Property InitialSet As Boolean = True
    ''' <summary>
    ''' Upper limit that txtSwipe_Focus enforces on ReleaseBalance; with the default of 0, any
    ''' positive balance is reduced to 0 when the box gains focus.
    ''' </summary>
    Public Property MaxReleaseBalance As Long = 0
    Public Property CardDataLoaded As Boolean = False

    ''' <summary>
    ''' Key: Serial Number
    ''' Value: Data containing Key Serial Number 
    ''' </summary>
    ''' <remarks></remarks>
    Public Property KSNHash As New Hashtable


    ''' <summary>
    ''' Setting the balance recalculates the total card count and refreshes the prompt, so set
    ''' SwipeMode first because the prompt text depends on it.
    ''' </summary>
    Public Property ReleaseBalance() As Long
        Get
            Return _ReleaseBalance
        End Get
        Set(ByVal Value As Long)
            _ReleaseBalance = Value
            Try
                ' Cards needed is the balance divided by the configured per-card release amount,
                ' rounded up; for example, a balance of 2500 with an amount of 1000 gives 2.5,
                ' which becomes 3.
                _CardsNeeded = Math.Ceiling(_ReleaseBalance / GlobalSettings.UserOptions.DebitReleaseAmount())
                ' A positive configured maximum caps the count; with a maximum of 2, the 3 from
                ' the example above becomes 2, while a maximum of 0 means no cap.
                If GlobalSettings.UserOptions.MaximumDebitCards() > 0 AndAlso GlobalSettings.UserOptions.MaximumDebitCards() < _CardsNeeded Then
                    _CardsNeeded = GlobalSettings.UserOptions.MaximumDebitCards()
                End If
            Catch ex As Exception
                ' Any failure here leaves zero cards needed, for example when a zero release
                ' amount gives a quotient that cannot be converted to Integer.
                _CardsNeeded = 0
            End Try

            If Me.InitialSet Then
                If _CardsNeeded > 0 Then
                    Me.InitialSet = False
                End If
            End If

            Me.InitialSet = False

            ' Inquiry mode only asks for one card; every other mode builds its prompt through
            ' SetCardText.
            If SwipeMode = SwipeModes.Inquiry Then
                txtCardDataLoaded.Text = "Please " & _Method & " a card."
                txtCardDataLoaded.Visible = True
            Else
                SetCardText()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Remaining cards: 0 when there is no balance, otherwise the total minus the cards loaded; for
    ''' example, 3 required with 1 loaded leaves 2.
    ''' </summary>
    Public ReadOnly Property CardsNeeded() As Integer
        Get
            If _ReleaseBalance = 0 Then
                Return 0
            Else
                Return (_CardsNeeded - Me.CardsLoaded)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Raised when the last required card is accepted in Release mode, or when any card is accepted
    ''' in a sign-up mode; CardDataLoaded is set only after the event is raised.
    ''' </summary>
    Public Event DoneSwiping()

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        If GlobalSettings.UserOptions.DebitCardBarcodeScanner() Then
            ' The scanner setting only changes the wording here; txtSwipe_KeyPress checks the
            ' setting again itself.
            _Method = "scan"
        End If

    End Sub

    Private Sub frmCCSwipe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The link to type a proxy by hand is offered only when a barcode scanner is used and the
        ' configured card library is 0.
        If GlobalSettings.UserOptions.DebitCardBarcodeScanner AndAlso GlobalSettings.UserOptions.DebitCardLibrary() = 0 Then
            lnkManuallyEnterProxyName.Visible = True
        Else
            lnkManuallyEnterProxyName.Visible = False
        End If
        ' Keeps keyboard focus in the input box, since scanners and swipe readers type into
        ' whichever control has focus.
        txtSwipe.Focus()
    End Sub

    Private Sub frmCCSwipe_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        txtSwipe.Focus()
    End Sub

    Private Sub txtSwipe_Focus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSwipe.Enter
        ' On entering the box, a missing balance outside Inquiry mode just shows the prompt; a
        ' balance above MaxReleaseBalance is clamped through the property so the card count and
        ' the text are recomputed.
        If _ReleaseBalance <= 0 AndAlso Me.SwipeMode <> SwipeModes.Inquiry Then
            txtCardDataLoaded.Visible = True
        ElseIf _ReleaseBalance > MaxReleaseBalance Then
            _ReleaseBalance = MaxReleaseBalance
            Me.ReleaseBalance = MaxReleaseBalance
        End If
    End Sub
    Private Sub MyBase_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Click
        txtSwipe.Focus()
    End Sub

    ''' <summary>
    ''' Prompt wording: plural when more than one card remains, singular for exactly one with a
    ''' positive balance, and the existing text left unchanged when none remain; the sign-up modes
    ''' then replace both the header and the text.
    ''' </summary>
    Public Sub SetCardText()
        If CardsNeeded > 1 Then
            txtCardDataLoaded.Text = "Please " & _Method & " " & CardsNeeded & " card(s)."
        ElseIf CardsNeeded = 1 AndAlso _ReleaseBalance > 0 Then
            txtCardDataLoaded.Text = "Please " & _Method & " " & CardsNeeded & " card."
        End If
        txtCardDataLoaded.Visible = True

        If Me.SwipeMode = SwipeModes.PerDiemSignup Then
            lblHeader.Text = "Work Release Sign-Up"
            txtCardDataLoaded.Text = "Please scan the per diem work release card."
        ElseIf Me.SwipeMode = SwipeModes.WorkReleaseDDSignup Then
            lblHeader.Text = "Work Release Sign-Up"
            txtCardDataLoaded.Text = "Please scan the direct deposit card."
        End If
    End Sub

    ''' <summary>
    ''' Handles both input boxes, but acts only on carriage return, which is the point where a
    ''' scanner or reader has finished sending a card; other keys fall through to the plain typing
    ''' behaviour.
    ''' </summary>
    Private Sub txtSwipe_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSwipe.KeyPress, txtManualEnter.KeyPress
        Dim ksn As Byte() = Nothing
        Dim pinblock As Byte() = Nothing
        Dim EncryptedData As Byte() = Nothing
        Try
            Dim LastName As String = ""
            Dim FirstName As String = ""
            Dim ExpirationDate As String = ""
            Dim ExpMonth As String = ""
            Dim ExpYear As String = ""
            Dim Track1 As String = ""
            Dim Track2 As String = ""

            Dim strCardBalance As String = "0"
            Dim strCardName As String = ""

            If e.KeyChar = ControlChars.Cr Then
                ' Barcode path: the text is a card number or proxy, and its balance is looked up
                ' right away except in demo mode and the two sign-up modes, leaving strCardBalance
                ' at "0" in those cases.
                If GlobalSettings.UserOptions.DebitCardBarcodeScanner Then
                    ' The box that received Enter is read. Dashes and
                    ' spaces are removed before the lookup and the duplicate checks.
                    If sender Is txtManualEnter Then
                        _CardNumber = txtManualEnter.Text.Replace("-", "").Replace(" ", "").Trim
                    Else
                        _CardNumber = txtSwipe.Text.Replace("-", "").Replace(" ", "").Trim
                    End If


                    ' strCardBalance is later read by the release rejection message, so this
                    ' lookup affects whether that message says the card is already released.
                    If GlobalSettings.UserOptions.DebitDemoMode = False AndAlso Me.SwipeMode <> SwipeModes.PerDiemSignup _
                        AndAlso Me.SwipeMode <> SwipeModes.WorkReleaseDDSignup Then
                        strCardBalance = DebitCardsTokenized.GetCardBalanceLong(_CardNumber)
                    End If


                Else
                    ' Swipe path: plain reader output is parsed into a card number, and a parse
                    ' failure leaves it empty; encrypted reader output fills ksn, pinblock and
                    ' EncryptedData instead.
                    If (Not GlobalSettings.UserOptions.CreditCardReaderIsEncrypted()) Then
                        If Not ParseSwipe(txtSwipe.Text, LastName, FirstName, _CardNumber, ExpirationDate, ExpMonth, ExpYear, Track1, Track2) Then
                            _CardNumber = ""
                        End If
                    Else
                        CreditCard.GetEncryptedTrackData(txtSwipe.Text, ksn, pinblock, EncryptedData)

                    End If

                End If

                ' The card read above is now handled according to SwipeMode.
                Select Case Me.SwipeMode
                    Case SwipeModes.Release
                        ' A card is considered new when it has a non-empty number that has not
                        ' been seen yet, or when its ksn is not yet a key of KSNHash on an
                        ' encrypted reader; because OrElse short-circuits, KSNHashContains runs
                        ' only when the first test fails.
                        If (_CardNumber.Trim.Length > 0 AndAlso Not _CardNumbers.Contains(_CardNumber)) _
                            OrElse (GlobalSettings.UserOptions.CreditCardReaderIsEncrypted AndAlso Not KSNHashContains(ksn)) _
                            Then
                            ' Rejects the card outside demo mode: with the scanner, when
                            ' CardCanBeLoaded is false; otherwise, when AccountInquiry returns
                            ' false. In demo mode every new card is accepted.
                            If GlobalSettings.UserOptions.DebitDemoMode = False _
                                AndAlso (GlobalSettings.UserOptions.DebitCardBarcodeScanner OrElse Not libDebitCards.ModGeneral.AccountInquiry(GlobalSettings.UserOptions.DebitCardLibrary,
                                                                                                                         _CardNumber, strCardName, strCardBalance, GlobalSettings.UserOptions.CreditCardReaderIsEncrypted, ksn,
                                                                                                                         pinblock, EncryptedData, GlobalSettings.UserOptions.TransysaANI,
                                                                                                                         GlobalSettings.UserOptions.TransysaAgentNumber,
                                                                                                                         GlobalSettings.UserOptions.TransysaClientID, GlobalSettings.UserOptions.DebitCode,
                                                                                                                         GlobalSettings.UserOptions.CreditCardSiteCode, WSTokenManager.GetServiceAnswerComponents(Of SecureDebitCards.AccessTokenAnswerComponents)(modMisc.GetCreds()))) _
                                AndAlso Not (GlobalSettings.UserOptions.DebitCardBarcodeScanner AndAlso DebitCardsTokenized.CardCanBeLoaded(_CardNumber, strCardName)) Then

                                ' The rejection message names a holder when the looked-up balance
                                ' is positive or a holder name was returned, and otherwise asks
                                ' for a different card.
                                If CDbl(strCardBalance) > 0 Then
                                    txtCardDataLoaded.Text = "Card is already released to " & strCardName & "."
                                Else
                                    If strCardName.Trim.Length > 0 Then
                                        txtCardDataLoaded.Text = "Card is already released to " & strCardName & "."
                                    Else
                                        txtCardDataLoaded.Text = "Invalid Card.  Please " & _Method & " a different debit card."
                                    End If
                                End If

                                txtCardDataLoaded.Visible = True
                                txtSwipe.Focus()
                            Else

                                ' Accepting a card raises CardsLoaded, which lowers CardsNeeded by
                                ' one.
                                _CardsLoaded += 1


                                ' Finished when only one card was required or none remain; for
                                ' example, with 3 required, the first two loads prompt for 2 and
                                ' then 1 more, and the third disables the box.
                                If _CardsNeeded = 1 OrElse CardsNeeded = 0 Then
                                    txtSwipe.Visible = False
                                    txtSwipe.Enabled = False

                                    txtCardDataLoaded.Text = "Card Data Loaded.  Please click 'Save' to continue."
                                    RaiseEvent DoneSwiping()
                                    CardDataLoaded = True
                                    txtCardDataLoaded.Visible = True
                                Else
                                    txtCardDataLoaded.Text = "Card Data Loaded.  Please " & _Method & " " & CardsNeeded & " more cards."
                                    txtCardDataLoaded.Visible = True
                                    txtSwipe.Focus()
                                End If
                                ' Where the accepted card is stored depends on the input type: the
                                ' scanner adds to CardProxys, a plain swipe adds to CardNumbers,
                                ' and an encrypted swipe adds its encrypted data to KSNHash under
                                ' its ksn.
                                If GlobalSettings.UserOptions.DebitCardBarcodeScanner Then
                                    _CardProxys.Add(_CardNumber)
                                Else
                                    If (Not GlobalSettings.UserOptions.CreditCardReaderIsEncrypted) Then
                                        _CardNumbers.Add(_CardNumber)
                                    Else
                                        ' Hashtable compares byte array keys by reference, which
                                        ' is why duplicates are found through KSNHashContains and
                                        ' not through the table's own lookup.
                                        KSNHash.Add(ksn, EncryptedData)
                                    End If
                                End If
                            End If

                        Else
                            ' A card that fails the novelty test: when only one card is required,
                            ' just "Invalid Card" is shown; otherwise the message says whether it
                            ' is a duplicate.
                            If _CardsNeeded = 1 Then

                                txtCardDataLoaded.Text = "Invalid Card"
                                txtCardDataLoaded.Visible = True
                                txtSwipe.Focus()
                            Else
                                ' AndAlso binds tighter than OrElse, so this reads as (number
                                ' already seen on a plain reader) or (ksn already held on an
                                ' encrypted reader).
                                If _CardNumbers.Contains(_CardNumber) _
                                        AndAlso (Not GlobalSettings.UserOptions.CreditCardReaderIsEncrypted) _
                                        OrElse GlobalSettings.UserOptions.CreditCardReaderIsEncrypted AndAlso KSNHashContains(ksn) Then
                                    txtCardDataLoaded.Text = "Duplicate Card.  Please " & _Method & " " & CardsNeeded & " more cards."
                                    txtCardDataLoaded.Visible = True
                                    txtSwipe.Focus()
                                Else
                                    txtCardDataLoaded.Text = "Invalid Card.  Please " & _Method & " " & CardsNeeded & " more cards."
                                    txtCardDataLoaded.Visible = True
                                    txtSwipe.Focus()
                                End If
                            End If

                        End If
                    ' Inquiry mode only displays the holder and balance; it loads nothing and
                    ' never raises DoneSwiping.
                    Case SwipeModes.Inquiry

                        If GlobalSettings.UserOptions.DebitDemoMode = False Then
                            If GlobalSettings.UserOptions.DebitCardBarcodeScanner Then
                                Dim AccountInquiryResultString As String = ""
                                AccountInquiryResultString = DebitCardsTokenized.GetAccountInquiryResultString_Tokenized(_CardNumber)
                                txtCardDataLoaded.Text = AccountInquiryResultString
                                txtCardDataLoaded.Visible = True
                            Else
                                libDebitCards.ModGeneral.AccountInquiry(GlobalSettings.UserOptions.DebitCardLibrary, _CardNumber, strCardName, strCardBalance, GlobalSettings.UserOptions.CreditCardReaderIsEncrypted, ksn,
                                            pinblock, EncryptedData,
                                            GlobalSettings.UserOptions.TransysaANI,
                                            GlobalSettings.UserOptions.TransysaAgentNumber, GlobalSettings.UserOptions.TransysaClientID,
                                            GlobalSettings.UserOptions.DebitCode, GlobalSettings.UserOptions.CreditCardSiteCode, WSTokenManager.GetServiceAnswerComponents(Of SecureDebitCards.AccessTokenAnswerComponents)(modMisc.GetCreds()))

                                ' The balance text is converted with CLng before formatting, so it
                                ' must be a whole-number string.
                                txtCardDataLoaded.Text = "Card Holder: " & strCardName & vbNewLine _
                                                         & "Balance: " & modGeneral.MoneyFormat(CLng(strCardBalance))
                                txtCardDataLoaded.Visible = True
                            End If

                        Else
                            ' Demo mode shows fixed sample text and makes no lookup.
                            txtCardDataLoaded.Text = "Jane Q Sample" & vbNewLine & "$10.00"
                            txtCardDataLoaded.Visible = True
                        End If
                    ' The sign-up modes accept any non-empty number without a lookup or duplicate
                    ' check, and finish on the first card.
                    Case SwipeModes.PerDiemSignup
                        If _CardNumber.Trim.Length > 0 Then
                            txtSwipe.Visible = False
                            txtSwipe.Enabled = False

                            txtCardDataLoaded.Text = "Card Data Loaded.  Please click 'Save' to continue."
                            RaiseEvent DoneSwiping()
                            CardDataLoaded = True
                            txtCardDataLoaded.Visible = True

                            _CardProxys.Add(_CardNumber)
                        End If
                    Case SwipeModes.WorkReleaseDDSignup
                        If _CardNumber.Trim.Length > 0 Then
                            txtSwipe.Visible = False
                            txtSwipe.Enabled = False

                            txtCardDataLoaded.Text = "Card Data Loaded.  Please click 'Save' to continue."
                            RaiseEvent DoneSwiping()
                            CardDataLoaded = True
                            txtCardDataLoaded.Visible = True

                            _CardProxys.Add(_CardNumber)
                        End If
                    Case Else
                        ' An unhandled mode reaches the outer catch and is shown in a message box.
                        Throw New NotImplementedException($"Swipe mode {Me.SwipeMode} not implemented.")
                End Select
                ' Marks the key as handled and clears the box so the next card starts with empty
                ' text.
                e.Handled = True
                txtSwipe.Text = ""
                txtSwipe.Focus()
            End If
        Catch ex As Exception
            ' Any failure, whether from the card services, parsing, or the conversions above, is
            ' reported and the input is cleared, leaving the counts unchanged.
            MsgBox("Error: " & ex.Message)
            txtSwipe.Text = ""
        End Try
        ' Line feeds are always swallowed, so readers that end input with CR LF do not add a stray
        ' character.
        If e.KeyChar = ControlChars.Lf Then e.Handled = True
    End Sub

    ''' <summary>
    ''' True when KSNHash already has a key with the same bytes as ksn.
    ''' </summary>
    Private Function KSNHashContains(ByVal ksn As Byte()) As Boolean
        ' Nothing is rejected here, so callers must pass a ksn that the encrypted read has already
        ' filled.
        If ksn Is Nothing Then Throw New ArgumentNullException(NameOf(ksn))
        For Each key As Object In KSNHash.Keys
            ' Keys that are not byte arrays are skipped; byte array keys are compared element by
            ' element.
            Dim keyBytes As Byte() = TryCast(key, Byte())
            If keyBytes IsNot Nothing AndAlso keyBytes.SequenceEqual(ksn) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Extracts the card number, and for one layout the name and expiry, from raw reader text. It
    ''' returns False for input of 10 characters or fewer, and for any exception, including a
    ''' missing separator or a card-number rule that fails.
    ''' </summary>
    Private Shared Function ParseSwipe(ByVal SwipeData As String,
                      ByRef LastName As String, ByRef FirstName As String,
                      ByRef CardNumber As String, ByRef ExpirationDate As String,
                      ByRef ExpMonth As String, ByRef ExpYear As String, ByRef Track1 As String, ByRef Track2 As String) As Boolean
        'If Track1 is Nothing, don't fill these fields.

        Dim StartNumber As Integer = 0
        Dim StopNumber As Integer = 0
        Dim Format As Integer = -1

        Try
            ' The format is taken from the character at index 1 being "B", or else from the text
            ' containing "%E?;" or "%0", checked in that order; with none of these, the Select
            ' below throws and the result is False.
            If SwipeData.Length > 10 Then
                'Find the format of this card
                If Track1 IsNot Nothing Then
                    If SwipeData.Substring(1, 1) = "B" Then
                        Format = 0
                    ElseIf SwipeData.IndexOf("%E?;", 0, SwipeData.Length) >= 0 Then
                        Format = 1
                    ElseIf SwipeData.IndexOf("%0", 0, SwipeData.Length) >= 0 Then
                        Format = 2
                    End If

                    ' The track fields come from splitting on ";": Track1 is the first piece
                    ' without its first and last characters, and Track2 is the second piece
                    ' without its last character, left unset when there is no second piece.
                    Dim s As String() = SwipeData.Split(New Char() {";"c})
                    Track1 = s(0).Substring(1, s(0).Length - 2)
                    Try
                        Track2 = s(1).Substring(0, s(1).Length - 1)
                    Catch ex As Exception
                    End Try

                    Select Case Format
                        Case 0
                            StartNumber = 2 'Skip the %B
                            ' Format 0: the number runs from index 2 up to the first "^"; for
                            ' example, a "^" at index 18 gives Substring(2, 16).
                            StopNumber = SwipeData.IndexOf("^", 0, SwipeData.Length)

                            If StopNumber = -1 Then Throw New Exception("CC Number not found.")

                            CardNumber = SwipeData.Substring(StartNumber, StopNumber - StartNumber)

                            StartNumber = SwipeData.IndexOf("/", 0, SwipeData.Length) + 1

                            If StartNumber <= 0 Then Throw New Exception("Surname not found.")

                            ' The last name lies between that "^" and the "/", and the first name
                            ' runs from after the "/" up to the next "^".
                            LastName = SwipeData.Substring(StopNumber + 1, StartNumber - StopNumber - 2)

                            StopNumber = SwipeData.IndexOf("^", StartNumber, SwipeData.Length - StartNumber)

                            If StopNumber <= 0 Then Throw New Exception("First name not found.")

                            FirstName = SwipeData.Substring(StartNumber, StopNumber - StartNumber)

                            ' The four characters after the second "^" are taken as year then
                            ' month; splitting and rejoining them keeps the same year-month order
                            ' in ExpirationDate.
                            ExpirationDate = SwipeData.Substring(StopNumber + 1, 4)
                            ExpMonth = ExpirationDate.Substring(ExpirationDate.Length - 2, 2)
                            ExpYear = ExpirationDate.Substring(0, 2)
                            ExpirationDate = ExpYear & ExpMonth
                        Case 1
                            'Card number is always 13-16 characters. Expiration date is 4 characters.
                            'Track1 data is optional.
                            StartNumber = 4  'Skip the %E?;
                            ' Format 1: the number runs from index 4, just after "%E?;", up to the
                            ' first "=", followed by four expiry characters.
                            StopNumber = SwipeData.IndexOf("=", 0, SwipeData.Length)
                            If StopNumber = -1 Then Throw New Exception("CC Number not found.")
                            CardNumber = SwipeData.Substring(StartNumber, StopNumber - StartNumber)
                            ExpirationDate = SwipeData.Substring(StopNumber + 1, 4)
                            ExpMonth = ExpirationDate.Substring(ExpirationDate.Length - 2, 2)
                            ExpYear = ExpirationDate.Substring(0, 2)
                            ExpirationDate = ExpYear & ExpMonth
                        Case 2
                            StartNumber = 8
                            ' Format 2: the number runs from index 8 to the first "=" after it;
                            ' with no "=", IndexOf returns -1, Substring throws, and the result is
                            ' False.
                            StopNumber = SwipeData.IndexOf("=", StartNumber, SwipeData.Length - StartNumber)
                            CardNumber = SwipeData.Substring(StartNumber, StopNumber - StartNumber)
                        Case Else
                            Throw New Exception("Unknown Format.")
                    End Select

                End If

                ' Checks the number against its first digit: 4 needs 13 or 16 digits, 5 needs 16,
                ' 6 needs a "6011" prefix and 16 digits, and 3 needs a "34" or "37" prefix and 15
                ' digits; other first digits pass, and an empty number throws and gives False.
                Select Case CardNumber.Substring(0, 1)
                    Case "4"
                        If CardNumber.Length <> 13 And CardNumber.Length <> 16 Then Throw New Exception("Unknown Card Type")
                    Case "5"
                        If CardNumber.Length <> 16 Then Throw New Exception("Unknown Card Type")
                    Case "6"
                        If CardNumber.Substring(0, 4) <> "6011" Then Throw New Exception("Unknown Card Type")
                        If CardNumber.Length <> 16 Then Throw New Exception("Unknown Card Type")
                    Case "3"
                        If CardNumber.Substring(0, 2) <> "34" And CardNumber.Substring(0, 2) <> "37" Then Throw New Exception("Unknown Card Type")
                        If CardNumber.Length <> 15 Then Throw New Exception("Unknown Card Type")
                End Select

                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Once shown, the manual box stays visible; Enter pressed in it reads it instead of
    ''' txtSwipe.
    ''' </summary>
    Private Sub lnkManuallyEnterProxyName_Click(sender As Object, e As EventArgs) Handles lnkManuallyEnterProxyName.Click
        ' The link hides itself, so it can only be used once.
        txtManualEnter.Visible = True
        lnkManuallyEnterProxyName.Visible = False
    End Sub

End Class
