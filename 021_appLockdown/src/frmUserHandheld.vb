' Edits a user's handheld sign-in (user name, password and handheld administrator flag) in a
' dialog whose controls are all built in code. SetUser stores the User and fills the boxes from
' it. Save copies the boxes back into that stored User, so SetUser must run before Save is
' clicked. Save closes the dialog with OK, while Close leaves no OK result.
Imports libLockdown

''' <summary>
''' Sets the user's handheld sign-in: user name, password and whether the user is a handheld
''' administrator. Save writes the user.
''' </summary>
Public Class frmUserHandheld
    Inherits System.Windows.Forms.Form

    Private _User As User
    Private txtUserName As New TextBox
    Private txtPassword As New TextBox
    Private chkIsAdmin As New CheckBox
    Private WithEvents cmdSave As New Button
    Private WithEvents cmdClose As New Button

    Public Sub New()
        Me.Text = "Handheld"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(300, 140)
        Dim lblUser As New Label With {.Text = "User Name"}
        Dim lblPassword As New Label With {.Text = "Password"}
        lblUser.SetBounds(10, 13, 80, 20) : txtUserName.SetBounds(100, 10, 190, 22)
        lblPassword.SetBounds(10, 41, 80, 20) : txtPassword.SetBounds(100, 38, 190, 22)
        txtPassword.UseSystemPasswordChar = True
        chkIsAdmin.Text = "Handheld administrator" : chkIsAdmin.SetBounds(100, 66, 190, 22)
        cmdSave.Text = "Save" : cmdSave.SetBounds(120, 102, 80, 26)
        cmdClose.Text = "Close" : cmdClose.SetBounds(210, 102, 80, 26)
        Me.Controls.AddRange(New Control() {lblUser, txtUserName, lblPassword, txtPassword, chkIsAdmin, cmdSave, cmdClose})
        ' Enter runs Save and Escape runs Close.
        Me.AcceptButton = cmdSave
        Me.CancelButton = cmdClose
    End Sub

    Public Sub SetUser(ByVal User As User)
        _User = User
        txtUserName.Text = User.HandheldUserName
        txtPassword.Text = User.HandheldPassword
        chkIsAdmin.Checked = User.HandheldIsAdmin
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        _User.HandheldUserName = txtUserName.Text
        _User.HandheldPassword = txtPassword.Text
        _User.HandheldIsAdmin = chkIsAdmin.Checked
        ' An existing user is written with DBUpdate, while a new one is only changed in memory.
        If Not _User.IsNew Then _User.DBUpdate()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing without Save leaves the stored User untouched and the dialog result not OK.
    ''' </summary>
    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
