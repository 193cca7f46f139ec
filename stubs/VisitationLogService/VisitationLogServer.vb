' Stand-in for the maker's visitation log web service (VisitationLogService.asmx), which the program
' reaches through the proxy 020_libLockdown/src/VisitationLogService and its VisitationLogEndpoint
' option. It answers, over SOAP 1.1 on http://127.0.0.1:PORT/VisitationLogService.asmx, the calls
' the visitor screens, visit dialogs (void, sign-out, inmates on a visit) and visitation reports
' make, and keeps the visitors, visits and inmates visited it is sent in memory. Each record is
' kept as the elements the proxy sent, with an ID given here; the wrapped request's namespace is
' answered in kind.

Public Class VisitationLogServer
    Inherits SoapServer

    Private ReadOnly _Visitors As New List(Of XElement)
    Private ReadOnly _Visits As New List(Of XElement)
    Private ReadOnly _InmateVisits As New List(Of XElement)
    Private _NextVisitorID As Integer = 1
    Private _NextVisitID As Integer = 1
    Private _NextInmateVisitID As Integer = 1

    ''' <summary>Port 0 takes a free port.</summary>
    Public Sub New(ByVal Port As Integer)
        MyBase.New(Port, "/VisitationLogService.asmx")
    End Sub

    Private Shared Function Arg(ByVal Call1 As XElement, ByVal Name As String) As XElement
        Return Call1.Elements.First(Function(e) e.Name.LocalName = Name)
    End Function

    Private Shared Function Field(ByVal Record As XElement, ByVal Name As String) As String
        Dim e As XElement = Record.Elements.FirstOrDefault(Function(x) x.Name.LocalName = Name)
        Return If(e Is Nothing, "", e.Value)
    End Function

    Private Shared Sub SetField(ByVal Record As XElement, ByVal Name As String, ByVal Value As Object)
        Dim e As XElement = Record.Elements.FirstOrDefault(Function(x) x.Name.LocalName = Name)
        If e Is Nothing Then
            Record.Add(New XElement(Record.Elements.First.Name.Namespace + Name, Value))
        Else
            e.SetValue(Value)
        End If
    End Sub

    Private Shared Function DateOf(ByVal Value As String) As Date
        Return XmlConvert.ToDateTime(Value, XmlDateTimeSerializationMode.Local)
    End Function

    ''' <summary>The result element of the call: a save response or the records found.</summary>
    Protected Overrides Function Handle(ByVal Call1 As XElement) As Object
        Dim Name As String = Call1.Name.LocalName
        Dim Result As XName = Call1.Name.Namespace + (Name & "Result")
        Select Case Name
            Case "CreateVisitor"
                Dim v As XElement = Record(Arg(Call1, "rVisitor"), "RemoteVisitor")
                If _Visitors.Any(Function(x) Field(x, "DLNumber") = Field(v, "DLNumber") AndAlso Field(x, "DLState") = Field(v, "DLState")) Then Return Saved(Result, v, "DuplicateRecord", "")
                SetField(v, "VisitorID", _NextVisitorID)
                _NextVisitorID += 1
                _Visitors.Add(v)
                Return Saved(Result, v, "Success", "")
            Case "UpdateVisitor"
                Dim v As XElement = Record(Arg(Call1, "rVisitor"), "RemoteVisitor")
                Dim i As Integer = _Visitors.FindIndex(Function(x) Field(x, "VisitorID") = Field(v, "VisitorID"))
                If i < 0 Then Return Saved(Result, v, "UnknownError", "No such visitor.")
                _Visitors(i) = v
                Return Saved(Result, v, "Success", "")
            Case "GetVisitorsFromDLNumber"
                Dim DL As String = Arg(Call1, "DLNumber").Value
                Return List(Result, _Visitors.Where(Function(x) Field(x, "DLNumber") = DL))
            Case "GetVisitorsFromName"
                Dim LastName As String = Arg(Call1, "LastName").Value
                Return List(Result, _Visitors.Where(Function(x) String.Equals(Field(x, "LastName"), LastName, StringComparison.OrdinalIgnoreCase)))
            Case "CreateVisit"
                Dim v As XElement = Record(Arg(Call1, "rVisit"), "RemoteVisits")
                If Not _Visitors.Any(Function(x) Field(x, "VisitorID") = Field(v, "VisitorID")) Then Return Saved(Result, v, "UnknownError", "No such visitor.")
                SetField(v, "VisitID", _NextVisitID)
                _NextVisitID += 1
                _Visits.Add(v)
                Return Saved(Result, v, "Success", "")
            Case "GetVisitsFromVisitorByDate", "GetVisitsByVisitorAndUserFromFacilityByDate"
                Dim VisitorID As String = Field(Call1.Elements.First(Function(e) e.Name.LocalName = "rVisitor" OrElse e.Name.LocalName = "Visitor"), "VisitorID")
                Dim UserID As String = Field(Call1, "UserID")
                Dim StartDate As Date = DateOf(Arg(Call1, "StartDate").Value)
                Dim EndDate As Date = DateOf(Arg(Call1, "EndDate").Value)
                Return List(Result, _Visits.Where(Function(x) Field(x, "VisitorID") = VisitorID AndAlso (UserID = "" OrElse Field(x, "UserID") = UserID) _
                    AndAlso DateOf(Field(x, "DateTimeVisited")) >= StartDate AndAlso DateOf(Field(x, "DateTimeVisited")) <= EndDate))
            Case "GetVisitorsFromFacilityCardCodeByDate", "GetVisitorsFromUserAtFaciltyByDate"
                Dim UserID As String = Field(Call1, "UserID")
                Return List(Result, _Visitors.Where(Function(x) (UserID = "" OrElse Field(x, "UserID") = UserID) AndAlso InPeriod(Call1, Field(x, "DateAdded"))))
            Case "CreateVisitWithInmates"
                Dim v As XElement = Record(Arg(Call1, "rVisit"), "RemoteVisits")
                If Not _Visitors.Any(Function(x) Field(x, "VisitorID") = Field(v, "VisitorID")) Then Return Saved(Result, v, "UnknownError", "No such visitor.")
                SetField(v, "VisitID", _NextVisitID)
                _NextVisitID += 1
                _Visits.Add(v)
                If Arg(Call1, "IsInmateVisit").Value = "true" Then AddInmates(v, Call1, Field(v, "DateTimeVisited"), Field(v, "UserID"))
                Return Saved(Result, v, "Success", "")
            Case "GetVisitsFromVisitID"
                Return New XElement(Result, VisitOf(Arg(Call1, "VisitID").Value).Elements)
            Case "VoidVisit"
                Dim v As XElement = VisitOf(Arg(Call1, "VisitID").Value)
                If Field(v, "VisitorID") <> Arg(Call1, "VisitorID").Value Then Return Saved(Result, v, "UnknownError", "The visit is not the visitor's.")
                If Field(v, "IsDeleted") = "true" Then Return Saved(Result, v, "UnknownError", "The visit is already voided.")
                SetField(v, "IsDeleted", True)
                SetField(v, "DeleteReason", Arg(Call1, "Reason").Value)
                SetField(v, "DeleteUserID", Arg(Call1, "UserID").Value)
                SetField(v, "DeletionDate", Arg(Call1, "DateDeleted").Value)
                Return Saved(Result, v, "Success", "")
            Case "VisitSignOut"
                Dim v As XElement = VisitOf(Arg(Call1, "VisitID").Value)
                SetField(v, "SignOutTime", Arg(Call1, "SignOutTime").Value)
                SetField(v, "SignOutUserID", Arg(Call1, "SignOutUserID").Value)
                SetField(v, "SignOutTimeUpdated", Arg(Call1, "UpdateTime").Value)
                Return Saved(Result, v, "Success", "")
            Case "OverrideVisitSignIn"
                Dim v As XElement = VisitOf(Arg(Call1, "VisitID").Value)
                SetField(v, "DateTimeVisited", Arg(Call1, "SignInTime").Value)
                SetField(v, "OverrideSignInUserId", Arg(Call1, "OverrideUserID").Value)
                SetField(v, "SignInTimeUpdated", Arg(Call1, "UpdateTime").Value)
                Return Saved(Result, v, "Success", "")
            Case "AddInmateToVisit"
                Dim v As XElement = VisitOf(Arg(Call1, "VisitID").Value)
                Dim Already As String = GuidsOf(Call1).FirstOrDefault(Function(g) _InmateVisits.Any(Function(x) Field(x, "VisitID") = Field(v, "VisitID") AndAlso Field(x, "EntityGUID") = g AndAlso Field(x, "IsActive") = "true"))
                If Already IsNot Nothing Then Return Saved(Result, v, "DuplicateEntry", "An inmate is already on this visit.")
                AddInmates(v, Call1, Arg(Call1, "UpdateDate").Value, Arg(Call1, "UserID").Value)
                Dim Names As String = Arg(Call1, "InmateNames").Value
                SetField(v, "Purpose", Field(v, "Purpose") & ", " & Names.Substring(Names.IndexOf(":"c) + 1).Trim)
                SetField(v, "DateUpdated", Arg(Call1, "UpdateDate").Value)
                Return Saved(Result, v, "Success", "")
            Case "RemoveInmateFromVisit"
                Dim v As XElement = VisitOf(Arg(Call1, "VisitID").Value)
                Dim Removed As List(Of XElement) = _InmateVisits.Where(Function(x) Field(x, "VisitID") = Field(v, "VisitID") AndAlso Field(x, "IsActive") = "true" AndAlso GuidsOf(Call1).Contains(Field(x, "EntityGUID"))).ToList
                If Removed.Count = 0 Then Return Saved(Result, v, "wsNSF", "The inmates are not on this visit.")
                For Each x As XElement In Removed
                    SetField(x, "IsActive", False)
                    SetField(x, "DeleteReason", Arg(Call1, "Reason").Value)
                    SetField(x, "DateUpdated", Arg(Call1, "UpdateDate").Value)
                    SetField(x, "UserUpdated", Arg(Call1, "UserID").Value)
                Next
                SetField(v, "Purpose", Arg(Call1, "InmateNames").Value)
                Return Saved(Result, v, "wsSuccess", "")
            Case "GetVisitsFromBadgeNumberAtFacility"
                Return List(Result, _Visits.Where(Function(x) Field(x, "VisitorID") = Arg(Call1, "VisitorID").Value AndAlso Field(x, "BadgeNumber") = Arg(Call1, "BadgeNumber").Value AndAlso Field(x, "IsDeleted") <> "true"))
            Case "GetVisitsVoidedByBadgeNumber"
                Return List(Result, _Visits.Where(Function(x) Field(x, "VisitorID") = Arg(Call1, "VisitorID").Value AndAlso Field(x, "BadgeNumber") = Arg(Call1, "BadgeNumber").Value AndAlso Field(x, "IsDeleted") = "true" AndAlso InPeriod(Call1, Field(x, "DeletionDate"))))
            Case "GetVisitsSignedOutByUser"
                ' User 0 stands for every user of the facility.
                Dim UserID As String = Arg(Call1, "UserID").Value
                Return List(Result, _Visits.Where(Function(x) Val(Field(x, "SignOutUserID")) > 0 AndAlso (UserID = "0" OrElse Field(x, "SignOutUserID") = UserID) AndAlso InPeriod(Call1, Field(x, "SignOutTime"))))
            Case "GetVisitsOverriddenByUser"
                Dim UserID As String = Arg(Call1, "UserID").Value
                Return List(Result, _Visits.Where(Function(x) Val(Field(x, "OverrideSignInUserId")) > 0 AndAlso (UserID = "0" OrElse Field(x, "OverrideSignInUserId") = UserID) AndAlso InPeriod(Call1, Field(x, "SignInTimeUpdated"))))
            Case "GetInmateVisitsByFacility", "GetInmateVisitsByUser", "GetInmateVisitsByVisitorID", "GetInmateVisitsByInmateGUID"
                Return List(Result, InmateVisitsFound(Call1))
            Case "GetInmateVisitsByFacilityV2", "GetInmateVisitsByUserV2", "GetInmateVisitsByVisitorIDv2", "GetInmateVisitsByInmateGUIDv2"
                Dim Found As List(Of XElement) = InmateVisitsFound(Call1)
                Return List(Result, _Visits.Where(Function(v) Found.Any(Function(x) Field(x, "VisitID") = Field(v, "VisitID"))))
            Case "GetRemovedInmateVisitsByFacility", "GetRemovedInmateVisitsByInmateGUID"
                Dim InmateGUID As String = Field(Call1, "InmateGUID")
                Return List(Result, _InmateVisits.Where(Function(x) Field(x, "IsActive") <> "true" AndAlso (InmateGUID = "" OrElse Field(x, "EntityGUID") = InmateGUID) AndAlso InPeriod(Call1, Field(x, "DateUpdated"))))
            Case Else
                Throw New NotSupportedException(Name & " is not served by the visitation log stand-in.")
        End Select
    End Function

    Private Function VisitOf(ByVal VisitID As String) As XElement
        Dim v As XElement = _Visits.FirstOrDefault(Function(x) Field(x, "VisitID") = VisitID)
        If v Is Nothing Then Throw New ArgumentException("No visit " & VisitID & ".")
        Return v
    End Function

    ''' <summary>Whether the date falls in the call's StartDate to EndDate.</summary>
    Private Shared Function InPeriod(ByVal Call1 As XElement, ByVal Value As String) As Boolean
        If Value = "" Then Return False
        Dim d As Date = DateOf(Value)
        Return d >= DateOf(Arg(Call1, "StartDate").Value) AndAlso d <= DateOf(Arg(Call1, "EndDate").Value)
    End Function

    ''' <summary>The inmates' GUIDs of the call's InmateGUIDs array.</summary>
    Private Shared Function GuidsOf(ByVal Call1 As XElement) As List(Of String)
        Return Arg(Call1, "InmateGUIDs").Elements.Select(Function(g) Field(g, "InmateGUID")).ToList
    End Function

    ''' <summary>One inmate visit of the visit for each inmate of the call, active, in the visit record's namespace.</summary>
    Private Sub AddInmates(ByVal Visit As XElement, ByVal Call1 As XElement, ByVal RecordDate As String, ByVal UserID As String)
        Dim Ns As XNamespace = Visit.Elements.First.Name.Namespace
        For Each g As String In GuidsOf(Call1)
            _InmateVisits.Add(New XElement(Ns + "RemoteEntityVisit",
                New XElement(Ns + "EntityVisitID", _NextInmateVisitID), New XElement(Ns + "VisitID", Field(Visit, "VisitID")),
                New XElement(Ns + "EntityGUID", g), New XElement(Ns + "IsActive", True),
                New XElement(Ns + "DateCreated", RecordDate), New XElement(Ns + "UserCreated", UserID),
                New XElement(Ns + "DateUpdated", RecordDate), New XElement(Ns + "UserUpdated", UserID), New XElement(Ns + "DeleteReason", "")))
            _NextInmateVisitID += 1
        Next
    End Sub

    ''' <summary>
    ''' The inmate visits whose visit was signed in within the call's period, narrowed by the call's
    ''' user, visitor or inmate; OnlyActive leaves out inmates removed and visits voided.
    ''' </summary>
    Private Function InmateVisitsFound(ByVal Call1 As XElement) As List(Of XElement)
        Dim UserID As String = Field(Call1, "UserID")
        Dim VisitorID As String = Field(Call1, "VisitorID")
        Dim InmateGUID As String = Field(Call1, "InmateGUID")
        Dim OnlyActive As Boolean = Field(Call1, "OnlyActive") = "true"
        Return _InmateVisits.Where(Function(x)
                                       Dim v As XElement = VisitOf(Field(x, "VisitID"))
                                       Return InPeriod(Call1, Field(v, "DateTimeVisited")) AndAlso (UserID = "" OrElse Field(v, "UserID") = UserID) _
                                           AndAlso (VisitorID = "" OrElse Field(v, "VisitorID") = VisitorID) AndAlso (InmateGUID = "" OrElse Field(x, "EntityGUID") = InmateGUID) _
                                           AndAlso (Not OnlyActive OrElse (Field(x, "IsActive") = "true" AndAlso Field(v, "IsDeleted") <> "true"))
                                   End Function).ToList
    End Function

    ''' <summary>A copy of the record sent, named as a list item of its type.</summary>
    Private Shared Function Record(ByVal Sent As XElement, ByVal TypeName As String) As XElement
        Return New XElement(Sent.Elements.First.Name.Namespace + TypeName, Sent.Elements)
    End Function

    Private Shared Function Saved(ByVal Result As XName, ByVal Rec As XElement, ByVal Code As String, ByVal Message As String) As XElement
        Dim Ns As XNamespace = Rec.Elements.First.Name.Namespace
        Return New XElement(Result, New XElement(Ns + "ResultCode", Code), New XElement(Ns + "Message", Message))
    End Function

    Private Shared Function List(ByVal Result As XName, ByVal Found As IEnumerable(Of XElement)) As XElement
        Return New XElement(Result, Found.Select(Function(x) New XElement(Result.Namespace + x.Name.LocalName, x.Elements)))
    End Function

End Class
