<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucCashDrawerPrint
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblReport = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbReport = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblDates = New Infragistics.Win.Misc.UltraLabel()
        Me.dtStartDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.lblTo = New Infragistics.Win.Misc.UltraLabel()
        Me.dtEndDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.lblBankAccount = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbBankAccount = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblCashDrawers = New Infragistics.Win.Misc.UltraLabel()
        Me.lstCashDrawers = New System.Windows.Forms.CheckedListBox()
        Me.cmdView = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        CType(Me.cmbReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel1.Location = New System.Drawing.Point(16, 12)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(300, 28)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Text = "Cash Drawer History"
        '
        'lblReport
        '
        Me.lblReport.Location = New System.Drawing.Point(16, 54)
        Me.lblReport.Name = "lblReport"
        Me.lblReport.Size = New System.Drawing.Size(100, 20)
        Me.lblReport.TabIndex = 1
        Me.lblReport.Text = "Report:"
        '
        'cmbReport
        '
        Me.cmbReport.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbReport.Location = New System.Drawing.Point(120, 52)
        Me.cmbReport.Name = "cmbReport"
        Me.cmbReport.Size = New System.Drawing.Size(260, 21)
        Me.cmbReport.TabIndex = 2
        '
        'lblDates
        '
        Me.lblDates.Location = New System.Drawing.Point(16, 84)
        Me.lblDates.Name = "lblDates"
        Me.lblDates.Size = New System.Drawing.Size(100, 20)
        Me.lblDates.TabIndex = 3
        Me.lblDates.Text = "Dates:"
        '
        'dtStartDate
        '
        Me.dtStartDate.Location = New System.Drawing.Point(120, 82)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.Size = New System.Drawing.Size(120, 21)
        Me.dtStartDate.TabIndex = 4
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(246, 84)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(14, 20)
        Me.lblTo.TabIndex = 5
        Me.lblTo.Text = "to"
        '
        'dtEndDate
        '
        Me.dtEndDate.Location = New System.Drawing.Point(260, 82)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.Size = New System.Drawing.Size(120, 21)
        Me.dtEndDate.TabIndex = 6
        '
        'lblBankAccount
        '
        Me.lblBankAccount.Location = New System.Drawing.Point(16, 114)
        Me.lblBankAccount.Name = "lblBankAccount"
        Me.lblBankAccount.Size = New System.Drawing.Size(100, 20)
        Me.lblBankAccount.TabIndex = 7
        Me.lblBankAccount.Text = "Bank Account:"
        '
        'cmbBankAccount
        '
        Me.cmbBankAccount.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbBankAccount.Location = New System.Drawing.Point(120, 112)
        Me.cmbBankAccount.Name = "cmbBankAccount"
        Me.cmbBankAccount.Size = New System.Drawing.Size(260, 21)
        Me.cmbBankAccount.TabIndex = 8
        '
        'lblCashDrawers
        '
        Me.lblCashDrawers.Location = New System.Drawing.Point(16, 144)
        Me.lblCashDrawers.Name = "lblCashDrawers"
        Me.lblCashDrawers.Size = New System.Drawing.Size(100, 20)
        Me.lblCashDrawers.TabIndex = 9
        Me.lblCashDrawers.Text = "Cash Drawers:"
        '
        'lstCashDrawers
        '
        Me.lstCashDrawers.CheckOnClick = True
        Me.lstCashDrawers.Location = New System.Drawing.Point(120, 142)
        Me.lstCashDrawers.Name = "lstCashDrawers"
        Me.lstCashDrawers.Size = New System.Drawing.Size(260, 154)
        Me.lstCashDrawers.TabIndex = 10
        '
        'cmdView
        '
        Me.cmdView.Location = New System.Drawing.Point(72, 312)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(100, 28)
        Me.cmdView.TabIndex = 11
        Me.cmdView.Text = "&View"
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(176, 312)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(100, 28)
        Me.cmdPrint.TabIndex = 12
        Me.cmdPrint.Text = "&Print"
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(280, 312)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(100, 28)
        Me.CmdClose.TabIndex = 13
        Me.CmdClose.Text = "&Close"
        '
        'ucCashDrawerPrint
        '
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.lblReport)
        Me.Controls.Add(Me.cmbReport)
        Me.Controls.Add(Me.lblDates)
        Me.Controls.Add(Me.dtStartDate)
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me.dtEndDate)
        Me.Controls.Add(Me.lblBankAccount)
        Me.Controls.Add(Me.cmbBankAccount)
        Me.Controls.Add(Me.lblCashDrawers)
        Me.Controls.Add(Me.lstCashDrawers)
        Me.Controls.Add(Me.cmdView)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.CmdClose)
        Me.Name = "ucCashDrawerPrint"
        Me.Size = New System.Drawing.Size(400, 356)
        CType(Me.cmbReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblReport As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbReport As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblDates As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents lblTo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents lblBankAccount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbBankAccount As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblCashDrawers As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lstCashDrawers As System.Windows.Forms.CheckedListBox
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton

End Class
