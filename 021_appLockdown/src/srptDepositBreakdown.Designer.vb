<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class srptDepositBreakdown
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents lblCheck As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblMoneyOrder As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(srptDepositBreakdown))
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblCheck = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblMoneyOrder = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        CType(Me.lblCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMoneyOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.01141664!
        Me.PageHeader.Name = "PageHeader"
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCheck, Me.lblMoneyOrder})
        Me.Detail.Height = 0.2501666!
        Me.Detail.Name = "Detail"
        '
        'lblCheck
        '
        Me.lblCheck.Height = 0.188!
        Me.lblCheck.HyperLink = Nothing
        Me.lblCheck.Left = 0.05699998!
        Me.lblCheck.Name = "lblCheck"
        Me.lblCheck.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 1, 0)
        Me.lblCheck.Style = "font-size: 10pt; font-weight: bold; text-align: left; ddo-char-set: 1"
        Me.lblCheck.Text = "Check"
        Me.lblCheck.Top = 0.021!
        Me.lblCheck.Width = 1.345!
        '
        'lblMoneyOrder
        '
        Me.lblMoneyOrder.Height = 0.188!
        Me.lblMoneyOrder.HyperLink = Nothing
        Me.lblMoneyOrder.Left = 1.54!
        Me.lblMoneyOrder.Name = "lblMoneyOrder"
        Me.lblMoneyOrder.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 1, 0)
        Me.lblMoneyOrder.Style = "font-size: 10pt; font-weight: bold; text-align: left; ddo-char-set: 1"
        Me.lblMoneyOrder.Text = "Money Order"
        Me.lblMoneyOrder.Top = 0.021!
        Me.lblMoneyOrder.Width = 1.345!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.03125!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label6, Me.Label1, Me.lblTitle})
        Me.GroupHeader1.Height = 0.45975!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape14.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.043!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.272!
        Me.Shape14.Width = 2.947!
        '
        'Label6
        '
        Me.Label6.Height = 0.188!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.043!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-size: 10pt; font-weight: bold; text-align: left; ddo-char-set: 1"
        Me.Label6.Text = "Checks"
        Me.Label6.Top = 0.272!
        Me.Label6.Width = 1.345!
        '
        'Label1
        '
        Me.Label1.Height = 0.1875!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 1.541!
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 0, 1)
        Me.Label1.Style = "font-size: 10pt; font-weight: bold; text-align: left; ddo-char-set: 1"
        Me.Label1.Text = "Money Orders"
        Me.Label1.Top = 0.272!
        Me.Label1.Width = 1.3445!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.1875!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.02083302!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 9.75pt; font-weight: bold; text-align: center"
        Me.lblTitle.Text = "Deposit Breakdown"
        Me.lblTitle.Top = 0.0!
        Me.lblTitle.Width = 2.948!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'srptDepositBreakdown
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 2.990166!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMoneyOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
