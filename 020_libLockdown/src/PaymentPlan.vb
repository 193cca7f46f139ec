' Wraps one row of the payment-plans dataset as a business object that fills defaults for new
' plans, checks the row before saving, and records a resident event at each step of the plan's
' life. A plan is built either through NewData, which adds a fresh row to a dataset, or around a
' row already loaded. Property setters write straight into the shared row. The PaymentAmount and
' DayDue setters also keep the value they replace, so Validate can refuse changes to a confirmed
' plan. DeactivatePlan, ReactivatePlan, UpdateComment and ConfirmPlan each change fields, save
' with DBUpdate, and then write an event.
Imports clDatabase.dsPaymentPlans.PaymentPlansRow

Public Class PaymentPlan
    Inherits TableBase

#Region " Private Data "

    ''' <summary>
    ''' The row every property reads and writes; it is also handed to the base class as _Baserow, so
    ''' both see the same data.
    ''' </summary>
    Protected _row As clDatabase.dsPaymentPlans.PaymentPlansRow

    ''' <summary>
    ''' PaymentAmount as it was just before its most recent set on this instance; stays 0 if the
    ''' amount was never set, which lets the confirmed-plan check in Validate pass.
    ''' </summary>
    Private _OriginalAmount As Integer
    ''' <summary>
    ''' DayDue as it was just before its most recent set, kept and read the same way as
    ''' _OriginalAmount.
    ''' </summary>
    Private _OriginalDueDate As Integer

#End Region

#Region "Constructor"

    Public Sub New()
        Dim ds As New clDatabase.dsPaymentPlans
        NewData(ds)
    End Sub

    ''' <summary>
    ''' The row is used as given: no defaults are applied and it is not added to any table.
    ''' </summary>
    Public Sub New(ByRef row As clDatabase.dsPaymentPlans.PaymentPlansRow)
        _row = row
        _Baserow = _row
    End Sub

    Public Sub New(ByRef ds As clDatabase.dsPaymentPlans)
        NewData(ds)
    End Sub

#End Region

#Region "NewData"

    ''' <summary>
    ''' Creates a row, gives every column a placeholder value and adds the row to the dataset's
    ''' table at once. The 1/1/1900 dates and zero values act as 'not set' markers: Validate rejects
    ''' a plan whose EntityID, PaymentAmount, DatePlanStart, DayDue, InmateContactID or
    ''' InitialDebtAmount still holds its placeholder.
    ''' </summary>
    Public Sub NewData(ByRef ds As clDatabase.dsPaymentPlans)
        _row = ds.PaymentPlans.NewPaymentPlansRow
        _Baserow = _row
        Dim Now As Date = DateNow()
        _row.DatePosted = Now
        _row.UserOpened = GlobalSettings.CurrentUser.UserID
        _row.EntityID = 0
        _row.AgreementFormGUID = Guid.Empty.ToString
        _row.DatePlanStart = #1/1/1900#
        _row.Comment = ""
        _row.PaymentAmount = 0
        _row.DayDue = 0
        _row.IsActive = True
        _row.IsConfirmed = False
        _row.DateClosed = #1/1/1900#
        _row.UserClosed = 0
        _row.InmateContactID = 0
        _row.EmployerContactID = 0
        _row.InitialDebtAmount = 0
        ' Each new plan gets a fresh random GUID string, which the ByGUIDRef search in
        ' PaymentPlanList can match.
        _row.GUIDRef = System.Guid.NewGuid().ToString()
        _row.NextDueDate = #1/1/1900#
        ds.PaymentPlans.AddPaymentPlansRow(_row)
    End Sub

#End Region

#Region "Properties"

    Public ReadOnly Property PaymentPlanID() As Integer
        Get
            Return _row.PaymentPlanID
        End Get
    End Property

    Public Property DatePosted() As DateTime
        Get
            Return _row.DatePosted
        End Get
        Set(ByVal Value As DateTime)
            _row.DatePosted = Value
        End Set
    End Property

    Public Property UserOpened() As Integer
        Get
            Return _row.UserOpened
        End Get
        Set(ByVal Value As Integer)
            _row.UserOpened = Value
        End Set
    End Property

    Public Property EntityID() As Integer
        Get
            Return _row.EntityID
        End Get
        Set(ByVal Value As Integer)
            _row.EntityID = Value
        End Set
    End Property

    Public Property AgreementFormGUID() As Guid
        Get
            ' Parses the stored text, so a value that is not GUID text throws here; the default
            ' from NewData is the empty GUID, which parses.
            Return New Guid(_row.AgreementFormGUID)
        End Get
        Set(ByVal Value As Guid)
            _row.AgreementFormGUID = TruncateStringForDB(_row, "AgreementFormGUID", Value.ToString)
        End Set
    End Property

    Public Property DatePlanStart() As Date
        Get
            Return _row.DatePlanStart
        End Get
        Set(ByVal Value As Date)
            _row.DatePlanStart = Value
        End Set
    End Property

    Public Property Comment() As String
        Get
            Return _row.Comment
        End Get
        Set(ByVal Value As String)
            _row.Comment = TruncateStringForDB(_row, "Comment", Value)
        End Set
    End Property

    Public Property PaymentAmount() As Integer
        Get
            Return _row.PaymentAmount
        End Get
        Set(ByVal Value As Integer)
            ' Records the amount being replaced; after two sets, say 50 to 60 and then 60 to 70,
            ' the recorded value is 60, not 50.
            _OriginalAmount = _row.PaymentAmount
            _row.PaymentAmount = Value
        End Set
    End Property

    Public Property DayDue() As Integer
        Get
            Return _row.DayDue
        End Get
        Set(ByVal Value As Integer)
            _OriginalDueDate = _row.DayDue
            _row.DayDue = Value
        End Set
    End Property

    Public Property IsActive() As Boolean
        Get
            Return _row.IsActive
        End Get
        Set(ByVal Value As Boolean)
            _row.IsActive = Value
        End Set
    End Property

    Public Property IsConfirmed() As Boolean
        Get
            Return _row.IsConfirmed
        End Get
        Set(ByVal Value As Boolean)
            _row.IsConfirmed = Value
        End Set
    End Property

    Public Property DateClosed() As DateTime
        Get
            Return _row.DateClosed
        End Get
        Set(ByVal Value As DateTime)
            _row.DateClosed = Value
        End Set
    End Property

    Public Property UserClosed() As Integer
        Get
            Return _row.UserClosed
        End Get
        Set(ByVal Value As Integer)
            _row.UserClosed = Value
        End Set
    End Property

    Public Property InmateContactID() As Integer
        Get
            Return _row.InmateContactID
        End Get
        Set(ByVal Value As Integer)
            _row.InmateContactID = Value
        End Set
    End Property

    Public Property EmployerContactID() As Integer
        Get
            Return _row.EmployerContactID
        End Get
        Set(ByVal Value As Integer)
            _row.EmployerContactID = Value
        End Set
    End Property

    Public Property InitialDebtAmount() As Integer
        Get
            Return _row.InitialDebtAmount
        End Get
        Set(ByVal Value As Integer)
            _row.InitialDebtAmount = Value
        End Set
    End Property

    Public Property GUIDRef() As String
        Get
            Return _row.GUIDRef
        End Get
        Set(ByVal Value As String)
            _row.GUIDRef = TruncateStringForDB(_row, "GUIDRef", Value)
        End Set
    End Property

    Public Property NextDueDate() As DateTime
        Get
            Return _row.NextDueDate
        End Get
        Set(ByVal Value As DateTime)
            _row.NextDueDate = Value
        End Set
    End Property
#End Region

#Region "Validate, Update, Delete"

    ''' <summary>
    ''' The checks run in order and the first broken rule throws, so only one message is reported at
    ''' a time. EmployerContactID is required only while the PaymentPlansAdditionalInfoEnabled user
    ''' option is on.
    ''' </summary>
    Protected Overrides Sub Validate()
        If _row.EntityID < 1 Then Throw New ArgumentException("EntityID must be specified.")
        If _row.PaymentAmount < 1 Then Throw New ArgumentException("PaymentAmount must be specified.")
        If _row.DatePlanStart = #1/1/1900# Then Throw New ArgumentException("DatePlanStart must be specified.")
        If _row.DayDue = 0 OrElse _row.DayDue > 28 Then Throw New ArgumentException("DayDue must be between 1 and 28.")
        If _row.EmployerContactID = 0 And Globals.GlobalSettings.UserOptions.PaymentPlansAdditionalInfoEnabled Then
            Throw New ArgumentException("EmployerContactID must be specified.")
        End If
        If _row.InmateContactID = 0 Then Throw New ArgumentException("InmateContactID must be specified.")
        If _row.InitialDebtAmount < 1 Then Throw New ArgumentException("InitialDebtAmount must be specified.")
        ' A saved row that is already confirmed may not change its payment amount or due day away
        ' from an earlier value above zero. For example, amount 50 set to 60 is rejected, but 0
        ' set to 60 is allowed. Such a change needs a new plan instead.
        If Not IsNew AndAlso _row.IsConfirmed Then
            If (_row.PaymentAmount <> _OriginalAmount AndAlso _OriginalAmount > 0) OrElse
              (_row.DayDue <> _OriginalDueDate AndAlso _OriginalDueDate > 0) Then
                Throw New ArgumentException("Payment plan already confirmed, you must create a new plan.")
            End If
        End If
    End Sub
    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        DBSaveHandler(GlobalSettings.Database.TableAdapters.PaymentPlan.DataAdapter, rows)
    End Sub

#End Region

#Region "Custom Functions"

    ''' <summary>
    ''' Logs a plan-created event for the plan's entity, with the plan ID in the comment, e.g.
    ''' 'Created Payment Plan #42'.
    ''' </summary>
    Protected Overrides Sub DBNewPost()
        'Log event
        Dim e As New ResidentEvent
        e.EntityID = EntityID
        e.Action = ResidentEvent.Actions.PlanCreated
        e.PaymentPlanID = PaymentPlanID
        e.Comment = "Created Payment Plan #" & PaymentPlanID
        e.DBNew()
    End Sub

    ''' <summary>
    ''' Marks the plan closed by the current user at the current time, saves, then logs a closed
    ''' event carrying the caller's notes; if DBUpdate throws, no event is written.
    ''' </summary>
    Public Sub DeactivatePlan(ByVal Notes As String)
        IsActive = False
        UserClosed = GlobalSettings.CurrentUser.UserID
        DateClosed = DateNow()
        DBUpdate()

        'Log event
        Dim e As New ResidentEvent
        e.EntityID = EntityID
        e.Action = ResidentEvent.Actions.PlanClosed
        e.PaymentPlanID = PaymentPlanID
        e.Comment = Notes
        e.UserID = GlobalSettings.CurrentUser.UserID
        e.DBNew()

    End Sub

    ''' <summary>
    ''' Reopens the plan and saves before logging. With ResignRequired the plan becomes unconfirmed,
    ''' so ConfirmPlan has to run again, and until then Validate does not block changes to the
    ''' amount or due day.
    ''' </summary>
    Public Sub ReactivatePlan(ByVal Notes As String, ByVal ResignRequired As Boolean)
        IsActive = True
        If ResignRequired Then IsConfirmed = False
        DBUpdate()

        'Log event
        Dim e As New ResidentEvent
        e.EntityID = EntityID
        e.Action = ResidentEvent.Actions.PlanReopened
        e.PaymentPlanID = PaymentPlanID
        e.Comment = Notes
        e.UserID = GlobalSettings.CurrentUser.UserID
        e.DBNew()

    End Sub

    ''' <summary>
    ''' With IsUnitTest False the comment is replaced; with True the new text is appended to the
    ''' existing comment. The event holds only the new text in both cases.
    ''' </summary>
    Public Sub UpdateComment(ByVal NewComment As String, ByVal IsUnitTest As Boolean)
        If IsUnitTest = False Then
            Me.Comment = NewComment
        Else
            Me.Comment += NewComment
        End If

        DBUpdate()

        'Log event
        Dim e As New ResidentEvent
        e.EntityID = EntityID
        e.Action = ResidentEvent.Actions.UpdatedComments
        e.PaymentPlanID = PaymentPlanID
        e.UserID = GlobalSettings.CurrentUser.UserID
        e.Comment = "Comment Updated: " & NewComment
        e.DBUpdate()

    End Sub

    ''' <summary>
    ''' Sets and saves the confirmed flag; from then on Validate blocks changing a nonzero amount or
    ''' due day. The agreement-form event is logged only when AttachFile is True.
    ''' </summary>
    Public Sub ConfirmPlan(ByVal AttachFile As Boolean)
        IsConfirmed = True
        DBUpdate()
        If AttachFile Then
            'Log event
            Dim e As New ResidentEvent
            e.EntityID = EntityID
            e.Action = ResidentEvent.Actions.AgreementFormAttached
            e.PaymentPlanID = PaymentPlanID
            e.UserID = GlobalSettings.CurrentUser.UserID
            e.Comment = "Confirming the resident signed the agreement form."
            e.DBUpdate()
        End If
    End Sub

    ''' <summary>
    ''' Number of payments needed to cover the initial debt, rounded up: a debt of 1000 at 300 per
    ''' payment gives 1000 / 300 = 3.33, so 4. Returns 0 when PaymentAmount is 0 or less, which
    ''' avoids dividing by zero.
    ''' </summary>
    Public Function GetTotalPlanMonths() As Integer
        Dim TotalMonths As Integer = 0
        If Me.PaymentAmount > 0 Then TotalMonths = Math.Ceiling(Me.InitialDebtAmount / Me.PaymentAmount)
        Return TotalMonths
    End Function

    Public Enum ActivationType
        Reactivation = 0
        Deactivation = 1
    End Enum

#End Region 'Custom Functions

End Class
