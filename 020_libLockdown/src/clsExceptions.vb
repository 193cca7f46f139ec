''' <summary>
''' Two exceptions that replace the base message with their own text through an overridden Message
''' property. TransactionProtectedException builds its text from the three entity IDs, the
''' transaction type and the subtype, and ends it with Begin or End protection according to the
''' Begin flag. Its parameterless constructor leaves the message empty. DebitCardLoadException
''' always reports the same fixed release-card warning.
''' </summary>
Public Class TransactionProtectedException
    Inherits Exception

    Private _Message As String = String.Empty

    Public Sub New()

    End Sub

    ''' <summary>
    ''' TransType is passed to String.Format as an enum, so the message shows its member name.
    ''' </summary>
    Public Sub New(ByVal EntityID As Integer, ByVal SecEntityID As Integer, ByVal ThirdEntityID As Integer, ByVal TransType As Transaction.TransactionType, ByVal TransSubType As Integer, ByVal Begin As Boolean)
        If Begin Then
            _Message = String.Format("The attempted transaction for Entity - {0}, SecEntity - {1}, ThirdEntity - {2} of type {3} and subtype {4} is already in progress elsewhere. Begin protection.", EntityID, SecEntityID, ThirdEntityID, TransType, TransSubType)
        Else
            _Message = String.Format("The attempted transaction for Entity - {0}, SecEntity - {1}, ThirdEntity - {2} of type {3} and subtype {4} is already in progress elsewhere. End Protection.", EntityID, SecEntityID, ThirdEntityID, TransType, TransSubType)
        End If
    End Sub

    Public Overrides ReadOnly Property Message() As String
        Get
            Return _Message
        End Get
    End Property
End Class

Public Class DebitCardLoadException
    Inherits Exception

    Private _Message As String = "There may have been an issue loading the release card. Please hit OK and perform an account inquiry to verify the funds were loaded onto the card."

    Public Overrides ReadOnly Property Message() As String
        Get
            Return _Message
        End Get
    End Property

    Public Sub New()

    End Sub
End Class
