' Loads the message-export and deposit-export settings into the form, checks them when the user
' saves, and writes them back. On save, every problem found in an enabled section is added to one
' error text, so the user sees all failures in a single message box. Only when that text is still
' empty are all the settings written, and then the form closes. Two folder buttons fill a path box
' through a folder browser that opens at the station's shared folder.
Imports libLockdown.Globals

Public Class frmConfigureDataExport
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.LockIcon

    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' TryParse rejects blanks, decimals and values too large for Integer, and the second test
    ''' rejects zero and negatives. For example "12" passes, while "0", "-3", "1.5" and "" all fail.
    ''' </summary>
    Private Function IsPositiveInteger(strValue As String) As Boolean
        Dim intValue As Integer
        Return Integer.TryParse(strValue, intValue) AndAlso intValue > 0
    End Function


    ''' <summary>
    ''' A section whose checkbox is cleared is not checked at all, so its boxes can hold any text
    ''' and are still saved. strError starts as Nothing; appending to Nothing gives plain text, and
    ''' IsNullOrEmpty treats Nothing as empty, so an error-free run goes on to save.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Dim strError As String

        If chkEnableDepositsExport.Checked Then

            If String.IsNullOrEmpty(txtDepositsPublicKey.Text) Then
                strError &= "Deposits Public Key Cannot be Empty" & vbCrLf
            Else
                Try
                    ' The fixed word "test" is encrypted with the pasted key only to prove the key
                    ' can be used; the result is thrown away and any exception counts as a badly
                    ' formatted key.
                    Dim strTest = libLockdown.Crypto.RSAEncryptTripleDESKeyIV("test", txtDepositsPublicKey.Text)

                Catch ex As Exception
                    strError &= "Deposits Public Key Invalid Format" & vbCrLf
                End Try
            End If

            If String.IsNullOrEmpty(txtDepositsExportLocation.Text) Then
                strError &= "Deposits Export Location Cannot be Empty" & vbCrLf
            Else

                Try
                    ' Constructing DirectoryInfo does not require the folder to exist, so only a
                    ' path the constructor rejects is reported here.
                    Dim diNew As New IO.DirectoryInfo(txtDepositsExportLocation.Text)
                Catch ex As Exception
                    strError &= "Invalid Deposits Export Location Path" & vbCrLf
                End Try
            End If

            If Not IsPositiveInteger(txtDepositExportInterval.Text) Then
                strError &= "Deposit Export Interval Must be a Positive Number" & vbCrLf
            End If

            If Not IsPositiveInteger(txtMaximumNumberOfDeposits.Text) Then
                strError &= "Maximum Deposits Must be a Positive Number" & vbCrLf
            End If


        End If


        ' Repeats the deposit checks for the message export, using the message controls and
        ' wording.
        If chkEnableMessagesExport.Checked Then

                    If String.IsNullOrEmpty(txtMessagesPublicKey.Text) Then
                        strError &= "Messages Public Key Cannot be Empty" & vbCrLf
                    Else
                        Try
                            Dim strTest = libLockdown.Crypto.RSAEncryptTripleDESKeyIV("test", txtMessagesPublicKey.Text)

                        Catch ex As Exception
                            strError &= "Messages Public Key Invalid Format" & vbCrLf
                        End Try
                    End If

                    If String.IsNullOrEmpty(txtMessagesExportLocation.Text) Then
                        strError &= "Messages Export Location Cannot be Empty" & vbCrLf
                    Else

                        Try
                            Dim diNew As New IO.DirectoryInfo(txtMessagesExportLocation.Text)
                        Catch ex As Exception
                            strError &= "Invalid Messages Export Location Path" & vbCrLf
                        End Try
                    End If

                    If Not IsPositiveInteger(txtMessageExportInterval.Text) Then
                        strError &= "Messages Export Interval Must be a Positive Number" & vbCrLf
                    End If

                    If Not IsPositiveInteger(txtMaximumNumberofMessages.Text) Then
                        strError &= "Maximum Messages Must be a Positive Number" & vbCrLf
                    End If

                End If
        ' Each setting is given the control's Name as its argument, which is the same lookup Load
        ' omits.
        If String.IsNullOrEmpty(strError) Then

            GlobalSettings.UserOptions.LockdownTransferMessageDownloadEnabled(chkEnableMessagesExport.Name) = chkEnableMessagesExport.Checked
            GlobalSettings.UserOptions.LockdownTransferMessagesAsymmetricKey(txtMessagesPublicKey.Name) = txtMessagesPublicKey.Text
            ' The IsNumeric guard matters when the section is disabled, because its text was never
            ' checked. "abc" leaves the stored value untouched instead of making CInt throw.
            ' IsNumeric also accepts "2.5", and CInt rounds half to even, so 2 would be stored.
            If IsNumeric(txtMessageExportInterval.Text) Then GlobalSettings.UserOptions.LockdownTransferMessagesDownloadInterval(txtMessageExportInterval.Name) = CInt(txtMessageExportInterval.Text)
            GlobalSettings.UserOptions.LockdownTransferMessagesPath(txtMessagesExportLocation.Name) = txtMessagesExportLocation.Text
            If IsNumeric(txtMaximumNumberofMessages.Text) Then GlobalSettings.UserOptions.LockdownTransferMessagesLimit(txtMaximumNumberofMessages.Name) = CInt(txtMaximumNumberofMessages.Text)

            ' The key and path are written even when the deposit export is disabled, so empty or
            ' unchecked text replaces the stored values.
            GlobalSettings.UserOptions.LockdownTransferDepositInfoAsymmetricKey(txtDepositsPublicKey.Name) = txtDepositsPublicKey.Text
            GlobalSettings.UserOptions.LockdownTransferDepositInfoEnabled(chkEnableDepositsExport.Name) = chkEnableDepositsExport.Checked
            If IsNumeric(txtMaximumNumberOfDeposits.Text) Then GlobalSettings.UserOptions.LockdownTransferDepositInfoTransactionLimit(txtMaximumNumberOfDeposits.Name) = CInt(txtMaximumNumberOfDeposits.Text)
            GlobalSettings.UserOptions.LockdownTransferDepositInfoPath(txtDepositsExportLocation.Name) = txtDepositsExportLocation.Text
            If IsNumeric(txtDepositExportInterval.Text) Then GlobalSettings.UserOptions.LockdownTransferDepositInfoDownloadInterval(txtDepositExportInterval.Name) = CInt(txtDepositExportInterval.Text)

            ' Closing only after a successful write keeps the form open for corrections when
            ' validation fails.
            MsgBox("Saved.")
            Close()
        Else
            MsgBox(strError)
        End If
    End Sub

    Private Sub cmbDepositsFilePicker_Click(sender As Object, e As EventArgs) Handles cmbDepositsFilePicker.Click
        SetFolderPath(txtDepositsExportLocation)
    End Sub
    Private Sub cmbMessagesFilePicker_Click(sender As Object, e As EventArgs) Handles cmbMessagesFilePicker.Click
        SetFolderPath(txtMessagesExportLocation)
    End Sub
    ''' <summary>
    ''' An empty result from the folder browser leaves the current path in the box unchanged.
    ''' </summary>
    Public Sub SetFolderPath(txtFolderPath As Infragistics.Win.UltraWinEditors.UltraTextEditor)
        Dim strFolderPath As String = FolderBrowserDialogPath("Select your shared folder.", GlobalSettings.StationConfig.SharedFolder)
        If strFolderPath <> "" Then txtFolderPath.Text() = strFolderPath
    End Sub

    ''' <summary>
    ''' Reads the same settings that Save writes, so reopening the form shows the last saved values.
    ''' </summary>
    Private Sub frmConfigureDataExport_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' messages
        chkEnableMessagesExport.Checked = GlobalSettings.UserOptions.LockdownTransferMessageDownloadEnabled()
        txtMessagesPublicKey.Text = GlobalSettings.UserOptions.LockdownTransferMessagesAsymmetricKey()
        txtMessageExportInterval.Text = GlobalSettings.UserOptions.LockdownTransferMessagesDownloadInterval()
        txtMessagesExportLocation.Text = GlobalSettings.UserOptions.LockdownTransferMessagesPath()
        txtMaximumNumberofMessages.Text = GlobalSettings.UserOptions.LockdownTransferMessagesLimit()
        ' deposits info
        txtDepositsPublicKey.Text = GlobalSettings.UserOptions.LockdownTransferDepositInfoAsymmetricKey()
        chkEnableDepositsExport.Checked = GlobalSettings.UserOptions.LockdownTransferDepositInfoEnabled()
        txtMaximumNumberOfDeposits.Text = GlobalSettings.UserOptions.LockdownTransferDepositInfoTransactionLimit()
        txtDepositsExportLocation.Text = GlobalSettings.UserOptions.LockdownTransferDepositInfoPath()
        txtDepositExportInterval.Text = GlobalSettings.UserOptions.LockdownTransferDepositInfoDownloadInterval()
    End Sub
End Class
