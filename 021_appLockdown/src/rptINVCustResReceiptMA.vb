Imports libLockdown

''' <summary>
''' The resident receipts of one picklist of a customer invoice in the MA formats (extended laser,
''' Epson, continuous two-part form and TallyGenicom continuous): the receipts of
''' rptINVCustResReceipt, with the receipt message under each one. IsContinuous prints them one
''' after another without a page break. TallyPrinter tells whether the run printed a receipt and
''' sends the run to the printer set on the report.
''' </summary>
Public Class rptINVCustResReceiptMA
    Inherits rptINVCustResReceipt

    Private _IsContinuous As Boolean

    Public Property CustomerEntityID As Integer
    Public Property IsBlindReceipt As Boolean
    Public Property AltPicklistOnly As Boolean
    Public Property Copies As Integer = 1
    Public Property ReceiptMessage As String = ""
    Public Property IsTallyGenicom6800 As Boolean
    Public ReadOnly Property TallyPrinter As TallyGenicomPrinter

    Public Sub New()
        MyBase.New()
        TallyPrinter = New TallyGenicomPrinter(Me)
        AddHandler Sections("GroupFooter1").Format, AddressOf ReceiptFooter_Format
    End Sub

    Public Property IsContinuous As Boolean
        Get
            Return _IsContinuous
        End Get
        Set(value As Boolean)
            _IsContinuous = value
            If value Then
                Sections("GroupFooter1").NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.None
            Else
                Sections("GroupFooter1").NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
            End If
        End Set
    End Property

    ''' <summary>Runs after the base footer has set the disclaimer, and adds the receipt message.</summary>
    Private Sub ReceiptFooter_Format(sender As Object, e As EventArgs)
        If ReceiptMessage Is Nothing OrElse ReceiptMessage.Trim.Length = 0 Then Exit Sub
        Dim Disclaimer = CType(Sections("GroupFooter1").Controls("txtDisclaimer"), GrapeCity.ActiveReports.SectionReportModel.TextBox)
        If Disclaimer.Visible Then
            Disclaimer.Text &= ControlChars.NewLine & ReceiptMessage
        Else
            Disclaimer.Text = ReceiptMessage
            Disclaimer.Visible = True
        End If
    End Sub

    Private Sub rptINVCustResReceiptMA_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If Not eArgs.EOF Then TallyPrinter.IsEmptyReport = False
    End Sub

    ''' <summary>
    ''' The continuous TallyGenicom output: IsEmptyReport is cleared when the run fetches a receipt
    ''' line; SendToPrinter prints the run on the printer set on the report.
    ''' </summary>
    Public Class TallyGenicomPrinter
        Private ReadOnly _Report As GrapeCity.ActiveReports.SectionReport

        Public Property IsEmptyReport As Boolean = True

        Public Sub New(Report As GrapeCity.ActiveReports.SectionReport)
            _Report = Report
        End Sub

        Public Sub SendToPrinter()
            _Report.Document.Printer.DocumentName = _Report.Document.Name
            _Report.Document.Printer.Print()
        End Sub
    End Class

End Class
