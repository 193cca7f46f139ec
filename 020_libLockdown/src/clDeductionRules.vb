' Four deduction calculators share one contract: each copies its settings from a DeductionRule
' when it is built, and its CalculateDeduction works out one rule's deduction against the pay
' amounts. The caller passes TotalDeductions by reference and each call adds its result to it, so
' rules evaluated in sequence see what earlier rules already took, and the order of calls changes
' the results. Each method first picks an income base, then computes a raw amount with its own
' formula (fixed, fixed per interval, percentage, or percentage with a floor), then applies the
' overage mode against NetAmount less TotalDeductions.
Imports libLockdown.DeductionRule
''' <summary>
''' Deducts RuleAmount on each call, subject only to the overage mode.
''' </summary>
Public Class FixedAmountDeduction
    Implements IDeductionRule

    Private _IncomeType As IDeductionRule.IncomeTypeEnum
    Private _OverageHandlingType As IDeductionRule.OverageHandlingTypeEnum
    Private _RuleAmount As Integer
    Private _RuleMinimum As Integer
    Private _IntervalLength As Integer
    Private _IntervalType As IDeductionRule.IntervalTypeEnum

    ''' <summary>
    ''' Values are copied once from the source rule; all six are value types, so later changes to
    ''' SourceRule do not reach this object.
    ''' </summary>
    Public Sub New(SourceRule As DeductionRule)
        _IncomeType = SourceRule.IncomeType
        _OverageHandlingType = SourceRule.OverageHandlingType
        _RuleAmount = SourceRule.RuleAmount
        _RuleMinimum = SourceRule.RuleMinimum
        _IntervalLength = SourceRule.IntervalLength
        _IntervalType = SourceRule.IntervalType
    End Sub
    Public Property IncomeType() As IDeductionRule.IncomeTypeEnum Implements IDeductionRule.IncomeType
        Get
            Return _IncomeType
        End Get
        Set(ByVal Value As IDeductionRule.IncomeTypeEnum)
            _IncomeType = Value
        End Set
    End Property
    Public Property OverageHandlingType() As IDeductionRule.OverageHandlingTypeEnum Implements IDeductionRule.OverageHandlingType
        Get
            Return _OverageHandlingType
        End Get
        Set(ByVal Value As IDeductionRule.OverageHandlingTypeEnum)
            _OverageHandlingType = Value
        End Set
    End Property
    Public Property RuleAmount() As Integer Implements IDeductionRule.RuleAmount
        Get
            Return _RuleAmount
        End Get
        Set(ByVal Value As Integer)
            _RuleAmount = Value
        End Set
    End Property
    Public Property RuleMinimum() As Integer Implements IDeductionRule.RuleMinimum
        Get
            Return _RuleMinimum
        End Get
        Set(ByVal Value As Integer)
            _RuleMinimum = Value
        End Set
    End Property
    Public Property IntervalLength() As Integer Implements IDeductionRule.IntervalLength
        Get
            Return _IntervalLength
        End Get
        Set(ByVal Value As Integer)
            _IntervalLength = Value
        End Set
    End Property
    Public Property IntervalType() As IDeductionRule.IntervalTypeEnum Implements IDeductionRule.IntervalType
        Get
            Return _IntervalType
        End Get
        Set(ByVal Value As IDeductionRule.IntervalTypeEnum)
            _IntervalType = Value
        End Set
    End Property
    ''' <summary>
    ''' The short form passes an empty interval table, which this class does not read.
    ''' </summary>
    Public Function CalculateDeduction(GrossAmount As Integer, NetAmount As Integer, ByRef TotalDeductions As Integer) As Integer Implements IDeductionRule.CalculateDeduction
        Return CalculateDeduction(GrossAmount, NetAmount, TotalDeductions, New Hashtable)
    End Function
    Public Function CalculateDeduction(GrossAmount As Integer, NetAmount As Integer, ByRef TotalDeductions As Integer, IntervalHash As Hashtable) As Integer Implements IDeductionRule.CalculateDeduction
        Dim AdjustedIncomeAmount As Integer = 0
        ' An Unspecified income type throws NotImplementedException before anything is deducted,
        ' so each rule must be set to Net or Gross.
        Select Case _IncomeType
            Case IDeductionRule.IncomeTypeEnum.Net
                AdjustedIncomeAmount = NetAmount - TotalDeductions
            Case IDeductionRule.IncomeTypeEnum.Gross
                ' A zero gross amount falls back to the net amount as the base.
                If GrossAmount = 0 Then
                    AdjustedIncomeAmount = NetAmount
                Else
                    AdjustedIncomeAmount = GrossAmount
                End If
            Case IDeductionRule.IncomeTypeEnum.Unspecified
                Throw New System.NotImplementedException
        End Select
        ' This is what is still left to take: net pay less everything earlier rules deducted. The
        ' overage checks below use this value, not the income base.
        Dim RuleAdjustedNetAmount As Integer = NetAmount - TotalDeductions
        Dim DeductionAmount As Integer
        ' Example with RuleAmount 500, NetAmount 1200 and TotalDeductions 900, leaving 300: Debt
        ' deducts 500 and the total becomes 1400; No_Debt deducts 300, bringing the total to
        ' exactly 1200; Ignore deducts 0 and the total stays 900.
        Select Case _OverageHandlingType
            Case IDeductionRule.OverageHandlingTypeEnum.Debt
                DeductionAmount = _RuleAmount
            ' No_Debt takes whatever is left when the full amount does not fit.
            Case IDeductionRule.OverageHandlingTypeEnum.No_Debt
                ' If earlier Debt deductions already pushed the total past NetAmount, the
                ' remainder is negative and this branch returns that negative value, so the total
                ' drops back to NetAmount.
                If RuleAdjustedNetAmount - _RuleAmount < 0 Then
                    DeductionAmount = RuleAdjustedNetAmount
                Else
                    DeductionAmount = _RuleAmount
                End If
            ' Ignore skips the rule for this call when the full amount does not fit; a partial
            ' amount is never taken.
            Case IDeductionRule.OverageHandlingTypeEnum.Ignore
                If RuleAdjustedNetAmount - RuleAmount < 0 Then
                    DeductionAmount = 0
                Else
                    DeductionAmount = _RuleAmount
                End If
            ' Any other overage value throws rather than deducting.
            Case Else
                Throw New System.NotImplementedException
        End Select
        ' Updating the caller's running total here is what lets the next rule in the sequence see
        ' this deduction.
        TotalDeductions += DeductionAmount
        Return DeductionAmount
    End Function
End Class

''' <summary>
''' Deducts RuleAmount once per whole interval length counted in the supplied interval table, with
''' RuleMinimum as a floor once an interval count applies.
''' </summary>
Public Class FixedAmountIntervalDeduction
    Implements IDeductionRule

    Private _IncomeType As IDeductionRule.IncomeTypeEnum
    Private _OverageHandlingType As IDeductionRule.OverageHandlingTypeEnum
    Private _RuleAmount As Integer
    Private _RuleMinimum As Integer
    Private _IntervalLength As Integer
    Private _IntervalType As IDeductionRule.IntervalTypeEnum

    Public Sub New(SourceRule As DeductionRule)
        _IncomeType = SourceRule.IncomeType
        _OverageHandlingType = SourceRule.OverageHandlingType
        _RuleAmount = SourceRule.RuleAmount
        _RuleMinimum = SourceRule.RuleMinimum
        _IntervalLength = SourceRule.IntervalLength
        _IntervalType = SourceRule.IntervalType
    End Sub
    Public Property IncomeType() As IDeductionRule.IncomeTypeEnum Implements IDeductionRule.IncomeType
        Get
            Return _IncomeType
        End Get
        Set(ByVal Value As IDeductionRule.IncomeTypeEnum)
            _IncomeType = Value
        End Set
    End Property
    Public Property OverageHandlingType() As IDeductionRule.OverageHandlingTypeEnum Implements IDeductionRule.OverageHandlingType
        Get
            Return _OverageHandlingType
        End Get
        Set(ByVal Value As IDeductionRule.OverageHandlingTypeEnum)
            _OverageHandlingType = Value
        End Set
    End Property
    Public Property RuleAmount() As Integer Implements IDeductionRule.RuleAmount
        Get
            Return _RuleAmount
        End Get
        Set(ByVal Value As Integer)
            _RuleAmount = Value
        End Set
    End Property
    Public Property RuleMinimum() As Integer Implements IDeductionRule.RuleMinimum
        Get
            Return _RuleMinimum
        End Get
        Set(ByVal Value As Integer)
            _RuleMinimum = Value
        End Set
    End Property
    Public Property IntervalLength() As Integer Implements IDeductionRule.IntervalLength
        Get
            Return _IntervalLength
        End Get
        Set(ByVal Value As Integer)
            _IntervalLength = Value
        End Set
    End Property
    Public Property IntervalType() As IDeductionRule.IntervalTypeEnum Implements IDeductionRule.IntervalType
        Get
            Return _IntervalType
        End Get
        Set(ByVal Value As IDeductionRule.IntervalTypeEnum)
            _IntervalType = Value
        End Set
    End Property
    ''' <summary>
    ''' Called without an interval table, the lookup finds no entry, so the interval amount is 0.
    ''' </summary>
    Public Function CalculateDeduction(GrossAmount As Integer, NetAmount As Integer, ByRef TotalDeductions As Integer) As Integer Implements IDeductionRule.CalculateDeduction
        Return CalculateDeduction(GrossAmount, NetAmount, TotalDeductions, New Hashtable)
    End Function
    ''' <summary>
    ''' IntervalHash maps an IntervalTypeEnum to a count for that interval type; this rule reads
    ''' only the entry for its own IntervalType.
    ''' </summary>
    Public Function CalculateDeduction(GrossAmount As Integer, NetAmount As Integer, ByRef TotalDeductions As Integer, IntervalHash As Hashtable) As Integer Implements IDeductionRule.CalculateDeduction
        Dim AdjustedIncomeAmount As Integer = 0
        Select Case _IncomeType
            Case IDeductionRule.IncomeTypeEnum.Net
                AdjustedIncomeAmount = NetAmount - TotalDeductions
            Case IDeductionRule.IncomeTypeEnum.Gross
                If GrossAmount = 0 Then
                    AdjustedIncomeAmount = NetAmount
                Else
                    AdjustedIncomeAmount = GrossAmount
                End If
            Case IDeductionRule.IncomeTypeEnum.Unspecified
                Throw New System.NotImplementedException
        End Select
        Dim RuleAdjustedNetAmount As Integer = NetAmount - TotalDeductions

        'Calculate Interval Amount
        Dim IntervalDeductionAmount As Integer = 0

        ' No entry for this rule's interval type, or a type of None, gives 0; the Nothing test
        ' comes first, so a missing entry is never compared as a number.
        If IntervalHash(_IntervalType) Is Nothing OrElse IntervalType = IDeductionRule.IntervalTypeEnum.None Then
            IntervalDeductionAmount = 0
        ElseIf _IntervalLength <= 0 OrElse IntervalHash(_IntervalType) <= 0 Then
            IntervalDeductionAmount = 0
        Else
            ' Only whole intervals count. Example: count 10 and length 3 give Floor(3.33) = 3, and
            ' RuleAmount 200 then gives 600; with a count of 2 the multiplier is 0.
            Dim IntervalMultiplier As Integer = Math.Floor(IntervalHash(_IntervalType) / _IntervalLength)
            IntervalDeductionAmount = _RuleAmount * IntervalMultiplier
            ' The floor applies even when the multiplier is 0, so count 2, length 3 and
            ' RuleMinimum 150 yield 150; the result is still subject to the overage mode.
            If IntervalDeductionAmount < _RuleMinimum Then IntervalDeductionAmount = _RuleMinimum
        End If

        Dim DeductionAmount As Integer
        ' Same overage handling as the fixed rule, applied to the interval amount.
        Select Case _OverageHandlingType
            Case IDeductionRule.OverageHandlingTypeEnum.Debt
                DeductionAmount = IntervalDeductionAmount
            Case IDeductionRule.OverageHandlingTypeEnum.No_Debt
                If RuleAdjustedNetAmount - IntervalDeductionAmount < 0 Then
                    DeductionAmount = RuleAdjustedNetAmount
                Else
                    DeductionAmount = IntervalDeductionAmount
                End If
            Case IDeductionRule.OverageHandlingTypeEnum.Ignore
                If RuleAdjustedNetAmount - IntervalDeductionAmount < 0 Then
                    DeductionAmount = 0
                Else
                    DeductionAmount = IntervalDeductionAmount
                End If
            Case Else
                Throw New System.NotImplementedException
        End Select
        TotalDeductions += DeductionAmount
        Return DeductionAmount
    End Function
End Class

''' <summary>
''' Deducts a percentage of the income base, with RuleAmount expressed in hundredths of a percent.
''' </summary>
Public Class PercentageAmountDeduction
    Implements IDeductionRule

    Private _IncomeType As IDeductionRule.IncomeTypeEnum
    Private _OverageHandlingType As IDeductionRule.OverageHandlingTypeEnum
    Private _RuleAmount As Integer
    Private _RuleMinimum As Integer
    Private _IntervalLength As Integer
    Private _IntervalType As IDeductionRule.IntervalTypeEnum

    Public Sub New(SourceRule As DeductionRule)
        _IncomeType = SourceRule.IncomeType
        _OverageHandlingType = SourceRule.OverageHandlingType
        _RuleAmount = SourceRule.RuleAmount
        _RuleMinimum = SourceRule.RuleMinimum
        _IntervalLength = SourceRule.IntervalLength
        _IntervalType = SourceRule.IntervalType
    End Sub
    Public Property IncomeType() As IDeductionRule.IncomeTypeEnum Implements IDeductionRule.IncomeType
        Get
            Return _IncomeType
        End Get
        Set(ByVal Value As IDeductionRule.IncomeTypeEnum)
            _IncomeType = Value
        End Set
    End Property
    Public Property OverageHandlingType() As IDeductionRule.OverageHandlingTypeEnum Implements IDeductionRule.OverageHandlingType
        Get
            Return _OverageHandlingType
        End Get
        Set(ByVal Value As IDeductionRule.OverageHandlingTypeEnum)
            _OverageHandlingType = Value
        End Set
    End Property
    Public Property RuleAmount() As Integer Implements IDeductionRule.RuleAmount
        Get
            Return _RuleAmount
        End Get
        Set(ByVal Value As Integer)
            _RuleAmount = Value
        End Set
    End Property
    Public Property RuleMinimum() As Integer Implements IDeductionRule.RuleMinimum
        Get
            Return _RuleMinimum
        End Get
        Set(ByVal Value As Integer)
            _RuleMinimum = Value
        End Set
    End Property
    Public Property IntervalLength() As Integer Implements IDeductionRule.IntervalLength
        Get
            Return _IntervalLength
        End Get
        Set(ByVal Value As Integer)
            _IntervalLength = Value
        End Set
    End Property
    Public Property IntervalType() As IDeductionRule.IntervalTypeEnum Implements IDeductionRule.IntervalType
        Get
            Return _IntervalType
        End Get
        Set(ByVal Value As IDeductionRule.IntervalTypeEnum)
            _IntervalType = Value
        End Set
    End Property
    ''' <summary>
    ''' The short form passes an empty interval table, which this class does not read.
    ''' </summary>
    Public Function CalculateDeduction(GrossAmount As Integer, NetAmount As Integer, ByRef TotalDeductions As Integer) As Integer Implements IDeductionRule.CalculateDeduction
        Return CalculateDeduction(GrossAmount, NetAmount, TotalDeductions, New Hashtable)
    End Function
    Public Function CalculateDeduction(GrossAmount As Integer, NetAmount As Integer, ByRef TotalDeductions As Integer, IntervalHash As Hashtable) As Integer Implements IDeductionRule.CalculateDeduction
        Dim AdjustedIncomeAmount As Integer = 0
        Select Case _IncomeType
            ' With the Net base, the percentage is taken from what remains after earlier rules, so
            ' rule order changes the result.
            Case IDeductionRule.IncomeTypeEnum.Net
                AdjustedIncomeAmount = NetAmount - TotalDeductions
            Case IDeductionRule.IncomeTypeEnum.Gross
                If GrossAmount = 0 Then
                    AdjustedIncomeAmount = NetAmount
                Else
                    AdjustedIncomeAmount = GrossAmount
                End If
            Case IDeductionRule.IncomeTypeEnum.Unspecified
                Throw New System.NotImplementedException
        End Select
        Dim RuleAdjustedNetAmount As Integer = NetAmount - TotalDeductions

        ' Dividing by 100 twice treats RuleAmount as hundredths of a percent. Example: RuleAmount
        ' 1250 (12.5%) on a base of 20000 gives 12.5 * 20000 / 100 = 2500.
        Dim PercentageAmount As Double = (_RuleAmount / 100) * AdjustedIncomeAmount / 100
        ' The Double result is turned into a whole amount by ArithmeticRoundingToInt before the
        ' overage checks, so those checks compare whole numbers.
        Dim RoundedPercentageAMount As Integer = ArithmeticRoundingToInt(PercentageAmount)
        Dim DeductionAmount As Integer
        Select Case _OverageHandlingType
            Case IDeductionRule.OverageHandlingTypeEnum.Debt
                DeductionAmount = RoundedPercentageAMount
            Case IDeductionRule.OverageHandlingTypeEnum.No_Debt
                If RuleAdjustedNetAmount - RoundedPercentageAMount < 0 Then
                    DeductionAmount = RuleAdjustedNetAmount
                Else
                    DeductionAmount = RoundedPercentageAMount
                End If
            Case IDeductionRule.OverageHandlingTypeEnum.Ignore
                If RuleAdjustedNetAmount - RoundedPercentageAMount < 0 Then
                    DeductionAmount = 0
                Else
                    DeductionAmount = RoundedPercentageAMount
                End If
            Case Else
                Throw New System.NotImplementedException
        End Select
        TotalDeductions += DeductionAmount
        Return DeductionAmount
    End Function
End Class
''' <summary>
''' Same percentage calculation as PercentageAmountDeduction, except the amount is raised to
''' RuleMinimum when the percentage falls below it.
''' </summary>
Public Class PercentageMinimumAmountRule
    Implements IDeductionRule

    Private _IncomeType As IDeductionRule.IncomeTypeEnum
    Private _OverageHandlingType As IDeductionRule.OverageHandlingTypeEnum
    Private _RuleAmount As Integer
    Private _RuleMinimum As Integer
    Private _IntervalLength As Integer
    Private _IntervalType As IDeductionRule.IntervalTypeEnum

    Public Sub New(SourceRule As DeductionRule)
        _IncomeType = SourceRule.IncomeType
        _OverageHandlingType = SourceRule.OverageHandlingType
        _RuleAmount = SourceRule.RuleAmount
        _RuleMinimum = SourceRule.RuleMinimum
        _IntervalLength = SourceRule.IntervalLength
        _IntervalType = SourceRule.IntervalType
    End Sub
    Public Property IncomeType() As IDeductionRule.IncomeTypeEnum Implements IDeductionRule.IncomeType
        Get
            Return _IncomeType
        End Get
        Set(ByVal Value As IDeductionRule.IncomeTypeEnum)
            _IncomeType = Value
        End Set
    End Property
    Public Property OverageHandlingType() As IDeductionRule.OverageHandlingTypeEnum Implements IDeductionRule.OverageHandlingType
        Get
            Return _OverageHandlingType
        End Get
        Set(ByVal Value As IDeductionRule.OverageHandlingTypeEnum)
            _OverageHandlingType = Value
        End Set
    End Property
    Public Property RuleAmount() As Integer Implements IDeductionRule.RuleAmount
        Get
            Return _RuleAmount
        End Get
        Set(ByVal Value As Integer)
            _RuleAmount = Value
        End Set
    End Property
    Public Property RuleMinimum() As Integer Implements IDeductionRule.RuleMinimum
        Get
            Return _RuleMinimum
        End Get
        Set(ByVal Value As Integer)
            _RuleMinimum = Value
        End Set
    End Property
    Public Property IntervalLength() As Integer Implements IDeductionRule.IntervalLength
        Get
            Return _IntervalLength
        End Get
        Set(ByVal Value As Integer)
            _IntervalLength = Value
        End Set
    End Property
    Public Property IntervalType() As IDeductionRule.IntervalTypeEnum Implements IDeductionRule.IntervalType
        Get
            Return _IntervalType
        End Get
        Set(ByVal Value As IDeductionRule.IntervalTypeEnum)
            _IntervalType = Value
        End Set
    End Property
    Public Function CalculateDeduction(GrossAmount As Integer, NetAmount As Integer, ByRef TotalDeductions As Integer) As Integer Implements IDeductionRule.CalculateDeduction
        Return CalculateDeduction(GrossAmount, NetAmount, TotalDeductions, New Hashtable)
    End Function
    Public Function CalculateDeduction(GrossAmount As Integer, NetAmount As Integer, ByRef TotalDeductions As Integer, IntervalHash As Hashtable) As Integer Implements IDeductionRule.CalculateDeduction
        Dim AdjustedIncomeAmount As Integer = 0
        Select Case _IncomeType
            Case IDeductionRule.IncomeTypeEnum.Net
                AdjustedIncomeAmount = NetAmount - TotalDeductions
            ' The Gross base falls back to NetAmount when GrossAmount is 0, as in the other rules.
            Case IDeductionRule.IncomeTypeEnum.Gross
                If GrossAmount = 0 Then
                    AdjustedIncomeAmount = NetAmount
                Else
                    AdjustedIncomeAmount = GrossAmount
                End If
            Case IDeductionRule.IncomeTypeEnum.Unspecified
                Throw New System.NotImplementedException
        End Select
        Dim RuleAdjustedNetAmount As Integer = NetAmount - TotalDeductions

        Dim PercentageAmount As Double = (_RuleAmount / 100) * AdjustedIncomeAmount / 100
        Dim RoundedPercentageAMount As Integer = ArithmeticRoundingToInt(PercentageAmount)
        ' The floor is applied before the overage mode, so it can still be capped or skipped.
        ' Example: RuleAmount 500 (5%) of 4000 gives 200 and RuleMinimum 300 raises it to 300;
        ' with 250 left, No_Debt deducts 250 and Ignore deducts 0.
        If RoundedPercentageAMount < RuleMinimum Then RoundedPercentageAMount = RuleMinimum
        Dim DeductionAmount As Integer
        Select Case _OverageHandlingType
            Case IDeductionRule.OverageHandlingTypeEnum.Debt
                DeductionAmount = RoundedPercentageAMount
            Case IDeductionRule.OverageHandlingTypeEnum.No_Debt
                If RuleAdjustedNetAmount - RoundedPercentageAMount < 0 Then
                    DeductionAmount = RuleAdjustedNetAmount
                Else
                    DeductionAmount = RoundedPercentageAMount
                End If
            Case IDeductionRule.OverageHandlingTypeEnum.Ignore
                If RuleAdjustedNetAmount - RoundedPercentageAMount < 0 Then
                    DeductionAmount = 0
                Else
                    DeductionAmount = RoundedPercentageAMount
                End If
            Case Else
                Throw New System.NotImplementedException
        End Select
        TotalDeductions += DeductionAmount
        Return DeductionAmount
    End Function
End Class
