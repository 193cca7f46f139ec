' Defines an action that applies a per diem charge from a named site fund to a FinancialEntity,
' resolving the fund once at construction and calling LANDAVELPerDiem with the stored amount and
' duration when executed. Its IEntityReleaseAction properties report the fund name, the amount and
' the duration as text.
Namespace GenericImport
    Public Class PerDiemFeeAction
        Inherits Action
        Implements IEntityReleaseAction

        Private _Fund As FinancialEntity
        Private _Amount As Integer
        Private _Duration As Integer

        Public ReadOnly Property PerDiemFundName() As String
            Get
                Return _Fund.Name
            End Get
        End Property

        Public ReadOnly Property PerDiemAmount() As Integer
            Get
                Return _Amount
            End Get
        End Property


        Public ReadOnly Property PerDiemDuration() As Integer
            Get
                Return _Duration
            End Get
        End Property

        ReadOnly Property ActionType() As String Implements IEntityReleaseAction.ActionType
            Get
                Return "PerDiemFeeAction"
            End Get
        End Property

        ReadOnly Property ActionName() As String Implements IEntityReleaseAction.ActionName
            Get
                Return PerDiemFundName
            End Get
        End Property


        ReadOnly Property DataValue1() As String Implements IEntityReleaseAction.DataValue1
            Get
                ' VB's / divides as Double, so an amount of 1250 is reported as 12.5.
                Return (PerDiemAmount() / 100).ToString
            End Get
        End Property

        ReadOnly Property DataValue2() As String Implements IEntityReleaseAction.DataValue2
            Get
                ' The Integer duration is converted to String by the implicit return conversion.
                Return PerDiemDuration()
            End Get
        End Property


        ''' <summary>
        ''' The fund is looked up by name in the global site fund list and a missing name throws, so
        ''' PerDiemFundName can rely on _Fund; Duration must be text CType can read as an Integer.
        ''' </summary>
        Public Sub New(ByVal ImportField As ImportField, ByVal Conditions() As ActionCondition, ByVal FundName As String, ByVal Amount As Integer, ByVal Duration As String)
            MyBase.New(ImportField, Conditions)
            _Fund = Globals.GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, FundName)
            If _Fund Is Nothing Then
                Throw New Exception("Could not find fund with name " & FundName)
            End If
            _Amount = Amount
            _Duration = CType(Duration, Integer)
        End Sub

        Protected Overrides Sub ExecuteData(ByVal Data As Object)

            ' Accepts a FinancialEntity directly or resolves one from ActionData; any other type
            ' throws.
            If Data.GetType IsNot GetType(FinancialEntity) Then
                If Data.GetType Is GetType(ActionData) Then
                    Data = CType(Data, ActionData).GetValue(GetType(FinancialEntity))
                Else
                    Throw New Exception("Invalid Data object for PerDeimFee action.  Requires FinancialEntity.  Provided " & Data.GetType.Name)
                End If
            End If

            Dim ent As FinancialEntity = CType(Data, FinancialEntity)

            ent.LANDAVELPerDiem(_Fund, _Amount, _Duration)
        End Sub


    End Class
End Namespace
