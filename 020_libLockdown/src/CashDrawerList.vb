''' <summary>
''' Wraps the typed CashDrawers table as a collection of CashDrawer objects: DBFind loads rows from
''' the database, and Find searches rows already loaded. DBFind clears the list, may add a per-user
''' restriction, then adds the criteria for the chosen DBFindEnum value before one select query
''' fills the shared DataSet. Item, ChildItem and both enumerators wrap each row in a new CashDrawer
''' on every access. They read either the whole table or the base class's filtered rows, depending
''' on whether a filter is active. GetAlertLabelText runs the NeedFillAlert query and turns its rows
''' into display text.
''' </summary>
Public Class CashDrawerList
    Inherits libLockdown.TableCollectionBase(Of CashDrawer)
    ''' <summary>
    ''' The DataSet owns _table; both references are handed to the base class in the constructor, so
    ''' the base and this class work on the same objects.
    ''' </summary>
    Protected _ds As clDatabase.dsCashDrawers
    Protected _table As clDatabase.dsCashDrawers.CashDrawersDataTable

    ''' <summary>
    ''' Values start at 1, and each has its own branch in DBFind; a value with no branch leaves the
    ''' list cleared and runs no query.
    ''' </summary>
    Public Enum DBFindEnum
        ByID = 1
        All
        AllNotPettyCash
        AllPettyCash
        ByBankAccountID
        AllKioskDrawers
        AllActive
        AllActiveNotPettyCash
        AllActivePettyCash
        AllBookingKiosk
        AllActiveNotKiosk
        ByInList
        ByName
        ByATMCode
        NeedFillAlert
        Banking_fee_fund_account
    End Enum

    ''' <summary>
    ''' Find uses these values and only searches rows already loaded by DBFind, without going to the
    ''' database.
    ''' </summary>
    Public Enum FindEnum
        ByID = 1
        ByKioskCode
    End Enum

    Public Sub New()
        MyBase.New()
        _ds = New clDatabase.dsCashDrawers
        _table = _ds.CashDrawers

        ' Makes the first auto-increment column count down, so rows created locally get -1, -2 and
        ' so on. These stay apart from the IDs above zero that DBFind.All selects. Exit For limits
        ' the change to that one column.
        For Each col As DataColumn In _ds.Tables(0).Columns
            If col.AutoIncrement = True Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next

        ' Hands the same DataSet and table objects to the base class rather than copies.
        Me._Baseds = _ds
        MyBase.Basetable = _table

    End Sub

    ''' <summary>
    ''' The new drawer is built on this list's DataSet.
    ''' </summary>
    Public Function NewCashDrawer() As CashDrawer
        Return New CashDrawer(_ds)
    End Function

    ''' <summary>
    ''' Delegates with BypassUserRestriction set to False, so the current user's drawer restriction
    ''' always applies through this overload.
    ''' </summary>
    Public Function DBFind(ByVal Type As DBFindEnum, Optional ByVal Value As Object = Nothing)
        DBFind(Type, Value, False)
    End Function

    Public Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object, ByVal BypassUserRestriction As Boolean)
        Dim DB As clDatabase.Database = Globals.GlobalSettings.Database
        Dim DA As System.Data.IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.CashDrawers.DataAdapter

        ' Clears earlier items and resets the row cursor before any query parameters are queued.
        MyBase.Clear()
        _iCurrentRow = 0
        ' Queued first, so the restriction accumulates with the parameters each case adds before
        ' DBSelectQuery runs.
        AddUserRestriction(DB, BypassUserRestriction)
        Select Case Type
            Case DBFindEnum.ByID
                DB.DBSelectQuery(True, _ds, DA, "CashDrawerID", Value)
            Case DBFindEnum.All
                ' Matches every stored drawer whose ID is above zero.
                DB.DBSelectQuery(True, _ds, DA, "CashDrawerID", "0", clDatabase.SearchParameter.ParamTestEnum.GreaterThan)
            Case DBFindEnum.AllNotPettyCash
                DB.DBSelectQuery(True, _ds, DA, "PettyCashDrawer", "0", clDatabase.SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.AllPettyCash
                DB.DBSelectQuery(True, _ds, DA, "PettyCashDrawer", "1", clDatabase.SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.ByBankAccountID
                DB.DBSelectQuery(True, _ds, DA, "BankAccountID", Value)
            Case DBFindEnum.AllKioskDrawers
                DB.DBSelectQuery(True, _ds, DA, "IsKiosk", "1", clDatabase.SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.AllActive
                DB.DBSelectQuery(True, _ds, DA, "IsActive", "1", clDatabase.SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.AllActiveNotPettyCash
                ' Cases with several criteria queue them with AddSelectParameter, then call
                ' DBSelectQuery with no field of their own.
                DB.AddSelectParameter("PettyCashDrawer", "0")
                DB.AddSelectParameter("IsActive", "1")
                DB.DBSelectQuery(True, _ds, DA)
            Case DBFindEnum.AllActivePettyCash
                DB.AddSelectParameter("PettyCashDrawer", "1")
                DB.AddSelectParameter("IsActive", "1")
                DB.DBSelectQuery(True, _ds, DA)
            Case DBFindEnum.AllBookingKiosk
                ' Passthrough puts the text into the query as raw SQL. A booking kiosk drawer is
                ' one whose ID appears as a Value in Registry rows named KioskCashDrawer.
                DB.AddSelectParameter(" CashDrawerID IN (SELECT Value FROM Registry WHERE Name = 'KioskCashDrawer')", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough)
                DB.DBSelectQuery(True, _ds, DA)
            Case DBFindEnum.AllActiveNotKiosk
                ' Keeps only active drawers that are not petty cash, not flagged IsKiosk and not
                ' listed in the Registry as a kiosk drawer.
                DB.AddSelectParameter("PettyCashDrawer", "0")
                DB.AddSelectParameter("IsKiosk", "0")
                DB.AddSelectParameter(" CashDrawerID NOT IN (SELECT Value FROM Registry WHERE Name = 'KioskCashDrawer')", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough)
                DB.AddSelectParameter("IsActive", "1")
                DB.DBSelectQuery(True, _ds, DA)
            Case DBFindEnum.ByInList
                ' Value carries the list of IDs for the InList test.
                DB.DBSelectQuery(True, _ds, DA, "CashDrawerID", Value, clDatabase.SearchParameter.ParamTestEnum.InList)
            Case DBFindEnum.ByName
                ' Value is matched against Name with the LikeString test rather than equality.
                DB.DBSelectQuery(True, _ds, DA, "Name", Value, clDatabase.SearchParameter.ParamTestEnum.LikeString)
            Case DBFindEnum.ByATMCode
                ' A kiosk code only matches among drawers that are both active and flagged as
                ' kiosks.
                DB.AddSelectParameter("IsActive", "1")
                DB.AddSelectParameter("IsKiosk", "1")
                DB.AddSelectParameter("KioskCode", Value)
                DB.DBSelectQuery(True, _ds, DA)
            Case DBFindEnum.NeedFillAlert
                ' Selects drawers with an alert threshold set that their fill has reached. With
                ' AlertPercent 80, FillPercent 85 qualifies and 70 does not; AlertPercent 0 never
                ' qualifies. The NoTest parameter on Name only adds an ascending sort.
                DB.AddSelectParameter("AlertPercent", 0, clDatabase.SearchParameter.ParamTestEnum.GreaterThan)
                DB.AddSelectParameter("FillPercent >= AlertPercent", "", clDatabase.SearchParameter.ParamTestEnum.Passthrough, clDatabase.SearchParameter.OrderCriteriaEnum.None)
                DB.AddSelectParameter("Name", "", clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                DB.DBSelectQuery(True, _ds, DA)
            Case DBFindEnum.Banking_fee_fund_account
                ' Drawers that have a banking fee fund account set.
                DB.DBSelectQuery(True, _ds, DA, "BankingFeeFundID", "0", clDatabase.SearchParameter.ParamTestEnum.NotEqual)
        End Select

    End Function

    ''' <summary>
    ''' Searches the loaded table with DataTable.Select. ByID puts Value in as a bare numeric
    ''' expression, and ByKioskCode puts it inside quotes. Each hit is returned as a new CashDrawer
    ''' wrapper.
    ''' </summary>
    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As CashDrawer
        Dim Row As clDatabase.dsCashDrawers.CashDrawersRow()
        Select Case Type
            Case FindEnum.ByID
                Row = _table.Select("CashDrawerID = " & Value.ToString)
            Case FindEnum.ByKioskCode
                Row = _table.Select("KioskCode = '" & Value.ToString & "'")
        End Select

        ' GetUpperBound(0) is the match count minus one: no match gives -1 and returns Nothing,
        ' one match gives 0 and is wrapped, two or more give 1 or above and throw.
        If Row.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple cash drawers found with the same identifier.")
        ElseIf Row.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New CashDrawer(Row(0))
        End If
    End Function

    ''' <summary>
    ''' Untyped access for the base class; it goes through the typed Item property.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Each read builds a new CashDrawer around the row. The index counts into the whole table, or
    ''' into FilteredRows when a filter is active.
    ''' </summary>
    Public Overloads Property Item(ByVal index As Integer) As CashDrawer
        Get
            If _bFilterActive = False Then
                Dim row As clDatabase.dsCashDrawers.CashDrawersRow = _table(index)
                Return New CashDrawer(row)
            Else
                Dim row As clDatabase.dsCashDrawers.CashDrawersRow = Me.FilteredRows(index)
                Dim Ret As New CashDrawer(row)
                Me.FilteredRows(index) = row
                Return Ret
            End If
        End Get
        Set(ByVal Value As CashDrawer)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As CashDrawer)
        ' GetType Is compares exact types, so an instance of a class derived from CashDrawer is
        ' rejected.
        If value.GetType Is GetType(CashDrawer) Then
            _table.AddCashDrawersRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overloads Overrides Sub Remove(ByVal value As Object)
        ' A value that is not a CashDrawer fails in CType before the typed overload runs.
        Remove(CType(value, CashDrawer))
    End Sub

    ''' <summary>
    ''' Removes the first row whose CashDrawerID matches and returns False when none does. It throws
    ''' while a filter is active. Rows.Remove takes the row out of the table entirely rather than
    ''' marking it deleted.
    ''' </summary>
    Public Overloads Overrides Function Remove(ByVal value As CashDrawer) As Boolean
        If Me._bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        Else
            Dim bRet As Boolean
            Dim row As clDatabase.dsCashDrawers.CashDrawersRow
            For Each row In _table.Rows
                If row.CashDrawerID = value.CashDrawerID Then
                    _table.Rows.Remove(row)
                    bRet = True
                    ' Leaving the loop at once is needed, because continuing a For Each over Rows
                    ' after removing one of them would fail.
                    Exit For
                End If
            Next
            Return bRet
        End If
    End Function

    Public Overloads Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of CashDrawer)
        ' A live enumerator: it reads the parent's table or filtered rows at each step, so
        ' changing the list during the loop shifts what later indexes return.
        Return New CashDrawerEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    Public Overloads Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of CashDrawer)
        ' A locked enumerator copies the rows that match the current filter and sort when it is
        ' created, so later changes to the list don't affect the loop.
        Return New CashDrawerEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    Public Class CashDrawerEnumerator
        Implements System.Collections.Generic.IEnumerator(Of CashDrawer)

        Private _iCurrentRow As Integer
        Private _ParentList As CashDrawerList
        Private _rows As System.Collections.Generic.List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements System.IDisposable.Dispose
        End Sub

        Public Sub New(ByVal table As clDatabase.dsCashDrawers.CashDrawersDataTable, ByVal ParentList As CashDrawerList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            ' Starts before the first row, so the first MoveNext moves to index 0.
            _iCurrentRow = -1
            If IsLocked Then
                ' Only locked enumerators build this snapshot; CurrentRows leaves out rows already
                ' marked deleted.
                _rows = New System.Collections.Generic.List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        ''' <summary>
        ''' Non-generic Current, which returns the same typed value.
        ''' </summary>
        Private ReadOnly Property CurrentObject() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        ''' <summary>
        ''' Builds a new CashDrawer on every read, so two reads of Current give different objects
        ''' over the same row.
        ''' </summary>
        Public ReadOnly Property Current() As CashDrawer Implements System.Collections.Generic.IEnumerator(Of CashDrawer).Current
            Get
                If _IsLocked Then
                    Return New CashDrawer(_rows(_iCurrentRow))
                Else
                    If _ParentList.IsFilterActive Then
                        Return New CashDrawer(_ParentList.FilteredRows(_iCurrentRow))
                    Else
                        Return New CashDrawer(_ParentList._table(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        ''' <summary>
        ''' With three rows, successive calls move the cursor to 0, 1 and 2 and return True. The
        ''' next call reaches 3, which is above 2, and returns False.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            Else
                If _iCurrentRow > _ParentList.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            End If
        End Function

        ''' <summary>
        ''' Rewinds to the start position; a locked enumerator keeps its original snapshot.
        ''' </summary>
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub
    End Class

    ''' <summary>
    ''' Applies only when a user with a UserID above zero is set and the caller did not ask to
    ''' bypass it. Drawers are then limited to those whose AllowedUserID is that user, is 0, or is a
    ''' group the user is assigned to.
    ''' </summary>
    Public Sub AddUserRestriction(ByVal DB As clDatabase.Database, ByVal BypassUserRestriction As Boolean)
        If Not Globals.GlobalSettings.CurrentUser Is Nothing Then
            If Globals.GlobalSettings.CurrentUser.UserID > 0 Then
                If Not BypassUserRestriction Then
                    DB.AddSelectParameter(" (AllowedUserID = " & Globals.GlobalSettings.CurrentUser.UserID.ToString & " OR AllowedUserID = 0 OR AllowedUserID IN (SELECT GroupID FROM UserGroupAssignments WHERE UserID = " & Globals.GlobalSettings.CurrentUser.UserID.ToString & "))", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns an empty string when no drawer needs filling. Otherwise it returns a heading
    ''' followed by one bulleted line per drawer, for example "Till 1: 85%". The user restriction
    ''' applies to which drawers are listed.
    ''' </summary>
    Public Shared Function GetAlertLabelText() As String
        Dim m_oCashDrawerList As New CashDrawerList
        Dim oCashDrawerList As CashDrawerList = m_oCashDrawerList
        Dim sReturn As String = ""
        ' Each entry starts on a new line with a bullet.
        Dim TAB As String = vbNewLine & " • "

        oCashDrawerList.DBFind(DBFindEnum.NeedFillAlert, Nothing)
        If oCashDrawerList.Count > 0 Then
            sReturn = "Cash drawer capacity alert:"
            For Each oCashDrawer As CashDrawer In oCashDrawerList
                sReturn = sReturn & TAB & String.Format("{0}: {1}%", oCashDrawer.Name, oCashDrawer.FillPercent)
            Next
        End If

        Return sReturn
    End Function
End Class
