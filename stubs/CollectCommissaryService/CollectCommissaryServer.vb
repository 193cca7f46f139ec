' Stand-in for the maker's collect commissary service (CollectCommissary.asmx), a billing service
' that holds and charges the funds residents' families set aside for their commissary, which 008's
' collect commissary posting (020's Posting.AdvancePosting) reaches through the proxy
' 020_libLockdown/src/CollectCommissaryWS (CollectCommissaryServiceWrapper,
' ServiceWrappers.GetCollectCommissaryService) at the CollectCommissaryServiceEndpoint option. It
' answers, over SOAP 1.1 on http://127.0.0.1:PORT/CollectCommissary.asmx, the six calls of a
' posting, keeping in memory each posting's batch (by its InvoiceRef):
' - TriggerHolds opens the batch for the residents sent (to post, and eligible for the web
'   commissary) with the facility's product list sent, and takes into it the funds each family
'   has on hold for one of those residents, with the web order the family placed for him when
'   the products sent sell it on the web and the funds cover it at the products' web prices; the
'   holds are placed at once, so the batch is reported HoldsComplete;
' - GetHoldBalances answers the batch's holds (balance, funding entity, order), GetBatchStatus
'   its status;
' - SettleHolds charges each order total sent to the hold of its resident and funding entity and
'   releases the rest; a total with no such hold, or above it, is a settle failure, which
'   GetSettleHoldFailures answers; the batch is then SettleComplete;
' - UploadReceiptData keeps the receipt lines and product lines sent; the batch is ReceiptsPosted.
' No family has funds on hold, and none has ordered, until a test's own call (PutOnHold, Order)
' says so: no start option, setting or file does. A call on a batch it has not opened answers
' BatchNotFound, TriggerHolds on one already open BatchNotInValidStatus with its status. The
' wrapped request's namespace is answered in kind. The API key and credentials are not checked.

Public Class CollectCommissaryServer
    Inherits SoapServer

    ''' <summary>A family's funds on hold for a resident (cents) and the web order it placed for him.</summary>
    Private Class Family
        Public Resident As Guid
        Public FundingEntityID As Integer
        Public Amount As Integer
        Public ReadOnly Order As New List(Of KeyValuePair(Of String, Integer))
    End Class

    ''' <summary>Funds taken into a batch, with the order they pay for (a CollectOrder) or Nothing.</summary>
    Private Class Hold
        Public Family As Family
        Public Amount As Integer
        Public PaymentTransactionID As Integer
        Public Order As XElement
    End Class

    Private Class Batch
        Public Status As String
        Public ReadOnly Holds As New List(Of Hold)
        Public ReadOnly Charged As New List(Of XElement)
        Public ReadOnly Failures As New List(Of XElement)
        Public ReadOnly Receipts As New List(Of XElement)
        Public ReadOnly ProductLines As New List(Of String)
    End Class

    Private ReadOnly _Families As New List(Of Family)
    Private ReadOnly _Batches As New Dictionary(Of Guid, Batch)
    Private _LastID As Integer
    ''' <summary>Where each batch's work is reported (the console of the started program).</summary>
    Public Log As TextWriter = TextWriter.Null

    ''' <summary>Port 0 takes a free port.</summary>
    Public Sub New(ByVal Port As Integer)
        MyBase.New(Port, "/CollectCommissary.asmx")
    End Sub

    Private Function FamilyOf(ByVal Resident As Guid, ByVal FundingEntityID As Integer) As Family
        Dim f As Family = _Families.FirstOrDefault(Function(x) x.Resident = Resident AndAlso x.FundingEntityID = FundingEntityID)
        If f Is Nothing Then
            f = New Family With {.Resident = Resident, .FundingEntityID = FundingEntityID}
            _Families.Add(f)
        End If
        Return f
    End Function

    ''' <summary>The family (funding entity) puts Amount cents on hold for the resident.</summary>
    Public Sub PutOnHold(ByVal Resident As Guid, ByVal FundingEntityID As Integer, ByVal Amount As Integer)
        SyncLock Me
            FamilyOf(Resident, FundingEntityID).Amount += Amount
        End SyncLock
    End Sub

    ''' <summary>The family (funding entity) orders the product of the order code for the resident on the web.</summary>
    Public Sub Order(ByVal Resident As Guid, ByVal FundingEntityID As Integer, ByVal OrderCode As String, ByVal Quantity As Integer)
        SyncLock Me
            FamilyOf(Resident, FundingEntityID).Order.Add(New KeyValuePair(Of String, Integer)(OrderCode, Quantity))
        End SyncLock
    End Sub

    ''' <summary>The order totals of the batch charged to the families' holds, as the OrderAmount elements sent.</summary>
    Public Function Charged(ByVal InvoiceRef As Guid) As List(Of XElement)
        SyncLock Me
            Return If(_Batches.ContainsKey(InvoiceRef), _Batches(InvoiceRef).Charged.ToList, New List(Of XElement))
        End SyncLock
    End Function

    ''' <summary>The receipt lines kept for the batch, as the ReceiptData elements sent.</summary>
    Public Function Receipts(ByVal InvoiceRef As Guid) As List(Of XElement)
        SyncLock Me
            Return If(_Batches.ContainsKey(InvoiceRef), _Batches(InvoiceRef).Receipts.ToList, New List(Of XElement))
        End SyncLock
    End Function

    Private Shared Function Arg(ByVal Parent As XElement, ByVal Name As String) As XElement
        Return Parent.Elements.FirstOrDefault(Function(e) e.Name.LocalName = Name)
    End Function

    Private Shared Function Field(ByVal Parent As XElement, ByVal Name As String) As String
        Dim e As XElement = Arg(Parent, Name)
        Return If(e Is Nothing, "", e.Value)
    End Function

    Private Shared Function Items(ByVal Parent As XElement, ByVal Name As String) As IEnumerable(Of XElement)
        Dim e As XElement = Arg(Parent, Name)
        Return If(e Is Nothing, Enumerable.Empty(Of XElement), e.Elements)
    End Function

    ''' <summary>The result element of the call.</summary>
    Protected Overrides Function Handle(ByVal Call1 As XElement) As Object
        Dim ns As XNamespace = Call1.Name.Namespace
        Dim Result As New XElement(ns + (Call1.Name.LocalName & "Result"))
        Dim Code As String = "Success"
        Dim b As Batch = Nothing
        Dim Ref As Guid
        If Call1.Name.LocalName = "SettleHolds" Then
            Ref = Guid.Parse(Field(Arg(Call1, "Request"), "OrderBatchReference"))
        Else
            Ref = Guid.Parse(Field(Call1, "InvoiceRef"))
        End If
        _Batches.TryGetValue(Ref, b)
        Select Case Call1.Name.LocalName
            Case "TriggerHolds"
                Dim Residents As New HashSet(Of Guid)(Items(Call1, "ResidentsToPost").Concat(Items(Call1, "AllEligibleResidentsForWebCommissary")).Select(Function(e) Guid.Parse(e.Value)))
                If b IsNot Nothing Then
                    Code = "BatchNotInValidStatus"
                ElseIf Residents.Count = 0 Then
                    Code = "ResidentGuidsMustBeSpecified"
                Else
                    ' The products the facility sells on the web, by order code.
                    Dim Products As Dictionary(Of String, XElement) = Items(Call1, "FacilityProductList").
                        Where(Function(p) Field(p, "IsActive") = "true" AndAlso Field(p, "IsWebSellable") = "true" AndAlso Field(p, "OutOfStock") <> "true").
                        GroupBy(Function(p) Field(p, "OrderCode")).ToDictionary(Function(g) g.Key, Function(g) g.First)
                    b = New Batch
                    _Batches(Ref) = b
                    For Each f As Family In _Families.Where(Function(x) x.Amount > 0 AndAlso Residents.Contains(x.Resident))
                        _LastID += 1
                        Dim h As New Hold With {.Family = f, .Amount = f.Amount, .PaymentTransactionID = _LastID}
                        If f.Order.Count > 0 AndAlso f.Order.All(Function(o) Products.ContainsKey(o.Key)) AndAlso
                           f.Order.Sum(Function(o) o.Value * CInt(Field(Products(o.Key), "WebPrice"))) <= f.Amount Then
                            h.Order = New XElement(ns + "Order", New XElement(ns + "OrderID", _LastID),
                                New XElement(ns + "ProductList", f.Order.Select(Function(o) New XElement(ns + "SelectedProduct",
                                    New XElement(ns + "OrderCode", o.Key), New XElement(ns + "Quantity", o.Value), New XElement(ns + "Price", Field(Products(o.Key), "WebPrice"))))))
                            f.Order.Clear()
                        End If
                        f.Amount = 0
                        b.Holds.Add(h)
                        Log.WriteLine("Batch " & Ref.ToString & ": held " & h.Amount & " cents of funding entity " & f.FundingEntityID & " for resident " & f.Resident.ToString & If(h.Order Is Nothing, "", " with a web order"))
                    Next
                    b.Status = "HoldsComplete"
                End If
                Result.Add(New XElement(ns + "Code", Code), New XElement(ns + "BatchStatus", If(b Is Nothing, "Created", b.Status)))
                Return Result
            Case "GetBatchStatus", "GetHoldBalances", "SettleHolds", "GetSettleHoldFailures", "UploadReceiptData"
                If b Is Nothing Then
                    Result.Add(New XElement(ns + "Code", "BatchNotFound"))
                    Return Result
                End If
            Case Else
                Throw New NotSupportedException(Call1.Name.LocalName & " is not served by the collect commissary service stand-in.")
        End Select
        Result.Add(New XElement(ns + "Code", Code))
        Select Case Call1.Name.LocalName
            Case "GetBatchStatus"
                Result.Add(New XElement(ns + "BatchStatus", b.Status))
            Case "GetHoldBalances"
                Result.Add(New XElement(ns + "Balances", b.Holds.Select(Function(h) New XElement(ns + "CollectBalance",
                    New XElement(ns + "ResidentGuid", h.Family.Resident), New XElement(ns + "Balance", h.Amount), New XElement(ns + "PaymentTransactionID", h.PaymentTransactionID),
                    New XElement(ns + "FundingEntityID", h.Family.FundingEntityID), h.Order))))
            Case "SettleHolds"
                If b.Status <> "HoldsComplete" Then
                    Result.Element(ns + "Code").Value = "BatchNotInValidStatus"
                    Return Result
                End If
                For Each Total As XElement In Items(Arg(Call1, "Request"), "OrderTotals")
                    Dim Resident As Guid = Guid.Parse(Field(Total, "ResidentGuid"))
                    Dim Funding As Integer = CInt(Field(Total, "RemoteEntityID"))
                    Dim Amount As Integer = CInt(Field(Total, "Amount"))
                    Dim h As Hold = b.Holds.FirstOrDefault(Function(x) x.Family.Resident = Resident AndAlso x.Family.FundingEntityID = Funding)
                    If h Is Nothing OrElse Amount > h.Amount Then
                        b.Failures.Add(New XElement(ns + "SettleFailures", New XElement(ns + "ResidentGuid", Resident), New XElement(ns + "PaymentTransactionID", If(h Is Nothing, 0, h.PaymentTransactionID)),
                            New XElement(ns + "FundingEntityID", Funding), New XElement(ns + "IsWebOrder", Field(Total, "IsWebCommissary"))))
                        Log.WriteLine("Batch " & Ref.ToString & ": " & Amount & " cents for resident " & Resident.ToString & " not covered by funding entity " & Funding)
                    Else
                        ' The rest of the hold is released to the family.
                        h.Amount -= Amount
                        b.Charged.Add(Total)
                        Log.WriteLine("Batch " & Ref.ToString & ": charged " & Amount & " cents of funding entity " & Funding & " for resident " & Resident.ToString)
                    End If
                Next
                b.Status = "SettleComplete"
            Case "GetSettleHoldFailures"
                Result.Add(New XElement(ns + "Failures", b.Failures))
            Case "UploadReceiptData"
                b.Receipts.AddRange(Items(Call1, "ReceiptData"))
                b.ProductLines.AddRange(Items(Call1, "CurrentProducts").Select(Function(e) e.Value))
                b.Status = "ReceiptsPosted"
                Log.WriteLine("Batch " & Ref.ToString & ": kept " & b.Receipts.Count & " receipt lines")
        End Select
        Return Result
    End Function

End Class
