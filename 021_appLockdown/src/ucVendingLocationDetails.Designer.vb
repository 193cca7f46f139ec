<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucVendingLocationDetails
  Inherits System.Windows.Forms.UserControl

  'UserControl overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    Try
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
    Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LocDetailID", 0)
    Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RefID", 1)
    Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductID", 2)
    Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductCode", 3)
    Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductName", 4)
    Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VendRow", 5)
    Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VendCol", 6)
    Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EventType", 7)
    Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Me.gridVendingLocationDetails = New Infragistics.Win.UltraWinGrid.UltraGrid()
    CType(Me.gridVendingLocationDetails, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'gridVendingLocationDetails
    '
    Me.gridVendingLocationDetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
          Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.gridVendingLocationDetails.Cursor = System.Windows.Forms.Cursors.Hand
    Appearance2.BackColor = System.Drawing.Color.White
    Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
    Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
    Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(185, Byte), Integer))
    Me.gridVendingLocationDetails.DisplayLayout.Appearance = Appearance2
    Me.gridVendingLocationDetails.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
    UltraGridColumn1.DataType = GetType(Integer)
    UltraGridColumn1.Header.VisiblePosition = 0
    UltraGridColumn1.Hidden = True
    UltraGridColumn1.Width = 111
    UltraGridColumn2.DataType = GetType(Integer)
    UltraGridColumn2.Header.VisiblePosition = 1
    UltraGridColumn2.Hidden = True
    UltraGridColumn2.Width = 686
    UltraGridColumn3.DataType = GetType(Integer)
    UltraGridColumn3.Header.VisiblePosition = 2
    UltraGridColumn3.Hidden = True
    UltraGridColumn3.Width = 415
    UltraGridColumn4.DataType = GetType(Integer)
    UltraGridColumn4.Header.Caption = "Code"
    UltraGridColumn4.Header.VisiblePosition = 3
    UltraGridColumn4.MaxWidth = 75
    UltraGridColumn4.MinWidth = 75
    UltraGridColumn4.Width = 75
    UltraGridColumn5.Header.Caption = "Product"
    UltraGridColumn5.Header.VisiblePosition = 4
    UltraGridColumn5.Width = 511
    UltraGridColumn6.Header.Caption = "Row"
    UltraGridColumn6.Header.VisiblePosition = 5
    UltraGridColumn6.MaxWidth = 50
    UltraGridColumn6.MinWidth = 50
    UltraGridColumn6.Width = 50
    UltraGridColumn7.Header.Caption = "Col"
    UltraGridColumn7.Header.VisiblePosition = 6
    UltraGridColumn7.MaxWidth = 50
    UltraGridColumn7.MinWidth = 50
    UltraGridColumn7.Width = 50
    UltraGridColumn8.DataType = GetType(Integer)
    UltraGridColumn8.Header.VisiblePosition = 7
    UltraGridColumn8.Hidden = True
    UltraGridColumn8.Width = 108
    UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8})
    Me.gridVendingLocationDetails.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
    Me.gridVendingLocationDetails.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
    Me.gridVendingLocationDetails.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
    Me.gridVendingLocationDetails.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
    Me.gridVendingLocationDetails.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
    Me.gridVendingLocationDetails.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
    Me.gridVendingLocationDetails.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
    Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
    Appearance4.FontData.BoldAsString = "True"
    Appearance4.FontData.Name = "Arial"
    Appearance4.FontData.SizeInPoints = 10.0!
    Appearance4.ForeColor = System.Drawing.Color.White
    Appearance4.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
    Me.gridVendingLocationDetails.DisplayLayout.Override.HeaderAppearance = Appearance4
    Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(214, Byte), Integer))
    Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(7, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(150, Byte), Integer))
    Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
    Me.gridVendingLocationDetails.DisplayLayout.Override.RowSelectorAppearance = Appearance3
    Me.gridVendingLocationDetails.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
    Appearance1.BackColor = System.Drawing.Color.CornflowerBlue
    Me.gridVendingLocationDetails.DisplayLayout.Override.SelectedRowAppearance = Appearance1
    Me.gridVendingLocationDetails.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
    Me.gridVendingLocationDetails.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
    Me.gridVendingLocationDetails.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
    Me.gridVendingLocationDetails.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
    Me.gridVendingLocationDetails.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
    Me.gridVendingLocationDetails.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
    Me.gridVendingLocationDetails.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
    Me.gridVendingLocationDetails.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.gridVendingLocationDetails.Location = New System.Drawing.Point(0, 0)
    Me.gridVendingLocationDetails.Name = "gridVendingLocationDetails"
    Me.gridVendingLocationDetails.Size = New System.Drawing.Size(688, 128)
    Me.gridVendingLocationDetails.TabIndex = 263
    Me.gridVendingLocationDetails.TabStop = False
    Me.gridVendingLocationDetails.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'ucVendingLocationDetails
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.gridVendingLocationDetails)
    Me.Name = "ucVendingLocationDetails"
    Me.Size = New System.Drawing.Size(688, 128)
    CType(Me.gridVendingLocationDetails, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents gridVendingLocationDetails As Infragistics.Win.UltraWinGrid.UltraGrid

End Class
