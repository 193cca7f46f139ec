Imports libLockdown.modMisc
Imports libLockdown.GenericImport

Namespace GenericImport
    ''' <summary>
    ''' Matches data against an offset date
    ''' </summary>
    ''' <remarks>The data parameter must be of type DateTime</remarks>
    Public Class DateMatchCondition
        Inherits ActionCondition
        Implements IReleaseActionCondition
        ''' <summary>
        ''' Within accepts base minus span through base plus span. NewerThan accepts base minus span
        ''' up to the start of 2100. OlderThan accepts the start of 1900 up to base minus span.
        ''' </summary>
        Public Enum DateMatchType
            Within
            NewerThan
            OlderThan
        End Enum
        Private _BaseDate As DateTime
        Private _TimeSpan As TimeSpan

        Private _MatchType As DateMatchType

        ' for re-creation
        Private _sBaseDate As String
        ''' <summary>
        ''' The base date and span strings are kept as given so the interface properties can return
        ''' them.
        ''' </summary>
        Private _sTimeSpan As String

        Public ReadOnly Property sBaseDate() As String
            Get
                Return _sBaseDate
            End Get
        End Property

        Public ReadOnly Property sTimeSpan() As String
            Get
                Return _sTimeSpan
            End Get
        End Property


        Public ReadOnly Property MatchType() As DateMatchType
            Get
                Return _MatchType
            End Get
        End Property

        Public ReadOnly Property ConditionType() As String Implements IReleaseActionCondition.ConditionType
            Get
                Return "DateMatchCondition"
            End Get
        End Property

        Public ReadOnly Property MatchValues() As String Implements IReleaseActionCondition.MatchValues
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property MultiValueFieldIndex() As Integer Implements IReleaseActionCondition.MultiValueFieldIndex
            Get
                Return -1
            End Get
        End Property

        ''' <summary>
        ''' Implemented privately because a public property named DateMatchType would clash with the
        ''' nested enum of the same name.
        ''' </summary>
        Private ReadOnly Property IReleaseActionCondition_DateMatchType() As DateMatchType Implements IReleaseActionCondition.DateMatchType
            Get
                Return _MatchType
            End Get
        End Property

        Public ReadOnly Property DateTimespan() As String Implements IReleaseActionCondition.DateTimespan
            Get
                Return _sTimeSpan
            End Get
        End Property

        Public ReadOnly Property BaseDate() As String Implements IReleaseActionCondition.BaseDate
            Get
                Return sBaseDate
            End Get
        End Property

        Public ReadOnly Property IgnoreCase() As Boolean Implements IReleaseActionCondition.IgnoreCase
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Instaniates a new datematch condition object
        ''' </summary>
        ''' <param name="InvertResult">If True, reverses the result of the condition evaluation</param>
        ''' <param name="ContinuationType">If True, result of this condition applies to the next condition with an OR.</param>
        ''' <param name="Type">The type of match operation</param>
        ''' <param name="Span">The timeframe offset from the base date to evaluate.Four comma-separated integers specifying D.H:M:S</param>
        ''' <param name="BaseDate">The base date (today, tomorrow, etc) to offset the timespan.  Today, Now or fixed date string in US format( M/D/Y)</param>
        ''' <remarks></remarks>
        Public Sub New(ByVal InvertResult As Boolean, ByVal ContinuationType As ContinuationTypes, ByVal PropertyName As String, ByVal DataType As Type, ByVal Type As DateMatchType, ByVal Span As String, ByVal BaseDate As String)
            MyBase.New(InvertResult, ContinuationType, PropertyName, DataType)
            _MatchType = Type
            _sBaseDate = BaseDate
            _sTimeSpan = Span




            'Today(Now) <- Basedate <> Timespan-> Match or not?

            'is basedate now or today?
            'noew get the values

            Select Case BaseDate.ToUpper
                ' NOW and TODAY match in any case and are resolved once, here. A condition kept
                ' over time therefore compares against the moment it was built, not the moment it
                ' is evaluated.
                Case "NOW"
                    _BaseDate = DateNow()
                Case "TODAY"
                    _BaseDate = DateNow.Date()
                Case Else
                    ' Any other text is parsed in the documented US month/day/year form whatever the
                    ' current culture, and throws InvalidCastException if the text is not a date.
                    If Not DateTime.TryParse(BaseDate, System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.AllowWhiteSpaces Or System.Globalization.DateTimeStyles.NoCurrentDateDefault, _BaseDate) Then
                        Throw New InvalidCastException("BaseDate is not a valid date")
                    End If
            End Select


            ' now get the timespan
            Dim sVals As String() = Span.Split(","c)
            If sVals.Length <> 4 Then
                Throw New Exception("TimeSpan is not in proper format")
            End If
            Dim D As Integer = CType(sVals(0).Trim, Integer)
            Dim H As Integer = CType(sVals(1).Trim, Integer)
            Dim M As Integer = CType(sVals(2).Trim, Integer)
            Dim S As Integer = CType(sVals(3).Trim, Integer)
            _TimeSpan = New TimeSpan(D, H, M, S)

        End Sub

        ''' <summary>
        ''' Perfroms validation to ensure that date passed is within the window defined for this object
        ''' </summary>
        ''' <param name="Data"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Protected Overrides Function ValidateData(ByVal Data As Object) As Boolean
            Dim rtn As Boolean = False
            If Data.GetType Is GetType(ActionData) Then
                Data = CType(Data, ActionData).GetValue(_DataType, _PropertyName)
            End If
            ' After any unwrapping only a DateTime is accepted. Nothing here throws from GetType.
            If Data.GetType IsNot GetType(DateTime) Then
                Throw New Exception("Invalid datatype for DateMatch Condition")
            End If

            Dim dtData As DateTime = CType(Data, DateTime)

            ' Example with a base of today at midnight and a span of "7,0,0,0". Within passes
            ' anything from seven days before through seven days after. NewerThan passes from
            ' seven days before onward. OlderThan passes up to seven days before.
            Dim DateRangeStart As DateTime = _BaseDate
            Dim DateRangeEnd As DateTime = _BaseDate

            Select Case Me._MatchType
                Case DateMatchType.NewerThan
                    DateRangeStart = DateRangeStart.Subtract(_TimeSpan)
                    ' The fixed outer bounds mean data from 2100 onward never passes NewerThan,
                    ' and data before 1900 never passes OlderThan.
                    DateRangeEnd = New DateTime(2100, 1, 1)
                Case DateMatchType.OlderThan
                    DateRangeStart = New DateTime(1900, 1, 1)
                    DateRangeEnd = DateRangeEnd.Subtract(_TimeSpan)
                Case DateMatchType.Within
                    DateRangeStart = DateRangeStart.Subtract(_TimeSpan)
                    DateRangeEnd = DateRangeEnd.Add(_TimeSpan)
            End Select

            ' Both ends are inclusive, so data exactly at base minus span passes both NewerThan
            ' and OlderThan.
            If dtData >= DateRangeStart AndAlso dtData <= DateRangeEnd Then
                rtn = True
            End If

            Return rtn
        End Function

    End Class
End Namespace
