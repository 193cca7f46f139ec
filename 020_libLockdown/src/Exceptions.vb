''' <summary>
''' Defines the application's exception types, each fixing the text a caller sees through Message.
''' TFValidationException is the common base for data-rule failures such as duplicates, empty
''' postings, overlapping per diem periods and insufficient funds, so one catch of that type handles
''' them all as validation errors. The connection, security, configuration, upgrade, bond, import,
''' booking, legacy and ACH types derive directly from ApplicationException or Exception and fall
''' outside that catch. Most types call the parameterless base constructor and override Message with
''' a fixed or constructor-built string, so any base text is hidden. A few also carry data for the
''' handler, such as the duplicate import date or the ACH reference.
''' </summary>
Public Class TFValidationException
    Inherits ApplicationException
    ''' <summary>
    ''' Returns the base text unchanged, so a plain TFValidationException shows whatever its
    ''' constructor passed on; each subclass overrides this again to supply its own wording.
    ''' </summary>
    Public Overrides ReadOnly Property Message As String
        Get
            Return MyBase.Message
        End Get
    End Property
    ' For backward compatibility.
    Public Sub New()
        ' Subclasses that chain to this constructor inherit this generic text in the base, but
        ' their own Message overrides keep it from being shown.
        MyBase.New("Invalid Data.")
    End Sub

    ' For creating custom messages unique to exceptions.
    ' This is the constructor that is used by most common exceptions.
    Public Sub New(ByVal Msg As String)
        ' The text given here is what the override above returns for a plain
        ' TFValidationException.
        MyBase.New(Msg)
    End Sub
End Class
''' <summary>
''' Like most types below, this one differs from its siblings only in the fixed Message text; it
''' derives from TFValidationException so validation handlers catch it.
''' </summary>
Public Class EmptyOrderPostingException
    Inherits TFValidationException

    Public Sub New()
        MyBase.new()
    End Sub
    Public Overrides ReadOnly Property Message() As String
        Get
            Return "There is nothing to post."
        End Get
    End Property
End Class
Public Class EmptyOrderExportException
    Inherits TFValidationException

    Public Sub New()
        MyBase.new()
    End Sub
    Public Overrides ReadOnly Property Message() As String
        Get
            Return "There is nothing to export."
        End Get
    End Property
End Class
Public Class DuplicateInmateException
    Inherits TFValidationException
    ''' <summary>
    ''' Starts as the fixed sentence and is extended once by the constructor, so a given "123" makes
    ''' Message read "This resident account already exists. ID: 123".
    ''' </summary>
    Private _Message As String = "This resident account already exists."
    ''' <summary>
    ''' The parameter carries the duplicated account's ID, not message text; it is appended after "
    ''' ID: ".
    ''' </summary>
    Public Sub New(ByVal Message As String)
        MyBase.new()
        _Message &= " ID: " & Message
    End Sub
    Public Overrides ReadOnly Property Message() As String
        Get
            Return _Message
        End Get
    End Property
End Class
Public Class DuplicateCheckException
    Inherits TFValidationException

    Public Sub New()
        MyBase.new()
    End Sub
    Public Overrides ReadOnly Property Message() As String
        Get
            Return "This check number has already been written."
        End Get
    End Property
End Class
Public Class DuplicateFundException
    Inherits TFValidationException

    Public Sub New()
        MyBase.new()
    End Sub
    Public Overrides ReadOnly Property Message() As String
        Get
            Return "This site fund already exists."
        End Get
    End Property
End Class
Public Class DuplicateVendorException
    Inherits TFValidationException

    Public Sub New()
        MyBase.new()
    End Sub
    Public Overrides ReadOnly Property Message() As String
        Get
            Return "This vendor already exists."
        End Get
    End Property
End Class
Public Class DuplicateCustomerException
    Inherits TFValidationException

    Public Sub New()
        MyBase.new()
    End Sub
    Public Overrides ReadOnly Property Message() As String
        Get
            Return "This customer already exists."
        End Get
    End Property
End Class
Public Class DuplicateProductException
    Inherits TFValidationException

    Public Sub New()
        MyBase.new()
    End Sub
    Public Overrides ReadOnly Property Message() As String
        Get
            Return "This product code already exists."
        End Get
    End Property
End Class
Public Class DuplicateUPCException
    Inherits TFValidationException

    Public Sub New()
        MyBase.new()
    End Sub
    Public Overrides ReadOnly Property Message() As String
        Get
            Return "The changes would duplicate a product UPC."
        End Get
    End Property
End Class
Public Class DuplicatePropertyItemNumberException
    Inherits TFValidationException

    Public Sub New()
        MyBase.new()
    End Sub
    Public Overrides ReadOnly Property Message() As String
        Get
            Return "The changes would duplicate a property Item Number."
        End Get
    End Property
End Class

''' <summary>
''' Raised as a validation error, so it is caught along with the duplicate-number exceptions above.
''' </summary>
Public Class UniquePropertyQuanityException
    Inherits TFValidationException

    Public Sub New()
        MyBase.new()
    End Sub
    Public Overrides ReadOnly Property Message() As String
        Get
            Return "Quantity creation of unique items is not allowed."
        End Get
    End Property
End Class

''' <summary>
''' Message is fixed; the conflicting per diem period is not named in the text.
''' </summary>
Public Class PerDiemOverlapException
    Inherits TFValidationException

    Public Sub New()
        MyBase.new()
    End Sub
    Public Overrides ReadOnly Property Message() As String
        Get
            Return "This per diem entry overlaps another per diem period."
        End Get
    End Property
End Class

''' <summary>
''' Derives from ApplicationException rather than TFValidationException, so validation handlers do
''' not catch connection failures.
''' </summary>
Public Class DatabaseConnectionException
    Inherits ApplicationException
    ''' <summary>
    ''' Holds the lower-level error text that Message wraps between the fixed prefix and the advice
    ''' line.
    ''' </summary>
    Private _OrigMsg As String = ""
    Public Sub New(ByVal OrigMsg As String)
        _OrigMsg = OrigMsg
    End Sub
    ''' <summary>
    ''' Built on each read: the "DATABASE ERROR!" prefix, the stored original text, a CRLF line
    ''' break, then advice to check the workstation's link to the database server.
    ''' </summary>
    Public Overrides ReadOnly Property Message As String
        Get
            Return "DATABASE ERROR!  " & _OrigMsg.ToString & vbCrLf & "Please contact your network administrator to ensure that this workstation is communicating with the database server."
        End Get
    End Property
End Class

Public Class NSFException
    Inherits TFValidationException
    Private Msg As String = ""
    ''' <summary>
    ''' Generic form for when no account is at hand; this text has no closing period, unlike the
    ''' named form below.
    ''' </summary>
    Public Sub New()
        Msg = "There are insufficient funds in account to complete this transaction"
    End Sub

    ''' <summary>
    ''' Names the account through Entity.Name, so an entity named "Canteen" gives "There are
    ''' insufficient funds in Canteen to complete this transaction."
    ''' </summary>
    Public Sub New(ByVal Entity As FinancialEntity)
        Msg = "There are insufficient funds in " & Entity.Name & " to complete this transaction."
    End Sub

    Public Overrides ReadOnly Property Message As String
        Get
            Return Msg
        End Get
    End Property
End Class

Public Class MultipleSmartCardsException
    Inherits TFValidationException
    Private Msg As String = ""
    ''' <summary>
    ''' The resident's DisplayNameID is copied into the text here, so later changes to the entity do
    ''' not alter an exception already built.
    ''' </summary>
    Public Sub New(ByVal Resident As FinancialEntity)
        Msg = "The resident " & Resident.DisplayNameID & " has more than one Smart Card loaded on their account."
    End Sub
    Public Overrides ReadOnly Property Message As String
        Get
            Return Msg
        End Get
    End Property
End Class

Public Class InvoiceDifferentException
    Inherits TFValidationException
    Public Sub New()
        MyBase.new()
    End Sub
    Public Overrides ReadOnly Property Message As String
        Get
            Return "There is an invoice detail with a different Invoice ID."
        End Get
    End Property
End Class
''' <summary>
''' Derives from ApplicationException, so a catch of TFValidationException does not trap
''' authorization failures.
''' </summary>
Public Class SecurityException
    Inherits ApplicationException

    Public Sub New()
        MyBase.New()
    End Sub
    Public Overrides ReadOnly Property Message As String
        Get
            Return "You are not authorized to perform this action."
        End Get
    End Property
End Class

Public Class MissingConfigurationException
    Inherits ApplicationException

    Public Sub New()
        MyBase.New()
    End Sub
    Public Overrides ReadOnly Property Message As String
        Get
            Return "MISSING STATION CONFIGURATION"
        End Get
    End Property
End Class

''' <summary>
''' Fixed text only; the handler cannot learn from this type which upgrade is running.
''' </summary>
Public Class UpgradeInProgressException
    Inherits ApplicationException

    Public Sub New()
        MyBase.New()
    End Sub
    Public Overrides ReadOnly Property Message As String
        Get
            Return "Upgrade in Progress."
        End Get
    End Property
End Class

Public Class BondException
    Inherits ApplicationException
    Private _Message As String
    ''' <summary>
    ''' Message is exactly the text the caller passed, with no fixed wording added.
    ''' </summary>
    Public Overrides ReadOnly Property Message As String
        Get
            Return _Message
        End Get
    End Property
    Public Sub New(ByVal Message As String)
        _Message = Message
    End Sub

    ''' <summary>
    ''' Puts the stored message in front of the base class's text, which adds the type name and,
    ''' once the exception has been thrown, the stack trace.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return _Message & " " & MyBase.ToString()
    End Function
End Class

Public Class DuplicateOrderImportException
    Inherits ApplicationException
    Private _Message As String
    ''' <summary>
    ''' The date passed by the thrower, kept apart from the message and exposed read-only through
    ''' DuplicateDate so the handler can act on it.
    ''' </summary>
    Private _DuplicateDate As Date
    Public Sub New(ByVal Message As String, ByVal DuplicateDate As Date)
        _Message = Message
        _DuplicateDate = DuplicateDate
    End Sub
    Public Overrides ReadOnly Property Message As String
        Get
            Return _Message
        End Get
    End Property
    Public ReadOnly Property DuplicateDate As Date
        Get
            Return _DuplicateDate
        End Get
    End Property
    ''' <summary>
    ''' Same layout as BondException.ToString: stored message first, then the base text.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return _Message & " " & MyBase.ToString()
    End Function
End Class

''' <summary>
''' Passes its message and any inner exception straight to Exception, so Message and InnerException
''' behave as in the standard class.
''' </summary>
Public Class LegacySupportException
    Inherits Exception

    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal Message As String)
        MyBase.New(Message)
    End Sub
    Public Sub New(ByVal Message As String, ByVal InnerException As Exception)
        MyBase.New(Message, InnerException)
    End Sub
End Class

Public Class ZeroBookingIDException
    Inherits Exception

    Private _Message As String
    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Names the resident and asks for a correction before the transaction is retried.
    ''' </summary>
    Public Sub New(ByVal ResidentName As String)
        _Message = "The resident " & ResidentName & " doesn't have a Booking ID.  Please correct this and try the transaction again."
    End Sub

    Public Overrides ReadOnly Property Message As String
        Get
            Return _Message
        End Get
    End Property
End Class

Public Class DuplicateBookingIDException
    Inherits Exception

    Private _Message As String
    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' The first name is the resident being saved and the second the resident already holding that
    ''' Booking ID, in the order the sentence uses them.
    ''' </summary>
    Public Sub New(ByVal ResidentName As String, ByVal ResidentName2 As String)
        _Message = "The BookingID you entered for resident " & ResidentName & " is being used by " & ResidentName2 & ". Please correct this before saving."
    End Sub

    Public Overrides ReadOnly Property Message As String
        Get
            Return _Message
        End Get
    End Property
End Class

Public Class RequiredConfigurationException
    Inherits ApplicationException

    Private _Message As String
    Public Overrides ReadOnly Property Message As String
        Get
            ' Prepends "Missing: " to the stored text, so a stored "Printer" reads "Missing:
            ' Printer"; ToString below reuses this prefixed form.
            Return "Missing: " & _Message
        End Get
    End Property
    Public Sub New(ByVal Message As String)
        _Message = Message
    End Sub

    Public Overrides Function ToString() As String
        Return Message & " " & MyBase.ToString()
    End Function
End Class

Public Class ACHImportException
    Inherits Exception
    ''' <summary>
    ''' Hands the message to Exception, so Message returns it unchanged.
    ''' </summary>
    Public Sub New(ByVal Message As String)
        MyBase.New(Message)
    End Sub
End Class
Public Class DuplicateACHException
    Inherits Exception
    Private _Message As String
    Private _GuidRef As String
    ''' <summary>
    ''' Also settable after construction, so a handler can attach or replace the reference of the
    ''' deposit seen as a duplicate.
    ''' </summary>
    Public Property GuidRef As String
        Get
            Return _GuidRef
        End Get
        Set(ByVal value As String)
            _GuidRef = value
        End Set
    End Property
    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' The reference is kept only in GuidRef; it does not appear in Message.
    ''' </summary>
    Public Sub New(ByVal GuidRef As String)
        _Message = "The ACH deposit has been previously imported."
        _GuidRef = GuidRef
    End Sub
    Public Overrides ReadOnly Property Message As String
        Get
            Return _Message
        End Get
    End Property
End Class
