Imports libLockdown
''' <summary>
''' Lets the user view, validate and save the transfer-service access token kept in the global user
''' options. On load, the stored token is shown and checked at once. The update button checks the
''' typed token and saves it on success, or asks whether to save it anyway on failure. ValidateToken
''' runs a length check before calling the service's AuthenticatedRequestTest, and reports each
''' stage through UpdateStatusIndicator, which recolors a panel and label.
''' </summary>
Public Class frmAccessTokenOptions

    Public Sub New()
        Me.InitializeComponent()
        Me.Icon = My.Resources.LockIcon 'Change icon
    End Sub

    Private Sub frmAccessTokenOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The indexed option is read with an empty-string key, the same key used when saving, so
        ' load and save address the same stored value.
        Dim token As String = Globals.GlobalSettings.UserOptions.LockdownTransferAccessToken("")
        Me.txtAccessToken.Text = token
        ' The result is ignored here; only the status indicator changes. The service call blocks
        ' Load until it returns.
        Me.ValidateToken(token)
    End Sub

    Private Sub cmdUpdateToken_Click(sender As Object, e As EventArgs) Handles cmdUpdateToken.Click
        If Me.ValidateToken(txtAccessToken.Text) Then
            Globals.GlobalSettings.UserOptions.LockdownTransferAccessToken("") = txtAccessToken.Text
            MessageBox.Show("Access Token Saved.")
        Else
            ' A failed check does not block saving, so the user can still store a token that could
            ' not be verified, including one whose check threw an exception.
            Dim userResponse As DialogResult = MessageBox.Show("The token was not successfully validated. Would you like to save anyway?", "Save Access Token", MessageBoxButtons.YesNo)
            If userResponse = DialogResult.Yes Then
                Globals.GlobalSettings.UserOptions.LockdownTransferAccessToken("") = txtAccessToken.Text
                MessageBox.Show("Access Token Saved.")
            Else
                MessageBox.Show("Access Token NOT Saved.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the token is non-empty, exactly 64 characters long and accepted by
    ''' the service. Every other path, including exceptions, leaves isValid False and paints the
    ''' indicator red.
    ''' </summary>
    Private Function ValidateToken(token As String) As Boolean
        Dim isValid As Boolean = False

        Call UpdateStatusIndicator("Querying. . .", Color.Yellow)

        Try
            If String.IsNullOrEmpty(token) Then
                Call UpdateStatusIndicator("Not Configured", Color.Red)
            Else
                'Ensure token is 64 characters
                If token.Length <> 64 Then
                    ' For example, a 63-character token shows "Invalid Length. Got 63, Expected
                    ' 64" without contacting the service.
                    Call UpdateStatusIndicator("Invalid Length. Got " + token.Length.ToString + ", Expected 64", Color.Red)
                Else
                    'Check against webservice
                    Dim serviceReference As ILockdownTransferSvc = ServiceWrappers.GetLockdownTransfer(Globals.GlobalSettings.UserOptions.LockdownTransferEndpoint(""), token)
                    ' The proxy is built from the configured endpoint plus the token, and the same
                    ' token is also passed to the test request.
                    Dim response As LockdownTransfer.ILockdownTransferwsAuthenticatedResponse = serviceReference.AuthenticatedRequestTest(token)

                    If response.Success = False Then
                        ' On rejection, the service's own message is shown as the status text.
                        Call UpdateStatusIndicator(response.Message, Color.Red)
                    Else
                        Call UpdateStatusIndicator("Token Valid", Color.Green)
                        isValid = True
                    End If
                End If
            End If
        Catch ex As Exception
            Call UpdateStatusIndicator("Exception Encountered. Check EventVwr", Color.Red)
            ' ex.ToString writes the full exception, including its stack trace, to the event log,
            ' while the label shows only a short hint.
            Call EventLogEntry(Me.GetType, "Exception setting token on frmAccessTokenOptions: " & ex.ToString, EventLogType.Error)
            isValid = False
        End Try

        Return isValid
    End Function

    Private Sub UpdateStatusIndicator(message As String, color As Color)
        'Update the text and status indicator color, then force an update
        Me.lblStatus.Text = message
        Me.pnlStatusIndicator.BackColor = color
        ' Update forces an immediate repaint. Without it, the yellow "Querying" state would not
        ' appear while the blocking service call runs on the UI thread.
        Me.lblStatus.Update()
        Me.pnlStatusIndicator.Update()
    End Sub

End Class
