Imports ScanToolsPlusLink
Imports libLockdown
Imports libLockdown.Globals

''' <summary>
''' The program's one OMR scan manager and scanning session, the in-progress flags the order
''' screens set, and the handlers of the manager's session events: sheets read by the scanner, or
''' replayed from a .sof file, become preorders (modTest), or lines of the .sof file when scanning
''' to a file.
''' </summary>
Public Module modScan

    Public WithEvents myScanMgr As OMRScan
    Public mySession As SessionInfo
    Public SynchronousScanningInProgress As Boolean
    Public AsyncScanningInProgress As Boolean
    Public StopNow As Boolean

    Private _SheetNumber As Long

    Public ReadOnly Property ScanApplication() As Integer
        Get
            Return GlobalSettings.UserOptions.ScanApplication
        End Get
    End Property

    ''' <summary>
    ''' Starts the scanning code once; later calls only clear the stop request.
    ''' </summary>
    Public Sub ScanStartup(ByVal MainForm As Form)
        StopNow = False
        If myScanMgr Is Nothing Then
            myScanMgr = New OMRScan
            myScanMgr.Init(MainForm.Handle)
            If GlobalSettings.UserOptions.ScannerConfigured Then
                myScanMgr.LoadConfig()
            End If
        End If
        If mySession Is Nothing Then
            mySession = New SessionInfo
        End If
    End Sub

    Private Sub myScanMgr_SessionStart() Handles myScanMgr.SessionStart
        _SheetNumber = 0
        modTest.SessionStart()
    End Sub

    Private Sub myScanMgr_SheetComplete(ByVal SheetData As String) Handles myScanMgr.SheetComplete
        _SheetNumber += 1
        If myScanMgr.Outfile IsNot Nothing Then
            myScanMgr.Outfile.WriteLine(SheetData)
        Else
            modTest.ScanSheetComplete(SheetData)
        End If
        If TFGlobals.MainForm IsNot Nothing AndAlso TFGlobals.MainForm._ucResidentOrders IsNot Nothing Then
            Dim SheetName As String = String.Empty
            If SheetData.Length >= 49 Then SheetName = SheetData.Substring(40, 9).Trim
            TFGlobals.MainForm._ucResidentOrders.ScanSheetComplete(SheetName, _SheetNumber)
        End If
    End Sub

    Private Sub myScanMgr_SessionComplete() Handles myScanMgr.SessionComplete
        If myScanMgr.Outfile IsNot Nothing Then
            myScanMgr.Outfile.Close()
            myScanMgr.Outfile = Nothing
        End If
        SynchronousScanningInProgress = False
        AsyncScanningInProgress = False
        If TFGlobals.MainForm IsNot Nothing Then TFGlobals.MainForm.FinishScanning()
    End Sub

End Module
