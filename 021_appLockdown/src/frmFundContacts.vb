Imports libLockdown

''' <summary>
''' Handles the editing of contact info for an processing fund source
''' </summary>
Public Class frmFundContacts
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
        ' cmdOK has no DialogResult, so it is set here for a modal caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub
End Class
