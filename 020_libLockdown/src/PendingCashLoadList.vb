' Keeps an in-memory table of pending cash loads: coin and bill counts per load, plus a processed
' flag and an item GUID. DBFind clears the table and refills it from the PendingCashLoads adapter.
' Find, the totals and the enumerators then work only on those loaded rows. ImportXml merges an
' XML file into rows that already exist in the database, and ExportChangesInXML writes the loaded
' dataset back out. Each row is handed out as a new PendingCashLoad wrapper over the shared table,
' so edits through a wrapper land in _ds and _table.
Option Explicit On

Public Class PendingCashLoadList
    Inherits TableCollectionBase(Of PendingCashLoad)
    Protected _ds As New clDatabase.dsPendingCashLoads
    Protected _table As clDatabase.dsPendingCashLoads.PendingCashLoadsDataTable = _ds.PendingCashLoads

    Private _XmlFile As System.IO.FileStream

    ''' <summary>
    ''' Gives the first auto-increment column a seed and step of -1, so rows created locally get IDs
    ''' -1, -2, -3 and so on. These cannot clash with the IDs above 0 that DBFind All selects. Only
    ''' the first such column is changed, because of the Exit For. The base class then receives the
    ''' same dataset and table through _Baseds and Basetable.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        Dim col As System.Data.DataColumn
        For Each col In _ds.Tables(0).Columns
            If col.AutoIncrement Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next
        _Baseds = _ds
        Basetable = _table

    End Sub


#Region "XML IMPORT/EXPORT"


#Region "XML IMPORT"

    ''' <summary>
    ''' Reads the file into a scratch dataset and ignores any schema in it. For each imported row it
    ''' loads the row with the same PendingCashLoadID from the database into _ds and looks it up in
    ''' _table. If found, it overwrites the counts, Processed and ItemGuid. Imported rows with no
    ''' matching database row change nothing. The merged rows are left in _ds and are not saved
    ''' here. Any failure is rethrown unchanged.
    ''' </summary>
    Public Sub ImportXml(ByVal FileName As String)
        Try

            Dim dsImport As New clDatabase.dsPendingCashLoads
            Dim objDB As clDatabase.Database = GlobalSettings.Database
            Dim local As System.Data.IDbDataAdapter = GlobalSettings.Database.TableAdapters.PendingCashLoads.DataAdapter


            ' FileShare.Write lets another process keep writing the file while it is read here.
            ' The stream is kept in _XmlFile, which ExportChangesInXML also uses.
            _XmlFile = New System.IO.FileStream(FileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Write)


            Try
                ' The Finally closes the file even when ReadXml throws on malformed XML.
                dsImport.ReadXml(_XmlFile, XmlReadMode.IgnoreSchema)
            Finally
                _XmlFile.Close()
            End Try


            For Each dr As clDatabase.dsPendingCashLoads.PendingCashLoadsRow In dsImport.PendingCashLoads.Rows
                ' The query adds to _ds rather than to dsImport, so after the loop _table builds
                ' up every matched database row from the file.
                objDB.DBSelectQuery(True, _ds, local, "PendingCashLoadID", dr.PendingCashLoadID.ToString, clDatabase.SearchParameter.ParamTestEnum.Equal)

                Dim DRArray() As clDatabase.dsPendingCashLoads.PendingCashLoadsRow

                ' The filter is built by concatenating the numeric ID, so the lookup depends on
                ' PendingCashLoadID formatting as a plain number.
                DRArray = CType(_table.Select("PendingCashLoadID = " & dr.PendingCashLoadID.ToString), clDatabase.dsPendingCashLoads.PendingCashLoadsRow())
                If DRArray.Length > 0 Then
                    'Modify existing Row

                    DRArray(0).Qty1Cent = dr.Qty1Cent
                    DRArray(0).Qty5Cent = dr.Qty5Cent
                    DRArray(0).Qty10Cent = dr.Qty10Cent
                    DRArray(0).Qty25Cent = dr.Qty25Cent
                    DRArray(0).Qty50Cent = dr.Qty50Cent
                    DRArray(0).Qty100Cent = dr.Qty100Cent
                    DRArray(0).Qty1 = dr.Qty1
                    DRArray(0).Qty2 = dr.Qty2
                    DRArray(0).Qty5 = dr.Qty5
                    DRArray(0).Qty10 = dr.Qty10
                    DRArray(0).Qty20 = dr.Qty20
                    DRArray(0).Qty50 = dr.Qty50
                    DRArray(0).Qty100 = dr.Qty100

                    DRArray(0).Processed = dr.Processed

                    DRArray(0).ItemGuid = dr.ItemGuid

                Else
                End If
            Next

        Catch ex As Exception
            Throw
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Writes every row currently in _ds, without schema, whether or not it was changed.
    ''' FileMode.Create overwrites an existing file. FileShare.Read lets readers open the file while
    ''' it is being written, and Flush runs before the Finally closes the stream.
    ''' </summary>
    Public Function ExportChangesInXML(ByVal FileName As String)

        _XmlFile = New System.IO.FileStream(FileName, IO.FileMode.Create, IO.FileAccess.Write, IO.FileShare.Read)
        Try
            _ds.WriteXml(_XmlFile, XmlWriteMode.IgnoreSchema)
            _XmlFile.Flush()
        Finally
            _XmlFile.Close()
        End Try

    End Function

#End Region


    ''' <summary>
    ''' The new object is tied to this list's dataset _ds.
    ''' </summary>
    Public Function NewPendingCashLoad() As PendingCashLoad

        Return New PendingCashLoad(_ds)

    End Function

    Public Enum DBFindEnum
        ByID = 1
        All = 2
        ByEntityID = 3
        UnprocessedByEntityIDAndStationID = 4
        ByStationID = 5
        UnprocessedByCashDrawerID = 6
        UnprocessedByStationIDAndGuid = 7
        UnprocessedByItemGuid = 8
        Unprocessed = 9
    End Enum

    ''' <summary>
    ''' Clear empties the loaded rows and the current position before the query, so each call
    ''' replaces the previous result rather than adding to it. Single-field cases pass the column
    ''' straight to DBSelectQuery. Multi-field cases first queue conditions with AddSelectParameter
    ''' and then run DBSelectQuery with no column. A Type with no case here runs no query and leaves
    ''' the list empty.
    ''' </summary>
    Public Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object)

        Dim objDB As clDatabase.Database = GlobalSettings.Database
        Dim local As System.Data.IDbDataAdapter = GlobalSettings.Database.TableAdapters.PendingCashLoads.DataAdapter

        Clear()
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.ByID
                objDB.DBSelectQuery(True, _ds, local, "PendingCashLoadID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.All
                ' All is expressed as PendingCashLoadID greater than 0, which also leaves out
                ' locally created negative IDs.
                objDB.DBSelectQuery(True, _ds, local, "PendingCashLoadID", "0", clDatabase.SearchParameter.ParamTestEnum.GreaterThan)
            Case DBFindEnum.ByEntityID
                objDB.DBSelectQuery(True, _ds, local, "EntityID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.ByStationID
                objDB.DBSelectQuery(True, _ds, local, "StationID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.UnprocessedByCashDrawerID
                objDB.AddSelectParameter("CashDrawerID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)
                ' CBool(0) is False, so only rows not yet processed match. The same test is used
                ' in each Unprocessed case.
                objDB.AddSelectParameter("Processed", CBool(0), clDatabase.SearchParameter.ParamTestEnum.Equal)
                objDB.DBSelectQuery(True, _ds, local)
            Case DBFindEnum.UnprocessedByItemGuid
                objDB.AddSelectParameter("ItemGuid", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)
                objDB.AddSelectParameter("Processed", CBool(0), clDatabase.SearchParameter.ParamTestEnum.Equal)
                objDB.DBSelectQuery(True, _ds, local)
            Case DBFindEnum.Unprocessed
                objDB.AddSelectParameter("Processed", CBool(0), clDatabase.SearchParameter.ParamTestEnum.Equal)
                objDB.DBSelectQuery(True, _ds, local)
        End Select

    End Function
    ''' <summary>
    ''' Handles the searches that need two values, with the same clear-then-query pattern. Any other
    ''' Type is passed to the single-value overload with Value1, and Value2 is dropped.
    ''' </summary>
    Public Function DBFind(ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object)

        Dim objDB As clDatabase.Database = GlobalSettings.Database
        Dim local As System.Data.IDbDataAdapter = GlobalSettings.Database.TableAdapters.PendingCashLoads.DataAdapter

        Clear()
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.UnprocessedByEntityIDAndStationID
                objDB.AddSelectParameter("EntityID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal)
                objDB.AddSelectParameter("StationID", Value2, clDatabase.SearchParameter.ParamTestEnum.Equal)
                objDB.AddSelectParameter("Processed", CBool(0), clDatabase.SearchParameter.ParamTestEnum.Equal)
                objDB.DBSelectQuery(True, _ds, local)
            Case DBFindEnum.UnprocessedByStationIDAndGuid
                objDB.AddSelectParameter("StationID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal)
                objDB.AddSelectParameter("ItemGuid", Value2, clDatabase.SearchParameter.ParamTestEnum.Equal)
                objDB.AddSelectParameter("Processed", CBool(0), clDatabase.SearchParameter.ParamTestEnum.Equal)
                objDB.DBSelectQuery(True, _ds, local)

            Case Else
                DBFind(Type, Value1)
        End Select

    End Function

    Public Enum FindEnum
        ByID = 1
        ByEntityID = 2
        ByEntityIDAndStationID = 3
    End Enum

    ''' <summary>
    ''' Searches only the rows already loaded by DBFind; it does not query the database.
    ''' GetUpperBound(0) is -1 for no match (returns Nothing), 0 for exactly one (returns a
    ''' wrapper), and 1 or more for duplicates (throws). For example, two rows with the same
    ''' EntityId give an upper bound of 1, so it throws.
    ''' </summary>
    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As PendingCashLoad

        Dim FilteredRows() As clDatabase.dsPendingCashLoads.PendingCashLoadsRow

        Select Case Type
            Case FindEnum.ByID
                FilteredRows = CType(_table.Select("PendingCashLoadID = " & Value.ToString), clDatabase.dsPendingCashLoads.PendingCashLoadsRow())
            Case FindEnum.ByEntityID
                FilteredRows = CType(_table.Select("EntityId = " & Value.ToString), clDatabase.dsPendingCashLoads.PendingCashLoadsRow())
        End Select

        If FilteredRows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple transaction details found with the same identifier.")
        ElseIf FilteredRows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New PendingCashLoad(FilteredRows(0))
        End If

    End Function
    ''' <summary>
    ''' Same outcome rules as the single-value Find. The filter joins both values into one AND
    ''' expression on EntityId and StationID.
    ''' </summary>
    Public Function Find(ByVal Type As FindEnum, ByVal Value1 As Object, ByVal Value2 As Object) As PendingCashLoad

        Dim FilteredRows() As clDatabase.dsPendingCashLoads.PendingCashLoadsRow

        Select Case Type
            Case FindEnum.ByEntityIDAndStationID
                FilteredRows = CType(_table.Select("EntityId = " & Value1.ToString & " AND StationID = " & Value2.ToString), clDatabase.dsPendingCashLoads.PendingCashLoadsRow())
        End Select

        If FilteredRows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple transaction details found with the same identifier.")
        ElseIf FilteredRows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New PendingCashLoad(FilteredRows(0))
        End If

    End Function

    ''' <summary>
    ''' Sums coin value in cents over the loaded rows, honoring any active filter through
    ''' GetEnumerator. For example, one row with Qty25Cent = 3 and Qty10Cent = 2 gives 75 + 20 = 95.
    ''' </summary>
    Public Function GetCoinTotalAmount() As Long


        Dim Total As Long = 0
        For Each row As PendingCashLoad In Me
            Total += (1 * row.Qty1Cent)
            Total += (5 * row.Qty5Cent)
            Total += (10 * row.Qty10Cent)
            Total += (25 * row.Qty25Cent)
            Total += (50 * row.Qty50Cent)
            Total += (100 * row.Qty100Cent)
        Next

        Return Total

    End Function
    ''' <summary>
    ''' Sums bill value in cents, so each denomination is multiplied by 100. For example, Qty5 = 2
    ''' and Qty20 = 1 give 1000 + 2000 = 3000, which is 30.00.
    ''' </summary>
    Public Function GetBillTotalAmount() As Long


        Dim Total As Long = 0
        For Each row As PendingCashLoad In Me
            Total += (100 * row.Qty1)
            Total += (200 * row.Qty2)
            Total += (500 * row.Qty5)
            Total += (1000 * row.Qty10)
            Total += (2000 * row.Qty20)
            Total += (5000 * row.Qty50)
            Total += (10000 * row.Qty100)

        Next

        Return Total

    End Function
    ''' <summary>
    ''' Walks the rows twice, once for coins and once for bills. For example, 95 coin cents and 3000
    ''' bill cents give 3095.
    ''' </summary>
    Public Function GetTotalAmount() As Long

        Return GetCoinTotalAmount() + GetBillTotalAmount()

    End Function


    ''' <summary>
    ''' Each GetQty function counts pieces of one denomination across the enumerated rows and
    ''' returns a count, not money. For example, rows with Qty1 of 4 and 6 give 10.
    ''' </summary>
    Public Function GetQty1() As Integer

        Dim bTotal As Integer = 0


        For Each row As PendingCashLoad In Me

            bTotal += row.Qty1


        Next

        Return bTotal
    End Function
    Public Function GetQty2() As Integer

        Dim bTotal As Integer = 0


        For Each row As PendingCashLoad In Me

            bTotal += row.Qty2


        Next

        Return bTotal
    End Function
    Public Function GetQty5() As Integer

        Dim bTotal As Integer = 0


        For Each row As PendingCashLoad In Me

            bTotal += row.Qty5


        Next

        Return bTotal
    End Function
    Public Function GetQty10() As Integer

        Dim bTotal As Integer = 0


        For Each row As PendingCashLoad In Me

            bTotal += row.Qty10


        Next

        Return bTotal
    End Function
    Public Function GetQty20() As Integer

        Dim bTotal As Integer = 0


        For Each row As PendingCashLoad In Me

            bTotal += row.Qty20


        Next

        Return bTotal
    End Function
    Public Function GetQty50() As Integer

        Dim bTotal As Integer = 0


        For Each row As PendingCashLoad In Me

            bTotal += row.Qty50


        Next

        Return bTotal
    End Function
    Public Function GetQty100() As Integer

        Dim bTotal As Integer = 0


        For Each row As PendingCashLoad In Me

            bTotal += row.Qty100


        Next

        Return bTotal
    End Function
    Public Function GetQty1Cent() As Integer

        Dim bTotal As Integer = 0


        For Each row As PendingCashLoad In Me

            bTotal += row.Qty1Cent


        Next

        Return bTotal
    End Function
    Public Function GetQty5Cent() As Integer

        Dim bTotal As Integer = 0


        For Each row As PendingCashLoad In Me

            bTotal += row.Qty5Cent


        Next

        Return bTotal
    End Function
    Public Function GetQty10Cent() As Integer

        Dim bTotal As Integer = 0


        For Each row As PendingCashLoad In Me

            bTotal += row.Qty10Cent


        Next

        Return bTotal
    End Function
    Public Function GetQty25Cent() As Integer

        Dim bTotal As Integer = 0


        For Each row As PendingCashLoad In Me

            bTotal += row.Qty25Cent


        Next

        Return bTotal
    End Function
    Public Function GetQty50Cent() As Integer

        Dim bTotal As Integer = 0


        For Each row As PendingCashLoad In Me

            bTotal += row.Qty50Cent


        Next

        Return bTotal
    End Function
    Public Function GetQty100Cent() As Integer

        Dim bTotal As Integer = 0


        For Each row As PendingCashLoad In Me

            bTotal += row.Qty100Cent


        Next

        Return bTotal
    End Function

#Region "COLLECTION INFRASTRUCTURE"
    ''' <summary>
    ''' Lets the base class reach items by index without knowing the PendingCashLoad type.
    ''' </summary>
    Protected Overloads Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Me.Item(index)
        End Get
    End Property
    ''' <summary>
    ''' Indexes into FilteredRows when a filter is active and into the whole table otherwise, so the
    ''' same index can point to different rows depending on the filter. Each read creates a new
    ''' wrapper over the shared row.
    ''' </summary>
    Public Overloads Property Item(ByVal index As Integer) As PendingCashLoad
        Get
            If Not _bFilterActive Then
                Return New PendingCashLoad(_table(index))
            Else
                Return New PendingCashLoad(FilteredRows(index))
            End If
        End Get
        Set(ByVal Value As PendingCashLoad)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    ''' <summary>
    ''' The exact type test rejects subclasses of PendingCashLoad as well as other types. The
    ''' wrapper's existing DataRow is attached to _table.
    ''' </summary>
    Public Overloads Overrides Sub Add(ByVal value As PendingCashLoad)

        If value.GetType Is GetType(PendingCashLoad) Then
            _table.AddPendingCashLoadsRow(CType(value.DataRow, clDatabase.dsPendingCashLoads.PendingCashLoadsRow))
        Else
            Throw New Exception("Bad data type")
        End If

    End Sub
    Public Overloads Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, PendingCashLoad))
    End Sub
    ''' <summary>
    ''' Removes the first row whose ID matches and returns True. If nothing matches, it returns the
    ''' function's default, False. It is refused while a filter is active.
    ''' </summary>
    Public Overloads Overrides Function Remove(ByVal value As PendingCashLoad) As Boolean

        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        End If
        Dim row As clDatabase.dsPendingCashLoads.PendingCashLoadsRow
        For Each row In _table.Rows
            If row.PendingCashLoadID = value.PendingCashLoadID Then
                ' Changing the Rows collection inside For Each is safe only because Exit For
                ' follows immediately.
                _table.Rows.Remove(row)
                Remove = True
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' A live enumerator that reads the parent list at each step. The filter and sort strings it is
    ''' given are unused, because the unlocked path ignores them.
    ''' </summary>
    Public Overloads Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of PendingCashLoad)
        Return New PendingCashLoadEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function
    ''' <summary>
    ''' A snapshot enumerator: rows are selected once with the current filter and sort, so later
    ''' changes to the list do not shift the enumeration.
    ''' </summary>
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of PendingCashLoad)
        Return New PendingCashLoadEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function
    Public Class PendingCashLoadEnumerator
        Implements System.Collections.Generic.IEnumerator(Of PendingCashLoad)

        Private _iCurrentRow As Integer = -1
        Private _ParentList As PendingCashLoadList
        Private _rows As System.Collections.Generic.List(Of System.Data.DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements System.IDisposable.Dispose

        End Sub

        ''' <summary>
        ''' Only the locked mode copies rows, taking the CurrentRows state so deleted rows are left
        ''' out. In unlocked mode _rows stays Nothing and every read goes through _ParentList.
        ''' </summary>
        Public Sub New(ByVal table As clDatabase.dsPendingCashLoads.PendingCashLoadsDataTable, ByVal ParentList As PendingCashLoadList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)

            If IsLocked Then
                _rows = New System.Collections.Generic.List(Of System.Data.DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList

        End Sub

        Private ReadOnly Property IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Me.Current
            End Get
        End Property

        ''' <summary>
        ''' Each read wraps the row at the current index anew. The live path re-checks the parent's
        ''' filter state on every read, so switching the filter mid-loop changes which rows are
        ''' seen.
        ''' </summary>
        Public ReadOnly Property Current() As PendingCashLoad Implements System.Collections.Generic.IEnumerator(Of PendingCashLoad).Current
            Get
                If _IsLocked Then
                    Return New PendingCashLoad(CType(_rows(_iCurrentRow), clDatabase.dsPendingCashLoads.PendingCashLoadsRow))
                Else
                    If _ParentList.IsFilterActive Then
                        Return New PendingCashLoad(CType(_ParentList.FilteredRows(_iCurrentRow), clDatabase.dsPendingCashLoads.PendingCashLoadsRow))
                    Else
                        Return New PendingCashLoad(_ParentList._table(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        ''' <summary>
        ''' Moves forward one row. The end test uses the snapshot size when locked and the parent's
        ''' current Count otherwise, so in live mode rows added or removed during enumeration change
        ''' where it stops.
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
        ''' Returns to -1 so that the next MoveNext lands on row 0.
        ''' </summary>
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset

            _iCurrentRow = -1

        End Sub

    End Class

#End Region



End Class
