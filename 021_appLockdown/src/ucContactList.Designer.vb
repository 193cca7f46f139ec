<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ucContactList
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("ContactList", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContactID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EntityID")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayName", -1, Nothing, 682975563, 0, 0)
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Title")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FirstName")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MiddleName")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LastName")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SurName")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("HomePhone")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("HomePhoneScrubbed")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BusinessPhone", -1, Nothing, 682975563, 1, 0)
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BusinessFax", -1, Nothing, 682975563, 2, 0)
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CarPhone")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MobilePhone")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Pager")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Radio")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OtherPhone")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayOneLineBusAddr", -1, Nothing, 682975563, 3, 0)
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayOneLineHomeAddr", -1, Nothing, 682975563, 4, 0)
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BusinessStreet")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BusinessCity")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BusinessState")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BusinessZIP")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("HomeStreet")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("HomeCity")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("HomeState")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("HomeZIP")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ShippingStreet")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ShippingCity")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ShippingState")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ShippingZIP")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Email")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Website")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IMAddress")
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Type")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsActive")
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SupervisorName")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Income")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Birthday")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GUIDRef")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Residents", 682975563)
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucContactList))
        Me.gridContacts = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Contacts = New libLockdown.ContactList()
        Me.lblBackground = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAdd = New Infragistics.Win.Misc.UltraLabel()
        Me.lblEdit = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDelete = New Infragistics.Win.Misc.UltraLabel()
        Me.lblMain = New Infragistics.Win.Misc.UltraLabel()
        Me.lblRightBorder = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTopBorder = New Infragistics.Win.Misc.UltraLabel()
        Me.lblBotBorder = New Infragistics.Win.Misc.UltraLabel()
        Me.picAuthContact = New System.Windows.Forms.PictureBox()
        Me.picClerk = New System.Windows.Forms.PictureBox()
        CType(Me.gridContacts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAuthContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picClerk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridContacts
        '
        Me.gridContacts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridContacts.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridContacts.DataSource = Me.Contacts
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.gridContacts.DisplayLayout.Appearance = Appearance1
        Me.gridContacts.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.Header.VisiblePosition = 24
        UltraGridColumn2.Header.VisiblePosition = 12
        UltraGridColumn3.Header.Caption = "Name"
        UltraGridColumn3.Width = 134
        UltraGridColumn4.Header.VisiblePosition = 25
        UltraGridColumn5.Header.VisiblePosition = 23
        UltraGridColumn6.Header.VisiblePosition = 43
        UltraGridColumn7.Header.VisiblePosition = 28
        UltraGridColumn8.Header.VisiblePosition = 37
        UltraGridColumn9.Header.VisiblePosition = 30
        UltraGridColumn10.Header.VisiblePosition = 9
        UltraGridColumn11.Header.Caption = "Phone"
        UltraGridColumn11.MaxWidth = 125
        UltraGridColumn11.MinWidth = 125
        UltraGridColumn11.Width = 125
        UltraGridColumn12.Header.Caption = "Fax"
        UltraGridColumn12.MaxWidth = 125
        UltraGridColumn12.MinWidth = 125
        UltraGridColumn12.Width = 125
        UltraGridColumn13.Header.VisiblePosition = 38
        UltraGridColumn14.Header.VisiblePosition = 16
        UltraGridColumn15.Header.VisiblePosition = 33
        UltraGridColumn16.Header.VisiblePosition = 21
        UltraGridColumn17.Header.VisiblePosition = 8
        UltraGridColumn18.Header.Caption = "Address"
        UltraGridColumn18.Width = 138
        UltraGridColumn19.Header.Caption = "Address"
        UltraGridColumn20.Header.VisiblePosition = 42
        UltraGridColumn21.Header.VisiblePosition = 26
        UltraGridColumn22.Header.VisiblePosition = 34
        UltraGridColumn23.Header.VisiblePosition = 14
        UltraGridColumn24.Header.VisiblePosition = 27
        UltraGridColumn25.Header.VisiblePosition = 40
        UltraGridColumn26.Header.VisiblePosition = 4
        UltraGridColumn27.Header.VisiblePosition = 36
        UltraGridColumn28.Header.VisiblePosition = 19
        UltraGridColumn29.Header.VisiblePosition = 31
        UltraGridColumn30.Header.VisiblePosition = 29
        UltraGridColumn31.Header.VisiblePosition = 35
        UltraGridColumn32.Header.VisiblePosition = 15
        UltraGridColumn33.Header.VisiblePosition = 10
        UltraGridColumn34.Header.VisiblePosition = 17
        UltraGridColumn35.Header.VisiblePosition = 22
        UltraGridColumn36.Header.VisiblePosition = 11
        UltraGridColumn37.Header.VisiblePosition = 18
        UltraGridColumn38.Header.VisiblePosition = 13
        UltraGridColumn39.Header.VisiblePosition = 44
        UltraGridColumn40.Header.VisiblePosition = 41
        UltraGridColumn41.Header.VisiblePosition = 32
        UltraGridColumn41.Width = 11
        UltraGridColumn42.Header.VisiblePosition = 20
        UltraGridColumn42.Width = 17
        UltraGridColumn43.Header.VisiblePosition = 39
        UltraGridColumn43.Width = 17
        UltraGridColumn44.Header.VisiblePosition = 6
        UltraGridColumn45.Header.VisiblePosition = 7
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45})
        UltraGridBand1.GroupHeadersVisible = False
        UltraGridGroup1.Header.Caption = "Contacts"
        UltraGridGroup1.Key = "Residents"
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        Me.gridContacts.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridContacts.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.gridContacts.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridContacts.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridContacts.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridContacts.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridContacts.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.Name = "Arial"
        Appearance2.FontData.SizeInPoints = 10.0!
        Appearance2.ForeColor = System.Drawing.Color.White
        Appearance2.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.gridContacts.DisplayLayout.Override.HeaderAppearance = Appearance2
        Me.gridContacts.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(7, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.gridContacts.DisplayLayout.Override.RowSelectorAppearance = Appearance3
        Me.gridContacts.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance4.BackColor = System.Drawing.Color.CornflowerBlue
        Me.gridContacts.DisplayLayout.Override.SelectedRowAppearance = Appearance4
        Me.gridContacts.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridContacts.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridContacts.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.gridContacts.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.gridContacts.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridContacts.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridContacts.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridContacts.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridContacts.Location = New System.Drawing.Point(0, 0)
        Me.gridContacts.Name = "gridContacts"
        Me.gridContacts.Size = New System.Drawing.Size(624, 128)
        Me.gridContacts.TabIndex = 233
        Me.gridContacts.TabStop = False
        Me.gridContacts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Contacts
        '
        Me.Contacts.DBSaveReload = True
        '
        'lblBackground
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBackground.Appearance = Appearance5
        Me.lblBackground.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackground.Location = New System.Drawing.Point(0, 0)
        Me.lblBackground.Name = "lblBackground"
        Me.lblBackground.Size = New System.Drawing.Size(688, 128)
        Me.lblBackground.TabIndex = 240
        '
        'lblAdd
        '
        Me.lblAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance6.Image = Global.appLockdown.My.Resources.Resources.add24
        Appearance6.TextHAlignAsString = "Center"
        Appearance6.TextVAlignAsString = "Middle"
        Me.lblAdd.Appearance = Appearance6
        Me.lblAdd.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblAdd.HotTrackAppearance = Appearance7
        Me.lblAdd.Location = New System.Drawing.Point(632, 0)
        Me.lblAdd.Name = "lblAdd"
        Me.lblAdd.Size = New System.Drawing.Size(56, 24)
        Me.lblAdd.TabIndex = 247
        Me.lblAdd.Text = "Add"
        Me.lblAdd.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblEdit
        '
        Me.lblEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance8.Image = Global.appLockdown.My.Resources.Resources.edit24
        Appearance8.TextHAlignAsString = "Center"
        Appearance8.TextVAlignAsString = "Middle"
        Me.lblEdit.Appearance = Appearance8
        Me.lblEdit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblEdit.HotTrackAppearance = Appearance9
        Me.lblEdit.Location = New System.Drawing.Point(632, 32)
        Me.lblEdit.Name = "lblEdit"
        Me.lblEdit.Size = New System.Drawing.Size(56, 24)
        Me.lblEdit.TabIndex = 248
        Me.lblEdit.Text = "Edit"
        Me.lblEdit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblDelete
        '
        Me.lblDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance10.Image = Global.appLockdown.My.Resources.Resources.forbidden24
        Appearance10.TextHAlignAsString = "Center"
        Appearance10.TextVAlignAsString = "Middle"
        Me.lblDelete.Appearance = Appearance10
        Me.lblDelete.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblDelete.HotTrackAppearance = Appearance11
        Me.lblDelete.Location = New System.Drawing.Point(632, 96)
        Me.lblDelete.Name = "lblDelete"
        Me.lblDelete.Size = New System.Drawing.Size(56, 24)
        Me.lblDelete.TabIndex = 249
        Me.lblDelete.Text = "Delete"
        Me.lblDelete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblMain
        '
        Me.lblMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance12.Image = Global.appLockdown.My.Resources.Resources.star_yellow24
        Appearance12.TextHAlignAsString = "Center"
        Appearance12.TextVAlignAsString = "Middle"
        Me.lblMain.Appearance = Appearance12
        Me.lblMain.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblMain.HotTrackAppearance = Appearance13
        Me.lblMain.Location = New System.Drawing.Point(632, 64)
        Me.lblMain.Name = "lblMain"
        Me.lblMain.Size = New System.Drawing.Size(56, 24)
        Me.lblMain.TabIndex = 250
        Me.lblMain.Text = "Main"
        Me.lblMain.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblRightBorder
        '
        Me.lblRightBorder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(165, Byte), Integer))
        Appearance14.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance14.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblRightBorder.Appearance = Appearance14
        Me.lblRightBorder.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblRightBorder.Location = New System.Drawing.Point(687, 0)
        Me.lblRightBorder.Name = "lblRightBorder"
        Me.lblRightBorder.Size = New System.Drawing.Size(1, 128)
        Me.lblRightBorder.TabIndex = 251
        '
        'lblTopBorder
        '
        Me.lblTopBorder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance15.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance15.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblTopBorder.Appearance = Appearance15
        Me.lblTopBorder.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblTopBorder.Location = New System.Drawing.Point(624, 0)
        Me.lblTopBorder.Name = "lblTopBorder"
        Me.lblTopBorder.Size = New System.Drawing.Size(64, 1)
        Me.lblTopBorder.TabIndex = 252
        '
        'lblBotBorder
        '
        Me.lblBotBorder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance16.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBotBorder.Appearance = Appearance16
        Me.lblBotBorder.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblBotBorder.Location = New System.Drawing.Point(624, 127)
        Me.lblBotBorder.Name = "lblBotBorder"
        Me.lblBotBorder.Size = New System.Drawing.Size(64, 1)
        Me.lblBotBorder.TabIndex = 253
        '
        'picAuthContact
        '
        Me.picAuthContact.Image = CType(resources.GetObject("picAuthContact.Image"), System.Drawing.Image)
        Me.picAuthContact.Location = New System.Drawing.Point(584, 112)
        Me.picAuthContact.Name = "picAuthContact"
        Me.picAuthContact.Size = New System.Drawing.Size(16, 16)
        Me.picAuthContact.TabIndex = 255
        Me.picAuthContact.TabStop = False
        Me.picAuthContact.Visible = False
        '
        'picClerk
        '
        Me.picClerk.Image = CType(resources.GetObject("picClerk.Image"), System.Drawing.Image)
        Me.picClerk.Location = New System.Drawing.Point(600, 112)
        Me.picClerk.Name = "picClerk"
        Me.picClerk.Size = New System.Drawing.Size(16, 16)
        Me.picClerk.TabIndex = 254
        Me.picClerk.TabStop = False
        Me.picClerk.Visible = False
        '
        'ucContactList
        '
        Me.Controls.Add(Me.picAuthContact)
        Me.Controls.Add(Me.picClerk)
        Me.Controls.Add(Me.lblBotBorder)
        Me.Controls.Add(Me.lblTopBorder)
        Me.Controls.Add(Me.lblRightBorder)
        Me.Controls.Add(Me.lblMain)
        Me.Controls.Add(Me.lblEdit)
        Me.Controls.Add(Me.lblAdd)
        Me.Controls.Add(Me.gridContacts)
        Me.Controls.Add(Me.lblDelete)
        Me.Controls.Add(Me.lblBackground)
        Me.Name = "ucContactList"
        Me.Size = New System.Drawing.Size(688, 128)
        CType(Me.gridContacts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAuthContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picClerk, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblAdd As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblEdit As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDelete As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Contacts As libLockdown.ContactList
    Friend WithEvents gridContacts As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblMain As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblRightBorder As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTopBorder As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBotBorder As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBackground As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picClerk As System.Windows.Forms.PictureBox
    Friend WithEvents picAuthContact As System.Windows.Forms.PictureBox
End Class
