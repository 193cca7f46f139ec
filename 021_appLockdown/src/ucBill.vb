' Shows and edits one bill: the billed account (Entity), the account it pays, the amount, a
' comment and an optional tag. The pay-to account lives in both _PayEntity and the ucPayAccount
' picker. When a caller sets PayEntity, the picker is moved to match while its selection event is
' muted. When the user picks an account, the picker's event updates _PayEntity and raises
' AfterNewInmate, and a committed pick also raises DisplaySimilarBills. Callers then read
' SimilarBills for the billed account's active bills to that payee, check ValidForm before saving,
' and call ResetForm for the next bill.
Imports libLockdown

''' <summary>
''' The bill part of the billing screens: the account that is paid (PayEntity), the amount in
''' cents, the comment and an optional tag. Entity is the account that is billed.
''' </summary>
Public Class ucBill

    ''' <summary>
    ''' May stay Nothing, so SimilarBills tests for Nothing before querying.
    ''' </summary>
    Private _Entity As FinancialEntity
    ''' <summary>
    ''' Starts as an empty entity, and the setter and the selection handler both replace Nothing
    ''' with a new one, so code here reads EntityID without a null test.
    ''' </summary>
    Private _PayEntity As New FinancialEntity
    Private _Disable_ucPayAccount As Boolean = False
    ''' <summary>
    ''' Raised only while the PayEntity setter is moving the picker, so any AccountSelected fired by
    ''' that lookup does not overwrite _PayEntity or raise events back to the caller.
    ''' </summary>
    Private _bIgnoreSelectEvent As Boolean = False

    Public Event AfterNewInmate(ByVal Entity As libLockdown.FinancialEntity, ByVal Committed As Boolean)
    Public Event DisplaySimilarBills()

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property Entity() As FinancialEntity
        Get
            Return _Entity
        End Get
        Set(ByVal Value As FinancialEntity)
            _Entity = Value
        End Set
    End Property

    ''' <summary>The account paid by the bill; an empty entity (EntityID 0) until one is chosen.</summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property PayEntity() As FinancialEntity
        Get
            Return _PayEntity
        End Get
        Set(ByVal Value As FinancialEntity)
            _PayEntity = If(Value, New FinancialEntity)
            ' Only a real account (EntityID above 0) is looked up, and never in the designer.
            If _PayEntity.EntityID > 0 AndAlso Not Me.DesignMode Then
                _bIgnoreSelectEvent = True
                Try
                    ' Residents are found by their resident ID string, and every other group by
                    ' EntityID as a site fund.
                    If _PayEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                        ucPayAccount.FindResident(_PayEntity.ResidentIDString, False, True)
                    Else
                        ucPayAccount.FindSiteFund(_PayEntity.EntityID)
                    End If
                Catch ex As Exception
                End Try
                ' Cleared after the Try block, so the flag is reset even when a lookup throws.
                _bIgnoreSelectEvent = False
            End If
        End Set
    End Property

    Public Property Amount() As Long
        Get
            Return nmAmount.Value
        End Get
        Set(ByVal Value As Long)
            nmAmount.Value = Value
        End Set
    End Property

    Public Property Comment() As String
        Get
            Return txtComment.Text
        End Get
        Set(ByVal Value As String)
            txtComment.Text = Value
        End Set
    End Property

    ''' <summary>The chosen tag, or 0 for none.</summary>
    Public ReadOnly Property TagID() As Integer
        Get
            ' No selection and the "(None)" item, whose DataValue is Nothing, both give 0.
            If cmbTag.SelectedItem Is Nothing OrElse cmbTag.SelectedItem.DataValue Is Nothing Then Return 0
            Return CInt(CType(cmbTag.SelectedItem.DataValue, Tag).TagID)
        End Get
    End Property

    ''' <summary>Locks the pay-to account, as when a caller sets it.</summary>
    Public Property Disable_ucPayAccount() As Boolean
        Get
            Return _Disable_ucPayAccount
        End Get
        Set(ByVal Value As Boolean)
            _Disable_ucPayAccount = Value
            ' The account box and its search icon are locked together, so the search menu cannot
            ' change a fixed payee.
            ucPayAccount.Enabled = Not Value
            picSearch.Enabled = Not Value
        End Set
    End Property

    ''' <summary>The billed account's active bills to the same pay-to account.</summary>
    Public ReadOnly Property SimilarBills() As TransactionList
        Get
            Dim q As New TransactionList
            ' With no billed account, an empty list comes back without a database query.
            If _Entity IsNot Nothing AndAlso _Entity.EntityID > 0 Then
                q.DBFind(True, TransactionList.DBFindEnum.ActiveBillsByEntity, _Entity.EntityID)
                ' With no payee chosen, every active bill of the billed account is returned;
                ' otherwise only bills whose SecEntityID matches, newest first, e.g. payee 42
                ' gives the filter "SecEntityID = 42".
                If _PayEntity.EntityID > 0 Then
                    q.ActivateFilter("SecEntityID = " & _PayEntity.EntityID, "DateWritten DESC", DataViewRowState.CurrentRows)
                End If
            End If
            Return q
        End Get
    End Property

    Public Function ValidForm() As Boolean
        ' Checks run in this order and stop at the first failure, which shows one message, focuses
        ' that field and returns False.
        If _PayEntity Is Nothing OrElse _PayEntity.EntityID < 1 Then
            MsgBox("Please select the account to pay.", MsgBoxStyle.Exclamation, "No Account Selected")
            ucPayAccount.Focus()
            Return False
        End If
        If nmAmount.Value <= 0 Then
            MsgBox("Please enter an amount.", MsgBoxStyle.Exclamation, "No Amount")
            nmAmount.Focus()
            Return False
        End If
        If txtComment.Text.Trim.Length = 0 Then
            MsgBox("Please enter a comment.", MsgBoxStyle.Exclamation, "No Comment")
            txtComment.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>Clears the amount; the pay-to account and comment stay for the next bill.</summary>
    Public Sub ResetForm()
        nmAmount.Value = 0
        ' Index 0 is the "(None)" item that LoadTags puts first.
        If cmbTag.Items.Count > 0 Then cmbTag.SelectedIndex = 0
    End Sub

    Private Sub LoadTags()
        cmbTag.Items.Clear()
        ' This first item carries no tag, which TagID reads as 0.
        cmbTag.Items.Add(New Infragistics.Win.ValueListItem With {.DisplayText = "(None)", .DataValue = Nothing})
        Dim p As New TagList
        p.DBFind(TagList.DBFindEnum.AllActive, 0)
        For Each tagItem As Tag In p
            cmbTag.Items.Add(New Infragistics.Win.ValueListItem With {.DisplayText = tagItem.Name, .DataValue = tagItem})
        Next
        cmbTag.SelectedIndex = 0
        ' The tag row shows only when tags are in use.
        lblTag.Visible = p.Count > 0
        cmbTag.Visible = p.Count > 0
    End Sub

    Private Sub ucBill_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode Then Exit Sub
        Try
            LoadTags()
        Catch ex As Exception
            ' A load failure is only logged; the control stays usable with whatever items were
            ' added.
            EventLogEntry(Me.GetType, ex.Message, EventLogType.Error, ex)
        End Try
    End Sub

    Private Sub ucPayAccount_AccountSelected(ByVal Entity As libLockdown.FinancialEntity, ByVal Committed As Boolean) Handles ucPayAccount.AccountSelected
        If _bIgnoreSelectEvent Then Exit Sub
        ' AfterNewInmate is raised for every pick, committed or not; similar bills and the focus
        ' move to the amount only on a committed pick.
        _PayEntity = If(Entity, New FinancialEntity)
        RaiseEvent AfterNewInmate(Entity, Committed)
        If Committed Then
            RaiseEvent DisplaySimilarBills()
            nmAmount.Focus()
        End If
    End Sub

    Private Sub picSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSearch.Click
        ucPayAccount.ActivateSearchOptionMenu()
    End Sub

End Class
