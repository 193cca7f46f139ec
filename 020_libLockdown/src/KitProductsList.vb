''' <summary>
''' Loads kit product lines from the database into a typed dataset and hands them out as KitProducts
''' wrappers. Each DBFind call replaces the list's contents, and Find then searches only the loaded
''' rows. The constructor sets the auto-increment key to count down from -1 for rows created in this
''' list. Lines are identified and removed by KitProductLineID.
''' </summary>
Public Class KitProductsList
    Inherits TableCollectionBase(Of KitProducts)

    Protected _ds As New clDatabase.dsKitProducts
    Protected _table As clDatabase.dsKitProducts.KitProductsDataTable = _ds.KitProducts

    Public Sub New()
        Dim dc As DataColumn

        ' New lines made in this list get KitProductLineID values -1, -2 and so on, which stay
        ' apart from the non-negative database keys.
        For Each dc In _ds.Tables(0).Columns
            If dc.AutoIncrement Then
                dc.AutoIncrementSeed = -1
                dc.AutoIncrementStep = -1
                Exit For
            End If
        Next
        MyBase._Baseds = _ds
        MyBase.Basetable = _table
    End Sub

    ''' <summary>
    ''' The KitProducts constructor adds its row to _ds at once, so the new item is already in this
    ''' list. Calling Add on it as well would try to insert the same row a second time.
    ''' </summary>
    Public Function NewKitProducts() As KitProducts
        Return New KitProducts(_ds)
    End Function

#Region "Database Options"

    Public Enum DBFindEnum As Integer
        ByKitID = 1
        All = 2
        ByPartProductID = 3
    End Enum

    ''' <summary>
    ''' Unlike the KioskTransactionList version, this always clears the list and passes True, so
    ''' each call replaces whatever was loaded before.
    ''' </summary>
    Public Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object) As Object
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.KitProducts.DataAdapter
        Clear()
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.ByKitID
                ' Returns every part line of the kit whose product ID is Value.
                db.DBSelectQuery(True, _ds, da, "KitProductID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.ByPartProductID
                db.AddSelectParameter("PartProductID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.DBSelectQuery(True, _ds, da)
            Case DBFindEnum.All
                ' All is written as KitProductLineID >= "0", with the bound given as a string.
                db.DBSelectQuery(True, _ds, da, "KitProductLineID", "0", clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual)
        End Select
    End Function

#End Region

#Region "  Finds  "

    Public Enum FindEnum As Integer
        ByKitProductLineID = 1
        ByKitAndPartID = 2
        ByPartProductID = 3
        ByKitProductID = 4
    End Enum

    ''' <summary>
    ''' ByKitAndPartID expects Value to be a KitProducts object and reads both IDs from it; the
    ''' other types take the ID itself. For Value with KitProductID 5 and PartProductID 7, the
    ''' filter becomes "KitProductID = 5 AND PartProductID = 7".
    ''' </summary>
    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As KitProducts
        Dim rows() As clDatabase.dsKitProducts.KitProductsRow

        Select Case Type
            Case FindEnum.ByKitProductLineID
                rows = CType(_table.Select("KitProductLineID = " & Value.ToString), clDatabase.dsKitProducts.KitProductsRow())
            Case FindEnum.ByKitAndPartID
                rows = CType(_table.Select("KitProductID = " & CStr(CType(Value, KitProducts).KitProductID) & " AND PartProductID = " & CStr(CType(Value, KitProducts).PartProductID)), clDatabase.dsKitProducts.KitProductsRow())
            Case FindEnum.ByPartProductID
                rows = CType(_table.Select("PartProductID = " & (Value)), clDatabase.dsKitProducts.KitProductsRow())
            Case FindEnum.ByKitProductID
                rows = CType(_table.Select("KitProductID = " & (Value)), clDatabase.dsKitProducts.KitProductsRow())

        End Select

        ' A row is returned only when exactly one matches. For example, ByKitProductID throws if
        ' the loaded rows hold a kit with two part lines.
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple kit products found with the same identifier.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New KitProducts(rows(0))
        End If
    End Function
#End Region

#Region "  ChildEnumerator   "

    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Each read builds a fresh KitProducts around the table row, or around the filtered row when a
    ''' filter is active.
    ''' </summary>
    Default Public Overloads Property Item(ByVal index As Integer) As KitProducts
        Get
            If _bFilterActive = False Then
                Return New KitProducts(_table(index))
            Else
                Return New KitProducts(FilteredRows(index))
            End If
        End Get
        Set(ByVal Value As KitProducts)
            Throw New System.Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As KitProducts)
        ' Only the exact type is accepted, and ADO.NET refuses a row that already belongs to a
        ' table.
        If value.GetType Is GetType(KitProducts) Then
            _table.AddKitProductsRow(CType(value.DataRow, clDatabase.dsKitProducts.KitProductsRow))
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, KitProducts))
    End Sub

    ''' <summary>
    ''' Matches by KitProductLineID, so a line that has not been saved is found by its negative key.
    ''' If no line matches, the function returns False.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As KitProducts) As Boolean
        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        End If

        Dim row As clDatabase.dsKitProducts.KitProductsRow

        For Each row In _table.Rows
            If row.KitProductLineID = value.KitProductLineID Then
                ' Return must follow, because continuing the For Each after changing the
                ' collection throws.
                _table.Rows.Remove(row)
                Return True
            End If
        Next
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of KitProducts)
        Return New KitProductsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of KitProducts)
        Return New KitProductsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function

    Public Function GetLockedEnumeratorView(ByVal View As DataViewRowState) As System.Collections.IEnumerator
        Return New KitProductsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
    End Function

    Public Enum DBDeleteEnum As Integer
        ByKitID = 1
        All = 2
        ByProductID = 3
    End Enum

    ''' <summary>
    ''' A locked instance walks a snapshot taken when it is created; an unlocked one indexes into
    ''' the parent list on every step.
    ''' </summary>
    Public Class KitProductsEnumerator : Implements System.Collections.Generic.IEnumerator(Of KitProducts)
        Private _iCurrentRow As Integer = -1
        Private _ParentList As KitProductsList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements System.IDisposable.Dispose
            ' Ignored
        End Sub

        Public Sub New(ByVal table As clDatabase.dsKitProducts.KitProductsDataTable, ByVal ParentList As KitProductsList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean, ByVal View As DataViewRowState)
            _ParentList = ParentList
            If IsLocked Then
                _rows = New List(Of DataRow)(table.Select(filter, sort, View))
                _IsLocked = IsLocked
            End If
        End Sub

        ReadOnly Property Current() As KitProducts Implements System.Collections.Generic.IEnumerator(Of KitProducts).Current
            Get
                Dim row As clDatabase.dsKitProducts.KitProductsRow

                ' Reading Current before the first MoveNext throws, because the position is still
                ' -1.
                If _IsLocked Then
                    row = CType(_rows(_iCurrentRow), clDatabase.dsKitProducts.KitProductsRow)
                    Return New KitProducts(row)

                Else
                    If _ParentList.IsFilterActive Then
                        Return New KitProducts(CType(_ParentList.FilteredRows(_iCurrentRow), clDatabase.dsKitProducts.KitProductsRow))
                    Else
                        row = _ParentList._table(_iCurrentRow)
                        Return New KitProducts(row)
                    End If
                End If

            End Get
        End Property
        Private ReadOnly Property System_Collections_IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1

            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then Return False
            Else
                ' The parent's Count is read on every step, so a list whose length changes during
                ' enumeration changes where this stops.
                If _iCurrentRow > _ParentList.Count - 1 Then Return False
            End If

            Return True
        End Function

        ''' <summary>
        ''' Only the position goes back; a locked snapshot keeps the rows it captured at
        ''' construction.
        ''' </summary>
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub
    End Class
#End Region


End Class
