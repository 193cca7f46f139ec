' Bills a fixed amount, with a fixed comment, to a site fund chosen by name at construction. The
' bill is charged against the FinancialEntity held in the ActionData, as a SalesFees bill dated
' now. The fund, amount and comment are exposed as release-action data, so ActionList.SaveForLater
' can store the action. Stored records then match by fund name, amount and comment.
Imports libLockdown.GenericImport.ActionCondition
Imports libLockdown.GenericImport.ImportField

Namespace GenericImport
Public Class BillingAction
    Inherits Action
    Implements IEntityReleaseAction

    Private _Fund As FinancialEntity
    Private _Amount As Integer
    Private _Comment As String

    Public ReadOnly Property BillingFundName() As String
        Get
            Return _Fund.Name
        End Get
    End Property

    Public ReadOnly Property BillAmount() As Integer
        Get
            Return _Amount
        End Get
    End Property

    Public ReadOnly Property BillComment() As String
        Get
            Return _Comment
        End Get
    End Property

    Public ReadOnly Property ActionType() As String Implements IEntityReleaseAction.ActionType
        Get
            Return GetType(BillingAction).ToString
        End Get
    End Property

    Public ReadOnly Property ActionName() As String Implements IEntityReleaseAction.ActionName
        Get
            Return BillingFundName
        End Get
    End Property

    Public ReadOnly Property DataValue1() As String Implements IEntityReleaseAction.DataValue1
        Get
            ' The amount is divided by 100 for display, so 1250 becomes "12.5". The result is a
            ' Double formatted in the current culture.
            Return (BillAmount / 100).ToString
        End Get
    End Property

    Public ReadOnly Property DataValue2() As String Implements IEntityReleaseAction.DataValue2
        Get
            Return BillComment
        End Get
    End Property

    Public Sub New(ByVal ImportField As ImportField, ByVal Conditions() As ActionCondition, ByVal FundName As String, ByVal Amount As Integer, ByVal Comment As String)
        MyBase.New(ImportField, Conditions)

        ' The fund is resolved once from the global site fund list. An unknown name fails here,
        ' before any record is processed.
        _Fund = libLockdown.Globals.GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, FundName)
        If _Fund Is Nothing Then
            Throw New Exception("Could not find fund with name " & FundName)
        End If

        _Amount = Amount
        _Comment = Comment
    End Sub

    Protected Overrides Sub ExecuteData(ByVal Data As Object)
        Dim AD As ActionData
        ' This is an exact type check, so a subclass of ActionData is rejected too.
        If Data.GetType IsNot GetType(ActionData) Then
            Throw New Exception("Data for billing action must be of type ActionData")
        Else
            AD = Data
        End If

        Dim InterfaceEntity As FinancialEntity = AD.GetValue(GetType(FinancialEntity))

        InterfaceEntity.BillInternal(Nothing, _
            _Fund, _
            _Amount, _
            _Comment, _
            Transaction.BillTypeEnum.SalesFees, _
            0, _
            0, _
            DateNow, _
            DateNow, _
            "", _
            0, _
            0, _
            0, _
            True, _
            0, _
            False, _
            False, _
            Nothing, _
            0)
    End Sub

End Class
End Namespace
