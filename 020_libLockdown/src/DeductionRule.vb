Imports clDatabase
Imports libLockdown.modMisc

''' <summary>
''' A work-release deduction rule: how much of a resident's pay goes to a fund, as a fixed amount,
''' a fixed amount per interval worked, or a percentage (stored times 100) with or without a minimum.
''' </summary>
Public Class DeductionRule
	Inherits TableBase

	Public Enum WRDeductionRuleEnum
		Fixed_Amount = 1
		Fixed_Amount_On_Interval = 2
		Percentage = 3
		Percentage_With_Minimum = 4
	End Enum

	Protected _row As dsDeductionRules.DeductionRulesRow

	Public Sub New()
		MyBase.New()
		NewPrep()
		Dim ds As New dsDeductionRules
		NewData(ds)
		NewPost()
	End Sub

	Public Sub New(ByRef row As dsDeductionRules.DeductionRulesRow)
		NewPrep()
		_row = row
		_Baserow = _row
		NewPost()
	End Sub

	Public Sub New(ByRef ds As dsDeductionRules)
		NewPrep()
		NewData(ds)
		NewPost()
	End Sub

	''' <summary>
	''' A copy of SourceRule in a dataset of its own.
	''' </summary>
	Public Sub New(ByVal SourceRule As DeductionRule)
		Me.New(New dsDeductionRules, SourceRule)
	End Sub

	''' <summary>
	''' Adds to ds a copy of SourceRule's row, its DeductionRuleID included, so the copy stands in for
	''' the source (an overridden rule in DeductionRuleList.ProcessDeductionRules).
	''' </summary>
	Public Sub New(ByRef ds As dsDeductionRules, ByVal SourceRule As DeductionRule)
		NewPrep()
		_row = ds.DeductionRules.NewDeductionRulesRow
		_Baserow = _row
		_row.ItemArray = SourceRule.DataRow.ItemArray
		ds.DeductionRules.AddDeductionRulesRow(_row)
		NewPost()
	End Sub

	Public Sub NewData(ByRef ds As dsDeductionRules)
		_row = ds.DeductionRules.NewDeductionRulesRow
		_Baserow = _row

		_row.Name = ""
		_row.GUIDReference = System.Guid.NewGuid.ToString
		_row.IsActive = True
		_row.IsRequired = False
		_row("IsOverrideable") = False
		_row.IsDeleted = False
		_row.FundID = 0
		_row("DBCalculateType") = CInt(IDeductionRule.IncomeTypeEnum.Net)
		_row("DBOverageHandlingType") = CInt(IDeductionRule.OverageHandlingTypeEnum.Debt)
		_row("DBDeductionRuleType") = CInt(WRDeductionRuleEnum.Fixed_Amount)
		_row.DefaultComment = ""
		_row.RuleAmount = 0
		_row.RuleMinimum = 0
		_row.IntervalLength = 0
		_row("DBIntervalType") = CInt(IDeductionRule.IntervalTypeEnum.None)
		_row.PriorityIndex = 0
		_row.FacilityID = Globals.GlobalSettings.CurrentFacility.FacilityID
		ds.DeductionRules.AddDeductionRulesRow(_row)
	End Sub

	Public Property DeductionRuleID() As Integer
		Get
			Return _row.DeductionRuleID
		End Get
		Set(ByVal Value As Integer)
			_row.DeductionRuleID = Value
		End Set
	End Property

	''' <summary>
	''' The rule's row; setting it points the rule at another row of the table, as a grid row's.
	''' </summary>
	Public Shadows Property DataRow() As DataRow
		Get
			Return _Baserow
		End Get
		Set(ByVal Value As DataRow)
			_row = CType(Value, dsDeductionRules.DeductionRulesRow)
			_Baserow = _row
		End Set
	End Property

	Public Property Name() As String
		Get
			Return _row.Name
		End Get
		Set(ByVal Value As String)
			_row.Name = TruncateStringForDB(_row, "Name", Value, False)
		End Set
	End Property

	Public ReadOnly Property DisplayName() As String
		Get
			Return Name
		End Get
	End Property

	Public Property GUIDReference() As String
		Get
			Return _row.GUIDReference
		End Get
		Set(ByVal Value As String)
			_row.GUIDReference = TruncateStringForDB(_row, "GUIDReference", Value, False)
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

	Public Property IsRequired() As Boolean
		Get
			Return _row.IsRequired
		End Get
		Set(ByVal Value As Boolean)
			_row.IsRequired = Value
		End Set
	End Property

	Public Property IsOverridable() As Boolean
		Get
			Return CBool(_row("IsOverrideable"))
		End Get
		Set(ByVal Value As Boolean)
			_row("IsOverrideable") = Value
		End Set
	End Property

	Public Property IsDeleted() As Boolean
		Get
			Return _row.IsDeleted
		End Get
		Set(ByVal Value As Boolean)
			_row.IsDeleted = Value
		End Set
	End Property

	Public ReadOnly Property IsRuleDeleted() As Boolean
		Get
			Return _row.IsDeleted
		End Get
	End Property

	Public Property FundID() As Integer
		Get
			Return _row.FundID
		End Get
		Set(ByVal Value As Integer)
			_row.FundID = Value
		End Set
	End Property

	Public Property IncomeType() As IDeductionRule.IncomeTypeEnum
		Get
			Return CType(CInt(_row("DBCalculateType")), IDeductionRule.IncomeTypeEnum)
		End Get
		Set(ByVal Value As IDeductionRule.IncomeTypeEnum)
			_row("DBCalculateType") = CInt(Value)
		End Set
	End Property

	Public Property OverageHandlingType() As IDeductionRule.OverageHandlingTypeEnum
		Get
			Return CType(CInt(_row("DBOverageHandlingType")), IDeductionRule.OverageHandlingTypeEnum)
		End Get
		Set(ByVal Value As IDeductionRule.OverageHandlingTypeEnum)
			_row("DBOverageHandlingType") = CInt(Value)
		End Set
	End Property

	Public Property DeductionRuleType() As WRDeductionRuleEnum
		Get
			Return CType(CInt(_row("DBDeductionRuleType")), WRDeductionRuleEnum)
		End Get
		Set(ByVal Value As WRDeductionRuleEnum)
			_row("DBDeductionRuleType") = CInt(Value)
		End Set
	End Property

	Public Property DefaultComment() As String
		Get
			Return _row.DefaultComment
		End Get
		Set(ByVal Value As String)
			_row.DefaultComment = TruncateStringForDB(_row, "DefaultComment", Value, False)
		End Set
	End Property

	''' <summary>
	''' The comment a deduction is billed with: the rule's comment, or its name when that is blank.
	''' </summary>
	Public ReadOnly Property DisplayComment() As String
		Get
			If DefaultComment.Trim.Length > 0 Then Return DefaultComment
			Return Name
		End Get
	End Property

	''' <summary>
	''' Cents for the fixed types; the percentage times 100 for the percentage types.
	''' </summary>
	Public Property RuleAmount() As Integer
		Get
			Return _row.RuleAmount
		End Get
		Set(ByVal Value As Integer)
			_row.RuleAmount = Value
		End Set
	End Property

	Public Property RuleMinimum() As Integer
		Get
			Return _row.RuleMinimum
		End Get
		Set(ByVal Value As Integer)
			_row.RuleMinimum = Value
		End Set
	End Property

	Public Property IntervalLength() As Integer
		Get
			Return _row.IntervalLength
		End Get
		Set(ByVal Value As Integer)
			_row.IntervalLength = Value
		End Set
	End Property

	Public Property IntervalType() As IDeductionRule.IntervalTypeEnum
		Get
			Return CType(CInt(_row("DBIntervalType")), IDeductionRule.IntervalTypeEnum)
		End Get
		Set(ByVal Value As IDeductionRule.IntervalTypeEnum)
			_row("DBIntervalType") = CInt(Value)
		End Set
	End Property

	Public Property PriorityIndex() As Integer
		Get
			Return _row.PriorityIndex
		End Get
		Set(ByVal Value As Integer)
			_row.PriorityIndex = Value
		End Set
	End Property

	Public Property FacilityID() As Integer
		Get
			Return _row.FacilityID
		End Get
		Set(ByVal Value As Integer)
			_row.FacilityID = Value
		End Set
	End Property

	''' <summary>
	''' The rule's amount as shown to the user, e.g. "$10.00", "$5.00 per 2 Week", "12.5%",
	''' "12.5% (minimum $5.00)".
	''' </summary>
	Public ReadOnly Property DisplayAmount() As String
		Get
			Return OrigDisplayAmount(DeductionRuleType, RuleAmount, RuleMinimum, IntervalLength, IntervalType)
		End Get
	End Property

	Public Shared Function OrigDisplayAmount(ByVal RuleType As WRDeductionRuleEnum, ByVal RuleAmount As Integer, ByVal RuleMinimum As Integer, ByVal IntervalLength As Integer, ByVal IntervalType As IDeductionRule.IntervalTypeEnum) As String
		Select Case RuleType
			Case WRDeductionRuleEnum.Fixed_Amount_On_Interval
				Return MoneyFormat(RuleAmount) & " per " & IntervalLength & " " & IntervalType.ToString
			Case WRDeductionRuleEnum.Percentage
				Return (RuleAmount / 100).ToString("0.##") & "%"
			Case WRDeductionRuleEnum.Percentage_With_Minimum
				Return (RuleAmount / 100).ToString("0.##") & "% (minimum " & MoneyFormat(RuleMinimum) & ")"
			Case Else
				Return MoneyFormat(RuleAmount)
		End Select
	End Function

	''' <summary>
	''' The calculator of the rule's type, holding the rule's values.
	''' </summary>
	Public Function GetCalculateInterface() As IDeductionRule
		Select Case DeductionRuleType
			Case WRDeductionRuleEnum.Fixed_Amount_On_Interval
				Return New FixedAmountIntervalDeduction(Me)
			Case WRDeductionRuleEnum.Percentage
				Return New PercentageAmountDeduction(Me)
			Case WRDeductionRuleEnum.Percentage_With_Minimum
				Return New PercentageMinimumAmountRule(Me)
			Case Else
				Return New FixedAmountDeduction(Me)
		End Select
	End Function

	''' <summary>
	''' Marks the rule deleted and inactive; the row stays for the history of its deductions.
	''' </summary>
	Public Sub DeleteRule()
		_row.IsDeleted = True
		_row.IsActive = False
	End Sub

	Protected Overrides Sub DBSave(ByRef rows() As DataRow)
		DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.DeductionRules.DataAdapter, rows)
	End Sub

End Class
