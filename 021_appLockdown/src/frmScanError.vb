' A dialog for a scan error that passes the user's choice back to the shared myScanMgr object,
' either to stop the batch or to rescan, and then closes itself.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class frmScanError
  Public Sub New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    Me.Icon = My.Resources.TextBrailleIcon
  End Sub

  Private Sub CmdStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdStop.Click
    ' The STOP resolution is reported before Close, while the form is still open.
    myScanMgr.ReportScanErrRes(ScanToolsPlusLink.L_SCANERROR_RESOLUTION_ENUM.L_SCANERROR_RESOLUTION_STOP)
    Me.Close()
  End Sub

  Private Sub cmdScan_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdScan.Click
    ' RESCAN is reported the same way.
    myScanMgr.ReportScanErrRes(ScanToolsPlusLink.L_SCANERROR_RESOLUTION_ENUM.L_SCANERROR_RESOLUTION_RESCAN)
    Me.Close()
  End Sub

  ''' <summary>
  ''' Help only shows guidance, so the form stays open and no resolution is reported.
  ''' </summary>
  Private Sub cmdHelp_Click(sender As System.Object, e As System.EventArgs) Handles cmdHelp.Click
    MsgBox("After you have addressed the scanning issue, click SCAN to continue the scanning process or STOP to end your scanning batch.  Any sheets processed before selecting STOP will be saved.", MsgBoxStyle.Information, "Scan Help")
  End Sub
End Class
