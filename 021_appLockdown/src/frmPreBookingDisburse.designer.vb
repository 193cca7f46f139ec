<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreBookingDisburse
    Inherits appLockdown.frmTransactionEntry

    'Form overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents UcCheck1 As appLockdown.ucCheck
    Friend WithEvents optDisburse As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents lblType As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UcAdd1 As appLockdown.ucAdd
    Friend WithEvents txtCashDisburse As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtNoDisburse As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents nmSplitCashAmount As appLockdown.ucIntegerEdit
    Friend WithEvents lblSplitCashAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDonate As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblReleaseMoney As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDrawCheckNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblReleaseMoneyText As Infragistics.Win.Misc.UltraLabel

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPreBookingDisburse))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UcCheck1 = New appLockdown.ucCheck()
        Me.optDisburse = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.lblType = New Infragistics.Win.Misc.UltraLabel()
        Me.UcAdd1 = New appLockdown.ucAdd()
        Me.txtCashDisburse = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtNoDisburse = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.nmSplitCashAmount = New appLockdown.ucIntegerEdit()
        Me.lblSplitCashAmount = New Infragistics.Win.Misc.UltraLabel()
        Me.txtDonate = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblReleaseMoneyText = New Infragistics.Win.Misc.UltraLabel()
        Me.lblReleaseMoney = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDrawCheckNumber = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.optDisburse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCashDisburse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNoDisburse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmSplitCashAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDonate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UcCheck1
        '
        Me.UcCheck1.Address1 = ""
        Me.UcCheck1.Address2 = ""
        Me.UcCheck1.Amount = 0L
        Me.UcCheck1.BackgroundImage = CType(resources.GetObject("UcCheck1.BackgroundImage"), System.Drawing.Image)
        Me.UcCheck1.BankAccount = Nothing
        Me.UcCheck1.CheckNumber = 0L
        Me.UcCheck1.City = ""
        Me.UcCheck1.Comment = ""
        Me.UcCheck1.DamagedCheckMode = False
        Me.UcCheck1.Entity = Nothing
        Me.UcCheck1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcCheck1.IgnoreDebt = False
        Me.UcCheck1.IsBondRefund = False
        Me.UcCheck1.Location = New System.Drawing.Point(17, 96)
        Me.UcCheck1.Name = "UcCheck1"
        Me.UcCheck1.PayTo = ""
        Me.UcCheck1.PrintAccountInfo = False
        Me.UcCheck1.PrintAccountInfoVisable = False
        Me.UcCheck1.PrintAddress = False
        Me.UcCheck1.PrintAddressVisible = False
        Me.UcCheck1.PrintCheck = False
        Me.UcCheck1.PrintCheckVisable = True
        Me.UcCheck1.ReleaseMode = True
        Me.UcCheck1.ShowWindowReceiptOption = False
        Me.UcCheck1.Size = New System.Drawing.Size(700, 311)
        Me.UcCheck1.SkipValidation = False
        Me.UcCheck1.State = ""
        Me.UcCheck1.TabIndex = 1
        Me.UcCheck1.WindowReceipt = False
        Me.UcCheck1.ZipCode = "_____- ____"
        '
        'optDisburse
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.FontData.ItalicAsString = "False"
        Appearance1.FontData.Name = "Arial"
        Appearance1.FontData.SizeInPoints = 10.0!
        Me.optDisburse.Appearance = Appearance1
        Me.optDisburse.BackColor = System.Drawing.Color.White
        Me.optDisburse.BackColorInternal = System.Drawing.Color.Transparent
        Me.optDisburse.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        ValueListItem1.DataValue = "Check"
        ValueListItem1.DisplayText = "Check"
        ValueListItem2.DataValue = "Cash"
        ValueListItem2.DisplayText = "Cash"
        ValueListItem3.DataValue = "Split"
        ValueListItem3.DisplayText = "Split"
        ValueListItem4.DataValue = "Donate"
        Me.optDisburse.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3, ValueListItem4})
        Me.optDisburse.Location = New System.Drawing.Point(504, 8)
        Me.optDisburse.Name = "optDisburse"
        Me.optDisburse.Size = New System.Drawing.Size(200, 40)
        Me.optDisburse.TabIndex = 112
        Me.optDisburse.TextIndentation = 4
        '
        'lblType
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblType.Appearance = Appearance2
        Me.lblType.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.Location = New System.Drawing.Point(414, 16)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(88, 27)
        Me.lblType.TabIndex = 113
        Me.lblType.Text = "Release By:"
        '
        'UcAdd1
        '
        Me.UcAdd1.AllowDisbursements = True
        Me.UcAdd1.Amount = 0L
        Me.UcAdd1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.UcAdd1.BackgroundImage = CType(resources.GetObject("UcAdd1.BackgroundImage"), System.Drawing.Image)
        Me.UcAdd1.CashDrawer = Nothing
        Me.UcAdd1.CheckComment = ""
        Me.UcAdd1.CheckNumber = ""
        Me.UcAdd1.Comment = ""
        Me.UcAdd1.Entity = Nothing
        Me.UcAdd1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcAdd1.GroupReceiptMode = False
        Me.UcAdd1.IgnoreDebt = False
        Me.UcAdd1.Location = New System.Drawing.Point(49, 96)
        Me.UcAdd1.MOComment = ""
        Me.UcAdd1.MONumber = ""
        Me.UcAdd1.Name = "UcAdd1"
        Me.UcAdd1.Number = ""
        Me.UcAdd1.ReceiveAndBill = False
        Me.UcAdd1.Reference = ""
        Me.UcAdd1.ReleaseMode = True
        Me.UcAdd1.SelectedFund = Nothing
        Me.UcAdd1.ShowDepositorEntry = False
        Me.UcAdd1.ShowGrossAmount = False
        Me.UcAdd1.ShowHoldFunds = False
        Me.UcAdd1.ShowRequireSignature = False
        Me.UcAdd1.ShowWindowReceiptOption = False
        Me.UcAdd1.Size = New System.Drawing.Size(628, 270)
        Me.UcAdd1.TabIndex = 2
        Me.UcAdd1.UseReference = False
        Me.UcAdd1.WindowReceipt = False
        '
        'txtCashDisburse
        '
        Me.txtCashDisburse.AcceptsReturn = True
        Me.txtCashDisburse.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Appearance3.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.DimGray
        Me.txtCashDisburse.Appearance = Appearance3
        Me.txtCashDisburse.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCashDisburse.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCashDisburse.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCashDisburse.Location = New System.Drawing.Point(49, 295)
        Me.txtCashDisburse.Multiline = True
        Me.txtCashDisburse.Name = "txtCashDisburse"
        Me.txtCashDisburse.ReadOnly = True
        Me.txtCashDisburse.Size = New System.Drawing.Size(628, 105)
        Me.txtCashDisburse.TabIndex = 115
        Me.txtCashDisburse.TabStop = False
        Me.txtCashDisburse.Text = resources.GetString("txtCashDisburse.Text")
        Me.txtCashDisburse.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtNoDisburse
        '
        Me.txtNoDisburse.AcceptsReturn = True
        Me.txtNoDisburse.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Appearance4.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.DimGray
        Appearance4.TextHAlignAsString = "Center"
        Appearance4.TextVAlignAsString = "Middle"
        Me.txtNoDisburse.Appearance = Appearance4
        Me.txtNoDisburse.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtNoDisburse.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtNoDisburse.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoDisburse.Location = New System.Drawing.Point(49, 119)
        Me.txtNoDisburse.Multiline = True
        Me.txtNoDisburse.Name = "txtNoDisburse"
        Me.txtNoDisburse.ReadOnly = True
        Me.txtNoDisburse.Size = New System.Drawing.Size(628, 281)
        Me.txtNoDisburse.TabIndex = 116
        Me.txtNoDisburse.TabStop = False
        Me.txtNoDisburse.Text = "Any money that this account retains will be left in the account for future distribution to the resident.  The resident account will be closed."
        Me.txtNoDisburse.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'nmSplitCashAmount
        '
        Me.nmSplitCashAmount.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.Black
        Appearance5.TextHAlignAsString = "Right"
        Me.nmSplitCashAmount.Appearance = Appearance5
        Me.nmSplitCashAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmSplitCashAmount.CurrencyDisplay = True
        Me.nmSplitCashAmount.DisplayZero = False
        Me.nmSplitCashAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmSplitCashAmount.ForeColor = System.Drawing.Color.Black
        Me.nmSplitCashAmount.Location = New System.Drawing.Point(595, 48)
        Me.nmSplitCashAmount.MaxValue = 1000000.0R
        Me.nmSplitCashAmount.MinValue = 0R
        Me.nmSplitCashAmount.Name = "nmSplitCashAmount"
        Me.nmSplitCashAmount.Size = New System.Drawing.Size(100, 22)
        Me.nmSplitCashAmount.TabIndex = 184
        Me.nmSplitCashAmount.Text = "$0.00"
        Me.nmSplitCashAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmSplitCashAmount.Value = 0L
        '
        'lblSplitCashAmount
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSplitCashAmount.Appearance = Appearance6
        Me.lblSplitCashAmount.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSplitCashAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSplitCashAmount.Location = New System.Drawing.Point(488, 48)
        Me.lblSplitCashAmount.Name = "lblSplitCashAmount"
        Me.lblSplitCashAmount.Size = New System.Drawing.Size(96, 16)
        Me.lblSplitCashAmount.TabIndex = 185
        Me.lblSplitCashAmount.Text = "Cash Amount:"
        '
        'txtDonate
        '
        Me.txtDonate.AcceptsReturn = True
        Me.txtDonate.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Appearance7.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance7.ForeColor = System.Drawing.Color.DimGray
        Appearance7.TextHAlignAsString = "Center"
        Appearance7.TextVAlignAsString = "Middle"
        Me.txtDonate.Appearance = Appearance7
        Me.txtDonate.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtDonate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtDonate.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDonate.Location = New System.Drawing.Point(49, 119)
        Me.txtDonate.Multiline = True
        Me.txtDonate.Name = "txtDonate"
        Me.txtDonate.ReadOnly = True
        Me.txtDonate.Size = New System.Drawing.Size(628, 281)
        Me.txtDonate.TabIndex = 186
        Me.txtDonate.TabStop = False
        Me.txtDonate.Text = "Any money that this account retains will be transferred to the forfeiture fund."
        Me.txtDonate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblReleaseMoneyText
        '
        Me.lblReleaseMoneyText.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance8.TextHAlignAsString = "Left"
        Me.lblReleaseMoneyText.Appearance = Appearance8
        Me.lblReleaseMoneyText.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReleaseMoneyText.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReleaseMoneyText.Location = New System.Drawing.Point(30, 43)
        Me.lblReleaseMoneyText.Name = "lblReleaseMoneyText"
        Me.lblReleaseMoneyText.Size = New System.Drawing.Size(226, 24)
        Me.lblReleaseMoneyText.TabIndex = 244
        Me.lblReleaseMoneyText.Text = "Money to be disbursed:"
        '
        'lblReleaseMoney
        '
        Me.lblReleaseMoney.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance9.TextHAlignAsString = "Left"
        Me.lblReleaseMoney.Appearance = Appearance9
        Me.lblReleaseMoney.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReleaseMoney.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReleaseMoney.Location = New System.Drawing.Point(264, 43)
        Me.lblReleaseMoney.Name = "lblReleaseMoney"
        Me.lblReleaseMoney.Size = New System.Drawing.Size(216, 24)
        Me.lblReleaseMoney.TabIndex = 245
        Me.lblReleaseMoney.Text = "$"
        '
        'lblDrawCheckNumber
        '
        Appearance10.BackColor = System.Drawing.Color.GhostWhite
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(253, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblDrawCheckNumber.Appearance = Appearance10
        Me.lblDrawCheckNumber.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDrawCheckNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDrawCheckNumber.Location = New System.Drawing.Point(488, 104)
        Me.lblDrawCheckNumber.Name = "lblDrawCheckNumber"
        Me.lblDrawCheckNumber.Size = New System.Drawing.Size(104, 16)
        Me.lblDrawCheckNumber.TabIndex = 273
        Me.lblDrawCheckNumber.Text = "Draw Check #:"
        '
        'frmPreBookingDisburse
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(730, 598)
        Me.Controls.Add(Me.UcCheck1)
        Me.Controls.Add(Me.lblDrawCheckNumber)
        Me.Controls.Add(Me.lblReleaseMoney)
        Me.Controls.Add(Me.lblReleaseMoneyText)
        Me.Controls.Add(Me.txtDonate)
        Me.Controls.Add(Me.txtNoDisburse)
        Me.Controls.Add(Me.lblSplitCashAmount)
        Me.Controls.Add(Me.nmSplitCashAmount)
        Me.Controls.Add(Me.UcAdd1)
        Me.Controls.Add(Me.txtCashDisburse)
        Me.Controls.Add(Me.optDisburse)
        Me.Controls.Add(Me.lblType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmPreBookingDisburse"
        Me.Text = "Disburse Pre-Booking"
        Me.Controls.SetChildIndex(Me.lblType, 0)
        Me.Controls.SetChildIndex(Me.optDisburse, 0)
        Me.Controls.SetChildIndex(Me.txtCashDisburse, 0)
        Me.Controls.SetChildIndex(Me.UcAdd1, 0)
        Me.Controls.SetChildIndex(Me.nmSplitCashAmount, 0)
        Me.Controls.SetChildIndex(Me.lblSplitCashAmount, 0)
        Me.Controls.SetChildIndex(Me.txtNoDisburse, 0)
        Me.Controls.SetChildIndex(Me.txtDonate, 0)
        Me.Controls.SetChildIndex(Me.lblReleaseMoneyText, 0)
        Me.Controls.SetChildIndex(Me.lblReleaseMoney, 0)
        Me.Controls.SetChildIndex(Me.lblDrawCheckNumber, 0)
        Me.Controls.SetChildIndex(Me.UcCheck1, 0)
        CType(Me.optDisburse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCashDisburse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNoDisburse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmSplitCashAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDonate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
