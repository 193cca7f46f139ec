' Stand-in for QBFC2_1Lib, the QuickBooks Foundation Classes (requests sent to the QuickBooks
' desktop program). QuickBooks is a host program that is not here: this plain stand-in lets
' 020 QBIO open its session, build its requests and run them, and answers every request with
' nothing found (a non-zero status and no records). Only the members QBIO calls exist.
Imports System.Xml.Linq

Public Enum ENOpenMode
    omDontCare
End Enum

''' <summary>A session with the QuickBooks program.</summary>
Public Interface QBSessionManager
    Sub OpenConnection(ByVal appID As String, ByVal appName As String)
    Sub BeginSession(ByVal qbFile As String, ByVal openMode As ENOpenMode)
    Sub EndSession()
    Function CreateMsgSetRequest(ByVal qbXMLMajorVersion As Short, ByVal qbXMLMinorVersion As Short) As IMsgSetRequest
    Function DoRequests(ByVal request As IMsgSetRequest) As IMsgSetResponse
    Sub CloseConnection()
End Interface

''' <summary>The session: it keeps the company file named and answers requests with nothing found.</summary>
Public Class QBSessionManagerClass
    Implements QBSessionManager

    Private _appName As String
    Private _qbFile As String

    Public Sub OpenConnection(ByVal appID As String, ByVal appName As String) Implements QBSessionManager.OpenConnection
        _appName = appName
    End Sub

    Public Sub BeginSession(ByVal qbFile As String, ByVal openMode As ENOpenMode) Implements QBSessionManager.BeginSession
        _qbFile = qbFile
    End Sub

    Public Sub EndSession() Implements QBSessionManager.EndSession
        _qbFile = Nothing
    End Sub

    Public Function CreateMsgSetRequest(ByVal qbXMLMajorVersion As Short, ByVal qbXMLMinorVersion As Short) As IMsgSetRequest Implements QBSessionManager.CreateMsgSetRequest
        Return New MsgSetRequest()
    End Function

    ''' <summary>Answers each request of the set with status 1, nothing found.</summary>
    Public Function DoRequests(ByVal request As IMsgSetRequest) As IMsgSetResponse Implements QBSessionManager.DoRequests
        Return New MsgSetResponse(CType(request, MsgSetRequest).RequestNames)
    End Function

    Public Sub CloseConnection() Implements QBSessionManager.CloseConnection
        _qbFile = Nothing
    End Sub
End Class

''' <summary>A set of requests sent together.</summary>
Public Interface IMsgSetRequest
    Function AppendVendorQueryRq() As IVendorQuery
    Function AppendVendorCreditAddRq() As IVendorCreditAdd
End Interface

Friend Class MsgSetRequest
    Implements IMsgSetRequest

    Friend ReadOnly RequestNames As New List(Of String)

    Public Function AppendVendorQueryRq() As IVendorQuery Implements IMsgSetRequest.AppendVendorQueryRq
        RequestNames.Add("VendorQuery")
        Return New VendorQuery()
    End Function

    Public Function AppendVendorCreditAddRq() As IVendorCreditAdd Implements IMsgSetRequest.AppendVendorCreditAddRq
        RequestNames.Add("VendorCreditAdd")
        Return New VendorCreditAdd()
    End Function
End Class

''' <summary>The answers to a request set, one per request.</summary>
Public Interface IMsgSetResponse
    ReadOnly Property ResponseList As IResponseList
    Function ToXMLString() As String
End Interface

Public Interface IResponseList
    Function GetAt(ByVal index As Integer) As IResponse
End Interface

Public Interface IResponse
    ReadOnly Property StatusCode As Integer
    ReadOnly Property StatusMessage As String
End Interface

Friend Class MsgSetResponse
    Implements IMsgSetResponse, IResponseList

    Private ReadOnly _responses As New List(Of Response)

    Public Sub New(ByVal requestNames As IEnumerable(Of String))
        For Each name As String In requestNames
            _responses.Add(New Response(name))
        Next
    End Sub

    Public ReadOnly Property ResponseList As IResponseList Implements IMsgSetResponse.ResponseList
        Get
            Return Me
        End Get
    End Property

    Public Function GetAt(ByVal index As Integer) As IResponse Implements IResponseList.GetAt
        Return _responses(index)
    End Function

    ''' <summary>The answers as qbXML: one element per request, holding its status and no records.</summary>
    Public Function ToXMLString() As String Implements IMsgSetResponse.ToXMLString
        Dim doc As New XDocument(New XDeclaration("1.0", Nothing, Nothing),
            New XElement("QBXML",
                New XElement("QBXMLMsgsRs",
                    From r In _responses Select New XElement(r.Name & "Rs",
                        New XAttribute("requestID", _responses.IndexOf(r).ToString()),
                        New XAttribute("statusCode", r.StatusCode.ToString()),
                        New XAttribute("statusSeverity", "Info"),
                        New XAttribute("statusMessage", r.StatusMessage)))))
        Return doc.Declaration.ToString() & Environment.NewLine & doc.ToString()
    End Function
End Class

Friend Class Response
    Implements IResponse

    Public Sub New(ByVal name As String)
        Me.Name = name
    End Sub

    Public ReadOnly Property Name As String

    Public ReadOnly Property StatusCode As Integer Implements IResponse.StatusCode
        Get
            Return 1
        End Get
    End Property

    Public ReadOnly Property StatusMessage As String Implements IResponse.StatusMessage
        Get
            Return "Nothing was found: no QuickBooks company file is open here."
        End Get
    End Property
End Class

''' <summary>A query for vendors; QBIO sets no filter on it.</summary>
Public Interface IVendorQuery
End Interface

Friend Class VendorQuery
    Implements IVendorQuery
End Class

''' <summary>A vendor credit to add.</summary>
Public Interface IVendorCreditAdd
    ReadOnly Property VendorRef As IQBBaseRef
    ReadOnly Property TxnDate As IQBDateType
    ReadOnly Property Memo As IQBStringType
    ReadOnly Property ExpenseLineAddList As IExpenseLineAddList
End Interface

Friend Class VendorCreditAdd
    Implements IVendorCreditAdd

    Public ReadOnly Property VendorRef As IQBBaseRef = New BaseRef() Implements IVendorCreditAdd.VendorRef
    Public ReadOnly Property TxnDate As IQBDateType = New DateField() Implements IVendorCreditAdd.TxnDate
    Public ReadOnly Property Memo As IQBStringType = New StringField() Implements IVendorCreditAdd.Memo
    Public ReadOnly Property ExpenseLineAddList As IExpenseLineAddList = New ExpenseLineAddList() Implements IVendorCreditAdd.ExpenseLineAddList
End Class

Public Interface IExpenseLineAddList
    Function Append() As IExpenseLineAdd
End Interface

Friend Class ExpenseLineAddList
    Implements IExpenseLineAddList

    Private ReadOnly _lines As New List(Of IExpenseLineAdd)

    Public Function Append() As IExpenseLineAdd Implements IExpenseLineAddList.Append
        Dim line As New ExpenseLineAdd()
        _lines.Add(line)
        Return line
    End Function
End Class

''' <summary>An expense line of a vendor credit.</summary>
Public Interface IExpenseLineAdd
    ReadOnly Property AccountRef As IQBBaseRef
    ReadOnly Property Amount As IQBAmountType
End Interface

Friend Class ExpenseLineAdd
    Implements IExpenseLineAdd

    Public ReadOnly Property AccountRef As IQBBaseRef = New BaseRef() Implements IExpenseLineAdd.AccountRef
    Public ReadOnly Property Amount As IQBAmountType = New AmountField() Implements IExpenseLineAdd.Amount
End Class

''' <summary>A reference to a record by its full name.</summary>
Public Interface IQBBaseRef
    ReadOnly Property FullName As IQBStringType
End Interface

Friend Class BaseRef
    Implements IQBBaseRef

    Public ReadOnly Property FullName As IQBStringType = New StringField() Implements IQBBaseRef.FullName
End Class

Public Interface IQBStringType
    Sub SetValue(ByVal val As String)
End Interface

Public Interface IQBDateType
    Sub SetValue(ByVal val As Date)
End Interface

Public Interface IQBAmountType
    Sub SetValue(ByVal val As Double)
End Interface

''' <summary>The fields of a request; each keeps the value set.</summary>
Friend Class StringField
    Implements IQBStringType

    Public Property Value As String

    Public Sub SetValue(ByVal val As String) Implements IQBStringType.SetValue
        Value = val
    End Sub
End Class

Friend Class DateField
    Implements IQBDateType

    Public Property Value As Date

    Public Sub SetValue(ByVal val As Date) Implements IQBDateType.SetValue
        Value = val
    End Sub
End Class

Friend Class AmountField
    Implements IQBAmountType

    Public Property Value As Double

    Public Sub SetValue(ByVal val As Double) Implements IQBAmountType.SetValue
        Value = val
    End Sub
End Class
