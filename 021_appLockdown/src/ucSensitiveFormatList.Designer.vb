<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucSensitiveFormatList
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblAdd As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblEdit As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDelete As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridSearchFields As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblRightBorder As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTopBorder As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBotBorder As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBackground As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("SensitiveFields", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayName")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FieldType")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Length")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Value")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("ID")
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("DisplayName")
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("FieldType")
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Length")
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Value")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.gridSearchFields = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.dsSensitiveFields = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.lblBackground = New Infragistics.Win.Misc.UltraLabel
        Me.lblAdd = New Infragistics.Win.Misc.UltraLabel
        Me.lblEdit = New Infragistics.Win.Misc.UltraLabel
        Me.lblDelete = New Infragistics.Win.Misc.UltraLabel
        Me.lblRightBorder = New Infragistics.Win.Misc.UltraLabel
        Me.lblTopBorder = New Infragistics.Win.Misc.UltraLabel
        Me.lblBotBorder = New Infragistics.Win.Misc.UltraLabel
        CType(Me.gridSearchFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsSensitiveFields, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridSearchFields
        '
        Me.gridSearchFields.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridSearchFields.Cursor = System.Windows.Forms.Cursors.Hand
        Me.gridSearchFields.DataSource = Me.dsSensitiveFields
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.gridSearchFields.DisplayLayout.Appearance = Appearance1
        Me.gridSearchFields.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Hidden = True
        UltraGridColumn1.MaxWidth = 42
        UltraGridColumn1.MinWidth = 42
        UltraGridColumn1.Width = 42
        UltraGridColumn2.Header.Caption = "Field"
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.Width = 556
        UltraGridColumn13.Header.VisiblePosition = 2
        UltraGridColumn13.Hidden = True
        UltraGridColumn13.Width = 66
        UltraGridColumn14.Header.VisiblePosition = 3
        UltraGridColumn14.MaxWidth = 66
        UltraGridColumn14.MinWidth = 66
        UltraGridColumn14.Width = 66
        UltraGridColumn15.Header.VisiblePosition = 4
        UltraGridColumn15.Hidden = True
        UltraGridColumn15.Width = 77
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15})
        UltraGridBand1.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        UltraGridBand1.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.gridSearchFields.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridSearchFields.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.gridSearchFields.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridSearchFields.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.gridSearchFields.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Me.gridSearchFields.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridSearchFields.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance6.FontData.BoldAsString = "True"
        Appearance6.FontData.Name = "Arial"
        Appearance6.FontData.SizeInPoints = 10.0!
        Appearance6.ForeColor = System.Drawing.Color.White
        Appearance6.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.gridSearchFields.DisplayLayout.Override.HeaderAppearance = Appearance6
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(7, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.gridSearchFields.DisplayLayout.Override.RowSelectorAppearance = Appearance5
        Me.gridSearchFields.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        Appearance10.BackColor = System.Drawing.Color.CornflowerBlue
        Me.gridSearchFields.DisplayLayout.Override.SelectedRowAppearance = Appearance10
        Me.gridSearchFields.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridSearchFields.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridSearchFields.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.gridSearchFields.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.gridSearchFields.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridSearchFields.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridSearchFields.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridSearchFields.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridSearchFields.Location = New System.Drawing.Point(0, 0)
        Me.gridSearchFields.Name = "gridSearchFields"
        Me.gridSearchFields.Size = New System.Drawing.Size(624, 128)
        Me.gridSearchFields.TabIndex = 233
        Me.gridSearchFields.TabStop = False
        Me.gridSearchFields.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'dsSensitiveFields
        '
        UltraDataColumn1.ReadOnly = Infragistics.Win.DefaultableBoolean.[True]
        UltraDataColumn2.ReadOnly = Infragistics.Win.DefaultableBoolean.[True]
        UltraDataColumn3.ReadOnly = Infragistics.Win.DefaultableBoolean.[True]
        UltraDataColumn4.ReadOnly = Infragistics.Win.DefaultableBoolean.[True]
        UltraDataColumn5.ReadOnly = Infragistics.Win.DefaultableBoolean.[True]
        Me.dsSensitiveFields.Band.Columns.AddRange(New Object() {UltraDataColumn1, UltraDataColumn2, UltraDataColumn3, UltraDataColumn4, UltraDataColumn5})
        Me.dsSensitiveFields.Band.Key = "SensitiveFields"
        '
        'lblBackground
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance14.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBackground.Appearance = Appearance14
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
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance11.Image = My.Resources.Resources.add24
        Appearance11.TextHAlignAsString = "Center"
        Appearance11.TextVAlignAsString = "Middle"
        Me.lblAdd.Appearance = Appearance11
        Me.lblAdd.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblAdd.HotTrackAppearance = Appearance3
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
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance2.Image = My.Resources.Resources.edit24
        Appearance2.TextHAlignAsString = "Center"
        Appearance2.TextVAlignAsString = "Middle"
        Me.lblEdit.Appearance = Appearance2
        Me.lblEdit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblEdit.HotTrackAppearance = Appearance4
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
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance7.Image = My.Resources.Resources.forbidden24
        Appearance7.TextHAlignAsString = "Center"
        Appearance7.TextVAlignAsString = "Middle"
        Me.lblDelete.Appearance = Appearance7
        Me.lblDelete.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblDelete.HotTrackAppearance = Appearance8
        Me.lblDelete.Location = New System.Drawing.Point(632, 62)
        Me.lblDelete.Name = "lblDelete"
        Me.lblDelete.Size = New System.Drawing.Size(56, 24)
        Me.lblDelete.TabIndex = 249
        Me.lblDelete.Text = "Delete"
        Me.lblDelete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblRightBorder
        '
        Me.lblRightBorder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(165, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblRightBorder.Appearance = Appearance9
        Me.lblRightBorder.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblRightBorder.Location = New System.Drawing.Point(687, 0)
        Me.lblRightBorder.Name = "lblRightBorder"
        Me.lblRightBorder.Size = New System.Drawing.Size(1, 128)
        Me.lblRightBorder.TabIndex = 251
        '
        'lblTopBorder
        '
        Me.lblTopBorder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance12.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblTopBorder.Appearance = Appearance12
        Me.lblTopBorder.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblTopBorder.Location = New System.Drawing.Point(624, 0)
        Me.lblTopBorder.Name = "lblTopBorder"
        Me.lblTopBorder.Size = New System.Drawing.Size(64, 1)
        Me.lblTopBorder.TabIndex = 252
        '
        'lblBotBorder
        '
        Me.lblBotBorder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblBotBorder.Appearance = Appearance13
        Me.lblBotBorder.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblBotBorder.Location = New System.Drawing.Point(624, 127)
        Me.lblBotBorder.Name = "lblBotBorder"
        Me.lblBotBorder.Size = New System.Drawing.Size(64, 1)
        Me.lblBotBorder.TabIndex = 253
        '
        'ucSensitiveFormatList
        '
        Me.Controls.Add(Me.lblBotBorder)
        Me.Controls.Add(Me.lblTopBorder)
        Me.Controls.Add(Me.lblRightBorder)
        Me.Controls.Add(Me.lblEdit)
        Me.Controls.Add(Me.lblAdd)
        Me.Controls.Add(Me.gridSearchFields)
        Me.Controls.Add(Me.lblDelete)
        Me.Controls.Add(Me.lblBackground)
        Me.Name = "ucSensitiveFormatList"
        Me.Size = New System.Drawing.Size(688, 128)
        CType(Me.gridSearchFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsSensitiveFields, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dsSensitiveFields As Infragistics.Win.UltraWinDataSource.UltraDataSource
End Class
