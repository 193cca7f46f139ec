Imports libLockdown.modMisc

Namespace GenericImport
    ''' <summary>
    ''' Used to specify logical conditions on Actions
    ''' </summary>
    ''' <remarks>For Conditions that are based on fields,
    ''' The ActionData object must be passed to the Validate method</remarks>
    Public MustInherit Class ActionCondition

        ''' <summary>
        ''' How a caller should combine this condition's result with the next condition on the same
        ''' action. This class only stores the value and exposes it through ContinuationType.
        ''' </summary>
        Public Enum ContinuationTypes
            [And]
            [Or]
        End Enum
        ''' <summary>
        ''' If True reverses the condition.  ie.  Non whitespace data becomes invalid
        ''' </summary>
        ''' <remarks></remarks>
        Protected _InvertResult As Boolean = False

        ''' <summary>
        ''' Specifies how the result of this condition gets applied to subsequent conditions for an action
        ''' </summary>
        ''' <remarks></remarks>
        Protected _ContinuationType As ContinuationTypes

        ''' <summary>
        ''' The name of the import field property that is used to source the data for conditions.  Defaults to the parsed field value
        ''' </summary>
        ''' <remarks></remarks>
        Protected _PropertyName As String

        ''' <summary>
        ''' A Type object representing the desired datatype of the data.
        ''' </summary>
        ''' <remarks></remarks>
        Protected _DataType As Type

        ''' <summary>
        ''' When True, the integer conditions also accept Long and Long() data. Nothing in this
        ''' class sets it to False.
        ''' </summary>
        Protected _ConvertLongs As Boolean = True


        Public ReadOnly Property ContinuationType() As ContinuationTypes
            Get
                Return _ContinuationType
            End Get
        End Property

        ''' <summary>
        ''' Tests whether the submitted data passes the condition
        ''' </summary>
        ''' <param name="Data"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Protected MustOverride Function ValidateData(ByVal Data As Object) As Boolean

        Public ReadOnly Property PropName() As String
            Get
                Return _PropertyName
            End Get
        End Property

        Public ReadOnly Property PropertyType() As Type
            Get
                Return _DataType
            End Get
        End Property

        Public ReadOnly Property InvertedResult() As Boolean
            Get
                Return _InvertResult
            End Get
        End Property

        ''' <summary>
        ''' All four values are fixed here and exposed only through read-only properties.
        ''' </summary>
        Public Sub New(ByVal InvertResult As Boolean, ByVal Continuation As ContinuationTypes, ByVal PropertyName As String, ByVal DataType As Type)
            _InvertResult = InvertResult
            _ContinuationType = Continuation
            _PropertyName = PropertyName
            _DataType = DataType
        End Sub

        ''' <summary>
        ''' When overloaded, Ensures that the passed data is the proper format and
        ''' optionally inverts the result of the Validation routine driven by the inherited class
        ''' </summary>
        ''' <param name="Data"></param>
        ''' <returns>Returns True if the value passes validation</returns>
        ''' <remarks></remarks>
        Public Function Validate(ByVal Data As Object) As Boolean
            ' Data must not be Nothing, since GetType is called on it. The check is on the exact
            ' type, so a subclass of ActionData does not take this branch.
            If Data.GetType Is GetType(ActionData) Then
                Dim actdata As ActionData = CType(Data, ActionData)
                ' With no property name and no data type, the value comes from the parent import
                ' field's parsed value. An empty-string property name with a data type set skips
                ' the next branch too and is passed on as the name.
                If (_PropertyName Is Nothing OrElse _PropertyName = String.Empty) And _DataType Is Nothing Then
                    If actdata.ImportField Is Nothing Then
                        Throw New Exception("No PropertyName specified and Import Field is Null.  You must specify a Property for conditions without a parent field")
                    End If
                    Data = actdata.ImportField.ParsedValue
                ElseIf _PropertyName Is Nothing Then
                    Data = actdata.GetValue(_DataType)
                Else
                    Data = actdata.GetValue(_DataType, Me._PropertyName)
                End If
            ElseIf Not Data.GetType.IsPrimitive AndAlso Data.GetType.Namespace <> "System" Then
                'we need to box the condition object so we can access it's properties

                Dim p As Reflection.PropertyInfo = Data.GetType.GetProperty(_PropertyName)
                Data = p.GetValue(Data, Nothing)
            End If

            ' Inversion applies only to a returned result. An exception thrown by ValidateData,
            ' such as one for a wrong data type, propagates either way.
            If Me._InvertResult Then
                Return Not ValidateData(Data)
            Else
                Return ValidateData(Data)
            End If
        End Function


    End Class
End Namespace
