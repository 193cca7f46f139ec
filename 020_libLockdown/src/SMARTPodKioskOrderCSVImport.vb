''' <summary>
''' Imports fixed-width kiosk order lines and turns each one into an inserted or updated preorder
''' for a resident. ProcessImportLine parses each line into Lines and collects the distinct resident
''' IDs and item codes. AfterImport uses those collections to load the matching residents, inventory
''' products and unposted preorders in bulk, then resolves each line against them and hands it to
''' CreateLockdownOrder. BeforeImport must have set _SalesEntity before AfterImport or
''' CreateLockdownOrder runs, because both read its EntityID. Any line that fails to parse or
''' resolve is written to the event log and skipped, and the rest of the import carries on.
''' </summary>
Public Class SMARTPodKioskOrderCSVImport
  Inherits TFFileFromString

  ''' <summary>
  ''' Parsed ImportLine values, in file order, which AfterImport processes.
  ''' </summary>
  Private Lines As New ArrayList
  ''' <summary>
  ''' Distinct resident IDs from the parsed lines, used to build the resident in-list.
  ''' </summary>
  Private ResidentIDs As New ArrayList
  ''' <summary>
  ''' Distinct item codes from the parsed lines, used to look up products by order code.
  ''' </summary>
  Private OrderCodes As New ArrayList
  Private _SalesEntity As FinancialEntity
  ''' <summary>
  ''' Preorders inserted during this import, keyed "EntityID|ProductID", so a later line for the
  ''' same resident and product updates that preorder instead of inserting a second one.
  ''' </summary>
  Private _NewPreorders As New Hashtable

  ''' <summary>
  ''' Column layout of a 16-character line, e.g. "0000012345004203" gives resident "0000012345",
  ''' item 42 and quantity 3.
  ''' </summary>
  Private Enum SmartPodKioskOrderFormat
    ResidentID_Start = 0
    ResidentID_Length = 10
    ItemID_Start = 10
    ItemID_Length = 4
    Quantity_Start = 14
    Quantity_Length = 2
  End Enum

  Private Structure ImportLine
    Dim ResidentID As String
    Dim ItemID As Integer
    Dim Quantity As Integer
  End Structure

  Protected Overrides Function BeforeImport() As String
    ' Throwing here ends the import before any line is processed.
    _SalesEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.DefaultSaleEntityID)

    If _SalesEntity Is Nothing Then
      Throw New Exception("Could not find sales entity.")
    End If
  End Function

  Protected Overrides Function AfterImport() As String
    Dim myInventoryProductList As New InventoryProductList
    Dim myInventoryProduct As InventoryProduct = Nothing

    Dim myPreOrderList As New PreorderList
    Dim myPreorder As Preorder = Nothing
    Dim myProduct As Product


    Dim myOrderCodeProductHash As New Hashtable
    Dim myFinancialEntityList As New FinancialEntityList
    Dim myFinancialEntity As FinancialEntity = Nothing
    ' Both lists start with a -1 sentinel, so they are never empty and every later entry can be
    ' prefixed with a comma; for IDs A1 and O'B the result is ('-1','A1','O''B') with the quote
    ' doubled.
    Dim myResidentList As String = "('-1"
    Dim myProductList As String = "(-1"
    For Each Resident As String In ResidentIDs
      myResidentList &= "','" & Resident.Replace("'", "''")
    Next
    For Each OrderCode As Integer In OrderCodes
      ' An unknown code is logged once here and left out of the hash, so each line that uses it
      ' also fails and is logged again in the loop below.
      myProduct = GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByOrderCode, OrderCode)
      If Not myProduct Is Nothing Then
        myProductList &= "," & myProduct.ProductID
        If Not myOrderCodeProductHash.Contains(OrderCode) Then
          myOrderCodeProductHash.Add(OrderCode, myProduct.ProductID)
        End If
      Else
        modMisc.EventLogEntry(Me.GetType(), "SMART Pod Kiosk order import error. Invalid order code: """ & OrderCode & """" & vbCrLf & vbCrLf & "Commissary orders will get imported, but this item will not be ordered.", EventLogType.Error)
      End If
    Next
    myResidentList &= "')"
    myProductList &= ")"

    myFinancialEntityList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDList, myResidentList)

    ' Stock is matched only at the first configured inventory location.
    myInventoryProductList.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryIDAndProductIDInList, myProductList, GlobalSettings.InventoryLocations.Item(0).EntityID)
    ' Loads only unposted preorders for this sales entity and for residents that were actually
    ' found.
    myPreOrderList.DBFind(True, PreorderList.DBFindEnum.UnpostedBySaleEntityAndResidentList, _SalesEntity.EntityID, myFinancialEntityList.BuildEntityIDListString)

    For Each inputLine As ImportLine In Lines
      Try
        myFinancialEntity = myFinancialEntityList.Find(FinancialEntityList.FindEnum.ByResidentIDString, inputLine.ResidentID)
        If Not myFinancialEntity Is Nothing Then
          If myOrderCodeProductHash.Contains(inputLine.ItemID) Then
            myInventoryProduct = myInventoryProductList.Find(InventoryProductList.FindEnum.ByProductID, myOrderCodeProductHash(inputLine.ItemID))
            If Not myInventoryProduct Is Nothing Then
              myPreorder = myPreOrderList.Find(CInt(myFinancialEntity.EntityID), CLng(myInventoryProduct.ProductID))
              If myPreorder Is Nothing Then
                ' The preorder list was loaded before the loop, so it lacks preorders inserted
                ' earlier in this run; the cache fills that gap.
                myPreorder = CType(_NewPreorders(myFinancialEntity.EntityID & "|" & myInventoryProduct.ProductID), Preorder)
              End If
              CreateLockdownOrder(myFinancialEntity, myInventoryProduct, myPreorder, inputLine.Quantity)
            Else
              Throw New Exception("Could not find inventory product.")
            End If
          Else
            Throw New Exception("Could not add item with order code: """ & inputLine.ItemID & """ to order.")
          End If
        Else
          Throw New Exception("Could not find resident.")
        End If
      Catch ex As Exception
        ' A failure affects only this line; the loop continues with the next one.
        EventLogEntry(Me.GetType(), "SMART Pod Kiosk order import error. Resident ID: " & inputLine.ResidentID & " Item ID: " & inputLine.ItemID & " Quantity: " & inputLine.Quantity & vbCrLf & vbCrLf & ex.Message & vbNewLine & ex.StackTrace, EventLogType.Error)
      End Try


      ' Cleared so no lookup from this line carries into the next.
      myFinancialEntity = Nothing
      myInventoryProduct = Nothing
      myPreorder = Nothing
    Next
  End Function

  Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
    Dim myLine As ImportLine

    ' Shorter lines are ignored without logging, and characters beyond position 16 are not read.
    If Line.Length >= 16 Then
      Try
        myLine = ParseResidentLine(Line, LineNumber)

        Lines.Add(myLine)
        If Not ResidentIDs.Contains(myLine.ResidentID) Then
          ResidentIDs.Add(myLine.ResidentID)
        End If
        If Not OrderCodes.Contains(myLine.ItemID) Then
          OrderCodes.Add(myLine.ItemID)
        End If

      Catch ex As Exception
        EventLogEntry(Me.GetType(), "SMART Pod Kiosk order import error. Line Number: " & LineNumber & " Line: " & Line & vbCrLf & vbCrLf & ex.Message & vbNewLine & ex.StackTrace, EventLogType.Error)
      End Try
    End If
  End Function

  Private Function ParseResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
    Dim myLine As ImportLine

    myLine.ResidentID = Line.Substring(SmartPodKioskOrderFormat.ResidentID_Start, SmartPodKioskOrderFormat.ResidentID_Length).Trim
    ' A non-numeric item code or quantity makes Integer.Parse throw, so ProcessImportLine logs the
    ' line and does not add it.
    myLine.ItemID = Integer.Parse(Line.Substring(SmartPodKioskOrderFormat.ItemID_Start, SmartPodKioskOrderFormat.ItemID_Length).Trim())
    myLine.Quantity = Integer.Parse(Line.Substring(SmartPodKioskOrderFormat.Quantity_Start, SmartPodKioskOrderFormat.Quantity_Length).Trim())

    Return myLine
  End Function

  Public Sub CreateLockdownOrder(ByVal Resident As FinancialEntity, ByVal InventoryProduct As InventoryProduct, ByVal PreOrder As Preorder, ByVal Quantity As Integer)
    If PreOrder Is Nothing Then
      PreOrder = New Preorder
      PreOrder.OrderEntityID = Resident.EntityID
      PreOrder.SaleEntityID = _SalesEntity.EntityID
      PreOrder.ProductID = InventoryProduct.ProductID
      PreOrder.CustomerSiteID = GlobalSettings.OnsiteCustomer.EntityID
    End If

    PreOrder.CheckRestrictions = False
    PreOrder.SetQuantity(Resident, Quantity, Nothing, InventoryProduct)

    ' A preorder created above is inserted. One passed in from the loaded list or created earlier in this import is updated.
    If PreOrder.IsNew Then
      PreOrder.DBNew()
      ' Uses the same key format that AfterImport looks up.
      _NewPreorders(Resident.EntityID & "|" & InventoryProduct.ProductID) = PreOrder
    Else
      PreOrder.DBUpdate()
    End If
  End Sub

End Class
