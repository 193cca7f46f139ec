' Exports orders for a chosen date to a dated CSV file in the station's site folder, then shows a
' report of the exported items and closes with OK, while Close cancels instead.
Imports libLockdown

Public Class frmBatchOrderExport
    Public Sub New()
        InitializeComponent()
        Me.Icon = My.Resources.Export2Icon
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdExport_Click(sender As Object, e As EventArgs) Handles cmdExport.Click
        Dim aBatchOrderExport As CalrevelBatchOrderExport
        Cursor.Current = Cursors.WaitCursor
        aBatchOrderExport = New CalrevelBatchOrderExport
        aBatchOrderExport.FileName = IO.Path.Combine(Globals.GlobalSettings.StationConfig.SiteFolder, "Orders" & CDate(dtExportDate.Value).ToString("yyyyMMdd") & ".csv")
        ' The shared-document name keeps the literal [SiteFolder] token in place of the real
        ' folder, while FileName holds the full local path; both end in Orders plus the date as
        ' eight digits, year first.
        aBatchOrderExport.SharedDocumentFileName = IO.Path.Combine("[SiteFolder]", "Orders" & CDate(dtExportDate.Value).ToString("yyyyMMdd") & ".csv")
        aBatchOrderExport.RunDate = dtExportDate.Value
        aBatchOrderExport.ExportBatchFile()
        Cursor.Current = Cursors.Default
        Dim rpt As New rptCalrevelBatchOrderExport
        ' The report takes ReportItems filled by ExportBatchFile, so it must be built after the
        ' export runs.
        rpt.ReportItems = aBatchOrderExport.ReportItems
        rpt.Title = "Batch Order Export"
        rpt.SubTitle = CDate(dtExportDate.Value).ToShortDateString
        ShowReport(ViewPrintEnum.View, rpt, "", 1)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frmBatchOrderExport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' An untouched Export uses today's date.
        Me.dtExportDate.Value = Date.Today
    End Sub
End Class
