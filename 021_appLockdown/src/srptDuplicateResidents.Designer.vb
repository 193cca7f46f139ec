<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class srptDuplicateResidents
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(srptDuplicateResidents))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtResidentName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBookingID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSSN = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBirthday = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.txtResidentName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBookingID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBirthday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtResidentName, Me.txtBookingID, Me.txtSSN, Me.txtBirthday, Me.Line1})
        Me.Detail.Height = 0.2291667!
        Me.Detail.Name = "Detail"
        '
        'txtResidentName
        '
        Me.txtResidentName.Height = 0.2!
        Me.txtResidentName.Left = 0.0!
        Me.txtResidentName.Name = "txtResidentName"
        Me.txtResidentName.Text = "TextBox1"
        Me.txtResidentName.Top = 0.01458335!
        Me.txtResidentName.Width = 2.25!
        '
        'txtBookingID
        '
        Me.txtBookingID.Height = 0.2!
        Me.txtBookingID.Left = 2.25!
        Me.txtBookingID.Name = "txtBookingID"
        Me.txtBookingID.Style = "text-align: right"
        Me.txtBookingID.Text = "TextBox1"
        Me.txtBookingID.Top = 0.01458335!
        Me.txtBookingID.Width = 0.917!
        '
        'txtSSN
        '
        Me.txtSSN.Height = 0.2!
        Me.txtSSN.Left = 3.167001!
        Me.txtSSN.Name = "txtSSN"
        Me.txtSSN.Style = "text-align: right"
        Me.txtSSN.Text = "TextBox1"
        Me.txtSSN.Top = 0.01458335!
        Me.txtSSN.Width = 1.041!
        '
        'txtBirthday
        '
        Me.txtBirthday.Height = 0.2!
        Me.txtBirthday.Left = 4.208!
        Me.txtBirthday.Name = "txtBirthday"
        Me.txtBirthday.Style = "text-align: center"
        Me.txtBirthday.Text = "TextBox1"
        Me.txtBirthday.Top = 0.01458335!
        Me.txtBirthday.Width = 1.125!
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Visible = False
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Visible = False
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.215!
        Me.Line1.Width = 5.365!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 5.365!
        Me.Line1.Y1 = 0.215!
        Me.Line1.Y2 = 0.215!
        '
        'srptDuplicateResidents
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 5.364583!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
            "-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; " &
            "font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
            "-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtResidentName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBookingID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBirthday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    Private WithEvents txtResidentName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBookingID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSSN As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBirthday As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
End Class
