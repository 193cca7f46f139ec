<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucBill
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
        Me.lblPayTo = New Infragistics.Win.Misc.UltraLabel()
        Me.ucPayAccount = New ucAccountFind()
        Me.picSearch = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblAmount = New Infragistics.Win.Misc.UltraLabel()
        Me.nmAmount = New ucIntegerEdit()
        Me.lblComment = New Infragistics.Win.Misc.UltraLabel()
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblTag = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbTag = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        CType(Me.ucPayAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPayTo
        '
        Me.lblPayTo.Location = New System.Drawing.Point(8, 12)
        Me.lblPayTo.Name = "lblPayTo"
        Me.lblPayTo.Size = New System.Drawing.Size(88, 22)
        Me.lblPayTo.TabIndex = 10
        Me.lblPayTo.Text = "Pay To:"
        '
        'ucPayAccount
        '
        Me.ucPayAccount.AllowAllIDSearches = True
        Me.ucPayAccount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.ucPayAccount.Location = New System.Drawing.Point(96, 10)
        Me.ucPayAccount.Name = "ucPayAccount"
        Me.ucPayAccount.ShowFullMenu = True
        Me.ucPayAccount.ShowResidents = True
        Me.ucPayAccount.ShowSiteFunds = True
        Me.ucPayAccount.Size = New System.Drawing.Size(304, 22)
        Me.ucPayAccount.TabIndex = 0
        '
        'picSearch
        '
        Me.picSearch.Image = My.Resources.view16
        Me.picSearch.Location = New System.Drawing.Point(402, 13)
        Me.picSearch.Name = "picSearch"
        Me.picSearch.Size = New System.Drawing.Size(16, 16)
        Me.picSearch.TabIndex = 11
        '
        'lblAmount
        '
        Me.lblAmount.Location = New System.Drawing.Point(8, 44)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(88, 22)
        Me.lblAmount.TabIndex = 12
        Me.lblAmount.Text = "Amount:"
        '
        'nmAmount
        '
        Me.nmAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmAmount.CurrencyDisplay = True
        Me.nmAmount.DisplayZero = True
        Me.nmAmount.Location = New System.Drawing.Point(96, 42)
        Me.nmAmount.MaxValue = 1000000.0R
        Me.nmAmount.MinValue = 0.0R
        Me.nmAmount.Name = "nmAmount"
        Me.nmAmount.Size = New System.Drawing.Size(104, 22)
        Me.nmAmount.TabIndex = 1
        '
        'lblComment
        '
        Me.lblComment.Location = New System.Drawing.Point(8, 76)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(88, 22)
        Me.lblComment.TabIndex = 13
        Me.lblComment.Text = "Comment:"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(96, 74)
        Me.txtComment.MaxLength = 255
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(480, 22)
        Me.txtComment.TabIndex = 2
        '
        'lblTag
        '
        Me.lblTag.Location = New System.Drawing.Point(8, 108)
        Me.lblTag.Name = "lblTag"
        Me.lblTag.Size = New System.Drawing.Size(88, 22)
        Me.lblTag.TabIndex = 14
        Me.lblTag.Text = "Tag:"
        '
        'cmbTag
        '
        Me.cmbTag.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbTag.Location = New System.Drawing.Point(96, 106)
        Me.cmbTag.Name = "cmbTag"
        Me.cmbTag.Size = New System.Drawing.Size(216, 22)
        Me.cmbTag.TabIndex = 3
        '
        'ucBill
        '
        Me.Controls.Add(Me.cmbTag)
        Me.Controls.Add(Me.lblTag)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.lblComment)
        Me.Controls.Add(Me.nmAmount)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.picSearch)
        Me.Controls.Add(Me.ucPayAccount)
        Me.Controls.Add(Me.lblPayTo)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucBill"
        Me.Size = New System.Drawing.Size(693, 208)
        CType(Me.ucPayAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblPayTo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ucPayAccount As ucAccountFind
    Friend WithEvents picSearch As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmAmount As ucIntegerEdit
    Friend WithEvents lblComment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblTag As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbTag As Infragistics.Win.UltraWinEditors.UltraComboEditor

End Class
