''' <summary>
''' Wraps one typed ResidentEvents row recording an action for an entity, with the posting user,
''' time, comment and an optional attached document. Each new event is stamped at creation with the
''' current time, the current user and a fresh GUIDRef. Three public transaction fields live only on
''' the object, not in the row. Validate checks them together with the row's columns. DBSave then
''' hands rows to the ResidentEvents adapter.
''' </summary>
Public Class ResidentEvent
    Inherits TableBase

    ''' <summary>
    ''' Validate requires an initiated transaction whenever TransactionID is above 0 or
    ''' TransactionConfirmed is set.
    ''' </summary>
    Public TransactionID As Integer = 0
    Public TransactionInitiated As Boolean = False
    Public TransactionConfirmed As Boolean = False
    Protected _row As clDatabase.dsResidentEvents.ResidentEventsRow


    ''' <summary>
    ''' Creates the event in a dataset of its own.
    ''' </summary>
    Sub New()
        Dim ds As New clDatabase.dsResidentEvents
        NewData(ds)
    End Sub

    Sub New(ByRef row As clDatabase.dsResidentEvents.ResidentEventsRow)
        _row = row
        _Baserow = _row
    End Sub

    Sub New(ByRef ds As clDatabase.dsResidentEvents)
        NewData(ds)
    End Sub

    ''' <summary>
    ''' Public, so a caller can add another defaulted row to a dataset; each call points this object
    ''' at the newly created row.
    ''' </summary>
    Public Sub NewData(ByRef ds As clDatabase.dsResidentEvents)
        _row = ds.ResidentEvents.NewResidentEventsRow
        _Baserow = _row

        Dim dtmSystemDate As Date = DateNow
        _row.ParentEventID = 0
        _row.EntityID = Nothing
        _row.DatePosted = dtmSystemDate
        _row.Action = Nothing
        _row.UserID = GlobalSettings.CurrentUser.UserID
        _row.Comment = ""
        ' The empty-GUID string marks that no document is attached, and Validate compares against
        ' exactly this text for the document actions.
        _row.DocGUID = System.Guid.Empty.ToString
        _row.PaymentPlanID = 0
        ' Each new event gets its own GUIDRef.
        _row.GUIDRef = System.Guid.NewGuid.ToString
        _row.PrintingStatus = Nothing
        ' PrintedDate starts at a fixed early date instead of Nothing, next to a PrintingStatus of
        ' 0, which is NotPrinted.
        _row.PrintedDate = New DateTime(1900, 1, 1)

        ds.ResidentEvents.AddResidentEventsRow(_row)

    End Sub

    Public ReadOnly Property EventID() As Integer
        Get
            Return _row.EventID
        End Get
    End Property


    Public Property ParentEventID() As Integer
        Get
            Return _row.ParentEventID
        End Get
        Set(ByVal value As Integer)
            _row.ParentEventID = value
        End Set
    End Property


    Public Property EntityID() As Integer
        Get
            Return _row.EntityID
        End Get
        Set(ByVal value As Integer)
            _row.EntityID = value
        End Set
    End Property


    Public Property DatePosted() As DateTime
        Get
            Return _row.DatePosted
        End Get
        Set(ByVal value As DateTime)
            _row.DatePosted = value
        End Set
    End Property


    Public Property Action() As Actions
        Get
            Return CType(_row.Action, Actions)
        End Get
        Set(ByVal value As Actions)
            _row.Action = value
        End Set
    End Property


    Public Property UserID() As Integer
        Get
            Return _row.UserID
        End Get
        Set(ByVal value As Integer)
            _row.UserID = value
        End Set
    End Property


    Public Property Comment() As String
        Get
            Return _row.Comment
        End Get
        Set(ByVal value As String)
            _row.Comment = TruncateStringForDB(_row, "Comment", value)
        End Set
    End Property


    ''' <summary>
    ''' Parses the stored text on every read; the Guid constructor throws if the column holds text
    ''' that is not a GUID.
    ''' </summary>
    Public Property DocGUID() As System.Guid
        Get
            Dim objGUID As New Guid(_row.DocGUID)
            Return objGUID
        End Get
        Set(ByVal value As System.Guid)
            _row.DocGUID = TruncateStringForDB(_row, "DocGUID", value.ToString, False)
        End Set
    End Property


    Public Property PaymentPlanID() As Integer
        Get
            Return _row.PaymentPlanID
        End Get
        Set(ByVal value As Integer)
            _row.PaymentPlanID = value
        End Set
    End Property

    Public Property GUIDRef() As System.Guid
        Get
            Dim objGUID As New Guid(_row.GUIDRef)
            Return objGUID
        End Get
        Set(ByVal value As System.Guid)
            _row.GUIDRef = TruncateStringForDB(_row, "GUIDRef", value.ToString, False)
        End Set
    End Property


    Public Property PrintingStatus() As PrintingStatusEnum
        Get
            Return CType(_row.PrintingStatus, PrintingStatusEnum)
        End Get
        Set(ByVal value As PrintingStatusEnum)
            _row.PrintingStatus = value
        End Set
    End Property


    Public Property PrintedDate() As DateTime
        Get
            Return _row.PrintedDate
        End Get
        Set(ByVal value As DateTime)
            _row.PrintedDate = value
        End Set
    End Property


    ''' <summary>
    ''' Stored by integer value in declaration order, None 0 through FirstLetterSent 15. Validate
    ''' rejects None, and inserting a member would shift the stored values of every later member.
    ''' </summary>
    Public Enum Actions
        None
        PlanCreated
        PlanClosed
        PlanExported
        PlanUpdated
        AgreementFormAttached
        AuthorizeContact
        PlanReopened
        SecondLetterSent
        ThirdLetterSent
        MissedPaymentLetterSent
        UpdatedComments
        DebtAdded
        CardLoad
        CardUnload
        FirstLetterSent
    End Enum

    Public Enum PrintingStatusEnum
        NotPrinted
        AttemptingToPrint
        Printed
        PrintingProcessFailed ' 3: the print run threw; not retried as NotPrinted would be
    End Enum
    Protected Overrides Sub Validate()
        ' EntityID, Action and UserID must each be 1 or more, and the comment must contain more
        ' than whitespace.
        If _row.EntityID < 1 Then Throw New ArgumentException("You must specify an EntityID.")
        If _row.Action < 1 Then Throw New ArgumentException("You must specify an Action.")
        If _row.UserID < 1 Then Throw New ArgumentException("You must specify a UserID.")
        If _row.Comment.Trim.Length < 1 Then Throw New ArgumentException("You must specify a Comment.")
        ' AgreementFormAttached and the three letter actions need a document, so a DocGUID still
        ' equal to the empty GUID from NewData fails.
        If (_row.Action = Actions.AgreementFormAttached OrElse _row.Action = Actions.SecondLetterSent OrElse _row.Action = Actions.ThirdLetterSent OrElse _row.Action = Actions.MissedPaymentLetterSent) AndAlso _row.DocGUID = System.Guid.Empty.ToString Then Throw New ArgumentException("You must specify a document to attach.")
        ' Example: TransactionID 7 with TransactionInitiated False fails here.
        ' TransactionConfirmed True with TransactionInitiated True but TransactionID 0 fails on
        ' the next check.
        If TransactionID > 0 AndAlso Not TransactionInitiated Then Throw New ArgumentException("Transaction has not been initiated.")
        If TransactionConfirmed AndAlso (Not TransactionInitiated OrElse TransactionID = 0) Then Throw New ArgumentException("Transaction has not been initiated.")

    End Sub

    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        DBSaveHandler(GlobalSettings.Database.TableAdapters.ResidentEvents.DataAdapter, rows)
    End Sub

End Class
