Imports libLockdown

''' <summary>
''' Edits the contacts of a resident (opened from the account screen and the debit release)
''' </summary>
Public Class frmResidentContacts
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Icon = My.Resources.IdCardIcon

    End Sub
    Private _Entity As FinancialEntity
    Public Property Entity() As FinancialEntity
        Get
            Return _Entity
        End Get
        Set(ByVal value As FinancialEntity)
            _Entity = value
            ' Value must not be Nothing. The flag is only ever raised here and never cleared, so
            ' it stays set after a new entity.
            If _Entity.IsNew Then
                ucContactList1.IsNewEntity = True
            End If
            ucContactList1.LoadContacts(CInt(_Entity.EntityID))
        End Set
    End Property

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' cmdOK has no DialogResult, so a modal caller gets Cancel here too.
        Close()
    End Sub
End Class
