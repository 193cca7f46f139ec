Imports libLockdown

''' <summary>
''' Asks for what the debit card company needs before a release (see
''' DebitCardsTokenized.InformationIsNeeded): the birthdate, and for the contact also state and
''' ZIP. It goes on the contact when there is one, else on the resident; SaveChanges writes it.
''' </summary>
Public Class frmDebitReleaseInformationNeeded

    Private _Resident As FinancialEntity
    Private _Contact As Contact
    Private _SaveChanges As Boolean

    Public Sub New(ByVal Resident As FinancialEntity, ByVal Contact As Contact, ByVal SaveChanges As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.CreditCardsIcon
        _Resident = Resident
        _Contact = Contact
        _SaveChanges = SaveChanges

    End Sub

    Private Sub frmDebitReleaseInformationNeeded_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode Then Exit Sub
        Dim Birthday As Date = If(_Contact IsNot Nothing, _Contact.Birthday, _Resident.Birthday)
        If Birthday > #1/1/1900# Then dtBirthday.Value = Birthday Else dtBirthday.Value = Date.Today
        Dim HasContact As Boolean = _Contact IsNot Nothing
        lblState.Visible = HasContact
        txtState.Visible = HasContact
        lblZIP.Visible = HasContact
        txtZIP.Visible = HasContact
        If HasContact Then
            txtState.Text = _Contact.HomeState
            txtZIP.Text = _Contact.HomeZIP
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If dtBirthday.Value.Date >= Date.Today OrElse dtBirthday.Value <= #1/1/1900# Then
            MsgBox("Please enter the birthdate.", MsgBoxStyle.Exclamation, "Information Needed")
            Exit Sub
        End If
        If _Contact IsNot Nothing AndAlso (txtState.Text.Trim.Length = 0 OrElse txtZIP.Text.Trim.Length = 0) Then
            MsgBox("Please enter the state and ZIP code.", MsgBoxStyle.Exclamation, "Information Needed")
            Exit Sub
        End If
        Try
            If _Contact IsNot Nothing Then
                _Contact.Birthday = dtBirthday.Value.Date
                _Contact.HomeState = txtState.Text.Trim
                _Contact.HomeZIP = txtZIP.Text.Trim
                If _SaveChanges AndAlso Not _Contact.IsNew Then _Contact.DBUpdate(Nothing)
            Else
                _Resident.Birthday = dtBirthday.Value.Date
                If _SaveChanges Then _Resident.DBUpdate(Nothing)
            End If
        Catch ex As Exception
            MsgBoxLog("Error Saving", ErrorMsgType.ErrorMsg, "Try this again in a few minutes.  If the problem persists, contact technical support.", ex.Message)
            Exit Sub
        End Try
        DialogResult = DialogResult.OK
        Close()
    End Sub

End Class
