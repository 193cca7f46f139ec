' Edits the name, comment and active status of a financial entity that serves as an inventory
' location. The Inventory property must be set first, because it fills the fields and the status
' labels. Saving writes either a new entity or the given one, reloads the global location list and
' closes with OK.
Imports libLockdown

''' <summary>
''' Edits an inventory location (a financial entity of the Inventory group), in the form of the
''' vendor editor: name, notes and active status.
''' </summary>
Public Class frmINVInventoryEdit
    Inherits System.Windows.Forms.Form

    Private _Inventory As FinancialEntity

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Icon = My.Resources.Product2Icon
    End Sub

    Public Property Inventory() As FinancialEntity
        Get
            Return _Inventory
        End Get
        Set(ByVal value As FinancialEntity)
            ' Nothing is refused here, so every later method can use _Inventory without a check.
            If value Is Nothing Then Throw New ArgumentException("Inventory is Nothing.")
            _Inventory = value
            If _Inventory.Name.Trim.Length > 0 Then Text = _Inventory.Name + "-Inventory" Else Text = "Inventory"
            txtName.Text = _Inventory.Name
            txtComment.Text = _Inventory.Comment
            DisplayActiveStatus()
        End Set
    End Property

    Private Sub DisplayActiveStatus()
        ' One of the two labels is always visible, and cmdSave_Click reads lblActive.Visible as
        ' the active state to save.
        lblActive.Visible = _Inventory.IsActive
        lblInactive.Visible = Not _Inventory.IsActive
    End Sub

    Private Sub ToggleActive(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblActive.Click, lblInactive.Click
        ' The toggle writes to the entity at once, before any save.
        _Inventory.IsActive = Not _Inventory.IsActive
        DisplayActiveStatus()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If txtName.Text.Trim.Length = 0 Then
            MsgBox("Enter an inventory name.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim entity As FinancialEntity = _Inventory
        ' For an unsaved location the given object is left untouched. A fresh entity from a new
        ' FinancialEntityList takes the values and is put in the Inventory group.
        If _Inventory.IsNew Then
            Dim inventories As New FinancialEntityList
            entity = inventories.NewEntity
            entity.EntityGroup = FinancialEntity.EntityGroupEnum.Inventory
        End If
        entity.Name = txtName.Text.Trim
        entity.Comment = txtComment.Text
        entity.IsActive = lblActive.Visible
        If entity.IsNew Then
            ' New entities are stored through OpenEntity on the global database, and existing ones
            ' through DBUpdate.
            entity.OpenEntity(libLockdown.Globals.GlobalSettings.Database, 0L, Transaction.AddTypeEnum.Normal, "", False, Now, Now, "", 0L, 0L, False)
        Else
            entity.DBUpdate(Nothing)
        End If
        ' The shared list of locations is reloaded so other screens see the change.
        libLockdown.Globals.GlobalSettings.LoadInventoryLocations()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
