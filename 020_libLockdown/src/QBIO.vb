' Imports residents from the QuickBooks vendor list into local financial entities and posts
' invoice sales back to QuickBooks as vendor credits. Import and ExportOrderToQB each open their
' own connection and session on the shared SessionManager and end both in nested Finally blocks.
' Both work only on entities assigned to the restriction group named by
' QuickBooksInterfaceEntitySetID. Import matches vendors to residents by account number, creates
' any missing residents and adds them to that group. Export sends one credit per assigned entity
' that has orders on the invoice.
Imports QBFC2_1Lib
Imports clDatabase

Public Class QBIO
    Dim SessionManager As QBFC2_1Lib.QBSessionManager = New QBFC2_1Lib.QBSessionManagerClass
    Dim Request As QBFC2_1Lib.IMsgSetRequest
    Dim Query As QBFC2_1Lib.IVendorQuery
    Dim Response As QBFC2_1Lib.IMsgSetResponse

    Public Event QBPostFailure(DisplayName As String)

    Public Delegate Sub ResidentsNotFoundEventHandler(ResidentList As ArrayList)
    Public Event ResidentsNotFound As ResidentsNotFoundEventHandler

    Public Delegate Sub ImportCompleteEventHandler()
    Public Event ImportComplete As ImportCompleteEventHandler

    Public Sub Import()
        Dim ResidentsNotFoundList As New ArrayList
        ' A zero or negative group id stops the import before any QuickBooks connection is opened.
        If GlobalSettings.UserOptions.QuickBooksInterfaceEntitySetID("") <= 0 Then
            Throw New Exception("No Entity Group Specified for QuickBooks imports.")
        End If

        Dim RestList = New RestrictionList
        Dim RAList = New RestrictionAssignmentList
        RestList.DBFind(RestrictionList.DBFindEnum.ByID, GlobalSettings.UserOptions.QuickBooksInterfaceEntitySetID(""))

        If RestList.Count = 0 Then
            Throw New Exception("Could not find Gruop for import")
        End If

        ' In the nested Try blocks, the outer Finally closes the connection once it is open and
        ' the inner one ends the session once BeginSession has succeeded. The session therefore
        ' always ends before the connection closes, even when processing throws.
        SessionManager.OpenConnection("", "rmtQBServer")
        Try
        SessionManager.BeginSession(System.IO.Path.Combine(GlobalSettings.UserOptions.QuickBooksDataFolder(""), "Example Company File.QBW"), QBFC2_1Lib.ENOpenMode.omDontCare)
        Try

        ' One message set holds a single vendor query. The response is turned into XML and scanned
        ' for VendorRet elements instead of being read through the typed response objects.
        Request = SessionManager.CreateMsgSetRequest(1, 0)
        Query = Request.AppendVendorQueryRq()
        Response = SessionManager.DoRequests(Request)

        Dim outdoc As String = Response.ToXMLString()
        Dim XmlDoc As New System.Xml.XmlDataDocument
        XmlDoc.LoadXml(outdoc)

        Dim vendors As Xml.XmlNodeList = XmlDoc.GetElementsByTagName("VendorRet")
        Dim db As Database = GlobalSettings.Database

        Dim _Resident As Xml.XmlNode
        Dim _FinancialEntityList As New FinancialEntityList

        Dim _FinancialEntity As FinancialEntity

        ' Active assignments for the group are loaded once. Each vendor then narrows this list
        ' with a filter instead of querying the database again.
        RAList.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionIDActive, GlobalSettings.UserOptions.QuickBooksInterfaceEntitySetID(""))
        For Each _Resident In vendors
            ' A vendor without an AccountNumber cannot be matched on ResidentIDString, so its name
            ' is reported and the next test skips it.
            If _Resident("AccountNumber") Is Nothing Then
                ResidentsNotFoundList.Add(_Resident("Name").InnerText)
            End If
            ' Only active vendors that have an account number are written. Inactive vendors leave
            ' their local entity untouched.
            If CBool(_Resident("IsActive").InnerText) And _Resident("AccountNumber") IsNot Nothing Then
                ' The first entity whose ResidentIDString equals the account number is updated.
                ' When there is no match, a new entity is built from the same list.
                _FinancialEntityList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, _Resident("AccountNumber").InnerText)
                If _FinancialEntityList.Count > 0 Then
                    _FinancialEntity = _FinancialEntityList.Item(0)
                Else
                    _FinancialEntity = _FinancialEntityList.NewEntity
                End If
                With _FinancialEntity
                    ' Text before the first comma becomes the last name and the rest becomes the
                    ' first name, so "Doe,John" gives Doe and John. Without a comma the whole name
                    ' becomes the last name.
                    .LastName = _Resident("Name").InnerText.Split(","c)(0)
                    .FirstName = If(_Resident("Name").InnerText.IndexOf(",") < 0, "", _Resident("Name").InnerText.Substring(_Resident("Name").InnerText.IndexOf(",") + 1, _Resident("Name").InnerText.Length - (_Resident("Name").InnerText.IndexOf(",") + 1)))
                    .ResidentIDString = _Resident("AccountNumber").InnerText
                    .EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                    ' Substring(0, 1) needs a last name of at least one character, so "Doe" gives
                    ' "WorkRelD".
                    .Location1 = "WorkRel" & .LastName.Substring(0, 1)
                    ' The QuickBooks balance is scaled to hundredths and negative balances become
                    ' zero. So "12.34" gives 1234 and "-5.00" gives 0.
                    Dim ResidentAmount As Double = _Resident("Balance").InnerText
                    Dim Amount As Double
                    If IsNumeric(ResidentAmount) Then
                        If ResidentAmount >= 0 Then
                            Amount = ResidentAmount * 100
                        Else
                            Amount = 0
                        End If
                    Else
                        Amount = 0
                    End If

                    ' A new entity is opened with the amount as its imported opening balance. An
                    ' existing one is saved, and then the difference is posted as a cash receipt
                    ' so the local balance matches QuickBooks. For example, 5000 against a local
                    ' 4200 posts 800, and against 6000 it posts -1000.
                    If .IsNew Then
                        .OpenEntity(db, Amount, Transaction.AddTypeEnum.Import, "IMPORTED " & Date.Now)
                    Else
                        .DBUpdate()
                        Dim ChangeAmount As Long = Amount - _FinancialEntity.GetPrimaryAccountBalance
                        If ChangeAmount <> 0 Then
                            _FinancialEntity.CashReceipt(db, Nothing, ChangeAmount, _FinancialEntity.Comment)
                        End If
                    End If
                End With
                ' If the entity has no active assignment to the import group, one is created. This
                ' keeps it within the set that the export reads.
                RAList.ActivateFilter("EntityID = " & _FinancialEntity.EntityID)
                If RAList.Count = 0 Then
                    With New RestrictionAssignment
                        .EntityID = _FinancialEntity.EntityID
                        .RestrictionID = GlobalSettings.UserOptions.QuickBooksInterfaceEntitySetID("")
                        .DBNew()
                    End With
                End If
                ' Clearing the filter restores the full assignment list so the next vendor's
                ' filter starts from all rows.
                RAList.DeactivateFilter()
            End If
        Next

        ' The event fires once, after every vendor has been processed, and only when at least one
        ' vendor lacked an account number.
        If ResidentsNotFoundList.Count > 0 Then
            RaiseEvent ResidentsNotFound(ResidentsNotFoundList)
        End If

        Finally
            SessionManager.EndSession()
        End Try
        Finally
            SessionManager.CloseConnection()
        End Try

    End Sub

    ''' <summary>
    ''' Returns the display names, one per line, of entities whose credit failed to post. An empty
    ''' string means every credit posted, or that the invoice had nothing to send. The local Request
    ''' and Response shadow the class fields.
    ''' </summary>
    Public Function ExportOrderToQB(InvoiceID As Long, StreamExport As IO.Stream) As String
        Dim Request As IMsgSetRequest
        Dim go As IVendorCreditAdd

        Dim Response As QBFC2_1Lib.IMsgSetResponse

        Dim db As Database = GlobalSettings.Database
        Dim _iLineList As New InvoiceDetailList
        Dim _iLine As InvoiceDetail
        Dim _FinancialEntityList As New FinancialEntityList
        Dim _FinancialEntity As FinancialEntity

        Dim RestrictionAssignmentList As New RestrictionAssignmentList
        Dim Error1 As Boolean
        Dim ErrorString As String = ""


        Dim _InvoiceList As New InvoiceList
        Dim _Invoice As Invoice

        SessionManager.OpenConnection("", "rmtQBServer")
        Try
        SessionManager.BeginSession(System.IO.Path.Combine(GlobalSettings.UserOptions.QuickBooksDataFolder(""), "Example Company File.QBW"), QBFC2_1Lib.ENOpenMode.omDontCare)
        Try

        _InvoiceList.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, InvoiceID)
        _FinancialEntityList.DBFind(True, FinancialEntityList.DBFindEnum.WithOrdersOnInvoice, InvoiceID)

        _iLineList.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, InvoiceID)

        ' Nothing is sent unless the invoice, its order entities and its detail lines all exist.
        ' The session still opens and closes either way.
        If _InvoiceList.Count > 0 And _FinancialEntityList.Count > 0 And _iLineList.Count > 0 Then

            Dim TotalAmount As Long
            Dim InventoryAmount As Long
            Dim TaxableAmount As Long
            Dim TaxAmount As Long

            _Invoice = _InvoiceList.Item(0)
            RestrictionAssignmentList.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionIDActive, GlobalSettings.UserOptions.QuickBooksInterfaceEntitySetID(""))

            ' Only entities with an active assignment to the QuickBooks group are exported. Others
            ' on the invoice are skipped without any error text.
            For Each _FinancialEntity In _FinancialEntityList
                RestrictionAssignmentList.ActivateFilter("EntityID = " & _FinancialEntity.EntityID)
                If RestrictionAssignmentList.Count > 0 Then


                    _iLineList.ActivateFilter("OrderEntityID = " & _FinancialEntity.EntityID)
                    ' The totals are computed over this entity's lines only, using the same
                    ' OrderEntityID condition as the filter.
                    _iLineList.GetTotals("OrderEntityID = " & _FinancialEntity.EntityID, 0, TotalAmount, InventoryAmount, TaxableAmount, TaxAmount, True)


                    ' Each entity gets its own message set, so a failure for one entity does not
                    ' stop the credits for the rest.
                    Request = SessionManager.CreateMsgSetRequest(1, 0)
                    go = Request.AppendVendorCreditAddRq
                    ' The vendor is referenced by "LastName, FirstName", which QuickBooks must
                    ' resolve to an existing vendor.
                    go.VendorRef.FullName.SetValue(_FinancialEntity.LastName + ", " + _FinancialEntity.FirstName)
                    ' Using today's date drops the time of day from the transaction date.
                    go.TxnDate.SetValue(Date.Today)
                    go.Memo.SetValue("sales MAS")
                    Dim ExpenseLineAdd As IExpenseLineAdd
                    ExpenseLineAdd = go.ExpenseLineAddList.Append

                    ExpenseLineAdd.AccountRef.FullName.SetValue("Commissary Income AlriVo")
                    ' Only the taxable total is posted. Dividing by 100 reverses the import's
                    ' scaling, so 1250 becomes 12.5.
                    ExpenseLineAdd.Amount.SetValue(TaxableAmount / 100)

                    Try
                        ' Error1 is reset for every entity. Both a thrown request and a nonzero
                        ' status on the first response add the entity's display name to
                        ' ErrorString.
                        Error1 = False
                        Response = SessionManager.DoRequests(Request)
                    Catch ex As Exception
                        ErrorString += _FinancialEntity.DisplayName & Environment.NewLine
                        Error1 = True
                    End Try
                    If Not Error1 Then
                        If Response IsNot Nothing Then
                            Dim rs As IResponse
                            rs = CType(Response.ResponseList.GetAt(0), IResponse)
                            If rs.StatusCode <> 0 Then
                                ErrorString += _FinancialEntity.DisplayName & Environment.NewLine
                            Else
                                'Success

                            End If
                        End If
                    End If


                End If
                RestrictionAssignmentList.DeactivateFilter()

            Next
        End If


        Finally
            SessionManager.EndSession()
        End Try
        Finally
            SessionManager.CloseConnection()
        End Try

        Return ErrorString

    End Function

End Class
