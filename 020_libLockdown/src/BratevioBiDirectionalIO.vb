Imports System.IO
Imports System.Net
Imports libLockdown.Globals

''' <summary>
''' The two-way SELROLOR (Bratevio CBM) interface: account inquiries and synchronisations,
''' transaction posts through IBratevioBiDirectional (ServiceWrappers.GetBratevioBiDirectionalService,
''' endpoint SELROLOREndPoint, SELROLOR user and password), REST requests for the kiosk, the
''' resident export file and the interface log in SELROLORLogFolder.
''' </summary>
Public Class BratevioBiDirectionalIO

    Public Enum BratevioSync
        First
        FirstSync
        SecondSync
        OrderStart
        All
    End Enum

    Public Enum ResponseResult
        Success
        Duplicate
        Failure
    End Enum

    Private Shared Function Service() As IBratevioBiDirectional
        Return ServiceWrappers.GetBratevioBiDirectionalService(GlobalSettings.UserOptions.SELROLOREndPoint(""))
    End Function

    ''' <summary>
    ''' Appends a time-stamped line to the day's log file in SELROLORLogFolder; no folder, no log.
    ''' </summary>
    Public Sub WriteLog(ByVal Message As String)
        Try
            Dim Folder As String = GlobalSettings.UserOptions.SELROLORLogFolder("")
            If String.IsNullOrEmpty(Folder) Then Exit Sub
            If Not Directory.Exists(Folder) Then Directory.CreateDirectory(Folder)
            File.AppendAllText(Path.Combine(Folder, "SELROLOR_" & Date.Now.ToString("yyyyMMdd") & ".log"), Date.Now.ToString("HH:mm:ss") & " " & Message & vbNewLine)
        Catch ex As Exception
            EventLogEntry(Me.GetType, "SELROLOR log write failed: " & ex.Message, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Asks the CBM for the resident's account; True when it answered with the account. BalanceType
    ''' names the balance the caller reads afterwards.
    ''' </summary>
    Public Function AccountInquiry(ByVal ResidentID As String, Optional ByVal BalanceType As Integer = 0) As Boolean
        Try
            Dim Request As New BratevioBiDirectional.AccountInquiryRequest
            Request.ResidentID = ResidentID
            Dim Response As BratevioBiDirectional.AccountInquiryResponse = Service.AccountInquiry(Request)
            WriteLog("Account inquiry " & ResidentID & " (balance type " & BalanceType & "): " & If(Response IsNot Nothing AndAlso Response.EntityObject IsNot Nothing, "found", "not found"))
            Return Response IsNot Nothing AndAlso Response.EntityObject IsNot Nothing
        Catch ex As Exception
            WriteLog("Account inquiry " & ResidentID & " failed: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs a full account synchronisation and stamps the balance import time of the sync: the
    ''' second sync its own stamp, All both, the others the first.
    ''' </summary>
    Public Sub SynchronizeAccounts(ByVal SyncType As BratevioSync)
        Dim Response As BratevioBiDirectional.SynchronizeAccountsResponse = Service.SynchronizeAccounts(New BratevioBiDirectional.SynchronizeAccountsRequest)
        Dim Count As Integer = If(Response Is Nothing OrElse Response.EntityObjectList Is Nothing, 0, Response.EntityObjectList.Length)
        WriteLog("Account sync " & SyncType.ToString & ": " & Count & " accounts")
        If SyncType = BratevioSync.SecondSync OrElse SyncType = BratevioSync.All Then GlobalSettings.UserOptions.SELROLORSecondLastBalanceImport = DateNow()
        If SyncType <> BratevioSync.SecondSync Then GlobalSettings.UserOptions.SELROLORLastBalanceImport = DateNow()
    End Sub

    ''' <summary>
    ''' Fetches the accounts the CBM changed since SinceDate.
    ''' </summary>
    Public Sub SynchronizeAccountUpdates(ByVal SinceDate As Date)
        Dim Request As New BratevioBiDirectional.SynchronizeAccountUpdatesRequest
        Request.SinceDate = SinceDate
        Dim Response As BratevioBiDirectional.SynchronizeAccountUpdatesResponse = Service.SynchronizeAccountUpdates(Request)
        WriteLog("Account updates since " & SinceDate.ToString("g") & ": " & If(Response Is Nothing OrElse Response.EntityObjectList Is Nothing, 0, Response.EntityObjectList.Length) & " accounts")
    End Sub

    ''' <summary>
    ''' Posts the interface entry's transaction to the CBM under the post code of its type.
    ''' </summary>
    Public Function PostTransaction(ByVal Entry As FinancialInterface) As ResponseResult
        If GlobalSettings.UserOptions.SELROLORTestingFailTransactions("") Then Return ResponseResult.Failure
        Dim Txn As New BratevioBiDirectional.Transaction
        Txn.LockdownTxnID = CStr(Entry.TransactionID)
        Select Case Entry.Type
            Case FinancialInterface.FinancialInterfaceTypes.BratevioCommissaryCredit
                Txn.TxnCode = GlobalSettings.UserOptions.SELROLORCommissaryCreditPostCode("")
            Case FinancialInterface.FinancialInterfaceTypes.BratevioPropertyCredit
                Txn.TxnCode = GlobalSettings.UserOptions.SELROLORPropertyCreditPostCode("")
            Case Else
                Txn.TxnCode = GlobalSettings.UserOptions.SELROLORCreditCardPostCode("")
        End Select
        Dim Request As New BratevioBiDirectional.PostTransactionRequest
        Request.Transaction = Txn
        Dim Response As BratevioBiDirectional.PostTransactionResponse = Service.PostTransaction(Request)
        Dim Result As ResponseResult = ResponseResult.Failure
        If Response IsNot Nothing AndAlso Response.TransactionResponse IsNot Nothing Then
            If Response.TransactionResponse.Success Then
                Result = ResponseResult.Success
            ElseIf Response.TransactionResponse.IsDuplicateTransaction Then
                Result = ResponseResult.Duplicate
            End If
        End If
        WriteLog("Post transaction " & Txn.LockdownTxnID & " (" & Txn.TxnCode & "): " & Result.ToString)
        Return Result
    End Function

    ''' <summary>
    ''' Calls the CBM's REST method for a resident (getTransactionHistory, getBalances,
    ''' getRestrictions, getDebts) and returns its JSON text. Dates of 1/1/1900 are left out.
    ''' </summary>
    Public Function MakeRestRequest(ByVal Method As String, ByVal ResidentID As String, ByVal FromDate As Date, ByVal ToDate As Date) As String
        Dim Url As String = GlobalSettings.UserOptions.SELROLOREndPoint("").TrimEnd("/"c) & "/" & Method & "?residentId=" & Uri.EscapeDataString(ResidentID)
        If FromDate > #1/1/1900# Then Url &= "&from=" & Uri.EscapeDataString(FromDate.ToString("yyyy-MM-dd"))
        If ToDate > #1/1/1900# Then Url &= "&to=" & Uri.EscapeDataString(ToDate.ToString("yyyy-MM-dd"))
        Using Client As New WebClient
            Client.Credentials = New NetworkCredential(GlobalSettings.UserOptions.SELROLORUserName("").ToString, GlobalSettings.UserOptions.SELROLORPassword("").ToString)
            Dim Result As String = Client.DownloadString(Url)
            WriteLog("REST " & Method & " " & ResidentID)
            Return Result
        End Using
    End Function

    ''' <summary>
    ''' Writes every active resident (ID, last, first, middle name, active flag, locations) to a
    ''' dated CSV file in SELROLORResidentExportFolder. True when the file was written.
    ''' </summary>
    Public Function ExportResidentFile() As Boolean
        Dim Folder As String = GlobalSettings.UserOptions.SELROLORResidentExportFolder("")
        If String.IsNullOrEmpty(Folder) Then Return False
        If Not Directory.Exists(Folder) Then Directory.CreateDirectory(Folder)
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        Dim SB As New System.Text.StringBuilder
        SB.AppendLine("ResidentID,LastName,FirstName,MiddleName,Active,Location1,Location2,Location3")
        For Each Resident As FinancialEntity In Residents
            SB.AppendLine(String.Join(",", {Resident.ResidentIDString, Resident.LastName, Resident.FirstName, Resident.MiddleName, If(Resident.IsActive, "T", "F"), Resident.Location1, Resident.Location2, Resident.Location3}))
        Next
        File.WriteAllText(Path.Combine(Folder, "Residents_" & Date.Now.ToString("yyyyMMddHHmmss") & ".csv"), SB.ToString)
        WriteLog("Resident export: " & Residents.Count & " residents")
        Return True
    End Function
End Class
