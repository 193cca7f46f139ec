Option Strict Off
Option Explicit On

''' <summary>
''' Summary description for rptWebOrderDetail.
''' </summary>
Partial Public Class rptWebOrderDetail
	Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProductName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPrice As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubtotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGrandTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGrandSubtotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblShipping As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label25 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblOrderTotal As GrapeCity.ActiveReports.SectionReportModel.Label

	Private Sub InitializeComponent()
	    Dim resources As Global.System.ComponentModel.ComponentResourceManager = New Global.System.ComponentModel.ComponentResourceManager(GetType(rptWebOrderDetail))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProductName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubtotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrandTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrandSubtotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblShipping = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOrderTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.Label12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label14,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label15,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label21,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label22,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label23,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblProductName,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblQty,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblPrice,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblSubtotal,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblTax,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblTotal,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblGrandTotal,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblTotalTax,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblGrandSubtotal,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblShipping,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label25,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label26,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblOrderTotal,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me,System.ComponentModel.ISupportInitialize).BeginInit
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblProductName, Me.lblQty, Me.lblPrice, Me.lblSubtotal, Me.lblTax, Me.lblTotal})
        Me.Detail.Height = 0.2597222!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Line2, Me.Line3, Me.Label12, Me.Label14, Me.Label15, Me.Label21, Me.Label22, Me.Label23})
        Me.ReportHeader.Height = 0.2909722!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblGrandTotal, Me.lblTotalTax, Me.lblGrandSubtotal, Me.lblShipping, Me.Label25, Me.Label26, Me.lblOrderTotal})
        Me.ReportFooter.Height = 1.0125!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0!
        Me.PageFooter.Name = "PageFooter"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245,Byte),Integer), CType(CType(245,Byte),Integer), CType(CType(245,Byte),Integer))
        Me.Shape14.Height = 0.188!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220,Byte),Integer), CType(CType(220,Byte),Integer), CType(CType(220,Byte),Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Nullable(Of Single)(9.999999!))
        Me.Shape14.Top = 0.0625!
        Me.Shape14.Width = 7.4!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.25!
        Me.Line2.Width = 7.4!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 7.4625!
        Me.Line2.Y1 = 0.25!
        Me.Line2.Y2 = 0.25!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.0625!
        Me.Line3.Width = 7.4!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 7.4625!
        Me.Line3.Y1 = 0.0625!
        Me.Line3.Y2 = 0.0625!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 0.0625!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = ""
        Me.Label12.Text = "Product Name"
        Me.Label12.Top = 0.0625!
        Me.Label12.Width = 3.375!
        '
        'Label14
        '
        Me.Label14.Height = 0.2!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 3.4375!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "text-align: right"
        Me.Label14.Text = "Qty"
        Me.Label14.Top = 0.0625!
        Me.Label14.Width = 0.5!
        '
        'Label15
        '
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 6.5!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "text-align: right"
        Me.Label15.Text = "Total"
        Me.Label15.Top = 0.0625!
        Me.Label15.Width = 0.9375!
        '
        'Label21
        '
        Me.Label21.Height = 0.2!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 3.9375!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "text-align: right"
        Me.Label21.Text = "Price"
        Me.Label21.Top = 0.0625!
        Me.Label21.Width = 1.0!
        '
        'Label22
        '
        Me.Label22.Height = 0.2!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 4.9375!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "text-align: right"
        Me.Label22.Text = "Subtotal"
        Me.Label22.Top = 0.0625!
        Me.Label22.Width = 0.8125!
        '
        'Label23
        '
        Me.Label23.Height = 0.2!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 5.75!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "text-align: right"
        Me.Label23.Text = "Tax"
        Me.Label23.Top = 0.0625!
        Me.Label23.Width = 0.75!
        '
        'lblProductName
        '
        Me.lblProductName.Height = 0.2!
        Me.lblProductName.HyperLink = Nothing
        Me.lblProductName.Left = 0.0625!
        Me.lblProductName.Name = "lblProductName"
        Me.lblProductName.Style = ""
        Me.lblProductName.Text = "Product Name"
        Me.lblProductName.Top = 0!
        Me.lblProductName.Width = 3.375!
        '
        'lblQty
        '
        Me.lblQty.Height = 0.2!
        Me.lblQty.HyperLink = Nothing
        Me.lblQty.Left = 3.4375!
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Style = "text-align: right"
        Me.lblQty.Text = "Qty"
        Me.lblQty.Top = 0!
        Me.lblQty.Width = 0.5!
        '
        'lblPrice
        '
        Me.lblPrice.Height = 0.2!
        Me.lblPrice.HyperLink = Nothing
        Me.lblPrice.Left = 3.9375!
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Style = "text-align: right"
        Me.lblPrice.Text = "Price"
        Me.lblPrice.Top = 0!
        Me.lblPrice.Width = 1.0!
        '
        'lblSubtotal
        '
        Me.lblSubtotal.Height = 0.2!
        Me.lblSubtotal.HyperLink = Nothing
        Me.lblSubtotal.Left = 4.9375!
        Me.lblSubtotal.Name = "lblSubtotal"
        Me.lblSubtotal.Style = "text-align: right"
        Me.lblSubtotal.Text = "Subtotal"
        Me.lblSubtotal.Top = 0!
        Me.lblSubtotal.Width = 0.8125!
        '
        'lblTax
        '
        Me.lblTax.Height = 0.2!
        Me.lblTax.HyperLink = Nothing
        Me.lblTax.Left = 5.75!
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Style = "text-align: right"
        Me.lblTax.Text = "Tax"
        Me.lblTax.Top = 0!
        Me.lblTax.Width = 0.75!
        '
        'lblTotal
        '
        Me.lblTotal.Height = 0.2!
        Me.lblTotal.HyperLink = Nothing
        Me.lblTotal.Left = 6.5!
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Style = "text-align: right"
        Me.lblTotal.Text = "Total"
        Me.lblTotal.Top = 0!
        Me.lblTotal.Width = 0.9375!
        '
        'lblGrandTotal
        '
        Me.lblGrandTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblGrandTotal.Height = 0.2!
        Me.lblGrandTotal.HyperLink = Nothing
        Me.lblGrandTotal.Left = 6.5!
        Me.lblGrandTotal.Name = "lblGrandTotal"
        Me.lblGrandTotal.Style = "text-align: right"
        Me.lblGrandTotal.Text = "Total"
        Me.lblGrandTotal.Top = 0.0625!
        Me.lblGrandTotal.Width = 0.9375!
        '
        'lblTotalTax
        '
        Me.lblTotalTax.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalTax.Height = 0.2!
        Me.lblTotalTax.HyperLink = Nothing
        Me.lblTotalTax.Left = 5.75!
        Me.lblTotalTax.Name = "lblTotalTax"
        Me.lblTotalTax.Style = "text-align: right"
        Me.lblTotalTax.Text = "Tax"
        Me.lblTotalTax.Top = 0.0625!
        Me.lblTotalTax.Width = 0.75!
        '
        'lblGrandSubtotal
        '
        Me.lblGrandSubtotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblGrandSubtotal.Height = 0.2!
        Me.lblGrandSubtotal.HyperLink = Nothing
        Me.lblGrandSubtotal.Left = 4.9375!
        Me.lblGrandSubtotal.Name = "lblGrandSubtotal"
        Me.lblGrandSubtotal.Style = "text-align: right"
        Me.lblGrandSubtotal.Text = "Subtotal"
        Me.lblGrandSubtotal.Top = 0.0625!
        Me.lblGrandSubtotal.Width = 0.8125!
        '
        'lblShipping
        '
        Me.lblShipping.Height = 0.2!
        Me.lblShipping.HyperLink = Nothing
        Me.lblShipping.Left = 6.75!
        Me.lblShipping.Name = "lblShipping"
        Me.lblShipping.Style = "text-align: right"
        Me.lblShipping.Text = "5.00"
        Me.lblShipping.Top = 0.3125!
        Me.lblShipping.Width = 0.6875!
        '
        'Label25
        '
        Me.Label25.Height = 0.2!
        Me.Label25.HyperLink = Nothing
        Me.Label25.Left = 5.9375!
        Me.Label25.Name = "Label25"
        Me.Label25.Style = "text-align: left"
        Me.Label25.Text = "Shipping"
        Me.Label25.Top = 0.3125!
        Me.Label25.Width = 0.8125!
        '
        'Label26
        '
        Me.Label26.Height = 0.2!
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 5.9375!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "text-align: left"
        Me.Label26.Text = "Order Total"
        Me.Label26.Top = 0.5625!
        Me.Label26.Width = 0.8125!
        '
        'lblOrderTotal
        '
        Me.lblOrderTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblOrderTotal.Height = 0.2!
        Me.lblOrderTotal.HyperLink = Nothing
        Me.lblOrderTotal.Left = 6.75!
        Me.lblOrderTotal.Name = "lblOrderTotal"
        Me.lblOrderTotal.Style = "text-align: right"
        Me.lblOrderTotal.Text = "Total"
        Me.lblOrderTotal.Top = 0.5625!
        Me.lblOrderTotal.Width = 0.6875!
        '
        'rptWebOrderDetail
        '
        Me.MasterReport = false
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"),"Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol"& _ 
            "d; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit","Heading1","Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weigh"& _ 
            "t: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit","Heading2","Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol"& _ 
            "d; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit","Heading3","Normal"))
        CType(Me.Label12,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label14,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label15,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label21,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label22,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label23,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblProductName,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblQty,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblPrice,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblSubtotal,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblTax,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblTotal,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblGrandTotal,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblTotalTax,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblGrandSubtotal,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblShipping,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label25,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label26,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblOrderTotal,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me,System.ComponentModel.ISupportInitialize).EndInit

	End Sub
End Class
