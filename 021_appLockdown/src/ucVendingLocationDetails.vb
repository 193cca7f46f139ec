''' <summary>
''' Keeps an in-memory list of vending-slot assignments for one vending location, shows it in a grid
''' sorted by row then column, and hands the list back to the host through
''' GetVendingLocationDetails. LoadCurrentLocations must run first. It reads the saved details, or
''' creates a new location from a typed name, then fills the product cache and seeds the list. After
''' that the host calls AddLocation and RemoveLocation, and each call rebinds the grid. A
''' double-click on a grid row raises LocationSelected so the host can prefill its editor, and the
''' edited values come back through AddLocation with the same RefID.
''' </summary>
Public Class ucVendingLocationDetails

#Region " Properties "

  ''' <summary>
  ''' Marks what must be saved for each entry. Entries loaded from the database stay NotModified,
  ''' and removed entries simply leave the list, so no enum value is needed for them.
  ''' </summary>
  Public Enum EventTypeEnum
    NotModified = 0
    Add = 1
    Edit = 2
  End Enum

  Public Structure VendLocStruct
    ''' <summary>
    ''' RefID is a per-session key used by the grid and the host, distinct from LocDetailID.
    ''' LocDetailID is 0 for entries not yet saved.
    ''' </summary>
    Public RefID, LocDetailID, ProductID, ProductCode As Integer
    Public ProductName, VendRow, VendCol As String
    Public EventType As EventTypeEnum
  End Structure

  Private _VendingLoc As libLockdown.VendingLocation = Nothing
  Public Property VendingLoc As libLockdown.VendingLocation
    Get
      Return _VendingLoc
    End Get
    Set(ByVal value As libLockdown.VendingLocation)
      _VendingLoc = value
    End Set
  End Property
  ''' <summary>
  ''' Working list shared by every add, edit and remove. GetVendingLocationDetails returns this same
  ''' list object.
  ''' </summary>
  Private _VendLocations As New List(Of VendLocStruct)
  Private _ProductList As New libLockdown.ProductList

#End Region

#Region " Event Declaration "

  Public Event LocationSelected(RefID As Integer, ProductCode As String, RowVal As String, ColVal As String)
  Public Event InvalidProduct(ProductCode As String)
  Public Event CloseForm()

#End Region

#Region " Private Methods "

  ''' <summary>
  ''' RefIDs are numbered 1..n in load order, because Count grows by one on each pass.
  ''' </summary>
  Private Sub SeedVendLocList(ByVal VendLocationDetails As libLockdown.VendingLocationDetailList)
    _VendLocations.Clear()
    For Each VLD As libLockdown.VendingLocationDetail In VendLocationDetails
      Dim Prod As libLockdown.Product = _ProductList.Find(libLockdown.ProductList.FindEnum.ByProductID, VLD.ProductID)
      Dim VL As New VendLocStruct
      VL.RefID = _VendLocations.Count + 1
      VL.LocDetailID = VLD.VendingLocationDetailID
      VL.ProductID = VLD.ProductID
      VL.ProductCode = Prod.OrderCode
      VL.ProductName = Prod.ShortDescription
      VL.VendRow = VLD.VendingRow
      VL.VendCol = VLD.VendingColumn
      VL.EventType = EventTypeEnum.NotModified
      _VendLocations.Add(VL)
    Next
  End Sub

  ''' <summary>
  ''' A row/column pair may hold only one entry. A clash shows a message and leaves the list
  ''' unchanged.
  ''' </summary>
  Private Sub AddProduct(Prod As libLockdown.Product, VendRow As String, VendCol As String)
    Dim AddValid As Boolean = True
    Dim CountExisting = (From L In _VendLocations _
                         Where L.VendRow = VendRow _
                         AndAlso L.VendCol = VendCol).Count()

    If CountExisting > 0 Then
      MessageBox.Show(Me, "A product already exists in this location.", "Location Already In Use", MessageBoxButtons.OK, MessageBoxIcon.Error)
      AddValid = False
    End If

    If AddValid Then
      ' The new RefID is one past the highest, not Count+1, so gaps left by removals are not
      ' reused. For example, existing RefIDs 1, 2 and 4 give 5.
      Dim MaxRefID As Integer = 0
      If _VendLocations.Count > 0 Then
        MaxRefID = (From L As VendLocStruct In _VendLocations Select L.RefID).Max
      End If

      Dim VendLoc As New VendLocStruct
      VendLoc.RefID = MaxRefID + 1
      VendLoc.LocDetailID = 0
      VendLoc.ProductID = Prod.ProductID
      VendLoc.ProductCode = Prod.OrderCode
      VendLoc.ProductName = Prod.ShortDescription
      VendLoc.VendRow = VendRow
      VendLoc.VendCol = VendCol
      VendLoc.EventType = EventTypeEnum.Add
      _VendLocations.Add(VendLoc)
    End If
  End Sub

  ''' <summary>
  ''' Only the slot moves; the product of an existing entry is never changed here.
  ''' </summary>
  Private Sub EditProduct(RefID As Integer, VendRow As String, VendCol As String)
    Dim VendLoc As VendLocStruct = FindVendLoc(RefID)
    If Not IsNothing(VendLoc) Then
      Dim AddValid As Boolean = True

      ' Moving to the slot it already holds is treated as no change, so EventType is not bumped to
      ' Edit.
      If VendLoc.VendRow = VendRow AndAlso VendLoc.VendCol = VendCol Then
        AddValid = False
      End If

      If AddValid Then
        ' The entry itself is excluded from the count so it cannot clash with its own current
        ' slot.
        Dim CountExisting = (From L In _VendLocations _
                             Where L.VendRow = VendRow _
                             AndAlso L.VendCol = VendCol _
                             AndAlso L.RefID <> RefID).Count()

        If CountExisting > 0 Then
          MessageBox.Show(Me, "A product already exists in this location.", "Location Already In Use", MessageBoxButtons.OK, MessageBoxIcon.Error)
          AddValid = False
        End If
      End If

      If AddValid Then
        ' The struct is a value copy, so it is taken out and a changed copy is re-added, which
        ' moves it to the end of the list. Display order is unaffected because binding sorts.
        _VendLocations.Remove(VendLoc)
        VendLoc.VendRow = VendRow
        VendLoc.VendCol = VendCol
        ' An entry never saved keeps Add even after edits, so it is inserted rather than updated.
        If VendLoc.LocDetailID > 0 Then
          VendLoc.EventType = EventTypeEnum.Edit
        Else
          VendLoc.EventType = EventTypeEnum.Add
        End If
        _VendLocations.Add(VendLoc)
      End If
    End If

  End Sub

  Private Sub RemoveProduct(RefID As Integer)
    Dim VendLoc As VendLocStruct = FindVendLoc(RefID)
    If Not IsNothing(VendLoc) Then
      _VendLocations.Remove(VendLoc)
    End If
  End Sub

  Private Function FindVendLoc(RefID As Integer) As VendLocStruct
    Return (From L In _VendLocations Where L.RefID = RefID).FirstOrDefault()
  End Function

  ''' <summary>
  ''' Clears the selection before swapping the data source and binds a sorted copy. The grid's row
  ''' order therefore differs from the order in _VendLocations.
  ''' </summary>
  Private Function BindVendingLocationDetails(ByVal LocationDetails As List(Of VendLocStruct))
    gridVendingLocationDetails.BeginUpdate()
    If Not IsNothing(gridVendingLocationDetails.Selected) Then
      If gridVendingLocationDetails.Selected.Rows.Count > 0 Then
        gridVendingLocationDetails.Selected.Rows.Clear()
      End If
    End If
    gridVendingLocationDetails.DataSource = (From L In LocationDetails _
                   Order By L.VendRow, L.VendCol).ToList()
    gridVendingLocationDetails.EndUpdate()
  End Function

#End Region

#Region " Public Methods "

  Public Sub LoadCurrentLocations()
    'load vend locations according to current loaded vending location
    Dim VendLocDetailList As New libLockdown.VendingLocationDetailList
    ' With a location set, its saved details are loaded. Otherwise the user names a new location
    ' of up to 50 characters, and it is created in the database at once.
    If Not IsNothing(VendingLoc) Then
      VendLocDetailList.DBFind(True, libLockdown.VendingLocationDetailList.DBFindEnum.ByVendingLocationID, VendingLoc.VendingLocationID)
    Else
      'Vending location was not selected, get new vending location info from user and create new Vending location table in db
      Dim frm As New frmGetInfo
      frm.MaxInputLength = 50
      Dim dlgstatus As DialogResult
      dlgstatus = frm.ShowDialog("Please enter the name of this new vending location", "New Vending Location", frmGetInfo.DataType.Text)
      If dlgstatus = DialogResult.OK Then
        VendingLoc = New libLockdown.VendingLocation
        VendingLoc.LocationName = frm.UserInput
        VendingLoc.IsActive = True
        VendingLoc.IsOnsite = Not libLockdown.Globals.GlobalSettings.UserOptions.IsWarehouse("")
        VendingLoc.DBNew()
      Else
        ' On cancel, the location stays unset and the host is told to close; the list and grid are
        ' left as they were.
        VendingLoc = Nothing
        RaiseEvent CloseForm()
        Return
      End If
    End If
    ' The product filter is built from the loaded details, so the products those entries refer to
    ' are in the cache before seeding looks them up.
    Dim ProdWhereClause As String = VendLocDetailList.BuildList(libLockdown.VendingLocationDetailList.BuildListEnum.Products)
    _ProductList.DBFind(True, libLockdown.ProductList.DBFindEnum.ProductIDList, ProdWhereClause)
    ' With the site's active products, which AddLocation finds a typed code among.
    _ProductList.DBFind(False, libLockdown.ProductList.DBFindEnum.AllActiveProducts, "0")
    SeedVendLocList(VendLocDetailList)
    BindVendingLocationDetails(_VendLocations)
  End Sub

  Private Sub gridVendingLocationDetails_DoubleClickRow(sender As Object, e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles gridVendingLocationDetails.DoubleClickRow
    ' Reads the first selected row only. The product code is looked up again from ProductID in the
    ' cached product list.
    Dim RefID As Integer = gridVendingLocationDetails.Selected.Rows(0).Cells("RefID").Value
    Dim ProductCode As String = _ProductList.Find(libLockdown.ProductList.FindEnum.ByProductID, gridVendingLocationDetails.Selected.Rows(0).Cells("ProductID").Value).OrderCode
    Dim VendRow As String = gridVendingLocationDetails.Selected.Rows(0).Cells("VendRow").Value
    Dim VendCol As String = gridVendingLocationDetails.Selected.Rows(0).Cells("VendCol").Value
    RaiseEvent LocationSelected(RefID, ProductCode, VendRow, VendCol)
  End Sub

  ''' <summary>
  ''' Does nothing unless both row and column are non-empty. A positive RefID edits that entry and
  ''' ignores ProductCode. Otherwise the code must match a cached product, or InvalidProduct is
  ''' raised and the grid is not rebound.
  ''' </summary>
  Public Sub AddLocation(RefID As Integer, ProductCode As String, RowVal As String, ColVal As String)
    If Not String.IsNullOrEmpty(RowVal) AndAlso Not String.IsNullOrEmpty(ColVal) Then
      If RefID > 0 Then
        EditProduct(RefID, RowVal, ColVal)
      Else
        Dim Prod As libLockdown.Product = _ProductList.Find(libLockdown.ProductList.FindEnum.ByOrderCode, ProductCode)
        If IsNothing(Prod) Then
          RaiseEvent InvalidProduct(ProductCode)
          Return
        End If
        AddProduct(Prod, RowVal, ColVal)
      End If
      BindVendingLocationDetails(_VendLocations)
    End If
  End Sub

  Public Sub RemoveLocation(RefID As Integer)
    RemoveProduct(RefID)
    BindVendingLocationDetails(_VendLocations)
  End Sub

  Public Function GetVendingLocationDetails() As List(Of VendLocStruct)
    Return _VendLocations
  End Function

#End Region

  ''' <summary>
  ''' Copies every struct field into the grid cell of the same name, so the grid must define each of
  ''' these columns.
  ''' </summary>
  Private Sub gridVendingLocationDetails_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridVendingLocationDetails.InitializeRow
    If Not IsNothing(e.Row) Then
      If Not IsNothing(e.Row.ListObject) Then
        Dim Loc As VendLocStruct = CType(e.Row.ListObject, VendLocStruct)
        e.Row.Cells("LocDetailID").Value = Loc.LocDetailID
        e.Row.Cells("RefID").Value = Loc.RefID
        e.Row.Cells("ProductID").Value = Loc.ProductID
        e.Row.Cells("ProductCode").Value = Loc.ProductCode
        e.Row.Cells("ProductName").Value = Loc.ProductName
        e.Row.Cells("VendRow").Value = Loc.VendRow
        e.Row.Cells("VendCol").Value = Loc.VendCol
        e.Row.Cells("EventType").Value = Loc.EventType
      End If
    End If
  End Sub

End Class
