Imports Infragistics.Win.UltraWinGrid
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucKioskOrders
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'This call is required by the Windows Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucKioskOrders))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductOrderCode")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Quantity")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductShortDescription")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplaySalePrice")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplaySaleSubtotal")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("ProductOrderCode")
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Quantity")
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("ProductShortDescription")
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("DisplaySalePrice")
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("DisplaySaleSubtotal")
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Inmate1 As libLockdown.FinancialEntity = New libLockdown.FinancialEntity()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.UltraGrid1 = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraDataSource1 = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblOrderTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblSubtotal = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTaxes = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTotal = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel()
        Me.Fill_Panel = New System.Windows.Forms.Panel()
        Me.panelKeypad = New System.Windows.Forms.Panel()
        Me.cmdCancelItem = New Infragistics.Win.Misc.UltraButton()
        Me.cmdRemoveItem = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtQty = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmdEnter = New Infragistics.Win.Misc.UltraButton()
        Me.keyDelete = New Infragistics.Win.Misc.UltraButton()
        Me.num0 = New Infragistics.Win.Misc.UltraButton()
        Me.num9 = New Infragistics.Win.Misc.UltraButton()
        Me.num8 = New Infragistics.Win.Misc.UltraButton()
        Me.num7 = New Infragistics.Win.Misc.UltraButton()
        Me.num6 = New Infragistics.Win.Misc.UltraButton()
        Me.num5 = New Infragistics.Win.Misc.UltraButton()
        Me.num4 = New Infragistics.Win.Misc.UltraButton()
        Me.num3 = New Infragistics.Win.Misc.UltraButton()
        Me.num2 = New Infragistics.Win.Misc.UltraButton()
        Me.num1 = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdRemoveGridItem = New Infragistics.Win.Misc.UltraButton()
        Me.lblRemainingBalance = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbAddItem = New Infragistics.Win.Misc.UltraButton()
        Me.UcInmateStatus1 = New appLockdown.ucInmateStatus()
        Me.UcOrderButtons1 = New appLockdown.ucOrderButtons()
        Me.ProductList1 = New libLockdown.ProductList()
        CType(Me.UltraGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraDataSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Fill_Panel.SuspendLayout()
        Me.panelKeypad.SuspendLayout()
        CType(Me.txtQty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance1
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(896, 560)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 3
        Me.CmdClose.Text = "Cancel"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = Appearance2
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(344, 560)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraGrid1
        '
        Me.UltraGrid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraGrid1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraGrid1.DataSource = Me.UltraDataSource1
        Me.UltraGrid1.DisplayLayout.AddNewBox.Prompt = "Add "
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Me.UltraGrid1.DisplayLayout.Appearance = Appearance3
        Me.UltraGrid1.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance4.TextHAlignAsString = "Center"
        UltraGridColumn1.CellAppearance = Appearance4
        UltraGridColumn1.Format = "####"
        Appearance5.TextHAlignAsString = "Center"
        UltraGridColumn1.Header.Appearance = Appearance5
        UltraGridColumn1.Header.Caption = "Code"
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.MaskInput = "####"
        UltraGridColumn1.MaxWidth = 75
        UltraGridColumn1.MinWidth = 75
        UltraGridColumn1.TabStop = False
        UltraGridColumn1.Width = 75
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance6.TextHAlignAsString = "Right"
        UltraGridColumn2.CellAppearance = Appearance6
        UltraGridColumn2.Format = "##"
        Appearance7.TextHAlignAsString = "Center"
        UltraGridColumn2.Header.Appearance = Appearance7
        UltraGridColumn2.Header.Caption = "Qty"
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.MaskInput = "##"
        UltraGridColumn2.MaxWidth = 55
        UltraGridColumn2.MinWidth = 55
        UltraGridColumn2.TabStop = False
        UltraGridColumn2.Width = 55
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance8.TextHAlignAsString = "Left"
        UltraGridColumn3.CellAppearance = Appearance8
        Appearance9.TextHAlignAsString = "Center"
        UltraGridColumn3.Header.Appearance = Appearance9
        UltraGridColumn3.Header.Caption = "Product"
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.TabStop = False
        UltraGridColumn3.Width = 323
        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance10.TextHAlignAsString = "Right"
        UltraGridColumn4.CellAppearance = Appearance10
        UltraGridColumn4.Format = "$ ######.00"
        Appearance11.TextHAlignAsString = "Center"
        UltraGridColumn4.Header.Appearance = Appearance11
        UltraGridColumn4.Header.Caption = "Price"
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.MaxWidth = 90
        UltraGridColumn4.MinWidth = 90
        UltraGridColumn4.TabStop = False
        UltraGridColumn4.Width = 90
        UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance12.TextHAlignAsString = "Right"
        UltraGridColumn5.CellAppearance = Appearance12
        UltraGridColumn5.CellDisplayStyle = Infragistics.Win.UltraWinGrid.CellDisplayStyle.PlainText
        UltraGridColumn5.Format = "$ ######.00"
        Appearance13.TextHAlignAsString = "Center"
        UltraGridColumn5.Header.Appearance = Appearance13
        UltraGridColumn5.Header.Caption = "Subtotal"
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn5.MaxWidth = 105
        UltraGridColumn5.MinWidth = 105
        UltraGridColumn5.TabStop = False
        UltraGridColumn5.Width = 105
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5})
        UltraGridBand1.GroupHeadersVisible = False
        Me.UltraGrid1.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.UltraGrid1.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraGrid1.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.UltraGrid1.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.UltraGrid1.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.UltraGrid1.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.UltraGrid1.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid1.DisplayLayout.Override.AllowGroupBy = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid1.DisplayLayout.Override.AllowGroupMoving = Infragistics.Win.UltraWinGrid.AllowGroupMoving.NotAllowed
        Me.UltraGrid1.DisplayLayout.Override.AllowGroupSwapping = Infragistics.Win.UltraWinGrid.AllowGroupSwapping.NotAllowed
        Me.UltraGrid1.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid1.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Me.UltraGrid1.DisplayLayout.Override.CardAreaAppearance = Appearance14
        Me.UltraGrid1.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.UltraGrid1.DisplayLayout.Override.CellPadding = 3
        Appearance15.Image = CType(0, Object)
        Me.UltraGrid1.DisplayLayout.Override.FixedHeaderAppearance = Appearance15
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance16.FontData.BoldAsString = "True"
        Appearance16.ForeColor = System.Drawing.Color.White
        Appearance16.TextHAlignAsString = "Left"
        Me.UltraGrid1.DisplayLayout.Override.HeaderAppearance = Appearance16
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BorderColor = System.Drawing.Color.LightGray
        Appearance17.FontData.Name = "Arial"
        Appearance17.FontData.SizeInPoints = 10.0!
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance17.TextVAlignAsString = "Middle"
        Me.UltraGrid1.DisplayLayout.Override.RowAppearance = Appearance17
        Me.UltraGrid1.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid1.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance18.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance18.BorderColor = System.Drawing.Color.Black
        Appearance18.FontData.BoldAsString = "True"
        Appearance18.ForeColor = System.Drawing.Color.White
        Me.UltraGrid1.DisplayLayout.Override.SelectedRowAppearance = Appearance18
        Me.UltraGrid1.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid1.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid1.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.UltraGrid1.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Me.UltraGrid1.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UltraGrid1.Font = New System.Drawing.Font("Arial", 13.0!)
        Me.UltraGrid1.Location = New System.Drawing.Point(344, 64)
        Me.UltraGrid1.Name = "UltraGrid1"
        Me.UltraGrid1.Size = New System.Drawing.Size(648, 488)
        Me.UltraGrid1.TabIndex = 182
        Me.UltraGrid1.TabStop = False
        Me.UltraGrid1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraDataSource1
        '
        Me.UltraDataSource1.Band.AllowAdd = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraDataSource1.Band.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        UltraDataColumn1.DataType = GetType(Short)
        UltraDataColumn1.ReadOnly = Infragistics.Win.DefaultableBoolean.[True]
        UltraDataColumn2.DataType = GetType(Integer)
        UltraDataColumn2.ReadOnly = Infragistics.Win.DefaultableBoolean.[True]
        UltraDataColumn3.ReadOnly = Infragistics.Win.DefaultableBoolean.[True]
        UltraDataColumn4.ReadOnly = Infragistics.Win.DefaultableBoolean.[True]
        UltraDataColumn5.ReadOnly = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraDataSource1.Band.Columns.AddRange(New Object() {UltraDataColumn1, UltraDataColumn2, UltraDataColumn3, UltraDataColumn4, UltraDataColumn5})
        Me.UltraDataSource1.Band.ReadOnly = Infragistics.Win.DefaultableBoolean.[True]
        '
        'UltraLabel1
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance19
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(1024, 768)
        Me.UltraLabel1.TabIndex = 168
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalSnap
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel4.Appearance = Appearance20
        Me.UltraLabel4.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel4.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.UltraLabel4.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(304, 768)
        Me.UltraLabel4.TabIndex = 190
        '
        'lblOrderTitle
        '
        Me.lblOrderTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance21.TextHAlignAsString = "Center"
        Me.lblOrderTitle.Appearance = Appearance21
        Me.lblOrderTitle.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblOrderTitle.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderTitle.Location = New System.Drawing.Point(448, 24)
        Me.lblOrderTitle.Name = "lblOrderTitle"
        Me.lblOrderTitle.Size = New System.Drawing.Size(464, 24)
        Me.lblOrderTitle.TabIndex = 192
        Me.lblOrderTitle.Text = "Current Order"
        '
        'UltraLabel6
        '
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalSnap
        Appearance22.ForeColor = System.Drawing.Color.White
        Me.UltraLabel6.Appearance = Appearance22
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(64, 328)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(80, 24)
        Me.UltraLabel6.TabIndex = 193
        Me.UltraLabel6.Text = "Subtotal:"
        '
        'UltraLabel7
        '
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalSnap
        Appearance23.ForeColor = System.Drawing.Color.White
        Me.UltraLabel7.Appearance = Appearance23
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(64, 352)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(72, 24)
        Me.UltraLabel7.TabIndex = 194
        Me.UltraLabel7.Text = "Taxes:"
        '
        'UltraLabel8
        '
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalSnap
        Appearance24.ForeColor = System.Drawing.Color.White
        Me.UltraLabel8.Appearance = Appearance24
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(64, 384)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(72, 24)
        Me.UltraLabel8.TabIndex = 195
        Me.UltraLabel8.Text = "Total:"
        '
        'lblSubtotal
        '
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalSnap
        Appearance25.ForeColor = System.Drawing.Color.White
        Appearance25.TextHAlignAsString = "Right"
        Me.lblSubtotal.Appearance = Appearance25
        Me.lblSubtotal.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSubtotal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubtotal.Location = New System.Drawing.Point(152, 328)
        Me.lblSubtotal.Name = "lblSubtotal"
        Me.lblSubtotal.Size = New System.Drawing.Size(80, 24)
        Me.lblSubtotal.TabIndex = 196
        Me.lblSubtotal.Text = "$ 0.00"
        '
        'lblTaxes
        '
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalSnap
        Appearance26.ForeColor = System.Drawing.Color.White
        Appearance26.TextHAlignAsString = "Right"
        Me.lblTaxes.Appearance = Appearance26
        Me.lblTaxes.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTaxes.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxes.Location = New System.Drawing.Point(152, 352)
        Me.lblTaxes.Name = "lblTaxes"
        Me.lblTaxes.Size = New System.Drawing.Size(80, 24)
        Me.lblTaxes.TabIndex = 197
        Me.lblTaxes.Text = "$ 0.00"
        '
        'lblTotal
        '
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalSnap
        Appearance27.ForeColor = System.Drawing.Color.White
        Appearance27.TextHAlignAsString = "Right"
        Me.lblTotal.Appearance = Appearance27
        Me.lblTotal.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTotal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(152, 384)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(80, 24)
        Me.lblTotal.TabIndex = 198
        Me.lblTotal.Text = "$ 0.00"
        '
        'UltraLabel12
        '
        Appearance28.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance28.BackColor2 = System.Drawing.Color.LightSteelBlue
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalCenter
        Appearance28.BorderColor = System.Drawing.Color.White
        Appearance28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.UltraLabel12.Appearance = Appearance28
        Me.UltraLabel12.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel12.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraLabel12.Location = New System.Drawing.Point(64, 376)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(170, 1)
        Me.UltraLabel12.TabIndex = 199
        '
        'Fill_Panel
        '
        Me.Fill_Panel.Controls.Add(Me.panelKeypad)
        Me.Fill_Panel.Controls.Add(Me.cmdRemoveGridItem)
        Me.Fill_Panel.Controls.Add(Me.lblRemainingBalance)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel15)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel14)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel13)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel10)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel9)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel3)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.Fill_Panel.Controls.Add(Me.cmbAddItem)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel12)
        Me.Fill_Panel.Controls.Add(Me.lblTotal)
        Me.Fill_Panel.Controls.Add(Me.lblTaxes)
        Me.Fill_Panel.Controls.Add(Me.lblSubtotal)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel8)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel7)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel6)
        Me.Fill_Panel.Controls.Add(Me.lblOrderTitle)
        Me.Fill_Panel.Controls.Add(Me.CmdClose)
        Me.Fill_Panel.Controls.Add(Me.cmdSave)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel4)
        Me.Fill_Panel.Controls.Add(Me.UltraGrid1)
        Me.Fill_Panel.Controls.Add(Me.UcInmateStatus1)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.Fill_Panel.Controls.Add(Me.UcOrderButtons1)
        Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Fill_Panel.Name = "Fill_Panel"
        Me.Fill_Panel.Size = New System.Drawing.Size(1024, 768)
        Me.Fill_Panel.TabIndex = 202
        '
        'panelKeypad
        '
        Me.panelKeypad.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.panelKeypad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelKeypad.Controls.Add(Me.cmdCancelItem)
        Me.panelKeypad.Controls.Add(Me.cmdRemoveItem)
        Me.panelKeypad.Controls.Add(Me.UltraLabel5)
        Me.panelKeypad.Controls.Add(Me.txtQty)
        Me.panelKeypad.Controls.Add(Me.cmdEnter)
        Me.panelKeypad.Controls.Add(Me.keyDelete)
        Me.panelKeypad.Controls.Add(Me.num0)
        Me.panelKeypad.Controls.Add(Me.num9)
        Me.panelKeypad.Controls.Add(Me.num8)
        Me.panelKeypad.Controls.Add(Me.num7)
        Me.panelKeypad.Controls.Add(Me.num6)
        Me.panelKeypad.Controls.Add(Me.num5)
        Me.panelKeypad.Controls.Add(Me.num4)
        Me.panelKeypad.Controls.Add(Me.num3)
        Me.panelKeypad.Controls.Add(Me.num2)
        Me.panelKeypad.Controls.Add(Me.num1)
        Me.panelKeypad.Controls.Add(Me.UltraLabel11)
        Me.panelKeypad.Location = New System.Drawing.Point(0, 0)
        Me.panelKeypad.Name = "panelKeypad"
        Me.panelKeypad.Size = New System.Drawing.Size(1024, 768)
        Me.panelKeypad.TabIndex = 208
        Me.panelKeypad.Visible = False
        '
        'cmdCancelItem
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance29.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance29.Image = My.Resources.Resources.delete2_24
        Appearance29.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdCancelItem.Appearance = Appearance29
        Me.cmdCancelItem.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdCancelItem.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdCancelItem.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelItem.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdCancelItem.Location = New System.Drawing.Point(864, 696)
        Me.cmdCancelItem.Name = "cmdCancelItem"
        Me.cmdCancelItem.Size = New System.Drawing.Size(144, 40)
        Me.cmdCancelItem.TabIndex = 326
        Me.cmdCancelItem.TabStop = False
        Me.cmdCancelItem.Text = "Cancel"
        Me.cmdCancelItem.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdRemoveItem
        '
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance30.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance30.Image = My.Resources.Resources.delete2_24
        Appearance30.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdRemoveItem.Appearance = Appearance30
        Me.cmdRemoveItem.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdRemoveItem.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdRemoveItem.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemoveItem.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdRemoveItem.Location = New System.Drawing.Point(439, 696)
        Me.cmdRemoveItem.Name = "cmdRemoveItem"
        Me.cmdRemoveItem.Size = New System.Drawing.Size(144, 40)
        Me.cmdRemoveItem.TabIndex = 324
        Me.cmdRemoveItem.TabStop = False
        Me.cmdRemoveItem.Text = "Remove Item"
        Me.cmdRemoveItem.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel5
        '
        Appearance31.ForeColor = System.Drawing.Color.White
        Appearance31.TextHAlignAsString = "Center"
        Me.UltraLabel5.Appearance = Appearance31
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(333, 160)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(356, 23)
        Me.UltraLabel5.TabIndex = 323
        Me.UltraLabel5.Text = "How many do you want?"
        '
        'txtQty
        '
        Me.txtQty.AcceptsReturn = True
        Appearance32.BackColor = System.Drawing.SystemColors.Control
        Appearance32.BorderColor = System.Drawing.Color.White
        Appearance32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance32.TextHAlignAsString = "Center"
        Appearance32.TextVAlignAsString = "Bottom"
        Me.txtQty.Appearance = Appearance32
        Me.txtQty.BackColor = System.Drawing.SystemColors.Control
        Me.txtQty.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.txtQty.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQty.Location = New System.Drawing.Point(368, 200)
        Me.txtQty.Multiline = True
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQty.Size = New System.Drawing.Size(280, 32)
        Me.txtQty.TabIndex = 322
        Me.txtQty.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdEnter
        '
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance33.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance33.Image = My.Resources.Resources.arrow_right_green24
        Appearance33.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdEnter.Appearance = Appearance33
        Me.cmdEnter.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdEnter.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdEnter.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEnter.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdEnter.Location = New System.Drawing.Point(455, 488)
        Me.cmdEnter.Name = "cmdEnter"
        Me.cmdEnter.Size = New System.Drawing.Size(112, 40)
        Me.cmdEnter.TabIndex = 321
        Me.cmdEnter.TabStop = False
        Me.cmdEnter.Text = "Enter"
        Me.cmdEnter.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'keyDelete
        '
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance34.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance34.Image = My.Resources.Resources.arrow_left_green24
        Appearance34.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.keyDelete.Appearance = Appearance34
        Me.keyDelete.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.keyDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.keyDelete.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.keyDelete.ImageSize = New System.Drawing.Size(24, 24)
        Me.keyDelete.Location = New System.Drawing.Point(563, 424)
        Me.keyDelete.Name = "keyDelete"
        Me.keyDelete.Size = New System.Drawing.Size(72, 40)
        Me.keyDelete.TabIndex = 320
        Me.keyDelete.TabStop = False
        Me.keyDelete.Text = "Del"
        Me.keyDelete.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'num0
        '
        Appearance35.BackColor = System.Drawing.Color.White
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance35.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance35.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.num0.Appearance = Appearance35
        Me.num0.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.num0.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.num0.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.num0.ImageSize = New System.Drawing.Size(24, 24)
        Me.num0.Location = New System.Drawing.Point(387, 424)
        Me.num0.Name = "num0"
        Me.num0.ShowOutline = False
        Me.num0.Size = New System.Drawing.Size(160, 40)
        Me.num0.TabIndex = 319
        Me.num0.TabStop = False
        Me.num0.Text = "0"
        Me.num0.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'num9
        '
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance36.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance36.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.num9.Appearance = Appearance36
        Me.num9.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.num9.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.num9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.num9.ImageSize = New System.Drawing.Size(24, 24)
        Me.num9.Location = New System.Drawing.Point(563, 256)
        Me.num9.Name = "num9"
        Me.num9.ShowOutline = False
        Me.num9.Size = New System.Drawing.Size(72, 40)
        Me.num9.TabIndex = 318
        Me.num9.TabStop = False
        Me.num9.Text = "9"
        Me.num9.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'num8
        '
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance37.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance37.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.num8.Appearance = Appearance37
        Me.num8.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.num8.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.num8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.num8.ImageSize = New System.Drawing.Size(24, 24)
        Me.num8.Location = New System.Drawing.Point(475, 256)
        Me.num8.Name = "num8"
        Me.num8.ShowOutline = False
        Me.num8.Size = New System.Drawing.Size(72, 40)
        Me.num8.TabIndex = 317
        Me.num8.TabStop = False
        Me.num8.Text = "8"
        Me.num8.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'num7
        '
        Appearance38.BackColor = System.Drawing.Color.White
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance38.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance38.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.num7.Appearance = Appearance38
        Me.num7.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.num7.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.num7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.num7.ImageSize = New System.Drawing.Size(24, 24)
        Me.num7.Location = New System.Drawing.Point(387, 256)
        Me.num7.Name = "num7"
        Me.num7.ShowOutline = False
        Me.num7.Size = New System.Drawing.Size(72, 40)
        Me.num7.TabIndex = 316
        Me.num7.TabStop = False
        Me.num7.Text = "7"
        Me.num7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'num6
        '
        Appearance39.BackColor = System.Drawing.Color.White
        Appearance39.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance39.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance39.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.num6.Appearance = Appearance39
        Me.num6.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.num6.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.num6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.num6.ImageSize = New System.Drawing.Size(24, 24)
        Me.num6.Location = New System.Drawing.Point(563, 312)
        Me.num6.Name = "num6"
        Me.num6.ShowOutline = False
        Me.num6.Size = New System.Drawing.Size(72, 40)
        Me.num6.TabIndex = 315
        Me.num6.TabStop = False
        Me.num6.Text = "6"
        Me.num6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'num5
        '
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance40.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance40.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.num5.Appearance = Appearance40
        Me.num5.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.num5.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.num5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.num5.ImageSize = New System.Drawing.Size(24, 24)
        Me.num5.Location = New System.Drawing.Point(475, 312)
        Me.num5.Name = "num5"
        Me.num5.ShowOutline = False
        Me.num5.Size = New System.Drawing.Size(72, 40)
        Me.num5.TabIndex = 314
        Me.num5.TabStop = False
        Me.num5.Text = "5"
        Me.num5.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'num4
        '
        Appearance41.BackColor = System.Drawing.Color.White
        Appearance41.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance41.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance41.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.num4.Appearance = Appearance41
        Me.num4.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.num4.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.num4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.num4.ImageSize = New System.Drawing.Size(24, 24)
        Me.num4.Location = New System.Drawing.Point(387, 312)
        Me.num4.Name = "num4"
        Me.num4.ShowOutline = False
        Me.num4.Size = New System.Drawing.Size(72, 40)
        Me.num4.TabIndex = 313
        Me.num4.TabStop = False
        Me.num4.Text = "4"
        Me.num4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'num3
        '
        Appearance42.BackColor = System.Drawing.Color.White
        Appearance42.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance42.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance42.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.num3.Appearance = Appearance42
        Me.num3.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.num3.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.num3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.num3.ImageSize = New System.Drawing.Size(24, 24)
        Me.num3.Location = New System.Drawing.Point(563, 368)
        Me.num3.Name = "num3"
        Me.num3.ShowOutline = False
        Me.num3.Size = New System.Drawing.Size(72, 40)
        Me.num3.TabIndex = 312
        Me.num3.TabStop = False
        Me.num3.Text = "3"
        Me.num3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'num2
        '
        Appearance43.BackColor = System.Drawing.Color.White
        Appearance43.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance43.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance43.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.num2.Appearance = Appearance43
        Me.num2.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.num2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.num2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.num2.ImageSize = New System.Drawing.Size(24, 24)
        Me.num2.Location = New System.Drawing.Point(475, 368)
        Me.num2.Name = "num2"
        Me.num2.ShowOutline = False
        Me.num2.Size = New System.Drawing.Size(72, 40)
        Me.num2.TabIndex = 311
        Me.num2.TabStop = False
        Me.num2.Text = "2"
        Me.num2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'num1
        '
        Appearance44.BackColor = System.Drawing.Color.White
        Appearance44.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance44.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance44.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.num1.Appearance = Appearance44
        Me.num1.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.num1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.num1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.num1.ImageSize = New System.Drawing.Size(24, 24)
        Me.num1.Location = New System.Drawing.Point(387, 368)
        Me.num1.Name = "num1"
        Me.num1.ShowOutline = False
        Me.num1.Size = New System.Drawing.Size(72, 40)
        Me.num1.TabIndex = 310
        Me.num1.TabStop = False
        Me.num1.Text = "1"
        Me.num1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel11
        '
        Appearance45.BorderColor = System.Drawing.Color.DarkGray
        Appearance45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance45.TextHAlignAsString = "Center"
        Me.UltraLabel11.Appearance = Appearance45
        Me.UltraLabel11.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.UltraLabel11.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel11.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Etched
        Me.UltraLabel11.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel11.Location = New System.Drawing.Point(368, 240)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(280, 296)
        Me.UltraLabel11.TabIndex = 325
        '
        'cmdRemoveGridItem
        '
        Me.cmdRemoveGridItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance46.BackColor = System.Drawing.Color.White
        Appearance46.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance46.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance46.Image = CType(resources.GetObject("Appearance46.Image"), Object)
        Appearance46.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdRemoveGridItem.Appearance = Appearance46
        Me.cmdRemoveGridItem.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.cmdRemoveGridItem.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdRemoveGridItem.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemoveGridItem.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdRemoveGridItem.Location = New System.Drawing.Point(596, 560)
        Me.cmdRemoveGridItem.Name = "cmdRemoveGridItem"
        Me.cmdRemoveGridItem.Size = New System.Drawing.Size(144, 40)
        Me.cmdRemoveGridItem.TabIndex = 325
        Me.cmdRemoveGridItem.TabStop = False
        Me.cmdRemoveGridItem.Text = "Remove Item"
        Me.cmdRemoveGridItem.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblRemainingBalance
        '
        Appearance47.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance47.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance47.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalSnap
        Appearance47.ForeColor = System.Drawing.Color.White
        Appearance47.TextHAlignAsString = "Center"
        Me.lblRemainingBalance.Appearance = Appearance47
        Me.lblRemainingBalance.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRemainingBalance.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemainingBalance.Location = New System.Drawing.Point(44, 88)
        Me.lblRemainingBalance.Name = "lblRemainingBalance"
        Me.lblRemainingBalance.Size = New System.Drawing.Size(216, 24)
        Me.lblRemainingBalance.TabIndex = 216
        Me.lblRemainingBalance.Text = "$ 0.00"
        '
        'UltraLabel15
        '
        Appearance48.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance48.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance48.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalSnap
        Appearance48.ForeColor = System.Drawing.Color.White
        Appearance48.TextHAlignAsString = "Center"
        Me.UltraLabel15.Appearance = Appearance48
        Me.UltraLabel15.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel15.Location = New System.Drawing.Point(44, 56)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(216, 24)
        Me.UltraLabel15.TabIndex = 215
        Me.UltraLabel15.Text = "You can spend:"
        '
        'UltraLabel14
        '
        Appearance49.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance49.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance49.BackGradientAlignment = Infragistics.Win.GradientAlignment.Control
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance49.ForeColor = System.Drawing.Color.White
        Appearance49.TextHAlignAsString = "Center"
        Me.UltraLabel14.Appearance = Appearance49
        Me.UltraLabel14.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel14.Location = New System.Drawing.Point(36, 448)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(232, 1)
        Me.UltraLabel14.TabIndex = 214
        '
        'UltraLabel13
        '
        Appearance50.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance50.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance50.BackGradientAlignment = Infragistics.Win.GradientAlignment.Control
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance50.ForeColor = System.Drawing.Color.White
        Appearance50.TextHAlignAsString = "Center"
        Me.UltraLabel13.Appearance = Appearance50
        Me.UltraLabel13.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel13.Location = New System.Drawing.Point(36, 656)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(232, 1)
        Me.UltraLabel13.TabIndex = 213
        '
        'UltraLabel10
        '
        Appearance51.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance51.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance51.BackGradientAlignment = Infragistics.Win.GradientAlignment.Control
        Appearance51.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance51.ForeColor = System.Drawing.Color.White
        Appearance51.TextHAlignAsString = "Center"
        Me.UltraLabel10.Appearance = Appearance51
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel10.Location = New System.Drawing.Point(36, 552)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(232, 1)
        Me.UltraLabel10.TabIndex = 212
        '
        'UltraLabel9
        '
        Appearance52.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance52.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance52.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance52.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalSnap
        Appearance52.ForeColor = System.Drawing.Color.White
        Appearance52.TextHAlignAsString = "Center"
        Me.UltraLabel9.Appearance = Appearance52
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(40, 688)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(232, 64)
        Me.UltraLabel9.TabIndex = 211
        Me.UltraLabel9.Text = "Touch Save to complete your order."
        '
        'UltraLabel3
        '
        Appearance53.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance53.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance53.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance53.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalSnap
        Appearance53.ForeColor = System.Drawing.Color.White
        Appearance53.TextHAlignAsString = "Center"
        Me.UltraLabel3.Appearance = Appearance53
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(36, 580)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(232, 64)
        Me.UltraLabel3.TabIndex = 210
        Me.UltraLabel3.Text = "Tap an item in the list twice to change the amount or remove it."
        '
        'UltraLabel2
        '
        Appearance54.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance54.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance54.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance54.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalSnap
        Appearance54.ForeColor = System.Drawing.Color.White
        Appearance54.TextHAlignAsString = "Center"
        Me.UltraLabel2.Appearance = Appearance54
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(36, 472)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(232, 64)
        Me.UltraLabel2.TabIndex = 209
        Me.UltraLabel2.Text = "Touch add item to pick a new item."
        '
        'cmbAddItem
        '
        Appearance55.BackColor = System.Drawing.Color.White
        Appearance55.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance55.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance55.Image = CType(resources.GetObject("Appearance55.Image"), Object)
        Appearance55.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmbAddItem.Appearance = Appearance55
        Me.cmbAddItem.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmbAddItem.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAddItem.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmbAddItem.Location = New System.Drawing.Point(92, 152)
        Me.cmbAddItem.Name = "cmbAddItem"
        Me.cmbAddItem.Size = New System.Drawing.Size(120, 80)
        Me.cmbAddItem.TabIndex = 207
        Me.cmbAddItem.Text = "Add Item"
        Me.cmbAddItem.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UcInmateStatus1
        '
        Me.UcInmateStatus1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UcInmateStatus1.DisplayLocation = False
        Me.UcInmateStatus1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Inmate1.AllowedUserId = 0
        Inmate1.AllowMedSavingsBillCollect = False
        Inmate1.AllowNegativeBalance = False
        Inmate1.AllowNegativeCashDisbursements = False
        Inmate1.AssignedUserID = 0
        Inmate1.AutoTransactionDebtWriteOff = False
        Inmate1.AvgBalancePayrollCollection = False
        Inmate1.BillingCode = ""
        Inmate1.Birthday = New Date(1800, 1, 1, 0, 0, 0, 0)
        Inmate1.BookInDate = New Date(2017, 10, 2, 9, 8, 50, 641)
        Inmate1.BookingID = "0"
        Inmate1.CashOnlySales = False
        Inmate1.CheckPayTo = ""
        Inmate1.CollectInitialPercentBill = False
        Inmate1.CollectionThresholdAmount = 0
        Inmate1.CollectOnlyWhileClosed = False
        Inmate1.CollectOnRelease = True
        Inmate1.CollectPercent = 100
        Inmate1.CollectPercentInitial = 100
        Inmate1.CollectPriority = 1
        Inmate1.CollectSalesTax = False
        Inmate1.Comment = ""
        Inmate1.CustomerID = 0
        Inmate1.DateClosed = New Date(2017, 10, 2, 9, 8, 50, 564)
        Inmate1.DateOpened = New Date(2017, 10, 2, 9, 8, 50, 564)
        Inmate1.DBSaveReload = True
        Inmate1.DebtWriteOffDays = 0
        Inmate1.District = ""
        Inmate1.DOCNumber = ""
        Inmate1.DriversLicense = ""
        Inmate1.EMType = ""
        Inmate1.EntityGroup = libLockdown.FinancialEntity.EntityGroupEnum.Unspecified
        Inmate1.EthnicCode = libLockdown.FinancialEntity.EthnicGroupEnum.Unspecified
        Inmate1.EthnicCodeInt = 0
        Inmate1.FederalID = ""
        Inmate1.FirstName = ""
        Inmate1.Gender = "M"
        Inmate1.GUIDRef = New System.Guid("9f1d909f-db87-4574-913b-341d46dc58ee")
        Inmate1.HeldForAgency = ""
        Inmate1.IgnoreNSFCheckDisburse = False
        Inmate1.IndividualBondSweepChecks = False
        Inmate1.InitialCollectionAvgDays = 1
        Inmate1.InventoryID = 0
        Inmate1.IsActive = True
        Inmate1.IsBondFund = False
        Inmate1.IsLANDAVELActive = False
        Inmate1.Jurisdiction = ""
        Inmate1.LastName = ""
        Inmate1.Location1 = ""
        Inmate1.Location2 = ""
        Inmate1.Location3 = ""
        Inmate1.Location4 = ""
        Inmate1.MergeEntityID = CType(0, Long)
        Inmate1.MiddleName = ""
        Inmate1.MinDiscretionaryBalance = 0
        Inmate1.MinimumShippingBalance = CType(0, Long)
        Inmate1.Name = ""
        Inmate1.NegativePIN = 0
        Inmate1.OldDebtWriteOffEnabled = True
        Inmate1.OPUSID = ""
        Inmate1.PayrollCollectionPercent = 100
        Inmate1.PerDiemCustomerID = 0
        Inmate1.PhoneOrderID = ""
        Inmate1.PhonePassword = 0
        Inmate1.PhotoFile = ""
        Inmate1.PrimaryBankAccountID = 0
        Inmate1.PrimarySavingsBankAccountID = 0
        Inmate1.PrivilegeLevel = CType(5, Long)
        Inmate1.Race = ""
        Inmate1.ReleaseDisposition = ""
        Inmate1.ResidentIDString = "0"
        Inmate1.ResidentSubGroup = libLockdown.FinancialEntity.ResidentSubGroups.None
        Inmate1.SalesTaxInPrice = False
        Inmate1.SalesTaxPercent = 0.0R
        Inmate1.SalesTaxRate = 0
        Inmate1.SavingsEnabled = False
        Inmate1.ScheduledReleaseDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Inmate1.SocialSecurityID = ""
        Inmate1.SurName = ""
        Inmate1.Tax2CollectionFundID = 0
        Inmate1.Tax3CollectionFundID = 0
        Inmate1.Tax4CollectionFundID = 0
        Inmate1.TaxCollectionFundID = 0
        Inmate1.WriteOffReleaseDebt = False
        Me.UcInmateStatus1.Inmate = Inmate1
        Me.UcInmateStatus1.Location = New System.Drawing.Point(304, 608)
        Me.UcInmateStatus1.Name = "UcInmateStatus1"
        Me.UcInmateStatus1.Size = New System.Drawing.Size(688, 144)
        Me.UcInmateStatus1.TabIndex = 0
        '
        'UcOrderButtons1
        '
        Me.UcOrderButtons1.AutoScroll = True
        Me.UcOrderButtons1.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.UcOrderButtons1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UcOrderButtons1.Location = New System.Drawing.Point(0, 0)
        Me.UcOrderButtons1.Name = "UcOrderButtons1"
        Me.UcOrderButtons1.Products = Nothing
        Me.UcOrderButtons1.Size = New System.Drawing.Size(1040, 768)
        Me.UcOrderButtons1.TabIndex = 206
        '
        'ProductList1
        '
        Me.ProductList1.DBSaveReload = True
        '
        'ucKioskOrders
        '
        Me.Controls.Add(Me.Fill_Panel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucKioskOrders"
        Me.Size = New System.Drawing.Size(1024, 768)
        CType(Me.UltraGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDataSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Fill_Panel.ResumeLayout(False)
        Me.panelKeypad.ResumeLayout(False)
        Me.panelKeypad.PerformLayout()
        CType(Me.txtQty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UcInmateStatus1 As appLockdown.ucInmateStatus
    Friend WithEvents UltraGrid1 As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraDataSource1 As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblSubtotal As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTaxes As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTotal As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblOrderTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents ProductList1 As libLockdown.ProductList
    Friend WithEvents UcOrderButtons1 As appLockdown.ucOrderButtons
    Friend WithEvents cmbAddItem As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panelKeypad As System.Windows.Forms.Panel
    Friend WithEvents txtQty As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmdEnter As Infragistics.Win.Misc.UltraButton
    Friend WithEvents keyDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents num0 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents num9 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents num8 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents num7 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents num6 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents num5 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents num4 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents num3 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents num2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents num1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdRemoveItem As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblRemainingBalance As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdRemoveGridItem As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCancelItem As Infragistics.Win.Misc.UltraButton
End Class
