' Records payment of a bond transaction to a bondsman picked by the user. The caller must set Bond
' before the form loads, because its setter looks up the resident that the load handler shows. The
' account picker stores the chosen bondsman, and Save passes it to the bond's pay method, then
' closes the form.
Imports libLockdown


Public Class frmBondsmanPay

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private _Bond As Transaction
    Private _Bondsman As FinancialEntity
    Private Resident As FinancialEntity
    Public Property Bond As Transaction
        Get
            Return _Bond
        End Get
        Set(ByVal value As Transaction)
            _Bond = value
            Dim Residents As New FinancialEntityList
            ' Only the first matching entity is kept; if none is found, an exception is thrown.
            Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Bond.PrimaryEntityID)
            If Residents.Count = 0 Then
                Throw New Exception("Could not load resident for bond")
            Else
                Resident = Residents(0)
            End If
        End Set
    End Property
    Private Sub afCounty_AccountSelected(Entity As FinancialEntity, Committed As Boolean) Handles afCounty.AccountSelected
        ' Any selection replaces the bondsman, whether or not Committed is set.
        _Bondsman = Entity
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        If _Bondsman Is Nothing Then
            MessageBox.Show("You must select a bondsman.")
        Else
            ' Both date arguments get the same current time.
            _Bond.BondsmanBondPay(Nothing, _Bondsman, Date.Now, Date.Now, "")
            Me.Close()
        End If

    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub lblEditAgency_Click(sender As Object, e As EventArgs) Handles lblEditAgency.Click
        Using frm As New frmBondsmanEdit
            frm.ShowDialog()
        End Using
        ' Reloads the picker so changes made in the edit dialog appear.
        afCounty.ResetDropdown()
    End Sub

    Private Sub frmBondsmanPay_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Limits the picker to bondsmen only.
        afCounty.ShowBondsmen = True
        afCounty.ShowResidents = False
        afCounty.ShowSiteFunds = False
        afCounty.ShowEmployers = False
        afCounty.ShowBondSiteFunds = False
        afCounty.ResetDropdown()
        ' Needs Bond to have been set first, or Resident is Nothing here.
        lblBondInfoHeader.Text = Resident.DisplayName
        lblBondComment.Text = _Bond.CommentOrig
    End Sub
End Class
