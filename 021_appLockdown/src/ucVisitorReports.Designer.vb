<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucVisitorReports
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPeriod = New Infragistics.Win.Misc.UltraLabel()
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.lblTo = New Infragistics.Win.Misc.UltraLabel()
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.lblAllDates = New Infragistics.Win.Misc.UltraLabel()
        Me.lblReports = New Infragistics.Win.Misc.UltraLabel()
        Me.chkVisitorsForFacility = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkVisitorsByUser = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSignedOutForFacility = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSignedOutByUser = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkOverriddenForFacility = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkOverriddenByUser = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblUser = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbUsers = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmdView = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(16, 8)
        Me.lblTitle.Size = New System.Drawing.Size(400, 24)
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Text = "Visitation Reports"
        '
        'lblPeriod
        '
        Me.lblPeriod.Location = New System.Drawing.Point(16, 44)
        Me.lblPeriod.Size = New System.Drawing.Size(120, 20)
        Me.lblPeriod.Text = "Select the Period"
        '
        'dtStartDate
        '
        Me.dtStartDate.Location = New System.Drawing.Point(140, 42)
        Me.dtStartDate.Size = New System.Drawing.Size(120, 21)
        Me.dtStartDate.TabIndex = 0
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(266, 44)
        Me.lblTo.Size = New System.Drawing.Size(20, 20)
        Me.lblTo.Text = "to"
        '
        'dtEndDate
        '
        Me.dtEndDate.Location = New System.Drawing.Point(290, 42)
        Me.dtEndDate.Size = New System.Drawing.Size(120, 21)
        Me.dtEndDate.TabIndex = 1
        '
        'lblAllDates
        '
        Me.lblAllDates.Location = New System.Drawing.Point(420, 44)
        Me.lblAllDates.Size = New System.Drawing.Size(80, 20)
        Me.lblAllDates.Text = "All Dates"
        '
        'lblReports
        '
        Me.lblReports.Location = New System.Drawing.Point(16, 80)
        Me.lblReports.Size = New System.Drawing.Size(200, 20)
        Me.lblReports.Text = "Choose the Reports"
        '
        'chkVisitorsForFacility
        '
        Me.chkVisitorsForFacility.Location = New System.Drawing.Point(32, 104)
        Me.chkVisitorsForFacility.Size = New System.Drawing.Size(300, 20)
        Me.chkVisitorsForFacility.TabIndex = 2
        Me.chkVisitorsForFacility.Text = "Visitors Added By All Users"
        '
        'chkVisitorsByUser
        '
        Me.chkVisitorsByUser.Location = New System.Drawing.Point(32, 128)
        Me.chkVisitorsByUser.Size = New System.Drawing.Size(300, 20)
        Me.chkVisitorsByUser.TabIndex = 3
        Me.chkVisitorsByUser.Text = "Visitors Added By User"
        '
        'chkSignedOutForFacility
        '
        Me.chkSignedOutForFacility.Location = New System.Drawing.Point(32, 152)
        Me.chkSignedOutForFacility.Size = New System.Drawing.Size(300, 20)
        Me.chkSignedOutForFacility.TabIndex = 4
        Me.chkSignedOutForFacility.Text = "Visits Signed Out By All Users"
        '
        'chkSignedOutByUser
        '
        Me.chkSignedOutByUser.Location = New System.Drawing.Point(32, 176)
        Me.chkSignedOutByUser.Size = New System.Drawing.Size(300, 20)
        Me.chkSignedOutByUser.TabIndex = 5
        Me.chkSignedOutByUser.Text = "Visits Signed Out By User"
        '
        'chkOverriddenForFacility
        '
        Me.chkOverriddenForFacility.Location = New System.Drawing.Point(32, 200)
        Me.chkOverriddenForFacility.Size = New System.Drawing.Size(300, 20)
        Me.chkOverriddenForFacility.TabIndex = 6
        Me.chkOverriddenForFacility.Text = "Sign In Times Overridden By All Users"
        '
        'chkOverriddenByUser
        '
        Me.chkOverriddenByUser.Location = New System.Drawing.Point(32, 224)
        Me.chkOverriddenByUser.Size = New System.Drawing.Size(300, 20)
        Me.chkOverriddenByUser.TabIndex = 7
        Me.chkOverriddenByUser.Text = "Sign In Times Overridden By User"
        '
        'lblUser
        '
        Me.lblUser.Location = New System.Drawing.Point(16, 260)
        Me.lblUser.Size = New System.Drawing.Size(60, 20)
        Me.lblUser.Text = "User:"
        '
        'cmbUsers
        '
        Me.cmbUsers.Location = New System.Drawing.Point(80, 258)
        Me.cmbUsers.Size = New System.Drawing.Size(250, 21)
        Me.cmbUsers.TabIndex = 8
        '
        'cmdView
        '
        Me.cmdView.Location = New System.Drawing.Point(16, 300)
        Me.cmdView.Size = New System.Drawing.Size(88, 32)
        Me.cmdView.TabIndex = 9
        Me.cmdView.Text = "View"
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(112, 300)
        Me.cmdPrint.Size = New System.Drawing.Size(88, 32)
        Me.cmdPrint.TabIndex = 10
        Me.cmdPrint.Text = "Print"
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(208, 300)
        Me.CmdClose.Size = New System.Drawing.Size(88, 32)
        Me.CmdClose.TabIndex = 11
        Me.CmdClose.Text = "Close"
        '
        'ucVisitorReports
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.lblPeriod, Me.dtStartDate, Me.lblTo, Me.dtEndDate, Me.lblAllDates, Me.lblReports, Me.chkVisitorsForFacility, Me.chkVisitorsByUser, Me.chkSignedOutForFacility, Me.chkSignedOutByUser, Me.chkOverriddenForFacility, Me.chkOverriddenByUser, Me.lblUser, Me.cmbUsers, Me.cmdView, Me.cmdPrint, Me.CmdClose})
        Me.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Name = "ucVisitorReports"
        Me.Size = New System.Drawing.Size(640, 360)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPeriod As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblTo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblAllDates As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblReports As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkVisitorsForFacility As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkVisitorsByUser As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSignedOutForFacility As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSignedOutByUser As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkOverriddenForFacility As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkOverriddenByUser As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblUser As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbUsers As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton

End Class
