<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTest
    Inherits System.Windows.Forms.Form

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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDirectory = New Infragistics.Win.Misc.UltraLabel
        Me.txtDirectory = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.cmdBrowse = New Infragistics.Win.Misc.UltraButton
        Me.lstTests = New System.Windows.Forms.CheckedListBox
        Me.chkKeepChanges = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkIgnoreBreakpoints = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.cmdSelectAll = New Infragistics.Win.Misc.UltraButton
        Me.cmdRun = New Infragistics.Win.Misc.UltraButton
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton
        Me.txtResults = New System.Windows.Forms.TextBox
        CType(Me.txtDirectory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDirectory
        '
        Me.lblDirectory.BackColor = System.Drawing.Color.Transparent
        Me.lblDirectory.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDirectory.Location = New System.Drawing.Point(12, 14)
        Me.lblDirectory.Name = "lblDirectory"
        Me.lblDirectory.Size = New System.Drawing.Size(96, 22)
        Me.lblDirectory.TabIndex = 100
        Me.lblDirectory.Text = "Test Files:"
        '
        'txtDirectory
        '
        Me.txtDirectory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDirectory.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtDirectory.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDirectory.Location = New System.Drawing.Point(112, 12)
        Me.txtDirectory.Name = "txtDirectory"
        Me.txtDirectory.Size = New System.Drawing.Size(464, 22)
        Me.txtDirectory.TabIndex = 0
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBrowse.Location = New System.Drawing.Point(584, 10)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(80, 26)
        Me.cmdBrowse.TabIndex = 1
        Me.cmdBrowse.Text = "&Browse..."
        '
        'lstTests
        '
        Me.lstTests.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstTests.CheckOnClick = True
        Me.lstTests.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstTests.Location = New System.Drawing.Point(12, 44)
        Me.lstTests.Name = "lstTests"
        Me.lstTests.Size = New System.Drawing.Size(240, 364)
        Me.lstTests.TabIndex = 2
        '
        'txtResults
        '
        Me.txtResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtResults.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResults.Location = New System.Drawing.Point(260, 44)
        Me.txtResults.Multiline = True
        Me.txtResults.Name = "txtResults"
        Me.txtResults.ReadOnly = True
        Me.txtResults.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtResults.Size = New System.Drawing.Size(404, 364)
        Me.txtResults.TabIndex = 3
        Me.txtResults.WordWrap = False
        '
        'cmdSelectAll
        '
        Me.cmdSelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSelectAll.Location = New System.Drawing.Point(12, 418)
        Me.cmdSelectAll.Name = "cmdSelectAll"
        Me.cmdSelectAll.Size = New System.Drawing.Size(96, 30)
        Me.cmdSelectAll.TabIndex = 4
        Me.cmdSelectAll.Text = "Select &All"
        '
        'chkKeepChanges
        '
        Me.chkKeepChanges.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkKeepChanges.BackColor = System.Drawing.Color.Transparent
        Me.chkKeepChanges.Location = New System.Drawing.Point(120, 424)
        Me.chkKeepChanges.Name = "chkKeepChanges"
        Me.chkKeepChanges.Size = New System.Drawing.Size(120, 20)
        Me.chkKeepChanges.TabIndex = 5
        Me.chkKeepChanges.Text = "Keep Changes"
        '
        'chkIgnoreBreakpoints
        '
        Me.chkIgnoreBreakpoints.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkIgnoreBreakpoints.BackColor = System.Drawing.Color.Transparent
        Me.chkIgnoreBreakpoints.Location = New System.Drawing.Point(248, 424)
        Me.chkIgnoreBreakpoints.Name = "chkIgnoreBreakpoints"
        Me.chkIgnoreBreakpoints.Size = New System.Drawing.Size(140, 20)
        Me.chkIgnoreBreakpoints.TabIndex = 6
        Me.chkIgnoreBreakpoints.Text = "Ignore Breakpoints"
        '
        'cmdRun
        '
        Me.cmdRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRun.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRun.Location = New System.Drawing.Point(464, 418)
        Me.cmdRun.Name = "cmdRun"
        Me.cmdRun.Size = New System.Drawing.Size(96, 30)
        Me.cmdRun.TabIndex = 7
        Me.cmdRun.Text = "&Run"
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.Location = New System.Drawing.Point(568, 418)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 30)
        Me.CmdClose.TabIndex = 8
        Me.CmdClose.Text = "&Close"
        '
        'frmTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(676, 460)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdRun)
        Me.Controls.Add(Me.chkIgnoreBreakpoints)
        Me.Controls.Add(Me.chkKeepChanges)
        Me.Controls.Add(Me.cmdSelectAll)
        Me.Controls.Add(Me.txtResults)
        Me.Controls.Add(Me.lstTests)
        Me.Controls.Add(Me.cmdBrowse)
        Me.Controls.Add(Me.txtDirectory)
        Me.Controls.Add(Me.lblDirectory)
        Me.MinimumSize = New System.Drawing.Size(560, 360)
        Me.Name = "frmTest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Unit Test Center"
        CType(Me.txtDirectory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblDirectory As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDirectory As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmdBrowse As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lstTests As System.Windows.Forms.CheckedListBox
    Friend WithEvents txtResults As System.Windows.Forms.TextBox
    Friend WithEvents cmdSelectAll As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkKeepChanges As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkIgnoreBreakpoints As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdRun As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
End Class
