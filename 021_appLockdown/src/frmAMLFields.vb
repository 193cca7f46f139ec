Imports libLockdown.CCService

''' <summary>
''' Dialog that collects the payer's details and hands them back through its properties once OK
''' passes validation; Cancel leaves those properties unchanged.
''' </summary>
Public Class frmAMLFields

#Region "Properties"

    Private _SourceType As libLockdown.CCService.SourceTypes
    ''' <summary>
    ''' Gets or sets the source type for the addition payment. 
    ''' </summary>
    ''' <value>The source type for the addition payment</value>
    ''' <returns>SourceTypes</returns>
    Public Property SourceType() As libLockdown.CCService.SourceTypes
        Get
            SourceType = _SourceType
        End Get
        Set(ByVal Value As libLockdown.CCService.SourceTypes)
            _SourceType = Value
        End Set
    End Property

    Private _BillingAddress As String
    ''' <summary>
    ''' Gets or sets the billing address for the additional payment.
    ''' </summary>
    ''' <value>The billing address</value>
    ''' <returns>String</returns>
    Public Property BillingAddress() As String
        Get
            BillingAddress = _BillingAddress
        End Get
        Set(ByVal Value As String)
            _BillingAddress = Value
            txtBillingAddress.Text = Value
        End Set
    End Property

    Private _BillingZIP As String
    ''' <summary>
    ''' Gets or sets the billing ZIP code for the additional payment.
    ''' </summary>
    ''' <value>The billing ZIP code</value>
    ''' <returns>String</returns>
    Public Property BillingZIP() As String
        Get
            BillingZIP = _BillingZIP
        End Get
        Set(ByVal Value As String)
            _BillingZIP = Value
            txtBillingZip.Text = Value
        End Set
    End Property

    Private _BillingPhone As String
    ''' <summary>
    ''' Gets or sets the billing phone for the additional payment.
    ''' </summary>
    ''' <value>The billing phone</value>
    ''' <returns>String</returns>
    Public Property BillingPhone() As String
        Get
            BillingPhone = _BillingPhone
        End Get
        Set(ByVal Value As String)
            _BillingPhone = Value
            txtBillingPhone.Text = Value
        End Set
    End Property

    Private _DOB As String
    ''' <summary>
    ''' Gets or sets the date of birth for the additional payment 
    ''' </summary>
    ''' <value>The date of birth of the account holder</value>
    ''' <returns>DateTime</returns>
    Public Property DOB() As DateTime
        Get
            ' Only readable after OK or after DOB was set, because until then _DOB is Nothing and
            ' Parse throws; the stored text is parsed with the current culture.
            DOB = DateTime.Parse(_DOB)
        End Get
        Set(ByVal Value As DateTime)
            ' The date is stored as text, so the getter must parse it back.
            _DOB = Value
            txtDOB.Text = Value.ToShortDateString
        End Set
    End Property

    Private _SSN As String
    ''' <summary>
    ''' Gets or sets the ssn for the additional payment 
    ''' </summary>
    ''' <value>The ssn of the account holder</value>
    ''' <returns>String</returns>
    Public Property SSN() As String
        Get
            SSN = _SSN
        End Get
        Set(ByVal Value As String)
            _SSN = Value
            txtSSN.Text = Value
        End Set
    End Property

    Private _FirstNameOnCard As String
    ''' <summary>
    ''' Gets or sets the first name on the card for the additional payment 
    ''' </summary>
    ''' <value>The first name of the account holder</value>
    ''' <returns>String</returns>
    Public Property FirstName() As String
        Get
            FirstName = _FirstNameOnCard
        End Get
        Set(ByVal Value As String)
            ' This sets only the backing field and leaves txtFirstName as it is; OK then replaces
            ' this value with whatever the text box holds.
            _FirstNameOnCard = Value
        End Set
    End Property
    Private _LastNameOnCard As String

    ''' <summary>
    ''' Gets or sets the last name on the card for the additional payment 
    ''' </summary>
    ''' <value>The last name of the account holder</value>
    ''' <returns>String</returns>
    Public Property LastName() As String
        Get
            Return _LastNameOnCard
        End Get
        Set(ByVal Value As String)
            _LastNameOnCard = Value
        End Set
    End Property
#End Region

#Region "Constructors"

    ''' <summary>
    ''' Creates a new instance of frmAMLFields.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Handles the Click event for the CmdOK Button.
    ''' </summary>
    ''' <param name="sender">The object which sent the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs">EventArgs</see> for the event.</param>
    ''' <remarks>This validates the input and sets the property values and sets the DialogResult to 
    ''' OK and closes the form.</remarks>
    Private Sub CmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOK.Click

        ' The values are copied from the controls only when every check passes, so a failed OK
        ' never overwrites what the properties returned before.
        If ValidateForm() Then
            _DOB = txtDOB.Text
            _BillingAddress = txtBillingAddress.Text
            _BillingPhone = txtBillingPhone.Text
            _BillingZIP = txtBillingZip.Text
            _FirstNameOnCard = txtFirstName.Text
            _LastNameOnCard = txtLastName.Text
            _SSN = txtSSN.Text

            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Handles the Click event for the CmdClose Button.
    ''' </summary>
    ''' <param name="sender">The object which sent the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs">EventArgs</see> for the event.</param>
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click

        ' Cancel leaves the backing fields untouched, so the properties still return whatever was
        ' set before the dialog opened.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' Validates That a value has been set for each required field
    ''' </summary>
    ''' <returns>Boolean representing whether the form is valid (true) or not (false)</returns>
    ''' <remarks>Since we'll often have to call this without firing off the click of the OK 
    ''' button, I broke it out into a separate function.</remarks>
    Public Function ValidateForm() As Boolean
        ' Once a check fails, the later checks are skipped, so only the first bad field gets a
        ' message and the focus. The checks run in tab order: first name, last name, address,
        ' phone, ZIP, DOB, SSN.
        Dim fSuppressMessage As Boolean = False

        ' Trim makes a field holding only spaces count as empty.
        If Not fSuppressMessage AndAlso _
        txtFirstName.Text.Trim = String.Empty Then
            fSuppressMessage = True
            MsgBox("The cardholder's first name must be provided.")
            txtFirstName.Focus()
        End If

        If Not fSuppressMessage AndAlso _
                    txtLastName.Text.Trim = String.Empty Then
            fSuppressMessage = True
            MsgBox("The cardholder's last name must be provided.")
            txtLastName.Focus()
        End If

        If Not fSuppressMessage AndAlso _
        txtBillingAddress.Text.Trim = String.Empty Then
            fSuppressMessage = True
            MsgBox("The billing address must be provided.")
            txtBillingAddress.Focus()
        End If

        ' IsFullyInput fails when any mask position is left blank, for example a phone number with
        ' nine digits.
        If Not fSuppressMessage AndAlso _
        Not txtBillingPhone.IsFullyInput Then
            fSuppressMessage = True
            MsgBox("Please provide a valid phone number.")
            txtBillingPhone.Focus()
        End If

        ' The ZIP is only checked for being non-blank; any text up to 15 characters is accepted.
        If Not fSuppressMessage AndAlso _
        txtBillingZip.Text.Trim = String.Empty Then
            fSuppressMessage = True
            MsgBox("The billing zip code for the card must be provided.")
            txtBillingZip.Focus()
        End If

        If Not fSuppressMessage Then
            ' A filled mask does not prove the date exists. For example, 02/30/1990 fits
            ' mm/dd/yyyy but fails Parse, which uses the current culture.
            If txtDOB.IsFullyInput Then
                Try
                    ' The parsed value is not used; only whether Parse throws matters.
                    Dim d As Date = Date.Parse(txtDOB.Text)
                Catch ex As Exception
                    fSuppressMessage = True
                    MsgBox("Please provide a valid birthday.")
                    txtDOB.Focus()
                End Try
            Else
                fSuppressMessage = True
                MsgBox("Please provide a valid birthday.")
                txtDOB.Focus()
            End If
        End If

        If Not fSuppressMessage AndAlso _
        Not txtSSN.IsFullyInput Then
            fSuppressMessage = True
            MsgBox("Please provide a valid social security number.")
            txtSSN.Focus()
        End If

        ' This is public and shows message boxes and moves the focus, so any caller gets those
        ' side effects too.
        ValidateForm = Not fSuppressMessage
    End Function

#End Region

End Class
