' Shows the login dialog for the lockdown screen and picks standard, single-sign-on or LDAP logon
' from the site options when it loads; the site list fills on the first timer tick. Each login
' path checks that a site is picked, initializes that site's database through DatabaseInit, then
' authenticates and either closes with OK or reports the failure. A standard logon can take two
' steps: for a user flagged for web two-factor, the username label is relabelled, and the next
' attempt sends encrypted credentials to a web service instead. _LoginType, set at load and by the
' standard-login label, decides which path the Login button and the Enter key run. The form
' expects an Owner whose TopMost flag it switches off and on during login.
Imports System.ServiceModel
Imports System.Windows.Forms.DialogResult
Imports System.Windows.Forms.MouseButtons
Imports System.Drawing.Graphics
Imports System.Windows.Forms.FormWindowState
Imports System.Math
Imports System.Text.RegularExpressions
Imports System.Convert
Imports System.Web.Services.Protocols
Imports libLockdown


''' <summary>
''' Windows.Form: frmLogin Form Class
''' </summary>
Partial Public Class frmLogin
    ' Public Database Initialization Functions used by other modules
    Public DatabaseInit As DatabaseInitializer

    Public Sub New()
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Site selected via command line (for debug)
    ''' </summary>
    ''' <remarks></remarks>
    Public Property SelectedSite() As String
        Get
            Return _SelectedSite
        End Get
        Set(ByVal value As String)
            _SelectedSite = value
        End Set
    End Property
    ''' <summary>
    ''' Read by DisplaySites, where a non-empty value outranks the station and site defaults when
    ''' choosing which site to preselect.
    ''' </summary>
    Private _SelectedSite As String

    ''' <summary>
    ''' Starts as Standard. frmLogin_Load and lblStandardLogin_Click change it, and SelectLoginType
    ''' dispatches on it.
    ''' </summary>
    Private _LoginType As SiteOptions.LogonTypes = SiteOptions.LogonTypes.Standard

    ''' <summary>
    ''' Close Form Button Clicked.
    ''' </summary>
    ''' <remarks>Set the Form.DialogResult to cancel.</remarks>
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        ' Attempt to end the user's session.
        ' Otherwise just continue below...
        Try
            ' Any failure to end the session is swallowed, so Cancel still reaches the exit below.
            GlobalSettings.UserAuthEnd()
        Catch ex As Exception
        End Try
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        ' Application.Exit ends the whole application, so Cancel does not simply hand control back
        ' to the code that showed this form.
        Application.Exit()
    End Sub
    ''' <summary>
    ''' LogIn Button Clicked.
    ''' </summary>
    ''' <remarks>Validates the Login Username and Password and sets the Form.DialogResult</remarks>
    Private Sub cmdLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogin.Click
        SelectLoginType()
    End Sub

    Private Sub SelectLoginType()
        ' A logon type other than these three does nothing when Login is pressed.
        Select Case _LoginType
            Case SiteOptions.LogonTypes.SSO : SSO_Login()
            Case SiteOptions.LogonTypes.Standard : StandardLogin()
            Case SiteOptions.LogonTypes.LDAPAuth : LdapLogin()
        End Select
    End Sub

    Private Sub StandardLogin()
        If cmbSites.SelectedIndex < 0 Then
            MsgBox("Please select the site first.", MsgBoxStyle.Exclamation, "No Site Selected")
            Exit Sub
        End If

        'Temporarily disable the Lockdown screen to TopMost, so it doesn't override anything during Login...
        Me.Owner.TopMost = False
        ' Update makes the owner repaint now with TopMost cleared, before the database calls below
        ' run.
        Me.Owner.Update()

        Dim TargetSite As Site = CType(Me.cmbSites.SelectedItem.DataValue, Site)
        ' AttemptLogin sets this exact label text after a valid password for a web two-factor
        ' user, so the second submission skips site initialization and goes to Web2FALogin with
        ' the newly typed web credentials.
        If lblUsername.Text <> "Web Username" Then
            Try
                Call DatabaseInit.InitializeSite(TargetSite, libLockdown.Update.ProcessTypes.Lockdown, txtUsername.Text)
            Catch ex As DatabaseConnectionException
                'Want this to fail to bubble up -- this will be caught in modStartup
                If _KioskMode Then
                    EventLogEntry(Me.GetType, "Lockdown Error" & vbNewLine & "DATABASE CONNECTION ERROR" & vbNewLine & ex.Message, EventLogType.Error)
                Else
                    Dim objError As New frmErrorBox
                    objError.ErrorTitle = "DATABASE ERROR"
                    objError.MsgType = frmErrorBox.ErrorMsgType.ErrorMsg
                    objError.UserActionMsg = "1. Check with your network administrator and make sure this computer is properly communicating to the database server." & vbNewLine & vbNewLine & _
                    "2.  Ensure that the database server is currently active (there should be a server icon in the taskbar of the database server.)"
                    objError.ReasonMsg = "A connection to your database cannot be established." & vbNewLine & ex.Message & vbNewLine & ex.StackTrace
                    objError.ShowDialog()
                    objError = Nothing
                End If
                Throw
            Finally
                ' The owner goes back to TopMost whether initialization succeeded or threw, before
                ' the exception continues up.
                Me.Owner.TopMost = True
                Me.Owner.Update()
            End Try


            ' Lockout is checked only when the option is on and its attempt count is above zero.
            ' Only the first user matching the typed name is looked at, and users with Web2FA or
            ' IsInternal set are never blocked here. If no user matches, there is no lockout and
            ' the password check decides.
            Dim HasReachedMaxLoginAttempts As Boolean = False
            'check the login attempt


            If (GlobalSettings.UserOptions.PasswordLockoutAfterFailedAttempts("") AndAlso GlobalSettings.UserOptions.PasswordLockoutAfterFailedAttemptsAmount("") > 0) Then

                Dim User_list As New UserList
                User_list.DBFind(True, UserList.DBFindEnum.ByUserName, txtUsername.Text)

                If User_list.Count > 0 Then
                    Dim User As User = User_list.Item(0)
                    If Not User.Web2FA Then
                        If Not User.IsInternal Then
                            HasReachedMaxLoginAttempts = User.Lockout
                        End If
                    End If
                End If
            End If

            If HasReachedMaxLoginAttempts = False Then
                ' Runs only when no lockout applies; it shows its own messages and closes the form
                ' on success.
                AttemptLogin(TargetSite, txtUsername.Text, txtPassword.Text)
            Else
                ' The form stays open, so the user can still pick another site or account.
                MsgBox("You have reached the maximum amount of unsuccessful login attempts. Please contact an administrator to unlock your account")
            End If
        Else
            ' This branch restores nothing, so the owner's TopMost stays cleared from the step
            ' above while Web2FALogin runs.
            Web2FALogin(TargetSite, txtUsername.Text, txtPassword.Text)
        End If

    End Sub

    Private Sub SSO_Login()
        If cmbSites.SelectedIndex < 0 Then
            MsgBox("Please select the site first.", MsgBoxStyle.Exclamation, "No Site Selected")
            Exit Sub
        End If

        'Temporarily disable the Lockdown screen to TopMost, so it doesn't override anything during Login...
        Me.Owner.TopMost = False
        Me.Owner.Update()

        Dim TargetSite As Site = CType(Me.cmbSites.SelectedItem.DataValue, Site)
        Try
            ' txtUsername is hidden in the SSO layout, but whatever text it holds is still passed
            ' on.
            Call DatabaseInit.InitializeSite(TargetSite, libLockdown.Update.ProcessTypes.Lockdown, txtUsername.Text)
        Catch ex As DatabaseConnectionException
            'Want this to fail to bubble up -- this will be caught in modStartup
            If _KioskMode Then
                EventLogEntry(Me.GetType, "Lockdown Error" & vbNewLine & "DATABASE CONNECTION ERROR" & vbNewLine & ex.Message, EventLogType.Error)
            Else
                Dim objError As New frmErrorBox
                objError.ErrorTitle = "DATABASE ERROR"
                objError.MsgType = frmErrorBox.ErrorMsgType.ErrorMsg
                objError.UserActionMsg = "1. Check with your network administrator and make sure this computer is properly communicating to the database server." & vbNewLine & vbNewLine & _
                "2.  Ensure that the database server is currently active (there should be a server icon in the taskbar of the database server.)"
                objError.ReasonMsg = "A connection to your database cannot be established." & vbNewLine & ex.Message & vbNewLine & ex.StackTrace
                objError.ShowDialog()
                objError = Nothing
            End If
            Throw
        Finally
            Me.Owner.TopMost = True
            Me.Owner.Update()
        End Try


        ' No typed credentials are used here; LoginUser_SSO decides from the site alone.
        If DatabaseInit.LoginUser_SSO(TargetSite) Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            MsgBox("Unauthorized User.", , "")
        End If

    End Sub

    Private Sub LdapLogin()
        ' This outer Try catches everything, including the database error rethrown below. On the
        ' LDAP path, that error ends in a Login Failed message instead of leaving this method.
        Try
            If cmbSites.SelectedIndex < 0 Then
                MsgBox("Please select the site first.", MsgBoxStyle.Exclamation, "No Site Selected")
                Exit Sub
            End If
            'Temporarily disable the Lockdown screen to TopMost, so it doesn't override anything during Login...
            Me.Owner.TopMost = False
            Me.Owner.Update()

            Dim TargetSite As Site = CType(Me.cmbSites.SelectedItem.DataValue, Site)
            Try
                Call DatabaseInit.InitializeSite(TargetSite, libLockdown.Update.ProcessTypes.Lockdown, txtUsername.Text)
            Catch ex As DatabaseConnectionException
                'Want this to fail to bubble up -- this will be caught in modStartup
                If _KioskMode Then
                    EventLogEntry(Me.GetType, "Lockdown Error" & vbNewLine & "DATABASE CONNECTION ERROR" & vbNewLine & ex.Message, EventLogType.Error)
                Else
                    Dim objError As New frmErrorBox
                    objError.ErrorTitle = "DATABASE ERROR"
                    objError.MsgType = frmErrorBox.ErrorMsgType.ErrorMsg
                    objError.UserActionMsg = "1. Check with your network administrator and make sure this computer is properly communicating to the database server." & vbNewLine & vbNewLine & _
                    "2.  Ensure that the database server is currently active (there should be a server icon in the taskbar of the database server.)"
                    ' ex.ToString puts the exception type, message and stack trace in one string.
                    objError.ReasonMsg = "A connection to your database cannot be established." & vbNewLine & ex.ToString
                    objError.ShowDialog()
                    objError = Nothing
                End If
                Throw
            Finally
                Me.Owner.TopMost = True
                Me.Owner.Update()
            End Try
            ' The typed username and password go to the LDAP check only after the site database is
            ' initialized.
            If DatabaseInit.LoginUser_LdapAuth(TargetSite, txtUsername.Text, txtPassword.Text) Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                MsgBox("Unauthorized User.", , "")
            End If
        Catch e As Exception
            MessageBox.Show("Login Failed: " & e.Message, "Login Failed")
        End Try

    End Sub



    ''' <summary>
    ''' Train Button Clicked.
    ''' </summary>
    ''' <remarks>Validates the Training User and loads the Control Screen..</remarks>
    Private Sub cmdTrain_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdTrain.Click
        ' Select the Training Site in Combo Box...
        Dim TargetSite As Site = Nothing
        ' If no site is both training and active, the loop leaves TargetSite as the last site
        ' listed and the typed fields unchanged. If the list is empty, TargetSite stays Nothing.
        Dim ComboItem As Infragistics.Win.ValueListItem
        For Each ComboItem In cmbSites.Items
            TargetSite = CType(ComboItem.DataValue, Site)
            If TargetSite.IsTraining = True And TargetSite.IsActive = True Then
                cmbSites.SelectedItem = ComboItem
                txtUsername.Text = "TRAINING"
                txtPassword.Text = "TRAINING"
                Exit For
            End If
        Next
        'Initialize Selected Site only...
        Try
            ' Unlike the other paths, this one never changes the owner's TopMost flag around
            ' initialization.
            Call DatabaseInit.InitializeSite(TargetSite, libLockdown.Update.ProcessTypes.Lockdown, txtUsername.Text)
        Catch ex As DatabaseConnectionException
            'Want this to fail to bubble up -- this will be caught in modStartup
            If _KioskMode Then
                EventLogEntry(Me.GetType, "Lockdown Error" & vbNewLine & "DATABASE CONNECTION ERROR" & vbNewLine & ex.Message, EventLogType.Error)
            Else
                Dim objError As New frmErrorBox
                objError.ErrorTitle = "DATABASE ERROR"
                objError.MsgType = frmErrorBox.ErrorMsgType.ErrorMsg
                objError.UserActionMsg = "1. Check with your network administrator and make sure this computer is properly communicating to the database server." & vbNewLine & vbNewLine & _
                "2.  Ensure that the database server is currently active (there should be a server icon in the taskbar of the database server.)"
                objError.ReasonMsg = "A connection to your database cannot be established." & vbNewLine & ex.Message & vbNewLine & ex.StackTrace
                objError.ShowDialog()
                objError = Nothing
            End If
            Throw
        End Try
        ' Login User
        AttemptLogin(TargetSite, txtUsername.Text, txtPassword.Text)
    End Sub

    ''' <summary>
    ''' Password Lookup in Database if username and password match provided.
    ''' </summary>  
    ''' <param name="Site">Site object that is loaded in the combo box.</param>
    ''' <param name="UserName">The login name provided by the user.</param>
    ''' <param name="Password">The password provided by the user.</param>
    ''' <remarks>Closes the Login Form when the user is validated.</remarks>
    Private Sub AttemptLogin(ByVal Site As Site, ByVal UserName As String, ByVal Password As String)
        ' LoginUser fills in User and UserAgentBytes, and User is read only when it returns True.
        Dim UserAgentBytes As Byte() = Nothing
        Dim User As User = Nothing
        ' The branches are tried in order: web two-factor first, then a forced password reset,
        ' then a normal login with an optional expiry warning.
        If DatabaseInit.LoginUser(Site, UserName, Password, UserAgentBytes, User) Then

            'web 2fa
            If User.Web2FA _
               AndAlso Not String.IsNullOrEmpty(GlobalSettings.UserOptions.LockdownTransferAccessToken) Then
                ' This label text is the flag StandardLogin checks on the next submission.
                ' Clearing both boxes makes the user type the web credentials from scratch.
                lblUsername.Text = "Web Username"
                txtUsername.Text = String.Empty
                txtPassword.Text = String.Empty
                MsgBox("Please log in using your Lockdown Access Credentials.", , "")
                txtUsername.Focus()
            ElseIf User.ForcePasswordReset Then
                ' If the password dialog closes without OK, the login form stays open with no
                ' message and the user has to log in again.
                Dim frm = New frmPasswordEdit
                frm.TopMost = True
                frm.ShowNewPasswordRequired = True

                If frm.ShowDialog() = DialogResult.OK Then
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    Me.Close()
                End If
            Else
                ' For example, with PasswordDaysRemaining at 3 the user sees "Your password will
                ' expire in 3 day(s)" before the form closes.
                If User.PasswordResetWarning Then
                    MsgBox(String.Format("Your password will expire in {0} day(s)", User.PasswordDaysRemaining))
                End If

                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Else
            MsgBox("Bad Username or Password.", , "")
        End If
    End Sub

    Private Sub Web2FALogin(ByVal TargetSite As Site, ByVal Username As String, ByVal Password As String)
        Try
            ' Builds one pipe-separated token: the typed web username and password, then the
            ' current user's account type as its numeric value ("D" format), then that user's
            ' name. An account type of 2 gives something like "web|secret|2|LOCAL1".
            ' GlobalSettings.CurrentUser must already be set by the first login step.
            Dim passwordToken = String.Format(
              "{0}|{1}|{2}|{3}",
              Username,
              Password,
              GlobalSettings.CurrentUser.AccountType.ToString("D"),
              GlobalSettings.CurrentUser.UserName)

            Dim encryptedString As String = String.Empty

            Using RMCrypto As New System.Security.Cryptography.RijndaelManaged()
                ' A fresh random IV is made for each call. With RijndaelManaged's default 128-bit
                ' block it is 16 bytes.
                RMCrypto.GenerateIV()

                Dim encoding As New System.Text.UTF8Encoding
                ' The key is the site code padded on the left with spaces to 32 characters, then
                ' cut to 32. A 3-character code becomes 29 spaces plus the code, and a
                ' 40-character code keeps its first 32 characters.
                Dim cipherText = Crypto.EncryptAES(
                  passwordToken,
                  encoding.GetBytes(GlobalSettings.UserOptions.CreditCardSiteCode.PadLeft(32).Substring(0, 32)),
                  RMCrypto.IV)

                ' VB array bounds are upper indexes, hence the -1. A 16-byte IV and 48 bytes of
                ' ciphertext give 64 bytes, indexes 0 to 63.
                Dim encrypted(RMCrypto.IV.Length + cipherText.Length - 1) As Byte

                ' Concat IV and encrypted to make single array of bytes
                RMCrypto.IV.CopyTo(encrypted, 0)
                ' The IV comes first and the ciphertext follows it, so the receiver can split them
                ' by the IV length.
                cipherText.CopyTo(encrypted, RMCrypto.IV.Length)

                ' Base64 turns the IV-plus-ciphertext bytes into text the web service call can
                ' carry.
                encryptedString = Convert.ToBase64String(encrypted)

            End Using

            Dim transactionsWeb As LockdownTransactionsWeb.LockdownWeb = GlobalSettings.GetLockdownTransactionWebService
            ' The web service checks the encrypted token together with the service token, the
            ' email site code and answer components built from GetCreds.
            Dim resp As LockdownTransactionsWeb.LockdownCredentialResponse = transactionsWeb.VerifyLockdownAccessCredentials(
              GlobalSettings.UserOptions.AlvoZaKioskServiceToken,
              GlobalSettings.UserOptions.EmailSiteCode,
              encryptedString,
              WSTokenManager.GetServiceAnswerComponents(Of LockdownTransactionsWeb.AnswerComponents)(GetCreds()))

            ' The auth record is updated on both outcomes, so the database holds Success with the
            ' web user's GUID and name, or Failure.
            Dim auth As libLockdown.UserAuth = GlobalSettings.GetCurrentUserAuthDBSafe
            If resp.Success Then
                auth.AuthResponseWeb = UserAuth.WebAuthResponseEnum.Success
                auth.User2FA = resp.UserGUID
                auth.Username2FA = resp.WebUser
                auth.DBUpdate()

                ' The default comment the service returns is kept globally for later use.
                GlobalSettings.UserAutoComment = resp.DefaultComment

                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()

            Else
                auth.AuthResponseWeb = UserAuth.WebAuthResponseEnum.Failure
                auth.DBUpdate()
                ' Throwing sends a rejected credential through the same Catch as a transport
                ' error, so either one ends the process.
                Throw New Exception(resp.ErrorMessage)
            End If

        Catch ex As Exception
            MsgBoxLog("Lockdown Access Credentials Error", ErrorMsgType.ErrorMsg, "Could not authenticate your Lockdown Access Credentials.", "", ex)
            ' NotAttempted is saved only while the current auth still reads NotAttempted, for
            ' example when the service call failed before any response was recorded.
            If GlobalSettings.CurrentUserAuth.AuthResponseWeb = libLockdown.UserAuth.WebAuthResponseEnum.NotAttempted Then
                Dim auth As libLockdown.UserAuth = GlobalSettings.GetCurrentUserAuthDBSafe
                auth.AuthResponseWeb = UserAuth.WebAuthResponseEnum.NotAttempted
                auth.DBUpdate()
            End If
            ' The process ends with exit code 2 after any failure here; there is no retry from
            ' this form.
            System.Environment.Exit(2)

        End Try
    End Sub



    ''' <summary>
    ''' Provides Automatic Tabbing to Password TextBox.
    ''' </summary>
    Private Sub txtUsername_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUsername.KeyPress
        Try
            ' Enter moves to the password box only when the username is not blank. Setting Handled
            ' stops the key from being processed further.
            If e.KeyChar = Chr(Keys.Enter) Then
                If txtUsername.Text.Trim.Length > 0 Then
                    txtPassword.Focus()
                    e.Handled = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Starts the login when Enter is pressed in the Password TextBox.
    ''' </summary>
    Private Sub txtPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        Try
            ' Enter submits only when the password is not blank. Any exception from the login path
            ' is caught and discarded here, including a rethrown database error, while the Login
            ' button lets it propagate.
            If e.KeyChar = Chr(Keys.Enter) Then
                If txtPassword.Text.Trim.Length > 0 Then
                    SelectLoginType()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets up the login controls and starts loading the Sites.
    ''' </summary>
    Private Sub frmLogin_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' [IMPORTANT] Manage visible state of SSO Dialog
        If GlobalSettings.SiteOptions.ActiveDirectoryDomain.Length > 0 Then
            ' Without an Active Directory domain, the standard layout is used whatever LogonType
            ' says. With a domain but a LogonType other than SSO or LDAPAuth, neither branch runs,
            ' and _LoginType stays Standard with the designer's visibility.
            If GlobalSettings.SiteOptions.LogonType = SiteOptions.LogonTypes.SSO Then
                ' Hide Non-AD Logon Controls Here 
                txtUsername.Visible = False
                txtPassword.Visible = False
                lblUsername.Visible = False
                lblPassword.Visible = False
                lblInstructions.Visible = False
                lblStandardLogin.Visible = True
                ' In SSO mode only lblStandardLogin stays visible, which lets the user switch back
                ' to a username and password.
                _LoginType = SiteOptions.LogonTypes.SSO
            ElseIf GlobalSettings.SiteOptions.LogonType = SiteOptions.LogonTypes.LDAPAuth Then
                lblStandardLogin.Visible = True
                txtUsername.Visible = True
                txtPassword.Visible = True
                lblUsername.Visible = True
                lblPassword.Visible = True
                lblInstructions.Visible = True
                _LoginType = SiteOptions.LogonTypes.LDAPAuth
            End If
        Else
            lblStandardLogin.Visible = False
            txtUsername.Visible = True
            txtPassword.Visible = True
            lblUsername.Visible = True
            lblPassword.Visible = True
            lblInstructions.Visible = True
            _LoginType = SiteOptions.LogonTypes.Standard

        End If
        ' Set fade in timer...
        Me.timFadeIn.Enabled = True

        ' A hidden site box still holds the preselected site, and every login path needs a
        ' selection. If DisplaySites matches no site, the login paths stop at "Please select the
        ' site first."
        If GlobalSettings.StationConfig.HideSites Then
            Me.cmbSites.Visible = False
            lblSiteLabel.Visible = False
        Else
            Me.cmbSites.Visible = True
            lblSiteLabel.Visible = True
        End If
    End Sub
    Private Sub DisplaySites()
        Dim ComboItem As Infragistics.Win.ValueListItem
        Dim TargetSite As Site
        Dim SiteList_ As New SiteList
        Dim SiteCount As Integer

        ' The list is cleared first so SiteCount, which counts the items added in this run,
        ' matches each new item's index.
        cmbSites.Clear()
        SiteList_.DBFind(SiteList.DBFindEnum.All, 0)
        For Each TargetSite In SiteList_
            ComboItem = New Infragistics.Win.ValueListItem
            ComboItem.DisplayText = TargetSite.Name
            ComboItem.DataValue = TargetSite
            cmbSites.Items.Add(ComboItem)
            ' Preselection order: a non-empty SelectedSite is matched by trimmed, case-insensitive
            ' name. Otherwise, when the station has no default database name, the site whose ID
            ' equals DefaultSiteID wins. Otherwise the name is matched against that default
            ' database name.
            If Not _SelectedSite Is Nothing AndAlso _SelectedSite.Length > 0 Then
                If TargetSite.Name.Trim.ToUpper = _SelectedSite.Trim.ToUpper Then
                    ' With sites A, B and C and SelectedSite "b ", index 1 is selected. If several
                    ' sites match, the last one wins.
                    cmbSites.SelectedIndex = SiteCount
                End If
            ElseIf GlobalSettings.StationConfig.DefaultDatabaseName.Trim.Length < 1 Then
                If TargetSite.SiteID = GlobalSettings.SiteOptions.DefaultSiteID Then
                    cmbSites.SelectedIndex = SiteCount
                End If
            ElseIf TargetSite.Name.Trim.ToUpper = GlobalSettings.StationConfig.DefaultDatabaseName.Trim.ToUpper Then
                cmbSites.SelectedIndex = SiteCount
            End If
            ' Incremented after each add, so it equals the index of the next item to be added.
            SiteCount += 1
        Next

    End Sub

    Private Sub timFadeIn_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timFadeIn.Tick
        Try
            ' Sites load on the first tick after Load rather than inside Load, and disabling the
            ' timer keeps it to one run.
            DisplaySites()
            timFadeIn.Enabled = False
        Catch ex As Exception
            ' If loading fails, the form is made fully opaque and the timer stops, leaving the
            ' site list as filled so far.
            Me.Opacity = 1.0
            timFadeIn.Enabled = False
        End Try
    End Sub
    Private Sub lblStandardLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStandardLogin.Click
        ' Show Standard Login Controls here then hide AD Logon Label
        _LoginType = SiteOptions.LogonTypes.Standard
        ' Only this click, or a standard layout chosen at load, switches an SSO or LDAP form to
        ' standard logon. Nothing here switches it back.
        lblStandardLogin.Visible = False
        txtUsername.Visible = True
        txtPassword.Visible = True
        lblUsername.Visible = True
        lblPassword.Visible = True
        lblInstructions.Visible = True
    End Sub

    Private Sub lblStandardLogin_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles lblStandardLogin.MouseEnter
        ' The hand cursor marks the label as clickable, and MouseLeave restores the arrow.
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub lblStandardLogin_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles lblStandardLogin.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
