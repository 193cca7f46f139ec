<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucGroupReceipt
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAccount = New Infragistics.Win.Misc.UltraLabel()
        Me.UcAccountFind1 = New ucAccountFind()
        Me.picSearch = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lstResidents = New System.Windows.Forms.ListView()
        Me.colName = New System.Windows.Forms.ColumnHeader()
        Me.colAmount = New System.Windows.Forms.ColumnHeader()
        Me.lblTotal = New Infragistics.Win.Misc.UltraLabel()
        Me.UcAdd1 = New appLockdown.ucAdd()
        Me.cmdDelete = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(16, 12)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(400, 24)
        Me.lblTitle.TabIndex = 10
        Me.lblTitle.Text = "Group Money Receipt"
        '
        'lblAccount
        '
        Me.lblAccount.Location = New System.Drawing.Point(16, 48)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Size = New System.Drawing.Size(88, 22)
        Me.lblAccount.TabIndex = 11
        Me.lblAccount.Text = "Add Resident:"
        '
        'UcAccountFind1
        '
        Me.UcAccountFind1.AllowAllIDSearches = True
        Me.UcAccountFind1.AutoSelectNextControl = False
        Me.UcAccountFind1.Location = New System.Drawing.Point(108, 46)
        Me.UcAccountFind1.Name = "UcAccountFind1"
        Me.UcAccountFind1.ShowResidents = True
        Me.UcAccountFind1.ShowSiteFunds = False
        Me.UcAccountFind1.Size = New System.Drawing.Size(304, 22)
        Me.UcAccountFind1.TabIndex = 0
        '
        'picSearch
        '
        Me.picSearch.Image = My.Resources.view16
        Me.picSearch.Location = New System.Drawing.Point(414, 49)
        Me.picSearch.Name = "picSearch"
        Me.picSearch.Size = New System.Drawing.Size(16, 16)
        Me.picSearch.TabIndex = 12
        '
        'lstResidents
        '
        Me.lstResidents.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colAmount})
        Me.lstResidents.FullRowSelect = True
        Me.lstResidents.Location = New System.Drawing.Point(16, 78)
        Me.lstResidents.Name = "lstResidents"
        Me.lstResidents.Size = New System.Drawing.Size(414, 250)
        Me.lstResidents.TabIndex = 1
        Me.lstResidents.View = System.Windows.Forms.View.Details
        '
        'colName
        '
        Me.colName.Text = "Resident"
        Me.colName.Width = 280
        '
        'colAmount
        '
        Me.colAmount.Text = "Amount"
        Me.colAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colAmount.Width = 100
        '
        'lblTotal
        '
        Me.lblTotal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(16, 334)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(300, 22)
        Me.lblTotal.TabIndex = 13
        '
        'UcAdd1
        '
        Me.UcAdd1.Location = New System.Drawing.Point(440, 46)
        Me.UcAdd1.Name = "UcAdd1"
        Me.UcAdd1.ResetAmountAndComment = False
        Me.UcAdd1.Size = New System.Drawing.Size(693, 250)
        Me.UcAdd1.TabIndex = 2
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(330, 332)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(100, 26)
        Me.cmdDelete.TabIndex = 3
        Me.cmdDelete.Text = "Remove"
        '
        'cmdSave
        '
        Me.cmdSave.Appearance.Image = My.Resources.check24
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(440, 310)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 4
        Me.cmdSave.Text = "Save"
        '
        'CmdClose
        '
        Me.CmdClose.Appearance.Image = My.Resources.delete24
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.Location = New System.Drawing.Point(548, 310)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 5
        Me.CmdClose.Text = "Close"
        '
        'ucGroupReceipt
        '
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.UcAdd1)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.lstResidents)
        Me.Controls.Add(Me.picSearch)
        Me.Controls.Add(Me.UcAccountFind1)
        Me.Controls.Add(Me.lblAccount)
        Me.Controls.Add(Me.lblTitle)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucGroupReceipt"
        Me.Size = New System.Drawing.Size(1140, 380)
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAccount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UcAccountFind1 As ucAccountFind
    Friend WithEvents picSearch As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lstResidents As System.Windows.Forms.ListView
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAmount As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblTotal As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UcAdd1 As appLockdown.ucAdd
    Friend WithEvents cmdDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton

End Class
