' Wraps one row of the Restrictions table so the rest of the program can read and change a
' restriction through typed properties, then save it through the base class. Each constructor runs
' the same order: NewPrep, then `_row` and `MyBase._Baserow` are pointed at the same row, then
' NewPost. A new restriction gets its row from NewData with defaults. An existing one wraps a row
' it is handed. Below the column properties, the weekday helpers turn a DayOfWeek into the
' matching per-day flag. IsActiveToday, ValidateForAutopostingToday and GetPostingRestriction
' build on those helpers to decide whether, and which, restriction autoposts today. DBSave gives
' the base class the adapter that writes the rows.
Imports clDatabase

Public Class Restriction
    Inherits TableBase

    ''' <summary>
    ''' The typed row behind every property here. The constructors and NewData always assign it to
    ''' `MyBase._Baserow` as well, so this class and TableBase work on the same row object.
    ''' </summary>
    Protected _row As dsRestrictions.RestrictionsRow

#Region "Constructors"
    ''' <summary>
    ''' Makes a throwaway dataset of its own, so the new row is not shared with any other object's
    ''' dataset.
    ''' </summary>
    Public Sub New()
        NewPrep()
        NewData(New dsRestrictions)
        NewPost()
    End Sub

    ''' <summary>
    ''' Wraps a row that already exists and sets no defaults, so edits made through this object
    ''' change the caller's row in place.
    ''' </summary>
    Public Sub New(ByRef row As dsRestrictions.RestrictionsRow)
        NewPrep()
        _row = row
        MyBase._Baserow = _row
        NewPost()
    End Sub

    ''' <summary>
    ''' The new row is created in, and added to, the caller's dataset rather than a private one.
    ''' </summary>
    Public Sub New(ByRef ds As dsRestrictions)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Builds a new row, fills in the columns set below and adds it to the table, which puts the
    ''' row in the Added state so a later save inserts it. Columns not set here (the weekday and
    ''' autopost flags, AlternatePostTime, PriceListID and others) keep whatever value the dataset
    ''' gives a new row. That is why some getters below test for DBNull.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsRestrictions)
        _row = ds.Restrictions.NewRestrictionsRow
        MyBase._Baserow = _row
        _row.Name = ""
        _row.IsActive = False
        _row.IsPretax = False
        _row.IsAutoRemove = False
        _row.IsAutoAssign = False
        _row.ManualAssignDays = 0
        _row.IsManualAssign = False
        _row.PeriodType = 0
        _row.Comment = ""
        ' Written through the column name rather than a typed accessor. The getter reads it the
        ' same way and maps DBNull to 0.
        _row("PrimaryBankAccount") = 0
        _row("PrimarySavingsAccount") = 0
        _row.UseAlternatePostTime = False
        ds.Restrictions.AddRestrictionsRow(_row)
    End Sub
#End Region

#Region "Properties"
    Public Property AlternatePostTime() As Date
        Get
            ' A typed-dataset accessor throws when its column is DBNull, so a missing time is read
            ' as Date.MinValue instead. NewData never sets this column, so a new row takes that
            ' path.
            Return If(IsDBNull(_row("AlternatePostTime")), Date.MinValue, _row.AlternatePostTime)
        End Get
        Set(ByVal Value As Date)
            _row.AlternatePostTime = Value
        End Set
    End Property

    Public Property AutoBillingFundAmount() As Integer
        Get
            Return _row.AutoBillingFundAmount
        End Get
        Set(ByVal Value As Integer)
            _row.AutoBillingFundAmount = Value
        End Set
    End Property

    Public Property AutoBillingFundComment() As String
        Get
            Return _row.AutoBillingFundComment
        End Get
        Set(ByVal Value As String)
            _row.AutoBillingFundComment = TruncateStringForDB(_row, "AutoBillingFundComment", Value)
        End Set
    End Property

    Public Property AutoBillingFundFrequency() As Integer
        Get
            Return _row.AutoBillingFundFrequency
        End Get
        Set(ByVal Value As Integer)
            _row.AutoBillingFundFrequency = Value
        End Set
    End Property

    Public Property AutoBillingFundID() As Integer
        Get
            Return _row.AutoBillingFundID
        End Get
        Set(ByVal Value As Integer)
            _row.AutoBillingFundID = Value
        End Set
    End Property

    Public Property AutoPostEnabled() As Boolean
        Get
            Return _row.AutoPostEnabled
        End Get
        Set(ByVal Value As Boolean)
            _row.AutoPostEnabled = Value
        End Set
    End Property

    Public Property AutoPostFriday() As Boolean
        Get
            Return _row.AutoPostFriday
        End Get
        Set(ByVal Value As Boolean)
            _row.AutoPostFriday = Value
        End Set
    End Property

    Public Property AutoPostMonday() As Boolean
        Get
            Return _row.AutoPostMonday
        End Get
        Set(ByVal Value As Boolean)
            _row.AutoPostMonday = Value
        End Set
    End Property

    Public Property AutoPostSaturday() As Boolean
        Get
            Return _row.AutoPostSaturday
        End Get
        Set(ByVal Value As Boolean)
            _row.AutoPostSaturday = Value
        End Set
    End Property

    Public Property AutoPostSunday() As Boolean
        Get
            Return _row.AutoPostSunday
        End Get
        Set(ByVal Value As Boolean)
            _row.AutoPostSunday = Value
        End Set
    End Property

    Public Property AutoPostThursday() As Boolean
        Get
            Return _row.AutoPostThursday
        End Get
        Set(ByVal Value As Boolean)
            _row.AutoPostThursday = Value
        End Set
    End Property

    Public Property AutoPostTuesday() As Boolean
        Get
            Return _row.AutoPostTuesday
        End Get
        Set(ByVal Value As Boolean)
            _row.AutoPostTuesday = Value
        End Set
    End Property

    Public Property AutoPostWednesday() As Boolean
        Get
            Return _row.AutoPostWednesday
        End Get
        Set(ByVal Value As Boolean)
            _row.AutoPostWednesday = Value
        End Set
    End Property

    Public Property Comment() As String
        Get
            Return _row.Comment
        End Get
        Set(ByVal Value As String)
            _row.Comment = TruncateStringForDB(_row, "Comment", Value)
        End Set
    End Property

    Public Property CustomerSiteID() As Integer
        Get
            Return _row.CustomerSiteID
        End Get
        Set(ByVal Value As Integer)
            _row.CustomerSiteID = Value
        End Set
    End Property

    ''' <summary>
    ''' True keeps the restriction out of the kiosk's menu check (column ExcludeFromKioskMenu).
    ''' </summary>
    Public Property ExcludeFromKioskMenuCheck() As Boolean
        Get
            Return CBool(_row("ExcludeFromKioskMenu"))
        End Get
        Set(ByVal Value As Boolean)
            _row("ExcludeFromKioskMenu") = Value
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

    Public Property IsActive() As Boolean
        Get
            Return _row.IsActive
        End Get
        Set(ByVal Value As Boolean)
            _row.IsActive = Value
        End Set
    End Property

    Public Property IsActiveFriday() As Boolean
        Get
            Return _row.IsActiveFriday
        End Get
        Set(ByVal Value As Boolean)
            _row.IsActiveFriday = Value
        End Set
    End Property

    Public Property IsActiveMonday() As Boolean
        Get
            Return _row.IsActiveMonday
        End Get
        Set(ByVal Value As Boolean)
            _row.IsActiveMonday = Value
        End Set
    End Property

    Public Property IsActiveSaturday() As Boolean
        Get
            Return _row.IsActiveSaturday
        End Get
        Set(ByVal Value As Boolean)
            _row.IsActiveSaturday = Value
        End Set
    End Property

    Public Property IsActiveSunday() As Boolean
        Get
            Return _row.IsActiveSunday
        End Get
        Set(ByVal Value As Boolean)
            _row.IsActiveSunday = Value
        End Set
    End Property

    Public Property IsActiveThursday() As Boolean
        Get
            Return _row.IsActiveThursday
        End Get
        Set(ByVal Value As Boolean)
            _row.IsActiveThursday = Value
        End Set
    End Property

    Public Property IsActiveTuesday() As Boolean
        Get
            Return _row.IsActiveTuesday
        End Get
        Set(ByVal Value As Boolean)
            _row.IsActiveTuesday = Value
        End Set
    End Property

    Public Property IsActiveWednesday() As Boolean
        Get
            Return _row.IsActiveWednesday
        End Get
        Set(ByVal Value As Boolean)
            _row.IsActiveWednesday = Value
        End Set
    End Property

    Public Property IsAutoAssign() As Boolean
        Get
            Return _row.IsAutoAssign
        End Get
        Set(ByVal Value As Boolean)
            _row.IsAutoAssign = Value
        End Set
    End Property

    Public Property IsAutoRemove() As Boolean
        Get
            Return _row.IsAutoRemove
        End Get
        Set(ByVal Value As Boolean)
            _row.IsAutoRemove = Value
        End Set
    End Property

    Public Property IsManualAssign() As Boolean
        Get
            Return _row.IsManualAssign
        End Get
        Set(ByVal Value As Boolean)
            _row.IsManualAssign = Value
        End Set
    End Property

    Public Property IsOverridable() As Boolean
        Get
            Return _row.IsOverridable
        End Get
        Set(ByVal Value As Boolean)
            _row.IsOverridable = Value
        End Set
    End Property

    Public Property IsPretax() As Boolean
        Get
            Return _row.IsPretax
        End Get
        Set(ByVal Value As Boolean)
            _row.IsPretax = Value
        End Set
    End Property

    Public Property IsScanReject() As Boolean
        Get
            Return _row.IsScanReject
        End Get
        Set(ByVal Value As Boolean)
            _row.IsScanReject = Value
        End Set
    End Property

    Public Property ManualAssignDays() As Integer
        Get
            Return _row.ManualAssignDays
        End Get
        Set(ByVal Value As Integer)
            _row.ManualAssignDays = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return _row.Name
        End Get
        Set(ByVal Value As String)
            _row.Name = TruncateStringForDB(_row, "Name", Value)
        End Set
    End Property

    Public Property NoEmailCommunication() As Boolean
        Get
            ' The property name differs from its column: it reads and writes the column
            ' NoCommunication.
            Return _row.NoCommunication
        End Get
        Set(ByVal Value As Boolean)
            _row.NoCommunication = Value
        End Set
    End Property

    Public Property NoMoneyReceipts() As Boolean
        Get
            Return _row.NoMoneyReceipts
        End Get
        Set(ByVal Value As Boolean)
            _row.NoMoneyReceipts = Value
        End Set
    End Property

    Public Property NoVending() As Boolean
        Get
            Return _row.NoVending
        End Get
        Set(ByVal Value As Boolean)
            _row.NoVending = Value
        End Set
    End Property

    Public Property NoVideoCommunication() As Boolean
        Get
            Return _row.NoVideoCommunication
        End Get
        Set(ByVal Value As Boolean)
            _row.NoVideoCommunication = Value
        End Set
    End Property

    Public Property NoWebOrders() As Boolean
        Get
            Return _row.NoWebOrders
        End Get
        Set(ByVal Value As Boolean)
            _row.NoWebOrders = Value
        End Set
    End Property

    Public Property PeriodType() As Integer
        Get
            Return _row.PeriodType
        End Get
        Set(ByVal Value As Integer)
            _row.PeriodType = Value
        End Set
    End Property

    Public Property PostOnlyItemsWithin() As Boolean
        Get
            Return _row.PostOnlyItemsWithin
        End Get
        Set(ByVal Value As Boolean)
            _row.PostOnlyItemsWithin = Value
        End Set
    End Property

    Public Property PriceListID() As Integer
        Get
            Return _row.PriceListID
        End Get
        Set(ByVal Value As Integer)
            _row.PriceListID = Value
        End Set
    End Property

    Public Property PrimaryBankAccountID() As Integer
        Get
            ' Rows loaded from the database may carry DBNull here even though NewData writes 0.
            ' Both cases read as 0, so callers cannot tell "none" from an unset account.
            Return If(IsDBNull(_row("PrimaryBankAccount")), 0, CType(_row("PrimaryBankAccount"), Integer))
        End Get
        Set(ByVal Value As Integer)
            _row("PrimaryBankAccount") = Value
        End Set
    End Property

    Public Property PrimarySavingsBankAccountID() As Integer
        Get
            Return If(IsDBNull(_row("PrimarySavingsAccount")), 0, CType(_row("PrimarySavingsAccount"), Integer))
        End Get
        Set(ByVal Value As Integer)
            _row("PrimarySavingsAccount") = Value
        End Set
    End Property

    Public Property PriorityLvl() As Integer
        Get
            Return _row.PriorityLvl
        End Get
        Set(ByVal Value As Integer)
            _row.PriorityLvl = Value
        End Set
    End Property

    Public Property RemoveOnRelease() As Boolean
        Get
            Return _row.RemoveOnRelease
        End Get
        Set(ByVal Value As Boolean)
            _row.RemoveOnRelease = Value
        End Set
    End Property

    Public Property RestrictionID() As Integer
        Get
            Return _row.RestrictionID
        End Get
        Set(ByVal Value As Integer)
            _row.RestrictionID = Value
        End Set
    End Property

    Public Property TransactionalRestriction() As Boolean
        Get
            Return _row.TransactionalRestriction
        End Get
        Set(ByVal Value As Boolean)
            _row.TransactionalRestriction = Value
        End Set
    End Property

    Public Property UseAlternatePostTime() As Boolean
        Get
            ' NewData writes False, but a loaded row can hold DBNull, which also reads as False.
            ' The typed accessor is touched only when a value is present.
            Return If(IsDBNull(_row("UseAlternatePostTime")), False, _row.UseAlternatePostTime)
        End Get
        Set(ByVal Value As Boolean)
            _row.UseAlternatePostTime = Value
        End Set
    End Property

    Public Property VendingOnly() As Boolean
        Get
            Return _row.VendingOnly
        End Get
        Set(ByVal Value As Boolean)
            _row.VendingOnly = Value
        End Set
    End Property
#End Region

#Region "Periods and days"
    ''' <summary>
    ''' The unit of the restriction's periods (PeriodType).
    ''' </summary>
    Public Enum RestrictionDateType
        ''' <summary>
        ''' These are the values stored in PeriodType. PeriodDate treats any other stored value as
        ''' Days.
        ''' </summary>
        Days = 0
        Weeks = 1
        Months = 2
    End Enum

    ''' <summary>
    ''' The first day of a period of the given length that ends today, in the restriction's
    ''' period unit: 7 with Days gives a week ago, 2 with Months two months ago.
    ''' </summary>
    Public Function PeriodDate(ByVal Periods As Integer) As Date
        ' The stored integer is cast to the enum; the cast does not check it, so any number
        ' reaches the Select. Today has no time part, so the result is a midnight date. Example:
        ' PeriodType 1 with Periods 3 returns Today minus 21 days.
        Select Case CType(PeriodType, RestrictionDateType)
            Case RestrictionDateType.Weeks
                Return Today.AddDays(-7 * Periods)
            Case RestrictionDateType.Months
                ' AddMonths keeps the day of month where it can and otherwise moves to the month's
                ' last day. From March 31, Periods 1 gives the last day of February.
                Return Today.AddMonths(-Periods)
            Case Else
                ' Covers Days and any PeriodType outside 1 and 2. A negative Periods gives a date
                ' in the future.
                Return Today.AddDays(-Periods)
        End Select
    End Function

    ''' <summary>
    ''' Maps a weekday to its IsActive flag. The seven named days are the only DayOfWeek values, so
    ''' Case Else is reached for Sunday. An out-of-range integer cast to DayOfWeek would also land
    ''' there.
    ''' </summary>
    Private Function IsActiveOn(ByVal Day As DayOfWeek) As Boolean
        Select Case Day
            Case DayOfWeek.Monday : Return IsActiveMonday
            Case DayOfWeek.Tuesday : Return IsActiveTuesday
            Case DayOfWeek.Wednesday : Return IsActiveWednesday
            Case DayOfWeek.Thursday : Return IsActiveThursday
            Case DayOfWeek.Friday : Return IsActiveFriday
            Case DayOfWeek.Saturday : Return IsActiveSaturday
            Case Else : Return IsActiveSunday
        End Select
    End Function

    ''' <summary>
    ''' Same mapping as IsActiveOn, but onto the AutoPost flags. Sunday again falls to Case Else.
    ''' </summary>
    Private Function AutoPostsOn(ByVal Day As DayOfWeek) As Boolean
        Select Case Day
            Case DayOfWeek.Monday : Return AutoPostMonday
            Case DayOfWeek.Tuesday : Return AutoPostTuesday
            Case DayOfWeek.Wednesday : Return AutoPostWednesday
            Case DayOfWeek.Thursday : Return AutoPostThursday
            Case DayOfWeek.Friday : Return AutoPostFriday
            Case DayOfWeek.Saturday : Return AutoPostSaturday
            Case Else : Return AutoPostSunday
        End Select
    End Function

    ''' <summary>
    ''' Active, and active on today's weekday.
    ''' </summary>
    Public ReadOnly Property IsActiveToday() As Boolean
        Get
            ' The master IsActive flag is checked first, and AndAlso skips the day lookup when it
            ' is False. Example: IsActive True on a Wednesday with IsActiveWednesday False gives
            ' False.
            Return IsActive AndAlso IsActiveOn(Today.DayOfWeek)
        End Get
    End Property

    ''' <summary>
    ''' True once the restriction's row has been deleted.
    ''' </summary>
    Public ReadOnly Property IsDeleted() As Boolean
        Get
            ' Delete on a row that came from the database leaves it Deleted. Delete on a row that
            ' was added but never saved removes it from its table, leaving it Detached, so both
            ' states count. Reading a typed column of a Deleted row throws, so test this before
            ' reading other properties of a row that may have been deleted.
            Return _row.RowState = DataRowState.Deleted OrElse _row.RowState = DataRowState.Detached
        End Get
    End Property
#End Region

#Region "Posting"
    ''' <summary>
    ''' An autoposting restriction may post today when it is active today, posts on today's
    ''' weekday and has rules that choose the residents.
    ''' </summary>
    Public Function ValidateForAutopostingToday() As Boolean
        ' The in-memory checks run first, so the database is queried for rules only when the
        ' restriction could post today. IsActiveToday and AutoPostsOn each read Today separately.
        If Not (IsActiveToday AndAlso AutoPostEnabled AndAlso AutoPostsOn(Today.DayOfWeek)) Then Return False
        Dim rules As New RestrictionRuleList
        ' The rules are fetched from the database on every call; nothing is cached on the object.
        rules.DBFind(RestrictionRuleList.DBFindEnum.ByRestrictionID, RestrictionID)
        ' With no rules to pick residents there is nothing to post, so the result is False even
        ' when every day flag allows posting.
        Return rules.Count > 0
    End Function

    ''' <summary>
    ''' The autoposting restriction of today (of the current facility where one is set), or Nothing.
    ''' </summary>
    Public Shared Function GetPostingRestriction() As Restriction
        ' Picks today's autoposting restriction by query, then filters it in memory.
        ' ValidateForAutopostingToday is not called here, so a restriction without rules can still
        ' be returned.
        Dim l As New RestrictionList
        If GlobalSettings.CurrentFacility IsNot Nothing Then
            ' Today's DayOfWeek is passed as the day parameter. With a current facility set, the
            ' find is also narrowed to that facility's ID; otherwise every facility's restrictions
            ' for the day are searched.
            l.dbfind(True, RestrictionList.DBFindEnum.ActivePostingRestrictionsByDayForFacility, Today.DayOfWeek, GlobalSettings.CurrentFacility.FacilityID)
        Else
            l.dbfind(True, RestrictionList.DBFindEnum.ActivePostingRestrictionsByDay, Today.DayOfWeek)
        End If
        For Each r As Restriction In l
            ' IsActiveToday is re-checked on each result. The first match in the order the list
            ' yields wins, and any later matches are ignored.
            If r.IsActiveToday Then Return r
        Next
        ' No restriction qualified today. Callers must handle Nothing.
        Return Nothing
    End Function
#End Region

    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        ' Hands the pending rows to DBSaveHandler along with the Restrictions table's data
        ' adapter, which is the only table-specific part of saving.
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.Restrictions.DataAdapter, rows)
    End Sub

End Class
