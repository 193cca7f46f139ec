Option Explicit On

Imports libLockdown.TableBase
Imports clDatabase
Imports System.Text.RegularExpressions

''' <summary>
''' Wraps one row of dsRestrictionRules. Numeric limits below zero mean "not checked" and are
''' shown as "*". A string field of "*" means any value, and an ID or option of 0 means not
''' applicable.
''' </summary>
Public Class RestrictionRule

    Inherits libLockdown.TableBase

    ''' <summary>
    ''' The same row is also held by the base class as _Baserow, so both references must always
    ''' point at one row.
    ''' </summary>
    Protected _row As clDatabase.dsRestrictionRules.RestrictionRulesRow

#Region "Methods"

#Region "Common"
    ''' <summary>
    ''' Creates a private dataset holding one row with all defaults.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.NewPrep()
        Dim ds As New clDatabase.dsRestrictionRules
        Me.NewData(ds)
        Me.NewPost()

    End Sub

    ''' <summary>
    ''' Wraps an existing row as it is. No defaults are applied, and no row is added.
    ''' </summary>
    Public Sub New(ByRef row As clDatabase.dsRestrictionRules.RestrictionRulesRow)
        MyBase.New()
        Me.NewPrep()
        _row = row
        MyBase._Baserow = _row
        Me.NewPost()
    End Sub

    ''' <summary>
    ''' Adds a new default row to the given dataset.
    ''' </summary>
    Public Sub New(ByRef ds As clDatabase.dsRestrictionRules)
        MyBase.New()
        Me.NewPrep()
        Me.NewData(ds)
        Me.NewPost()
    End Sub

    ''' <summary>
    ''' Every field is given a value before the row is added to the table. A rule left with
    ''' these defaults matches every resident.
    ''' </summary>
    Public Sub NewData(ByRef ds As clDatabase.dsRestrictionRules)
        _row = ds.RestrictionRules.NewRestrictionRulesRow
        MyBase._Baserow = _row

        ' 0 makes Validate reject the save until a real RestrictionID is assigned.
        _row.RestrictionID = 0
        _row.IsInclusive = True
        _row.Location1 = "*"
        _row.Location2 = "*"
        _row.Location3 = "*"
        _row.Location4 = "*"
        _row.Gender = "*"
        _row.AgeMin = -1
        _row.AgeMax = -1
        _row.BalanceMin = -1
        _row.BalanceMax = -1
        _row.BalancePeriodDays = -1
        _row.BalancePeriodDaysMax = -1
        _row.PrivilegeLevelMax = -1
        _row.PrivilegeLevelMin = -1
        _row.Weekday = -1
        _row.IndigentStatus = 0
        _row.PropertyGroupID = 0
        _row.DebtMin = -1
        _row.DebtMax = -1
        _row.BillingFundID = 0
        _row.BillingPeriod = -1
        _row.MaxBillAmount = -1
        _row.MinBillAmount = -1
        _row.MaxBillCollectAmount = -1
        _row.MinBillCollectAmount = -1
        _row.ResidentIsActive = 0
        _row.NotOrdered = "*"
        _row.NODays = -1
        _row.IndigentEmail = False
        _row.IEDays = -1

        ds.RestrictionRules.AddRestrictionRulesRow(_row)
    End Sub

#End Region

#End Region

#Region "Data Elements"

    Private _AccountChanges As clDatabase.AccountChanges

    Private _Restriction As Restriction

    Public Property Restriction() As Restriction
        Get
            Return _Restriction
        End Get
        Set(ByVal value As Restriction)
            ' Assign RestrictionID before this property, or the check throws. A value of
            ' Nothing throws when its ID is read.
            If Not value.RestrictionID = RestrictionID Then
                Throw New System.Exception("Preloaded Restriction does not match the one assigned to this rule")
            End If
            _Restriction = value
        End Set
    End Property


    ''' <summary>
    ''' RestrictionRuleID database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>This value is automatically populated by the database and should not be modified by anything.</remarks>
    Public ReadOnly Property RestrictionRuleID() As Long
        Get
            Return _row.RestrictionRuleID
        End Get
    End Property

    ''' <summary>
    ''' RestrictionID database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Indicates which restriction this rule belongs to</remarks>
    Public Property RestrictionID() As Integer
        Get
            Return _row.RestrictionID
        End Get
        Set(ByVal Value As Integer)
            _row.RestrictionID = Value
        End Set
    End Property

    ''' <summary>
    ''' IsInclusive database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Determines if this rule applies to all not meeting the rule or all meeting the rule</remarks>
    Public Property IsInclusive() As Boolean
        Get
            Return _row.IsInclusive
        End Get
        Set(ByVal Value As Boolean)
            _row.IsInclusive = Value
        End Set
    End Property

    ''' <summary>
    ''' Location1 database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Value may be empty string, "*" or any other value that may be handled by a SQL "like" clause</remarks>
    Public Property Location1() As String
        Get
            ' The getter trims the stored value. IsMatch reads the row directly and trims it
            ' there on its own.
            Return _row.Location1.Trim
        End Get
        Set(ByVal Value As String)
            _row.Location1 = TruncateStringForDB(_row, "Location1", Value)
        End Set
    End Property

    ''' <summary>
    ''' Location2 database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Value may be empty string, "*" or any other value that may be handled by a SQL "like" clause</remarks>
    Public Property Location2() As String
        Get
            Return _row.Location2.Trim
        End Get
        Set(ByVal Value As String)
            _row.Location2 = TruncateStringForDB(_row, "Location2", Value)
        End Set
    End Property

    ''' <summary>
    ''' Location3 database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Value may be empty string, "*" or any other value that may be handled by a SQL "like" clause</remarks>
    Public Property Location3() As String
        Get
            Return _row.Location3.Trim
        End Get
        Set(ByVal Value As String)
            _row.Location3 = TruncateStringForDB(_row, "Location3", Value)
        End Set
    End Property

    ''' <summary>
    ''' Location4 database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Value may be empty string, "*" or any other value that may be handled by a SQL "like" clause</remarks>
    Public Property Location4() As String
        Get
            Return _row.Location4.Trim
        End Get
        Set(ByVal Value As String)
            _row.Location4 = TruncateStringForDB(_row, "Location4", Value)
        End Set
    End Property

    ''' <summary>
    ''' Gender database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Returned as "*" if no gender is specified by the rule, otherwise return "F" or "M"</remarks>
    Public Property Gender() As String
        Get
            Return _row.Gender
        End Get
        Set(ByVal Value As String)
            ' Only "F", "M" or "*" is ever stored. Any other input, including an empty string,
            ' becomes "*", so the rule applies to every gender.
            If Value.Trim.ToUpper = "F" Then
                _row.Gender = TruncateStringForDB(_row, "Gender", "F", False)
            Else
                If Value.Trim.ToUpper = "M" Then
                    _row.Gender = TruncateStringForDB(_row, "Gender", "M", False)
                Else
                    _row.Gender = TruncateStringForDB(_row, "Gender", "*", False)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' AgeMin database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Returned as "*" if no minimum age is specified by the rule, otherwise returns the integer minimum age</remarks>
    Public Property AgeMin() As String
        Get
            If (_row.AgeMin < 0) Then
                Return "*"
            Else
                Return _row.AgeMin
            End If
        End Get
        Set(ByVal Value As String)
            ' IsNumeric accepts decimals, and CInt rounds half to even, so "12.5" stores 12
            ' and "13.5" stores 14. Negative or non-numeric input stores -1, and values beyond
            ' the Integer range throw.
            If IsNumeric(Value) Then
                Dim p As Integer
                p = CInt(Value)
                If p < 0 Then
                    _row.AgeMin = -1
                Else
                    _row.AgeMin = CInt(Value)
                End If
            Else
                _row.AgeMin = -1
            End If
        End Set
    End Property

    ''' <summary>
    ''' AgeMax database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Returned as "*" if no maximum age is specified by the rule, otherwise returns the integer maximum age</remarks>
    Public Property AgeMax() As String
        Get
            If (_row.AgeMax < 0) Then
                Return "*"
            Else
                Return _row.AgeMax
            End If
        End Get
        Set(ByVal Value As String)
            If IsNumeric(Value) Then
                Dim p As Integer
                p = CInt(Value)
                If p < 0 Then
                    _row.AgeMax = -1
                Else
                    _row.AgeMax = CInt(Value)
                End If
            Else
                _row.AgeMax = -1
            End If
        End Set
    End Property

    ''' <summary>
    ''' BalanceMin database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Returned as "*" if no minimum current balance is specified by the rule, otherwise returns the
    ''' integer minimum balance (in cents)</remarks>
    Public Property BalanceMin() As String
        Get
            If (_row.BalanceMin < 0) Then
                Return "*"
            Else
                ' The value is stored in cents and formatted back as money. Negative values
                ' show as "*".
                Return MoneyFormatShort(CLng(_row.BalanceMin))
            End If
        End Get
        Set(ByVal Value As String)
            If IsNumeric(Value) Then
                Dim p As Integer
                p = CInt(Value)
                If p < 0 Then
                    _row.BalanceMin = -1
                Else
                    ' "12.34" stores 1234. Rounding is half to even, so "0.125" stores 12, and
                    ' amounts above the Integer range in cents throw.
                    _row.BalanceMin = CInt(CDbl(Value) * 100)
                End If
            Else
                _row.BalanceMin = -1
            End If
        End Set
    End Property

    ''' <summary>
    ''' BalanceMax database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Returned as "*" if no maximum current balance is specified by the rule, otherwise returns the
    ''' integer maximum balance (in cents)</remarks>
    Public Property BalanceMax() As String
        Get
            If (_row.BalanceMax < 0) Then
                Return "*"
            Else
                Return MoneyFormatShort(CLng(_row.BalanceMax))
            End If
        End Get
        Set(ByVal Value As String)
            If IsNumeric(Value) Then
                Dim p As Integer
                p = CInt(Value)
                If p < 0 Then
                    _row.BalanceMax = -1
                Else
                    _row.BalanceMax = CInt(CDbl(Value) * 100)
                End If
            Else
                _row.BalanceMax = -1
            End If
        End Set
    End Property

    ''' <summary>
    ''' BalancePeriodDays database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Returns "*" if no days are specified, otherwise returns an integer specifying how many days ago from today
    ''' the balance is to be checked</remarks>
    Public Property BalancePeriodDays() As String
        Get
            ' Unlike the other limits, zero also counts as unset here. The setter stores 0 as
            ' -1.
            If _row.BalancePeriodDays <= 0 Then
                Return "*"
            Else
                Return _row.BalancePeriodDays
            End If
        End Get
        Set(ByVal Value As String)
            If IsNumeric(Value) Then
                Dim p As Integer
                p = CInt(Value)
                If p > 0 Then
                    _row.BalancePeriodDays = CInt(Value)
                Else
                    _row.BalancePeriodDays = -1
                End If
            Else
                _row.BalancePeriodDays = -1
            End If
        End Set
    End Property

    ''' <summary>
    ''' BalancePeriodDaysMax database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Returns "*" if no end point for comparison start is specified, otherwise returns an integer specifying how many days ago from today
    ''' to end the comparison period for the balance</remarks>
    Public Property BalancePeriodDaysMax() As String
        Get
            ' Shown as "*" whenever BalancePeriodDays is unset, even if a value is stored.
            If _row.BalancePeriodDaysMax <= 0 Then
                Return "*"
            Else
                If _row.BalancePeriodDays <= 0 Then
                    Return "*"
                Else
                    Return _row.BalancePeriodDaysMax
                End If
            End If
        End Get
        Set(ByVal Value As String)
            If IsNumeric(Value) Then
                Dim p As Integer
                p = CInt(Value)
                If p > 0 Then
                    ' BalancePeriodDays must be set before this property. Otherwise the value
                    ' is stored as -1, so the order in which a caller assigns the two fields
                    ' matters.
                    If _row.BalancePeriodDays > 0 Then
                        _row.BalancePeriodDaysMax = CInt(Value)
                    Else
                        _row.BalancePeriodDaysMax = -1
                    End If
                Else
                    _row.BalancePeriodDaysMax = -1
                End If
            Else
                _row.BalancePeriodDaysMax = -1
            End If
        End Set
    End Property

    ''' <summary>
    ''' Weekday database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Returns -1 if no day of the week is specified by the rule. Returns an integer from 0 to 6 that indicates 
    ''' which day of the week this rule applies to</remarks>
    Public Property Weekday() As Integer
        Get
            ' Stored as given, with no range check.
            Return _row.Weekday
        End Get
        Set(ByVal Value As Integer)
            _row.Weekday = Value
        End Set
    End Property

    ''' <summary>
    ''' PrivilegeLevelMin database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Returned as "*" if no minimum privilege level is specified by the rule, else returns an integer
    ''' indicating the lowest privilege level to be considered</remarks>
    Public Property PrivilegeLevelMin() As String
        Get
            If _row.PrivilegeLevelMin < 0 Then
                Return "*"
            Else
                Return _row.PrivilegeLevelMin
            End If
        End Get
        Set(ByVal Value As String)
            If IsNumeric(Value) Then
                Dim p As Integer
                p = CInt(Value)
                If p < 0 Then
                    _row.PrivilegeLevelMin = -1
                Else
                    _row.PrivilegeLevelMin = CInt(Value)
                End If
            Else
                _row.PrivilegeLevelMin = -1
            End If
        End Set
    End Property

    ''' <summary>
    ''' PrivilegeLevelMax database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Returned as "*" if no maximum privilege level is specified by the rule, else returns an integer
    ''' indicating the highest privilege level to be considered</remarks>
    Public Property PrivilegeLevelMax() As String
        Get
            If _row.PrivilegeLevelMax < 0 Then
                Return "*"
            Else
                Return _row.PrivilegeLevelMax
            End If
        End Get
        Set(ByVal Value As String)
            If IsNumeric(Value) Then
                Dim p As Integer
                p = CInt(Value)
                If p < 0 Then
                    _row.PrivilegeLevelMax = -1
                Else
                    _row.PrivilegeLevelMax = CInt(Value)
                End If
            Else
                _row.PrivilegeLevelMax = -1
            End If
        End Set
    End Property

    ''' <summary>
    ''' Options for indigent resident
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum IndigentStatusOptions
        ''' <summary>
        ''' Indigent status is not considered
        ''' </summary>
        ''' <remarks></remarks>
        Any
        ''' <summary>
        ''' Resident must be set to receive discounts as indigent
        ''' </summary>
        ''' <remarks></remarks>
        Indigent
        ''' <summary>
        ''' Resident must not be set to receive discounts as indigent
        ''' </summary>
        ''' <remarks></remarks>
        NonIndigent
    End Enum

    ''' <summary>
    ''' Options for resident being active
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum IsActiveOptions
        ''' <summary>
        ''' Resident may be in any status for active
        ''' </summary>
        ''' <remarks></remarks>
        Any
        ''' <summary>
        ''' Resident must be active for the rule to apply
        ''' </summary>
        ''' <remarks></remarks>
        Active
        ''' <summary>
        ''' Resident must not be active for the rule to apply
        ''' </summary>
        ''' <remarks></remarks>
        Closed
    End Enum

    ''' <summary>
    ''' IndigentStatus database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Returns 1 if the resident must be set to receive discounts as indigent, 2 if the resident
    ''' must not be set to receive discounts as indigent, and 0 if this rule does not apply</remarks>
    Public Property IndigentStatus() As IndigentStatusOptions
        Get
            ' IsMatch compares the raw column against 1 and 2, so the implicit enum values
            ' (Any = 0, Indigent = 1, NonIndigent = 2) must keep this order.
            Return CType(_row.IndigentStatus, IndigentStatusOptions)
        End Get
        Set(ByVal Value As IndigentStatusOptions)
            _row.IndigentStatus = CType(Value, Integer)
        End Set
    End Property


    ''' <summary>
    ''' ResidentIsActive database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Returns 1 if the resident must be active, 2 if the resident
    ''' must not be active, and 0 if this rule does not apply</remarks>
    Public Property ResidentIsActive() As IsActiveOptions
        Get
            ' IsMatch compares the raw column against 1 and 2, so the implicit enum values
            ' (Any = 0, Active = 1, Closed = 2) must keep this order.
            Return CType(_row.ResidentIsActive, IsActiveOptions)
        End Get
        Set(ByVal Value As IsActiveOptions)
            _row.ResidentIsActive = CType(Value, Integer)
        End Set
    End Property

    ''' <summary>
    ''' Not Ordered database field
    ''' </summary>
    Public Property NotOrdered() As String
        Get
            ' IsMatch keeps only the digits and commas of this value to build a product code
            ' list.
            Return _row.NotOrdered.Trim
        End Get
        Set(ByVal Value As String)
            _row.NotOrdered = TruncateStringForDB(_row, "NotOrdered", Value, False)
        End Set
    End Property

    ''' <summary>
    '''  Not Ordered Days database field
    ''' </summary>
    Public Property NODays() As String
        Get
            ' Negative means unset and is shown as "*".
            If _row.NODays < 0 Then
                Return "*"
            End If
            Return _row.NODays
        End Get
        Set(ByVal Value As String)
            If IsNumeric(Value) Then
                Dim p As Integer
                p = CInt(Value)
                If p < 0 Then
                    _row.NODays = -1
                Else
                    _row.NODays = CInt(Value)
                End If
            Else
                _row.NODays = -1
            End If
        End Set
    End Property

    ''' <summary>
    ''' If the EntityData (customer) sign an Indigent Email method
    ''' </summary>
    Public Enum IndigentEmailStatusOptions
        ''' <summary>
        ''' No choice applies
        ''' </summary>
        ''' <remarks></remarks>
        NotApplicable
        ''' <summary>
        ''' Entity signed electronically
        ''' </summary>
        ''' <remarks></remarks>
        Email
        ''' <summary>
        ''' Entity submitted request for paper mailed
        ''' </summary>
        ''' <remarks></remarks>
        Item
    End Enum

    ''' <summary>
    ''' The value of IndigentEmail database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property IndigentEmail() As Boolean
        Get
            ' Consulted only when IEDays is zero or more and the resident has no recorded
            ' choice in the window.
            Return _row.IndigentEmail
        End Get
        Set(ByVal Value As Boolean)
            _row.IndigentEmail = Value
        End Set
    End Property

    ''' <summary>
    '''  IE Days database field
    ''' </summary>
    Public Property IEDays() As String
        Get
            ' Negative turns off the e-mail choice check in IsMatch.
            If _row.IEDays < 0 Then
                Return "*"
            End If
            Return _row.IEDays
        End Get
        Set(ByVal Value As String)
            If IsNumeric(Value) Then
                Dim p As Integer
                p = CInt(Value)
                If p < 0 Then
                    _row.IEDays = -1
                Else
                    _row.IEDays = CInt(Value)
                End If
            Else
                _row.IEDays = -1
            End If
        End Set
    End Property

    ''' <summary>
    ''' PropertyGroup database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Returns 0 if the owned property group is not applicable, otherwise an integer property group number</remarks>
    Public Property PropertyGroupID() As Integer
        Get
            ' IsMatch checks ownership only for values above 0.
            Return _row.PropertyGroupID
        End Get
        Set(ByVal Value As Integer)
            _row.PropertyGroupID = Value
        End Set
    End Property

    ''' <summary>
    ''' DebtMin database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Returns "*" if no minimum amount of current debt due is specified, otherwise returns
    ''' an integer defining the minimum outstanding debt that must be owed</remarks>
    Public Property DebtMin() As String
        Get
            If _row.DebtMin < 0 Then
                Return "*"
            Else
                Return MoneyFormatShort(CLng(_row.DebtMin))
            End If
        End Get
        Set(ByVal Value As String)
            If IsNumeric(Value) Then
                Dim p As Integer
                p = CInt(Value)
                If p < 0 Then
                    _row.DebtMin = -1
                Else
                    _row.DebtMin = CInt(CDbl(Value) * 100)
                End If
            Else
                _row.DebtMin = -1
            End If

        End Set
    End Property

    ''' <summary>
    ''' DebtMax database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Returns "*" if no maximum of current debt due is specified, otherwise returns
    ''' an integer defining the maximum outstanding debt that may be owed</remarks>
    Public Property DebtMax() As String
        Get
            If _row.DebtMax < 0 Then
                Return "*"
            Else
                Return MoneyFormatShort(CLng(_row.DebtMax))
            End If
        End Get
        Set(ByVal Value As String)
            If IsNumeric(Value) Then
                Dim p As Integer
                p = CInt(Value)
                If p < 0 Then
                    _row.DebtMax = -1
                Else
                    _row.DebtMax = CInt(CDbl(Value) * 100)
                End If
            Else
                _row.DebtMax = -1
            End If
        End Set
    End Property

    ''' <summary>
    ''' BillingFundID database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Returns 0 if the billing fund is not applicable, otherwise returns the ID that
    ''' specifies which fund of invoices or collections that this rule will apply to</remarks>
    Public Property BillingFundID() As Integer
        Get
            ' A value above 0 makes debt use this fund and enables the bill and collect
            ' checks.
            Return _row.BillingFundID
        End Get
        Set(ByVal Value As Integer)
            _row.BillingFundID = Value
        End Set
    End Property

    ''' <summary>
    ''' BillingPeriod database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Returns "*" if no days are specified, otherwise returns an integer specifying how many days ago from today</remarks>
    Public Property BillingPeriod() As String
        Get
            If _row.BillingPeriod < 0 Then
                Return "*"
            Else
                Return _row.BillingPeriod
            End If
        End Get
        Set(ByVal Value As String)
            ' Unlike the other numeric setters, negatives are stored as given rather than
            ' forced to -1, and the value is not scaled.
            If IsInteger(Value) Then
                _row.BillingPeriod = CInt(Value)
            Else
                _row.BillingPeriod = -1
            End If
        End Set
    End Property

    ''' <summary>
    ''' MinBillAmount database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Returns "*" if no minimum billing amount is specified, otherwise returns
    ''' an integer defining the minimum billing accrued from the start of the BillingPeriod 
    ''' from <see cref="BillingFundID"/></remarks>
    Public Property MinBillAmount() As String
        Get
            If _row.MinBillAmount < 0 Then
                Return "*"
            Else
                Return MoneyFormatShort(CLng(_row.MinBillAmount))
            End If
        End Get
        Set(ByVal Value As String)
            If IsNumeric(Value) Then
                Dim p As Integer
                p = CInt(Value)
                If p < 0 Then
                    _row.MinBillAmount = -1
                Else
                    _row.MinBillAmount = CInt(CDbl(Value) * 100)
                End If
            Else
                _row.MinBillAmount = -1
            End If
        End Set
    End Property

    ''' <summary>
    ''' MaxBillAmount database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Returns "*" if no maximum billing amount is specified, otherwise returns
    ''' an integer defining the maximum billing accrued from the start of the BillingPeriod 
    ''' from <see cref="BillingFundID"/></remarks>
    Public Property MaxBillAmount() As String
        Get
            If _row.MaxBillAmount < 0 Then
                Return "*"
            Else
                Return MoneyFormatShort(CLng(_row.MaxBillAmount))
            End If
        End Get
        Set(ByVal Value As String)
            If IsNumeric(Value) Then
                Dim p As Integer
                p = CInt(Value)
                If p < 0 Then
                    _row.MaxBillAmount = -1
                Else
                    _row.MaxBillAmount = CInt(CDbl(Value) * 100)
                End If
            Else
                _row.MaxBillAmount = -1
            End If
        End Set
    End Property

    ''' <summary>
    ''' MaxBillCollectAmount database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Returns "*" if no maximum collections against billing amount is specified, otherwise returns
    ''' an integer defining the maximum collected against the total billing accrued from the start of the 
    ''' BillingPeriod from <see cref="BillingFundID"/></remarks>
    Public Property MaxBillCollectAmount() As String
        Get
            If _row.MaxBillCollectAmount < 0 Then
                Return "*"
            Else
                Return MoneyFormatShort(CLng(_row.MaxBillCollectAmount))
            End If
        End Get
        Set(ByVal Value As String)
            If IsNumeric(Value) Then
                Dim p As Integer
                p = CInt(Value)
                If p < 0 Then
                    _row.MaxBillCollectAmount = -1
                Else
                    _row.MaxBillCollectAmount = CInt(CDbl(Value) * 100)
                End If
            Else
                _row.MaxBillCollectAmount = -1
            End If
        End Set
    End Property

    ''' <summary>
    ''' MinBillCollectAmount database field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Returns "*" if no minimum collections against billing amount is specified, otherwise returns
    ''' an integer defining the minimum collected against the total billing accrued from the start of the 
    ''' BillingPeriod from <see cref="BillingFundID"/></remarks>
    Public Property MinBillCollectAmount() As String
        Get
            If _row.MinBillCollectAmount < 0 Then
                Return "*"
            Else
                Return MoneyFormatShort(CLng(_row.MinBillCollectAmount))
            End If
        End Get
        Set(ByVal Value As String)
            If IsNumeric(Value) Then
                Dim p As Integer
                p = CInt(Value)
                If p < 0 Then
                    _row.MinBillCollectAmount = -1
                Else
                    _row.MinBillCollectAmount = CInt(CDbl(Value) * 100)
                End If
            Else
                _row.MinBillCollectAmount = -1
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns the Ledger Reference for the fund invoice or collection fund
    ''' </summary>
    Public ReadOnly Property BillingFundLedgerReference() As Integer
        Get
            ' Each access searches the GlobalSettings.SiteFunds cache, and the billing checks
            ' read this several times per resident. A fund missing from the cache makes
            ' IsMatch and LoadRequiredAccountChanges throw.
            Dim f As FinancialEntity = GlobalSettings.SiteFunds.Find(BillingFundID)
            If f Is Nothing Then
                Throw New Exception("Fund with ID " & BillingFundID & " was not in the cache")
            Else
                Return f.LedgerReference
            End If
        End Get
    End Property
#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Validates values
    ''' </summary>
    ''' <remarks>Throws an exception with an explanatory message in any validation fails</remarks>
    Protected Overrides Sub Validate()
        ' Only RestrictionID is checked. A minimum above its maximum is accepted and simply
        ' never matches.
        If _row.RestrictionID < 1 Then
            Throw New ArgumentException("RestrictionID must be specified.")
        End If
    End Sub

    Protected Overrides Sub DBSave(ByRef rows() As DataRow)

        ' Rows are saved through the RestrictionRules adapter of the global database.
        DBSaveHandler(GlobalSettings.Database.TableAdapters.RestrictionRules.DataAdapter, rows)

    End Sub

    ''' <summary>
    ''' Loads and populates the internal account changes in the class
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>This is the account changes used for this rules billing restriction if any</remarks>
    Public Function LoadRequiredAccountChanges(ByVal ForceRefresh As Boolean) As clDatabase.AccountChanges
        ' The result is cached in _AccountChanges. Pass ForceRefresh to reload after the
        ' rule's billing fields or the underlying data change.
        If _AccountChanges Is Nothing OrElse ForceRefresh Then
            LoadParentRestriction()

            ' LoadParentRestriction keeps a Restriction that was already assigned. This check
            ' catches a RestrictionID changed after that assignment.
            If Not _Restriction.RestrictionID = RestrictionID Then
                Throw New Exception("Invalid restriction passed to GetRequiredAccountChanges")
            End If

            If _row.BillingFundID > 0 Then
                ' This is true when any of the four bill limits is zero or more. If none is
                ' set, nothing is loaded, and the method returns whatever was cached before,
                ' which may be Nothing.
                If (Not (_row.MaxBillAmount < 0 AndAlso _row.MinBillAmount < 0 AndAlso _
                  _row.MinBillCollectAmount < 0)) OrElse Not _row.MaxBillCollectAmount < 0 Then
                    'Need to run slow processing
                    GlobalSettings.Log.WriteEntry("Loading required account changes: " & Environment.StackTrace)
                    LogToLog4Net("Loading required account changes: " & Environment.StackTrace, EventLogType.Debug, New LogWrapper(Me.GetType))
                    'Build important date boundaries for filters used to reduce overhead
                    Dim dFilterDate As Date
                    ' -1 selects a start date of 1900-01-01, which loads all history for the
                    ' fund. Any other value is handed to the parent restriction's PeriodDate.
                    If _row.BillingPeriod = -1 Then
                        dFilterDate = New Date(1900, 1, 1)
                    Else
                        dFilterDate = _Restriction.PeriodDate(BillingPeriod)
                    End If
                    'Need to load additional account changes
                    _AccountChanges = New clDatabase.AccountChanges
                    _AccountChanges.SinceDate = dFilterDate
                    If _row.MaxBillAmount >= 0 OrElse _row.MinBillAmount >= 0 Then
                        ' Ledger 4300 feeds the bill limits and 4301 the collect limits. 5300
                        ' is subtracted as write-off from both totals in IsMatch, so it is
                        ' loaded whenever either total is needed.
                        _AccountChanges.LoadAccountChangesByNumberEntityIDAndSubAccount(GlobalSettings.Database, True, 4300, BillingFundLedgerReference)
                    End If
                    If _row.MinBillCollectAmount >= 0 OrElse _row.MaxBillCollectAmount >= 0 Then
                        _AccountChanges.LoadAccountChangesByNumberEntityIDAndSubAccount(GlobalSettings.Database, True, 4301, BillingFundLedgerReference)
                    End If
                    _AccountChanges.LoadAccountChangesByNumberEntityIDAndSubAccount(GlobalSettings.Database, True, 5300, BillingFundLedgerReference)
                End If
            End If
        End If
        Return _AccountChanges
    End Function

    ''' <summary>
    ''' Tests to see if this rule applies to a given resident
    ''' </summary>
    ''' <param name="Resident">The resident to test</param>
    ''' <returns>True if rule applies to the person according to <see cref="IsInclusive"/>, otherwise false</returns>
    ''' <remarks>Tests for all parameters in the rule against the entityperson record provided. If a value is not present in the
    ''' rule, it is not considered; if a value is present in the rule and is not met, this function returns false; otherwise
    ''' it will return true.</remarks>
    Public Function IsMatch(ByVal Resident As FinancialEntity) As Boolean

        ' Use the two-argument overload when testing many rules against one resident, so the
        ' indigent lookup runs once.
        Dim ResidentIndigent As Boolean = False

        'Because this is expensive, only load this if the rules demand it
        If _row.IndigentStatus <> IndigentStatusOptions.Any Then
            ResidentIndigent = Resident.IsIndigent(DateNow)
        End If

        Return IsMatch(Resident, ResidentIndigent)

    End Function

    ''' <summary>
    ''' Tests to see if this rule applies to a given resident
    ''' </summary>
    ''' <param name="Resident">The resident to test</param>
    ''' <param name="ResidentIsIndigent">True if resident is indigent</param>
    ''' <returns>True if rule applies to the person according to <see cref="IsInclusive"/>, otherwise false</returns>
    ''' <remarks>you should use this if you are testing a bunch of rules against the same resident to reduce DB overhead
    ''' 
    ''' Tests for all parameters in the rule against the entityperson record provided. If a value is not present in the
    ''' rule, it is not considered; if a value is present in the rule and is not met, this function returns false; otherwise
    ''' it will return true.</remarks>
    Public Function IsMatch(ByRef Resident As FinancialEntity, ByVal ResidentIsIndigent As Boolean) As Boolean
        ' Passing Nothing for both lists makes billing use LoadRequiredAccountChanges and
        ' makes balances come from the database.
        Return IsMatch(Resident, ResidentIsIndigent, Nothing, Nothing)
    End Function

    ''' <summary>
    ''' Tests to see if this rule applies to a given resident
    ''' </summary>
    ''' <param name="Resident">The resident to test</param>
    ''' <param name="ResidentIsIndigent">True if resident is indigent</param>
    ''' <param name="BillingAccountChanges">The account changes to use for the billing calculations. Useful if you 
    ''' call this function repeatedly during processing to save EXTREME DB processing time</param>
    ''' <returns>True if rule applies to the person according to <see cref="IsInclusive"/>, otherwise false</returns>
    ''' <remarks>Tests for all parameters in the rule against the entityperson record provided. If a value is not present in the
    ''' rule, it is not considered; if a value is present in the rule and is not met, this function returns false; otherwise
    ''' it will return true.</remarks>
    Public Function IsMatch(ByRef Resident As FinancialEntity, ByVal ResidentIsIndigent As Boolean, ByVal BillingAccountChanges As clDatabase.AccountChanges) As Boolean
        Return IsMatch(Resident, ResidentIsIndigent, BillingAccountChanges, Nothing)
    End Function

    ''' <summary>
    ''' Tests to see if this rule applies to a given resident
    ''' </summary>
    ''' <param name="Resident">The resident to test</param>
    ''' <param name="ResidentIsIndigent">True if resident is indigent</param>
    ''' <param name="SearchAccounts">List of accounts that may be used to find current balance, otherwise
    ''' processing will be slower for balance checks as database is queried to find balance</param>
    ''' <param name="BillingAccountChanges">The account changes to use for the billing calculations. Useful if you 
    ''' call this function repeatedly during processing to save EXTREME DB processing time</param>
    ''' <returns>True if rule applies to the person according to <see cref="IsInclusive"/>, otherwise false</returns>
    ''' <remarks>Tests for all parameters in the rule against the entityperson record provided. If a value is not present in the
    ''' rule, it is not considered; if a value is present in the rule and is not met, this function returns false; otherwise
    ''' it will return true.</remarks>
    Public Function IsMatch(ByRef Resident As FinancialEntity, _
                                    ByVal ResidentIsIndigent As Boolean, _
                                    ByVal BillingAccountChanges As clDatabase.AccountChanges, _
                                    ByVal SearchAccounts As AccountList) As Boolean

        ' Checks run in a fixed order, and most of the costly ones are skipped once IsMatch is
        ' False. The database-bound steps are historical balance, debt, property group,
        ' account changes, invoices and e-mail choices.
        Dim dResidentCreditBalancePeriod As Date
        Dim dResidentCreditBalancePeriodMax As Date

        GlobalSettings.Log.WriteEntry("Entering IsMatch")
        LogToLog4Net("Entering IsMatch", EventLogType.Debug, New LogWrapper(Me.GetType))

        ' Starting from True means a rule with every field unset matches every resident, or
        ' none when IsInclusive is False.
        IsMatch = True

        'Age
        If (_row.AgeMin < 0 Or Resident.Age >= _row.AgeMin) And _
          (_row.AgeMax < 0 Or Resident.Age <= _row.AgeMax) Then
        Else
            IsMatch = False
        End If

        'Gender
        If (IsMatch AndAlso _row.Gender.Trim.ToUpper = "*") Or _row.Gender.Trim.ToUpper = Resident.Gender.Trim.ToUpper Then
        Else
            IsMatch = False
        End If

        '----Address----
        'Location1 (Street)
        If (IsMatch AndAlso _row.Location1.Trim.ToUpper = "*") Or _row.Location1.Trim.ToUpper = Resident.Location1.Trim.ToUpper Then
        Else
            ' Reached only when the exact or "*" test fails. A leading "*" matches by suffix,
            ' a trailing "*" by prefix, and both by containment. Containment is detected by
            ' removing the pattern from the resident value and checking whether the trimmed
            ' length changed.
            If (_row.Location1.StartsWith("*") AndAlso Resident.Location1.EndsWith(_row.Location1.Replace("*", "").Trim.ToUpper)) OrElse (_row.Location1.EndsWith("*") AndAlso Resident.Location1.StartsWith(_row.Location1.Replace("*", "").Trim.ToUpper)) OrElse (_row.Location1.EndsWith("*") AndAlso _row.Location1.StartsWith("*") AndAlso Not Resident.Location1.Replace(_row.Location1.Replace("*", "").Trim, "").Trim.Length = Resident.Location1.Trim.Length) Then
            Else
                IsMatch = False
            End If
        End If

        'Location2 (City)
        If (IsMatch AndAlso _row.Location2.Trim.ToUpper = "*") Or _row.Location2.Trim.ToUpper = Resident.Location2.Trim.ToUpper Then
        Else
            If (_row.Location2.StartsWith("*") AndAlso Resident.Location2.EndsWith(_row.Location2.Replace("*", "").Trim.ToUpper)) OrElse (_row.Location2.EndsWith("*") AndAlso Resident.Location2.StartsWith(_row.Location2.Replace("*", "").Trim.ToUpper)) OrElse (_row.Location2.EndsWith("*") AndAlso _row.Location2.StartsWith("*") AndAlso Not Resident.Location2.Replace(_row.Location2.Replace("*", "").Trim, "").Trim.Length = Resident.Location2.Trim.Length) Then
            Else
                IsMatch = False
            End If
        End If

        'Location3 (State)
        If (IsMatch AndAlso _row.Location3.Trim.ToUpper = "*") Or _row.Location3.Trim.ToUpper = Resident.Location3.Trim.ToUpper Then
        Else
            If (_row.Location3.StartsWith("*") AndAlso Resident.Location3.EndsWith(_row.Location3.Replace("*", "").Trim.ToUpper)) OrElse (_row.Location3.EndsWith("*") AndAlso Resident.Location3.StartsWith(_row.Location3.Replace("*", "").Trim.ToUpper)) OrElse (_row.Location3.EndsWith("*") AndAlso _row.Location3.StartsWith("*") AndAlso Not Resident.Location3.Replace(_row.Location3.Replace("*", "").Trim, "").Trim.Length = Resident.Location3.Trim.Length) Then
            Else
                IsMatch = False
            End If
        End If

        'Location4 (Zip)
        If (IsMatch AndAlso _row.Location4.Trim.ToUpper = "*") Or _row.Location4.Trim.ToUpper = Resident.Location4.Trim.ToUpper Then
        Else
            If (_row.Location4.StartsWith("*") AndAlso Resident.Location4.EndsWith(_row.Location4.Replace("*", "").Trim.ToUpper)) OrElse (_row.Location4.EndsWith("*") AndAlso Resident.Location4.StartsWith(_row.Location4.Replace("*", "").Trim.ToUpper)) OrElse (_row.Location4.EndsWith("*") AndAlso _row.Location4.StartsWith("*") AndAlso Not Resident.Location4.Replace(_row.Location4.Replace("*", "").Trim, "").Trim.Length = Resident.Location4.Trim.Length) Then
            Else
                IsMatch = False
            End If
        End If

        'Privilege level
        If (IsMatch AndAlso _row.PrivilegeLevelMin < 0 Or Resident.PrivilegeLevel >= _row.PrivilegeLevelMin) And _
          (_row.PrivilegeLevelMax < 0 Or Resident.PrivilegeLevel <= _row.PrivilegeLevelMax) Then
        Else
            IsMatch = False
        End If

        'Is the Resident Active?
        If IsMatch AndAlso _row.ResidentIsActive <> IsActiveOptions.Any Then
            If _row.ResidentIsActive = IsActiveOptions.Active And Not Resident.IsActive Then
                IsMatch = False
            ElseIf _row.ResidentIsActive = IsActiveOptions.Closed And Resident.IsActive Then
                IsMatch = False
            End If
        End If
        'Indigent status
        If IsMatch AndAlso _row.IndigentStatus <> IndigentStatusOptions.Any Then
            If _row.IndigentStatus = IndigentStatusOptions.Indigent And Not ResidentIsIndigent Then
                IsMatch = False
            ElseIf _row.IndigentStatus = IndigentStatusOptions.NonIndigent And ResidentIsIndigent Then
                IsMatch = False
            End If
        End If

        'Balance min/max
        If IsMatch AndAlso (_row.BalanceMin >= 0 OrElse _row.BalanceMax >= 0) Then
            ' A positive BalancePeriodDays switches from the current balance to the highest
            ' balance over a past window, which needs the parent restriction for PeriodDate.
            If _row.BalancePeriodDays > 0 Then
                LoadParentRestriction()
                'Need to find historical balance, rather than current balance
                'Get bookindate for person
                Dim lBalance As Integer = 0, lBalanceMax As Integer = 0

                If _row.BalancePeriodDays > 0 Then
                    dResidentCreditBalancePeriod = _Restriction.PeriodDate(_row.BalancePeriodDays)
                    lBalance = Resident.GetPrimaryAccount.GetMaxBalanceForRange(dResidentCreditBalancePeriod, MaxDayDate(Date.Now))
                End If
                If _row.BalancePeriodDaysMax > 0 Then
                    dResidentCreditBalancePeriodMax = _Restriction.PeriodDate(_row.BalancePeriodDaysMax)
                    lBalanceMax = Resident.GetPrimaryAccount.GetMaxBalanceForRange(dResidentCreditBalancePeriodMax, MaxDayDate(Date.Now))
                End If

                ' With both periods set and BalancePeriodDays no larger than
                ' BalancePeriodDaysMax, the rule matches residents whose highest balance since
                ' the shorter period start is in range, but whose highest balance since the
                ' longer start is not, or who were booked in after that longer start. For
                ' example, with 30 and 60 days, the balance stayed in range over the last 30
                ' days but not over the last 60 days.
                If _row.BalancePeriodDaysMax <= 0 OrElse _row.BalancePeriodDays > _row.BalancePeriodDaysMax Then
                    ' Residents booked in after the period start never match this branch,
                    ' whatever their balance.
                    IsMatch = (Resident.BookInDate <= dResidentCreditBalancePeriod) AndAlso BalanceInRange(lBalance)
                Else
                    IsMatch = ((Not BalanceInRange(lBalanceMax) OrElse Resident.BookInDate > dResidentCreditBalancePeriodMax) AndAlso _
                               (Resident.BookInDate <= dResidentCreditBalancePeriod) AndAlso BalanceInRange(lBalance))
                End If
            Else
                'Need current balance
                Dim lBalance As Long
                ' A preloaded account list avoids a query per resident. If the primary account
                ' is not found there, the balance is read from the database instead.
                If SearchAccounts IsNot Nothing Then
                    Dim a As Account = SearchAccounts.Find(AccountList.AccountType.LIAB_RESIDENT_BALANCES, Resident, Nothing, 1, Resident.PrimaryBankAccountID, False)
                    If a IsNot Nothing Then
                        lBalance = a.Balance
                    Else
                        lBalance = Resident.GetPrimaryAccountBalance()
                    End If
                Else
                    lBalance = Resident.GetPrimaryAccountBalance()
                End If
                ' CInt throws OverflowException for a balance outside the Integer range.
                IsMatch = BalanceInRange(CInt(lBalance))
            End If
        End If

        'Debt min/max
        If (IsMatch AndAlso _row.DebtMin >= 0) OrElse Not _row.DebtMax < 0 Then
            'Need to load determined debt
            Resident.LoadAccounts()
            Dim lDebt As Long
            ' With a billing fund set, only debt on that fund counts. Otherwise the resident's
            ' total debt is used.
            If _row.BillingFundID > 0 Then
                lDebt = Resident.GetDebtAccount(GlobalSettings.SiteFunds.Find(_row.BillingFundID)).Balance
            Else
                'General debt collection
                lDebt = Resident.GetTotalDebt
            End If
            ' Debt is compared in cents, with both limits inclusive.
            If (_row.DebtMin < 0 Or lDebt >= _row.DebtMin) And _
            (_row.DebtMax < 0 Or lDebt <= _row.DebtMax) Then
            Else
                IsMatch = False
            End If
        End If
        'Property group ownership
        If IsMatch AndAlso _row.PropertyGroupID > 0 Then
            Dim rpl As New ResidentPropertyList
            ' Any row for this group and resident counts as ownership.
            rpl.DBFind(True, ResidentPropertyList.DBFindEnum.ByGroupAndEntityID, _row.PropertyGroupID, Resident.EntityID, 0)
            If rpl.Count = 0 Then
                IsMatch = False
            End If
        End If

        If IsMatch AndAlso _row.BillingFundID > 0 Then
            'Account Changes Based Billing

            If (Not (_row.MaxBillAmount < 0 AndAlso _row.MinBillAmount < 0 AndAlso _
               _row.MinBillCollectAmount < 0)) OrElse Not _row.MaxBillCollectAmount < 0 Then
                'Need slow processing

                'Here's where smarts are required.
                'We need to examine whether the user provided us with
                'account changes for us to use, or if we have to gather
                'the values ourselves

                If BillingAccountChanges Is Nothing Then
                    'They didn't give it to us, so we have to calculate it ourselves
                    'Get all account changes (Slow but reliable)
                    LoadRequiredAccountChanges(False)
                Else
                    ' A set supplied by the caller replaces the cached one, so later calls to
                    ' LoadRequiredAccountChanges(False) reuse it. It is not checked for the
                    ' fund, the ledgers or the period this rule needs.
                    _AccountChanges = BillingAccountChanges
                End If

                ' Totals are in cents. For example, bills of 150.00 less write-off of 20.00
                ' give 15000 - 2000 = 13000, which is then compared with MinBillAmount and
                ' MaxBillAmount.
                Dim iTotalBillAmount As Integer

                'Formula:
                '   IncomeBill - Writeoff
                '
                If _row.MaxBillAmount >= 0 OrElse _row.MinBillAmount >= 0 Then
                    'User only wants max billing
                    iTotalBillAmount = CInt(_AccountChanges.GetBalanceChangeByAccountNumberAndSubAccount(4300, CInt(Resident.EntityID), BillingFundLedgerReference, False))
                    'Subtract Writeoff
                    iTotalBillAmount -= CInt(_AccountChanges.GetBalanceChangeByAccountNumberAndSubAccount(5300, CInt(Resident.EntityID), BillingFundLedgerReference, True))

                    ' Both limits are inclusive. A limit below zero is not checked.
                    If (_row.MinBillAmount >= 0 AndAlso iTotalBillAmount < _row.MinBillAmount) OrElse _
                       (_row.MaxBillAmount >= 0 AndAlso iTotalBillAmount > _row.MaxBillAmount) Then
                        IsMatch = False
                    End If
                End If
                Dim iTotalCollectAmount As Integer
                ' Skipped once the bill total has already failed, which saves the lookups.
                If IsMatch AndAlso (_row.MaxBillCollectAmount >= 0 OrElse _row.MinBillCollectAmount >= 0) Then
                    'User only wants max collection amount
                    iTotalCollectAmount = CInt(_AccountChanges.GetBalanceChangeByAccountNumberAndSubAccount(4301, CInt(Resident.EntityID), BillingFundLedgerReference, False))
                    'Subtract writeoff
                    iTotalCollectAmount -= CInt(_AccountChanges.GetBalanceChangeByAccountNumberAndSubAccount(5300, CInt(Resident.EntityID), BillingFundLedgerReference, True))

                    If (_row.MinBillCollectAmount >= 0 AndAlso iTotalCollectAmount < _row.MinBillCollectAmount) OrElse _
                       (_row.MaxBillCollectAmount >= 0 AndAlso iTotalCollectAmount > _row.MaxBillCollectAmount) Then
                        IsMatch = False
                    End If
                End If
            End If

        End If

        'Restriction not ordered
        If Not IsMatch OrElse _row.NotOrdered.ToUpper <> "*" Then
            ' Any invoice detail ordered by the resident within the NODays window with a
            ' listed product code stops the match. This step can only clear IsMatch, never set
            ' it.
            If _row.NotOrdered.ToUpper <> "*" Then
                Dim dlQuantityAndInvoices As New InvoiceDetailList
                Dim rl As New RestrictionList
                rl.dbfind(RestrictionList.DBFindEnum.ByID, _row.RestrictionID)

                dlQuantityAndInvoices.DBFind(True, InvoiceDetailList.DBFindEnum.ByOrderingEntity, Resident.EntityID, 0, rl.Item(0).PeriodDate(_row.NODays), DateNow)
                'need to check annual product orders
                Dim sFilterString As String
                ' Only digits and commas survive, so only commas separate codes. "12, 34"
                ' becomes "12,34", while "12;34" becomes "1234".
                sFilterString = Regex.Replace(_row.NotOrdered, "[^0-9,]*", "")
                dlQuantityAndInvoices.ActivateFilter("ProductOrderCode IN (" & sFilterString & ")", "", DataViewRowState.CurrentRows)
                If dlQuantityAndInvoices.Count > 0 Then
                    IsMatch = False

                End If
            End If
        End If

        'Is entity allowed to do an Indigent EmailChoice
        If IsMatch AndAlso _row.IEDays >= 0 Then
            Dim IEchoice As New IndigentEmailChoice
            Dim IEcList As New IndigentEmailChoiceList
            Dim rl As New RestrictionList

            rl.dbfind(RestrictionList.DBFindEnum.ByID, _row.RestrictionID)
            ' Choices are searched from the start of the day given by PeriodDate for IEDays.
            IEcList.DBFind(True, IndigentEmailChoiceList.DBFindEnum.ByResidentGUID, Resident.GUIDRef, rl.Item(0).PeriodDate(_row.IEDays).Date)

            'Confirm IE looking for was done.  For bills 90 days old the IE key should NOT stop IM 
            'if they did not sign their IE key within 90 days of the bill (regardless of when it is signed)

            If IEcList.Count > 0 Then
                ' Only the first returned choice decides the outcome, so the order produced by
                ' DBFind matters.
                IEchoice = IEcList.Item(0)

                'check if an existing IEchoice was a vaild email approval, else fail to match this rule 
                If IEchoice IsNot Nothing AndAlso IEchoice.ChoseEmail = True Then
                    'nothing should change
                Else
                    IsMatch = False
                End If

            ElseIf IEcList.Count = 0 AndAlso _row.IndigentEmail = False Then
                'if there is no IECList then bail unless specifically looking to find residents that DID NOT sign the IE key (if IE Key false)

            Else
                IsMatch = False
            End If

        End If


        GlobalSettings.Log.WriteEntry("Exiting IsMatch")
        LogToLog4Net("Exiting IsMatch", EventLogType.Debug, New LogWrapper(Me.GetType))

        ' The inversion applies to the combined result of all checks. An exception from any
        ' check propagates instead of returning.
        If _row.IsInclusive Then
            Return IsMatch
        Else
            Return Not IsMatch
        End If
    End Function

    ''' <summary>
    ''' Amounts are in cents with inclusive limits. A limit below zero is ignored, so with both
    ''' unset every balance is in range.
    ''' </summary>
    Private Function BalanceInRange(ByVal Balance As Integer) As Boolean
        BalanceInRange = True
        If (_row.BalanceMin < 0 Or Balance >= _row.BalanceMin) And _
          (_row.BalanceMax < 0 Or Balance <= _row.BalanceMax) Then
        Else
            BalanceInRange = False
        End If
    End Function

    ''' <summary>
    ''' The parent is loaded once and cached. A restriction ID with no row throws, naming this
    ''' rule's ID.
    ''' </summary>
    Private Sub LoadParentRestriction()
        If _Restriction Is Nothing Then
            Dim rl As New RestrictionList
            rl.dbfind(RestrictionList.DBFindEnum.ByID, RestrictionID)
            If rl.Count = 0 Then
                Throw New System.Exception("Could not load parent restriction of rule " & CStr(RestrictionRuleID))
            Else
                _Restriction = rl.Item(0)
            End If
        End If
    End Sub


#End Region

End Class
