Imports clDatabase
Imports libLockdown.FenlaVex_ITF_Interface

''' <summary>
''' The ADOC resident sync over the FenlaVex trust fund (ITF) web service. The service names no
''' call that lists residents, so Import brings the active residents' balances in line with the
''' trust fund: for each one it asks GetBalance for the resident ID and the site code (the Org),
''' and posts the difference as an import receipt, as EagleIO does with its feed's balances.
''' The address is UserOptions.ADOCCommissaryServiceEndpoint.
''' </summary>
Public Class FenlaVexWebInterface
    Inherits TFFileFromString

    Private _Warnings As String

    ''' <summary>
    ''' Progress is raised through the base class events the wait dialog listens to. All postings
    ''' share one transaction; any failure rolls them all back.
    ''' </summary>
    Public Shadows Function Import() As String
        Dim db As Database = GlobalSettings.Database
        Dim Service As New ITF_Interface
        Dim Endpoint As String = GlobalSettings.UserOptions.ADOCCommissaryServiceEndpoint
        If Endpoint.Trim.Length > 0 Then Service.Url = Endpoint.Trim
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        RaiseMaximumChangedEvent(Residents.Count)
        _Warnings = ""
        Dim i As Integer = 0
        Try
            db.JoinTransaction()
            For Each Resident As FinancialEntity In Residents
                i += 1
                _Warnings &= SyncBalance(Service, Resident)
                RaiseProgressUpdateEvent(i)
            Next
            _Warnings &= CloseImportDrawer()
            db.CommitTransaction()
        Catch ex As Exception
            db.RollbackTransaction()
            Throw ex.GetBaseException
        End Try
        Return _Warnings
    End Function

    ''' <summary>
    ''' The trust fund answers in dollars, e.g. "25.50" is 2550 cents. An answer that is not a
    ''' number is returned as a warning and leaves the account alone.
    ''' </summary>
    Private Function SyncBalance(ByVal Service As ITF_Interface, ByVal Resident As FinancialEntity) As String
        If Resident.ResidentIDString.Trim.Length = 0 Then Return ""
        Dim Answer As String = Service.GetBalance(Resident.ResidentIDString.Trim, GlobalSettings.Site.Code)
        If Answer Is Nothing OrElse Not IsNumeric(Answer.Trim) Then
            Return Resident.ResidentIDString & ": " & Answer & vbCrLf
        End If
        Dim Cents As Long = CLng(CDbl(Answer.Trim) * 100)
        Dim dif As Long = Cents - Resident.GetPrimaryAccountBalance
        If dif <> 0 Then
            Resident.CashReceipt(GlobalSettings.Database, Nothing, dif, "IMPORTED " & DateNow, Transaction.AddTypeEnum.Import, DateNow, DateNow, "", 0, 0, False, Nothing, "", 0, Nothing, 0)
        End If
        Return ""
    End Function

    ''' <summary>The import receipts not yet counted in the drawer are closed together.</summary>
    Private Function CloseImportDrawer() As String
        Dim tl As New TransactionList
        tl.DBFind(True, TransactionList.DBFindEnum.UncountedImportsByDrawer, GlobalSettings.CashDrawer.CashDrawerID)
        If tl.Count > 0 Then
            GlobalSettings.CashDrawer.CloseDrawer(tl, tl.TotalCashDrawerAmount, "IMPORT " & DateNow, DateNow, DateNow, "")
        End If
        Return ""
    End Function
End Class
