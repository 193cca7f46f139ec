Imports System.Net
Imports System.IO
Imports System.Text
Imports System.Xml

Public Class CactasExport

    'this class assumes that validation for whether we can do this export is done before this point

    'names of query string items
    Private Shared _qAccessKey As String = "accessKey"
    Private Shared _qResidentId As String = "residentId"
    Private Shared _qAmount As String = "amount"
    Private Shared _qTaskGuid As String = "taskGuid"
    Private Shared _qkioskType As String = "kioskType"
    Private Shared _qkioskAuthCode As String = "kioskAuthCode"
    Private Shared _qkioskLastName As String = "kioskLastName"
    Private Shared _qkioskFirstName As String = "kioskFirstName"
    ''' <summary>
    ''' This text is matched against the ErrorMessage the service returns, so any change in the
    ''' server's wording stops duplicate task GUIDs from being recognised.
    ''' </summary>
    Private Shared _DuplicateGuidText As String = "Violation of UNIQUE KEY constraint 'Uq_Tasks_TaskGuid'"

    ''' <summary>
    ''' kioskType is sent as 0 for cash and 1 for credit.
    ''' </summary>
    Private Shared _iCash As Integer = 0
    Private Shared _iCredit As Integer = 1

    ''' <summary>
    ''' Export needs the enabled flag, a non-empty URL and token, and an https URL. A non-https URL
    ''' writes an error log entry on every call.
    ''' </summary>
    Private Shared Function CactasExportEnabled() As Boolean
        Dim Enabled As Boolean = False

        If GlobalSettings.UserOptions.CactasExportEnabled AndAlso
            GlobalSettings.UserOptions.CactasExportURL <> "" AndAlso
            GlobalSettings.UserOptions.CactasExportToken <> "" Then
            'if enabled, check that it is enabled and that we have a URL to send to
            'check that the url is a valid https URL
            If GlobalSettings.UserOptions.CactasExportURL.StartsWith("https://") Then
                Enabled = True
            Else
                WriteErrorLog("N/A", "CACTAS Export URL it not https; cannot export.")
            End If
        End If

        Return Enabled
    End Function

    ''' <summary>
    ''' Records an incomplete FinancialInterface row for the transaction. When export is disabled it
    ''' returns without checking the type or touching the database.
    ''' </summary>
    Public Shared Sub IfEnabled_StoreForProcessing(TransactionID As Integer, Resident As FinancialEntity, type As FinancialInterface.FinancialInterfaceTypes)
        If CactasExportEnabled() Then

            Dim tl As New TransactionList
            tl.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TransactionID)

            'ensure that cactas type is a valid Financial Interface type for cactas exporting
            Dim validTypes As New List(Of FinancialInterface.FinancialInterfaceTypes) From {
                FinancialInterface.FinancialInterfaceTypes.CACTASExport_Cash_Booking,
                FinancialInterface.FinancialInterfaceTypes.CACTASExport_Cash,
                FinancialInterface.FinancialInterfaceTypes.CACTASExport_Credit,
                FinancialInterface.FinancialInterfaceTypes.CACTASExport_Cash_Booking,
                FinancialInterface.FinancialInterfaceTypes.CACTASExport_Cash_Kiosk,
                FinancialInterface.FinancialInterfaceTypes.CACTASExport_Cash_MO,
                FinancialInterface.FinancialInterfaceTypes.CACTASExport_Credit_Kiosk,
                FinancialInterface.FinancialInterfaceTypes.CACTASExport_Credit_Online
            }
            ' This check runs after the lookup and only while export is enabled.
            If Not validTypes.Contains(type) Then
                Throw New Exception($"Invalid Cactas Type Of {type}")
            End If

            If tl.Count > 0 Then
                Dim tr As Transaction = tl(0)

                ' Guid.Parse throws if the transaction's GUIDReference is not a valid GUID.
                Dim fe As New FinancialInterface With {
                    .TransactionID = CInt(tr.TransactionID),
                    .Guid = Guid.Parse(tr.GUIDReference),
                    .Type = type,
                    .DateCreated = DateUtcNow(),
                    .IsComplete = False,
                    .EntityID = CInt(Resident.EntityID),
                    .FacilityID = GlobalSettings.CurrentFacility.FacilityID
                }
                fe.DBNew(Nothing)
            Else
                WriteErrorLog(CStr(TransactionID), "Could not export transaction to CACTAS because it was not found in the database.")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True on success or on a duplicate task GUID. Failures inside the request become the
    ''' response text, and AttemptDetail is always filled from the outcome.
    ''' </summary>
    Public Shared Function SendWebRequestToCACTAS(ByVal Trans As Transaction, ByVal FinancialInterface As FinancialInterface, ByRef AttemptDetail As FinancialInterfaceDetail) As Boolean

        Dim Request As WebRequest
        Dim Response As WebResponse = Nothing
        Dim ReadStream As StreamReader = Nothing
        Dim Success As Boolean = False
        Dim ResponseError As String = ""
        Dim DepositorName As String = ""
        Dim DepositorSurname As String = ""

        Try
            ' The name is split at the first space only, so a three-word name sends the first word
            ' as the first name and the other two as the last name. A single word leaves the last
            ' name empty.
            Dim DepositorNameParts As String() = Trans.Detail.DepositorName.Split(" ", 2, StringSplitOptions.None)
            If DepositorNameParts.Count > 0 Then DepositorName = DepositorNameParts(0)
            If DepositorNameParts.Count > 1 Then DepositorSurname = DepositorNameParts(1)

            'the amount depends on the type. the deposit amount is used for credit cards
            'and the net deposit is used for cash transactions.
            Dim creditTypes As New List(Of FinancialInterface.FinancialInterfaceTypes) From {
                FinancialInterface.FinancialInterfaceTypes.CACTASExport_Credit,
                FinancialInterface.FinancialInterfaceTypes.CACTASExport_Credit_Kiosk,
                FinancialInterface.FinancialInterfaceTypes.CACTASExport_Credit_Online
                }

            ' Only the three credit types send WriteAmount unchanged. Every other type, including
            ' booking, kiosk cash and MO, has banking fees subtracted.
            Dim IsCredit = creditTypes.Contains(FinancialInterface.Type)
            Dim trueAmount As Integer = CInt(Trans.WriteAmount)
            If Not IsCredit Then
                'cash transactions have a banking fee
                'that is counted in the transaction total. we need to subtract that from the total.
                trueAmount = GetActualDepositAmount(Trans)
            End If

            Dim EntList As New FinancialEntityList
            EntList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, FinancialInterface.EntityID)

            If EntList.Count > 0 Then
                Dim Ent As FinancialEntity = EntList(0)

                Dim parameters = New List(Of KeyValuePair(Of String, Object)) From {
            AccessString(FinancialInterface.Type),
            ResidentID(Ent.ResidentIDString),
            Amount(trueAmount),
            TransactionGuid(Trans.GUIDReference),
            Type(IsCredit),
            AuthCode(FinancialInterface.Type),
            DepositorFirstName(DepositorName),
            DepositorLastName(DepositorSurname)
        }

                ' Pairs are joined as key=value with "&" and each value is URL-encoded. The name
                ' builders also strip "&" and "=".
                Dim Parameter_String As Object = String.Join("&", parameters.Select(Function(X) $"{X.Key}={WebUtility.UrlEncode(Convert.ToString(X.Value))}"))
                Dim ByteArray As Object = Encoding.UTF8.GetBytes(Parameter_String)
                Dim URLString As Object = $"{GlobalSettings.UserOptions.CactasExportURL.Trim}/Services/Public/V1/Resident/Deposit.ashx"
                Request = WebRequest.CreateHttp(URLString)
                Request.Method = "POST"
                Request.ContentType = "application/x-www-form-urlencoded"
                Request.Timeout = 60000 'one minute

                'create the request stream
                Using DataStream As Stream = Request.GetRequestStream()
                    DataStream.Write(ByteArray, 0, ByteArray.Length)
                End Using

                Dim ResponseStream As Stream
                ' GetResponse throws WebException for non-success HTTP statuses as well as
                ' timeouts. Both land in the WebException handler below.
                Response = Request.GetResponse()
                ResponseStream = Response.GetResponseStream()

                ReadStream = New StreamReader(ResponseStream, Encoding.GetEncoding("utf-8"))

                Dim ResultString As String = ReadStream.ReadToEnd()

                Dim ResultsXML As New XmlDocument
                ResultsXML.LoadXml(ResultString)

                ' On the document, this path matches only a root element named DepositResponse.
                ' ErrorCode and ErrorMessage must be its direct children.
                Dim DepositResponseXML As XmlNode = ResultsXML.SelectSingleNode("DepositResponse")
                If DepositResponseXML IsNot Nothing Then
                    Dim DepositErrorNode As XmlNode = DepositResponseXML.SelectSingleNode("ErrorCode")
                    If DepositErrorNode IsNot Nothing Then
                        'if the ErrorCode node = 0 then we have success
                        Dim Code As String = DepositErrorNode.InnerText

                        'check for success and handle error message
                        If Code = "0" Then
                            Success = True
                            ResponseError = "Success"
                        Else
                            Dim DepositErrorMessageNode As XmlNode = DepositResponseXML.SelectSingleNode("ErrorMessage")
                            If DepositErrorMessageNode IsNot Nothing Then
                                ResponseError = "Error returned from CACTAS: " & DepositErrorMessageNode.InnerText
                                'if a TransactionGuid insert was skipped because it already exists, still mark the entry as sent so it isn't perpetually trying to resend it. this may mean we lose trsnactions but there is no way to work around that. for some reason it was already inserted once apparently, so it must be handled on the CACTAS side to be clear
                                If DepositErrorMessageNode.InnerText.Contains(_DuplicateGuidText) Then
                                    ResponseError += " Marking FinancialInterface as complete."
                                    ' Success here marks the entry complete even though the
                                    ' service rejected this post.
                                    Success = True
                                End If
                            Else
                                ResponseError = "We received a response from CACTAS but it was formatted incorrectly. There was no ErrorMessage node."
                            End If
                        End If
                    Else
                        ResponseError = "We received a response from CACTAS but it was formatted incorrectly. There was no ErrorCode node."
                    End If
                Else
                    ResponseError = "We received a response from CACTAS but it was formatted incorrectly. There was no DepositResponse node."
                End If
            Else
                ResponseError = "The resident associated with the FinancialInterface " & FinancialInterface.FinancialInterfacesID & " does not exist."
            End If

        Catch Timeout As WebException
            ResponseError = "Timeout of 10 seconds reached without a response."
        Catch ex As Exception
            ResponseError = ex.Message
        Finally
            ' The reader is closed before the response it reads from.
            If ReadStream IsNot Nothing Then
                ReadStream.Close()
            End If
            If Response IsNot Nothing Then
                Response.Close()
            End If
        End Try

        ' This also logs the duplicate-GUID case, because Success is True but ResponseError then
        ' holds the error text rather than "Success".
        If Not Success OrElse ResponseError <> "Success" Then WriteErrorLog(CStr(Trans.TransactionID), ResponseError)

        AttemptDetail.Success = Success
        AttemptDetail.Response = ResponseError

        Return Success

    End Function

    ''' <summary>
    ''' A WriteAmount of 5000 with fees of 300 and 100 returns 4600. The result can go negative if
    ''' the fees exceed the amount.
    ''' </summary>
    Private Shared Function GetActualDepositAmount(Trans As Transaction) As Integer
        Dim trueAmount As Integer = CInt(Trans.WriteAmount)
        'ensure the detail record is populated so that it is not in a blank state or a state with no banking fees
        Trans.LoadDetail()
        Dim BankingFee As Integer = Trans.Detail.BankingFee
        Dim SecondBankingFee As Integer = Trans.Detail.SecondBankingFee
        Return trueAmount - BankingFee - SecondBankingFee
    End Function

    Private Shared Sub WriteErrorLog(ByVal TransactionID As String, ByVal Message As String)
        EventLog.WriteEntry("Lockdown Service", "CACTAS export failed with transaction " & TransactionID & ", error: " & Message, EventLogEntryType.[Error])
    End Sub

    'functions which return properly formed query string values for each item in the query

    Private Shared Function AccessString(type As FinancialInterface.FinancialInterfaceTypes) As KeyValuePair(Of String, Object)
        ' Booking deposits use their own token. CactasExportEnabled checks only the main token, so
        ' an empty booking token is sent as an empty access key.
        Dim token = If(type = FinancialInterface.FinancialInterfaceTypes.CACTASExport_Cash_Booking, GlobalSettings.UserOptions.CactasBookingExportToken,
            GlobalSettings.UserOptions.CactasExportToken)

        Return New KeyValuePair(Of String, Object)(_qAccessKey, token)
    End Function

    Private Shared Function ResidentID(ByVal ResID As String) As KeyValuePair(Of String, Object)
        Return New KeyValuePair(Of String, Object)(_qResidentId, ResID)
    End Function

    Private Shared Function Amount(ByVal AmountInCents As Long) As KeyValuePair(Of String, Object)
        ' The leading dollar sign is removed so that only the number is posted.
        Return New KeyValuePair(Of String, Object)(_qAmount, MoneyFormat(AmountInCents).TrimStart("$"c))
    End Function

    Private Shared Function TransactionGuid(ByVal guid As String) As KeyValuePair(Of String, Object)
        Return New KeyValuePair(Of String, Object)(_qTaskGuid, guid.Trim())
    End Function

    Private Shared Function Type(ByVal IsCreditTransaction As Boolean) As KeyValuePair(Of String, Object)
        Return New KeyValuePair(Of String, Object)(_qkioskType, If(IsCreditTransaction, _iCredit, _iCash))
    End Function

    Private Shared Function AuthCode(type As FinancialInterface.FinancialInterfaceTypes) As KeyValuePair(Of String, Object)
        Dim AuthCodes = New Dictionary(Of FinancialInterface.FinancialInterfaceTypes, String) From {
            {FinancialInterface.FinancialInterfaceTypes.CACTASExport_Cash_MO, "MO"}, 'no longer used, kept for legacy
            {FinancialInterface.FinancialInterfaceTypes.CACTASExport_Cash_Kiosk, "Kiosk"}, 'no longer used, kept for legacy
            {FinancialInterface.FinancialInterfaceTypes.CACTASExport_Credit_Kiosk, "Kiosk"},
            {FinancialInterface.FinancialInterfaceTypes.CACTASExport_Credit_Online, "Online"},
            {FinancialInterface.FinancialInterfaceTypes.CACTASExport_Cash_Booking, "Booking"}, 'only included if set by user
            {FinancialInterface.FinancialInterfaceTypes.CACTASExport_Cash, ""}, 'no longer used, but may nedd to capture historical posts
            {FinancialInterface.FinancialInterfaceTypes.CACTASExport_Credit, ""} 'no longer used, kept for legacy
        }
        ' The lookup throws for any type missing from this dictionary. Every type accepted when
        ' the entry is queued is listed here.
        Return New KeyValuePair(Of String, Object)(_qkioskAuthCode, AuthCodes(type))
    End Function

    Private Shared Function DepositorLastName(ByVal lastName As String) As KeyValuePair(Of String, Object)
        ' Removing "&" and "=" keeps a name from ending a pair early or adding an extra pair to
        ' the form body. Other characters are kept.
        Return New KeyValuePair(Of String, Object)(_qkioskLastName, lastName.Replace("&", "").Replace("=", ""))
    End Function

    Private Shared Function DepositorFirstName(ByVal firstName As String) As KeyValuePair(Of String, Object)
        Return New KeyValuePair(Of String, Object)(_qkioskFirstName, firstName.Replace("&", "").Replace("=", ""))
    End Function
End Class
