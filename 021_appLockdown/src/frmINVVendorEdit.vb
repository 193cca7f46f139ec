' Edit form for one vendor record and its first vendor-detail row, plus the vendor's contacts.
' Assigning the Vendor property loads the detail and contacts and fills the controls. The Save
' button then re-reads the records from the database, copies the control values onto them and
' writes them back, entity first and detail second. The active flag is toggled on the assigned
' vendor, but Save reads it back from the visibility of the active picture.
Imports clDatabase
Imports libLockdown

Public Class frmINVVendorEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Vendor being edited; also supplies the active flag and the entity ID used for lookups.
    ''' </summary>
    Dim _Vendor As FinancialEntity
    ''' <summary>
    ''' Detail rows found for the vendor's entity ID when the Vendor property is set; only the first
    ''' row is used.
    ''' </summary>
    Dim _Details As VendorDetailList
    Dim _Detail As VendorDetail

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Icon = My.Resources.TruckRedIcon
    End Sub
    '-----------------------------------------------------------//
    '----------------Vendor GET/SET---------------------------//
    '-----------------------------------------------------------//
    Public Property Vendor() As FinancialEntity
        Get
            Return _Vendor
        End Get
        Set(ByVal value As FinancialEntity)
            ' The rest of the setter reads the vendor's name and ID, so Nothing is rejected up
            ' front.
            If (value Is Nothing) Then Throw New ArgumentException("Vendor is Nothing.")
            _Vendor = value
            _Details = New VendorDetailList()
            _Details.DBFind(VendorDetailList.DBFindEnum.ByEntityID, _Vendor.EntityID)
            ' When several detail rows exist, only the first is shown, and an empty result leaves
            ' _Detail as Nothing.
            If _Details.Count > 0 Then
                _Detail = _Details.Item(0)
            Else
                _Detail = Nothing
            End If

            'set text
            If _Vendor.Name.Trim.Length > 0 Then
                Text = _Vendor.Name + "-Vendor"
            Else
                Text = "Vendor"
            End If

            ' A new vendor has no saved ID, so contacts are only loaded for existing vendors.
            UcContactList1.IsNewEntity = _Vendor.IsNew
            If Not (_Vendor.IsNew) Then
                UcContactList1.LoadContacts(_Vendor.EntityID)
            End If

            ' The active pictures must be set here, because Save takes the active flag from
            ' picActive.Visible.
            DisplayActiveStatus()
            UpdateDisplay()
        End Set
    End Property
    '---------------------------------------------------------------------------
    ' Procedure:    UpdateDisplay
    ' Description:  Updates the form display elements.
    '---------------------------------------------------------------------------
    Public Sub UpdateDisplay()
        If Not _Vendor Is Nothing Then
            txtName.Text = _Vendor.Name
            txtComment.Text = _Vendor.Comment
            txtChecksPaidTo.Text = _Vendor.CheckPayTo
            nmAmount.Value = _Vendor.MinimumShippingBalance

            ' When there is no detail, only the code box is cleared. The other detail controls
            ' keep whatever they held before.
            If _Detail Is Nothing Then
                Me.txtCode.Text = ""
            Else
                txtCode.Text = _Detail.Code
                txtBlanketAward.Text = _Detail.BlanketAward
                txtSubAccount.Text = _Detail.SubAccountNumber
                dtExpiry.Value = _Detail.ExpiryDate
            End If
        End If
    End Sub
    '---------------------------------------------------------------------------
    ' Procedure:    CmdClose_Click
    ' Description:  Closes form.
    '---------------------------------------------------------------------------
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
    '---------------------------------------------------------------------------
    ' Procedure:    cmdSave_Click
    ' Description:  Saves form data to database.
    '
    ' Modification history:
    '
    ' Date      Reason
    ' 08/14/06  Also save Code (which is the subaccount#)
    ' 09/25/08  Check for duplicate vendor names
    ' 06/29/09  Add Inventory account#
    ' 04/10/12  Vendor ContactList
    '---------------------------------------------------------------------------
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        ' With no vendor assigned, a message is shown and the form still closes below.
        If Not _Vendor Is Nothing Then
            Dim vendorList As FinancialEntityList
            Dim entity As FinancialEntity
            Dim dc As VendorDetailList
            Dim d As VendorDetail

            vendorList = New FinancialEntityList
            dc = New VendorDetailList

            ' Existing records are fetched again by entity ID, and the edits are applied to those
            ' fresh copies rather than to _Vendor.
            If _Vendor.IsNew Then
                entity = vendorList.NewEntity
                entity.EntityGroup = FinancialEntity.EntityGroupEnum.Vendor

                d = dc.NewVendorDetail
            Else
                vendorList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Vendor.EntityID)
                If vendorList.Count > 0 Then
                    entity = vendorList.Item(0)

                    dc.DBFind(VendorDetailList.DBFindEnum.ByEntityID, _Vendor.EntityID)
                    If dc.Count > 0 Then
                        d = dc.Item(0)
                    Else
                        ' An existing vendor with no detail row gets a new one, which is inserted
                        ' by DBNew below.
                        d = dc.NewVendorDetail
                    End If
                Else
                    'doesn't exist and it should
                    MsgBox("Can't find vendor record for updating.", MsgBoxStyle.Critical)
                    ' Leaves the form open so nothing is saved against a missing record.
                    Exit Sub
                End If

            End If
            entity.Name = txtName.Text
            entity.CheckPayTo = txtChecksPaidTo.Text
            entity.Comment = txtComment.Text
            d.Code = txtCode.Text
            d.SubAccountNumber = txtSubAccount.Text
            d.BlanketAward = txtBlanketAward.Text
            d.ExpiryDate = CDate(dtExpiry.Value)
            ' Reads the active state from the picture, which DisplayActiveStatus keeps in step
            ' with _Vendor.IsActive.
            entity.IsActive = Me.picActive.Visible
            entity.MinimumShippingBalance = Me.nmAmount.Value

            Try
                ' New entities are created through OpenEntity with fixed default arguments, and
                ' existing ones through DBUpdate.
                If (entity.IsNew) Then
                    entity.OpenEntity(libLockdown.Globals.GlobalSettings.Database, 0L, Transaction.AddTypeEnum.Normal, "", False, Now, Now, "", 0L, 0L, False)
                Else
                    entity.DBUpdate(Nothing)
                End If

                ' Set after the entity is written, so a new detail takes the entity ID as it
                ' stands after saving.
                d.EntityID = entity.EntityID
                If (d.IsNew) Then
                    d.DBNew(Nothing)
                Else
                    d.DBUpdate(Nothing)
                End If

            Catch ex As DuplicateVendorException
                MsgBox("There is already a vendor by this name.  Change the name and try again.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
                Exit Sub
            End Try

            'update the contact list
            UcContactList1.SaveContacts(entity.EntityID)

        Else
            MsgBox("Missing Vendor information.", MsgBoxStyle.Critical)
        End If

        'close the screen.
        Me.Close()
    End Sub
    '---------------------------------------------------------------------------
    ' Procedure:    ToggleActive
    ' Description:  Toggles active status for vendor.
    '---------------------------------------------------------------------------
    Private Sub ToggleActive(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picInactive.Click, lblInactive.Click, picActive.Click, lblActive.Click
        ' Flips only the in-memory flag. Nothing reaches the database until Save.
        _Vendor.IsActive = Not (_Vendor.IsActive)
        DisplayActiveStatus()
    End Sub
    '---------------------------------------------------------------------------
    ' Procedure:    DisplayActiveStatus
    ' Description:  Displays the active status for vendor.
    '---------------------------------------------------------------------------
    Private Sub DisplayActiveStatus()
        If (_Vendor.IsActive) Then
            picActive.Visible = True
            lblActive.Visible = True
            picInactive.Visible = False
            lblInactive.Visible = False
        Else
            picActive.Visible = False
            lblActive.Visible = False
            picInactive.Visible = True
            lblInactive.Visible = True
        End If
    End Sub

    Private Sub UltraLabel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraLabel2.Click

    End Sub

    Private Sub cmdHelp_Click(sender As Object, e As EventArgs) Handles cmdHelp.Click
        Dim p As New System.Diagnostics.Process()
        ' The help page address is passed to the process as its file name, so the system opens it
        ' with its associated handler.
        p.StartInfo.FileName = "http://www.vendorhelp.example/help/InventoryVendorCreate.html"
        p.Start()
    End Sub
End Class
