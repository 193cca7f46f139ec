' Collects a property item in a dialog whose options are set through the properties and the
' ShowDialog overload before it opens. Load fills the group list from the supplied
' PropertyGroupList and preselects a group, first by name and then by the edited item's group; for
' an existing item it also locks fields. Save and Save & New both run SaveProperty, which
' validates and then either creates a new item through CreateProperty or updates the existing one.
' The batch GUID is created on the first new save and kept on the form, so items saved from one
' instance share it.
Imports libLockdown

''' <summary>
''' Receives a property item for a resident, or edits one (ResidentProperty). Save closes with OK;
''' Save &amp; New closes with Retry so the caller opens it again for the next item of the batch.
''' </summary>
Public Class frmPropertyEdit

    Private _Resident As FinancialEntity
    Private _ResidentProperty As ResidentProperty
    Private _PropertyGroupList As PropertyGroupList
    Private _ResidentPropertyList As ResidentPropertyList
    Private _CompleteEdit As Boolean = False
    Private _MassPropertyEntry As Boolean = False
    Private _EnableReceiveDate As Boolean = False
    Private _ShowAllPropertyGroups As Boolean = False
    Private _SelectedGroup As String = ""
    Private _InventoryEntityID As Integer = 0
    Private _GUIDReceiveBatch As Guid = Guid.Empty

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.BoxIcon

    End Sub

#Region " Properties "

    Public Property Resident() As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal Value As FinancialEntity)
            _Resident = Value
        End Set
    End Property

    ''' <summary>An existing item to edit; Nothing to receive a new one.</summary>
    Public Property ResidentProperty() As ResidentProperty
        Get
            Return _ResidentProperty
        End Get
        Set(ByVal Value As ResidentProperty)
            _ResidentProperty = Value
        End Set
    End Property

    ''' <summary>Every field may be changed, the value and group of an existing item included.</summary>
    Public Property CompleteEdit() As Boolean
        Get
            Return _CompleteEdit
        End Get
        Set(ByVal Value As Boolean)
            _CompleteEdit = Value
        End Set
    End Property

    Public Property MassPropertyEntry() As Boolean
        Get
            Return _MassPropertyEntry
        End Get
        Set(ByVal Value As Boolean)
            _MassPropertyEntry = Value
        End Set
    End Property

    Public Property EnableReceiveDate() As Boolean
        Get
            Return _EnableReceiveDate
        End Get
        Set(ByVal Value As Boolean)
            _EnableReceiveDate = Value
        End Set
    End Property

    Public Property ShowAllPropertyGroups() As Boolean
        Get
            Return _ShowAllPropertyGroups
        End Get
        Set(ByVal Value As Boolean)
            _ShowAllPropertyGroups = Value
        End Set
    End Property

    ''' <summary>The name of the group chosen at the start.</summary>
    Public Property SelectedGroup() As String
        Get
            Return _SelectedGroup
        End Get
        Set(ByVal Value As String)
            _SelectedGroup = Value
        End Set
    End Property

    Public Property InventoryEntityID() As Integer
        Get
            Return _InventoryEntityID
        End Get
        Set(ByVal Value As Integer)
            _InventoryEntityID = Value
        End Set
    End Property

    ''' <summary>The receive batch the new items join.</summary>
    Public Property GUIDReceiveBatch() As Guid
        Get
            Return _GUIDReceiveBatch
        End Get
        Set(ByVal Value As Guid)
            _GUIDReceiveBatch = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Stores the lists and the starting locations, then opens modally. CompleteEdit is ORed with
    ''' the property, so passing False cannot clear a True already set. A Nothing location becomes
    ''' empty combo text.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal PropertyGroupList As PropertyGroupList, ByVal ResidentPropertyList As ResidentPropertyList, ByVal CompleteEdit As Boolean, ByVal Location1 As Object, ByVal Location2 As Object, ByVal Location3 As Object) As DialogResult
        _PropertyGroupList = PropertyGroupList
        _ResidentPropertyList = ResidentPropertyList
        _CompleteEdit = _CompleteEdit OrElse CompleteEdit
        cmbLocation1.Text = If(Location1 Is Nothing, "", Location1.ToString)
        cmbLocation2.Text = If(Location2 Is Nothing, "", Location2.ToString)
        cmbLocation3.Text = If(Location3 Is Nothing, "", Location3.ToString)
        Return MyBase.ShowDialog()
    End Function

    Private Sub frmPropertyEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode Then Exit Sub
        cmbGroup.Items.Clear()
        If _PropertyGroupList IsNot Nothing Then
            For Each Group As PropertyGroup In _PropertyGroupList
                ' Inactive groups are listed only when ShowAllPropertyGroups is set. Each entry
                ' keeps its PropertyGroup as DataValue, so SaveProperty can read the group ID
                ' back.
                If Group.IsActive OrElse _ShowAllPropertyGroups Then
                    cmbGroup.Items.Add(New Infragistics.Win.ValueListItem With {.DisplayText = Group.GroupName, .DataValue = Group})
                    ' A name match selects the entry. If two groups share a name, the later one
                    ' wins, because each match overwrites the index.
                    If Group.GroupName = _SelectedGroup Then cmbGroup.SelectedIndex = cmbGroup.Items.Count - 1
                End If
            Next
        End If
        ' With no name match the first listed group is taken, so a non-empty list always has a
        ' selection. An empty list leaves none, and ValidForm then rejects the save.
        If cmbGroup.SelectedIndex < 0 AndAlso cmbGroup.Items.Count > 0 Then cmbGroup.SelectedIndex = 0

        ' The receive date starts at now and can be changed only when EnableReceiveDate is set.
        dtReceived.Value = Date.Now
        dtReceived.Enabled = _EnableReceiveDate
        nmQty.Value = 1

        If _ResidentProperty IsNot Nothing Then
            txtDescription.Text = _ResidentProperty.ItemDescription
            ' The edited item's own group overrides the name-based choice. If that group is not
            ' listed, the earlier selection stays.
            For i As Integer = 0 To cmbGroup.Items.Count - 1
                If CType(cmbGroup.Items(i).DataValue, PropertyGroup).PropertyGroupID = _ResidentProperty.PropertyGroupID Then cmbGroup.SelectedIndex = i
            Next
            ' Only the description may change unless the whole item is edited.
            cmbGroup.Enabled = _CompleteEdit
            nmValue.Enabled = _CompleteEdit
            ' An existing item is a single record, so quantity is locked and Save & New is hidden;
            ' such a form closes only through Save or Close.
            nmQty.Enabled = False
            cmdSaveNew.Visible = False
        End If
        txtDescription.Focus()
    End Sub

    ''' <summary>
    ''' The checks run in order and stop at the first failure. Only the description check moves
    ''' focus.
    ''' </summary>
    Private Function ValidForm() As Boolean
        If txtDescription.Text.Trim.Length = 0 Then
            MsgBox("Please describe the item.", MsgBoxStyle.Exclamation, "Property")
            txtDescription.Focus()
            Return False
        End If
        If cmbGroup.SelectedItem Is Nothing Then
            MsgBox("Please choose the property group.", MsgBoxStyle.Exclamation, "Property")
            Return False
        End If
        If nmQty.Value < 1 Then
            MsgBox("The quantity must be at least 1.", MsgBoxStyle.Exclamation, "Property")
            Return False
        End If
        Return True
    End Function

    Private Function SaveProperty() As Boolean
        If Not ValidForm() Then Return False
        ' SelectedItem cannot be Nothing here, because ValidForm has already checked it.
        Dim Group As PropertyGroup = CType(cmbGroup.SelectedItem.DataValue, PropertyGroup)
        Try
            ' A new item sends the description, value, group, date, comment, three locations, item
            ' number, quantity, inventory entity and batch to CreateProperty along with the list
            ' to update. The remaining arguments are fixed constants.
            If _ResidentProperty Is Nothing Then
                ' The first new save on this form creates the GUID and later saves reuse it. The
                ' property can be read afterwards, so the caller can hand it to the next form of
                ' the batch.
                If _GUIDReceiveBatch = Guid.Empty Then _GUIDReceiveBatch = Guid.NewGuid
                ' With no resident (the property screen's New) the item is received unassigned.
                Call If(_Resident, New FinancialEntity).CreateProperty(txtDescription.Text.Trim, nmValue.Value, Group.PropertyGroupID, dtReceived.Value, txtComment.Text,
                                         cmbLocation1.Text, cmbLocation2.Text, cmbLocation3.Text, txtItemNumber.Text.Trim, _ResidentPropertyList,
                                         "", False, CType(0, ResidentProperty.PropertyCondition), 0, CInt(nmQty.Value), _InventoryEntityID,
                                         _GUIDReceiveBatch, Guid.Empty)
            Else
                ' Only the description always changes; the group is written only under
                ' CompleteEdit, and DBUpdate then saves the item.
                _ResidentProperty.ItemDescription = txtDescription.Text.Trim
                If _CompleteEdit Then _ResidentProperty.PropertyGroupID = Group.PropertyGroupID
                _ResidentProperty.DBUpdate(Nothing)
            End If
        Catch ex As Exception
            ' Any failure shows the error and returns False, so the form stays open with the
            ' entries intact.
            MsgBoxLog("Error Saving Property", ErrorMsgType.ErrorMsg, "Try this again in a few minutes.  If the problem persists, contact technical support.", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If SaveProperty() Then
            ' OK tells the caller that the item was saved.
            DialogResult = DialogResult.OK
            Close()
        End If
    End Sub

    Private Sub cmdSaveNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveNew.Click
        If SaveProperty() Then
            ' Retry tells the caller to reopen the form for another item. A failed save leaves the
            ' form open and returns nothing yet.
            DialogResult = DialogResult.Retry
            Close()
        End If
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

End Class
