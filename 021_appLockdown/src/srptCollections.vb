''' <summary> 
''' Subreport used by the Collections Summary report.
''' </summary>
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class srptCollections
  Inherits GrapeCity.ActiveReports.SectionReport

  ''' <summary>
  ''' Builds the whole layout through InitializeComponent, so the header and detail controls exist
  ''' before the report is bound to data or run.
  ''' </summary>
  Public Sub New()
    MyBase.New()
    InitializeComponent()
  End Sub

  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
    End If
    MyBase.Dispose(disposing)
  End Sub

  Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(srptCollections))
    Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
    Me.lblFundNamesHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblCollectionsHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblFundNames = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.lblCollections = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
    Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
    CType(Me.lblFundNamesHDR, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblCollectionsHDR, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblFundNames, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblCollections, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'Detail
    '
    Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblFundNames, Me.lblCollections})
    Me.Detail.Height = 0.21875!
    Me.Detail.Name = "Detail"
    '
    'lblFundNamesHDR
    '
    Me.lblFundNamesHDR.Height = 0.1875!
    Me.lblFundNamesHDR.HyperLink = Nothing
    Me.lblFundNamesHDR.Left = 0!
    Me.lblFundNamesHDR.Name = "lblFundNamesHDR"
    Me.lblFundNamesHDR.Style = "font-weight: bold; text-align: left; text-decoration: underline; white-space: now" &
    "rap"
    Me.lblFundNamesHDR.Text = "Fund Name:"
    Me.lblFundNamesHDR.Top = 0!
    Me.lblFundNamesHDR.Width = 0.9375!
    '
    'lblCollectionsHDR
    '
    Me.lblCollectionsHDR.Height = 0.1875!
    Me.lblCollectionsHDR.HyperLink = Nothing
    Me.lblCollectionsHDR.Left = 2.375!
    Me.lblCollectionsHDR.Name = "lblCollectionsHDR"
    Me.lblCollectionsHDR.Style = "font-weight: bold; text-align: right; text-decoration: underline; white-space: no" &
    "wrap"
    Me.lblCollectionsHDR.Text = "Collections:"
    Me.lblCollectionsHDR.Top = 0!
    Me.lblCollectionsHDR.Width = 0.9375!
    '
    'lblFundNames
    '
    Me.lblFundNames.DataField = "FundName"
    Me.lblFundNames.Height = 0.1870001!
    Me.lblFundNames.Left = 0!
    Me.lblFundNames.Name = "lblFundNames"
    Me.lblFundNames.Text = "TextBox1"
    Me.lblFundNames.Top = 0!
    Me.lblFundNames.Width = 2.375!
    '
    'lblCollections
    '
    Me.lblCollections.DataField = "Amount"
    Me.lblCollections.Height = 0.188!
    Me.lblCollections.Left = 2.375!
    Me.lblCollections.Name = "lblCollections"
    Me.lblCollections.Style = "text-align: right"
    Me.lblCollections.Text = "TextBox1"
    Me.lblCollections.Top = 0!
    Me.lblCollections.Width = 0.937!
    '
    'ReportHeader1
    '
    Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblFundNamesHDR, Me.lblCollectionsHDR})
    Me.ReportHeader1.Height = 0.1770833!
    Me.ReportHeader1.Name = "ReportHeader1"
    '
    'ReportFooter1
    '
    Me.ReportFooter1.Height = 0!
    Me.ReportFooter1.Name = "ReportFooter1"
    Me.ReportFooter1.Visible = False
    '
    'srptCollections
    '
    Me.MasterReport = False
    Me.PageSettings.PaperHeight = 11.0!
    Me.PageSettings.PaperWidth = 8.5!
    Me.PrintWidth = 3.322917!
    Me.Sections.Add(Me.ReportHeader1)
    Me.Sections.Add(Me.Detail)
    Me.Sections.Add(Me.ReportFooter1)
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; f" &
            "ont-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
    CType(Me.lblFundNamesHDR, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblCollectionsHDR, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblFundNames, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblCollections, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

  End Sub
  ''' <summary>
  ''' Despite the "lbl" names, these two are TextBoxes filled from each data row through DataField
  ''' "FundName" and "Amount", one detail line per row.
  ''' </summary>
  Private WithEvents lblFundNames As GrapeCity.ActiveReports.SectionReportModel.TextBox
  Private WithEvents lblCollections As GrapeCity.ActiveReports.SectionReportModel.TextBox
  ''' <summary>
  ''' The headers print once in ReportHeader1 and sit at the same Left offsets as the detail boxes
  ''' (0 and 2.375), keeping each header over its column within the 3.32-inch print width.
  ''' </summary>
  Private WithEvents lblFundNamesHDR As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents lblCollectionsHDR As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
  ''' <summary>
  ''' The footer has zero height and is hidden, so it prints nothing.
  ''' </summary>
  Private WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter

  ''' <summary>
  ''' Property names must match the DataField values "FundName" and "Amount"; renaming either one
  ''' unbinds that column.
  ''' </summary>
  Public Class ReportModel
    Public Property FundName As String
    ''' <summary>
    ''' Amount is a string, so it prints as supplied, with no number formatting here.
    ''' </summary>
    Public Property Amount As String
  End Class

End Class
