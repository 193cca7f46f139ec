' Converts a commissary purchase receipt, read from a tagged text export in which each value sits
' on its own line, into a semicolon-delimited order file in the customer import folder for
' SiteCode. Import scans for fixed labels such as "ORDER NUMBER:", "INMATE NAME:", "ENDING
' BALANCE:", "TOTAL" and "SUB TOTAL" and reads each value a set number of lines after its label,
' with StripTags reducing a line to its inner text. Each order's items are collected as LineItem
' objects, given a tax rate from the site's customer record and price list, and written one row
' per item after a single header line. InputFile and SiteCode must be set before Import runs.
Option Strict On
Option Explicit On

Imports System.IO
Public Class GTPdfOrderImport
    Private _InputFile As String
    Private _OutputFile As String
    Private _Location As String = ""
    ''' <summary>
    ''' Opened by Import and closed in its Finally block; they are not used outside that call.
    ''' </summary>
    Private infile As StreamReader
    Private outfile As StreamWriter
    Private _SiteCode As String
    Public Property SiteCode() As String
        Get
            Return _SiteCode
        End Get
        Set(ByVal value As String)
            _SiteCode = value
        End Set
    End Property


    ''' <summary>
    ''' Price holds cents and Tax holds the customer's percentage rate. ID is the item's order code
    ''' and also its key in the per-order Hashtable.
    ''' </summary>
    Private Class LineItem
        Private _Name As String
        Private _Qty As Integer
        Private _Price As Integer
        Private _Tax As Double
        Private _ID As Integer
        Public Property Name() As String
            Get
                Return _Name
            End Get
            Set(ByVal value As String)
                _Name = value
            End Set
        End Property
        Public Property Quantity() As Integer
            Get
                Return _Qty
            End Get
            Set(ByVal value As Integer)
                _Qty = value
            End Set
        End Property
        Public Property Price() As Integer
            Get
                Return _Price
            End Get
            Set(ByVal value As Integer)
                _Price = value
            End Set
        End Property
        Public Property Tax() As Double
            Get
                Return _Tax
            End Get
            Set(ByVal value As Double)
                _Tax = value
            End Set
        End Property
        Public Property ID As Integer
            Get
                Return _ID
            End Get
            Set(value As Integer)
                _ID = value
            End Set
        End Property
    End Class

    Public Property InputFile() As String
        Get
            Return _InputFile
        End Get
        Set(ByVal value As String)
            _InputFile = value
        End Set
    End Property

    Public Property Location() As String
        Get
            Return _Location
        End Get
        Set(ByVal value As String)
            _Location = value
        End Set
    End Property

    Public Sub New()
        ' The name uses the yyyyMMdd_HHmmss format with no extension, so two instances built in
        ' the same second write to the same file name.
        _OutputFile = "Order_" & Date.Now.ToString("yyyyMMdd_HHmmss")
    End Sub

    Public Sub Import()
        infile = New StreamReader(_InputFile)
        Try
        ' The output path is CustomerImportPath\SiteCode\Order_...; StreamWriter overwrites an
        ' existing file and needs the folder to exist already.
        outfile = New StreamWriter(Path.Combine(Path.Combine(GlobalSettings.UserOptions.CustomerImportPath(), _SiteCode), _OutputFile))
        Dim orderdate As String
        Dim inmateid As String
        Dim lastname As String
        Dim firstname As String
        Dim middlename As String = ""
        Dim dormCell As String = ""
        Dim locationCode As String = ""
        Dim ordernum As String
        Dim payment As String
        Dim buffer As String
        Dim row As String()
        Dim items As Hashtable
        Dim eof As Boolean
        Dim li As LineItem

        ' Skip to the beginning of the receipt
        buffer = infile.ReadLine()
        Do While buffer.Trim().ToUpper() <> "COMMISSARY PURCHASE RECEIPT"
            buffer = StripTags(infile.ReadLine())
        Loop
        ' The line right after the heading is skipped and the next is taken as the order date.
        infile.ReadLine()
        orderdate = StripTags(infile.ReadLine())
        ' The header record is written once per file, before any order rows.
        outfile.WriteLine("2;" & SiteCode & ";1;1;" & orderdate)


        Do Until infile.Peek = -1 ' Read until we reach the end of the file
            items = New Hashtable

            ' Read buffer until we find the next order number
            eof = False
            ' The eof flag lets the search stop at end of input without calling ReadLine past the
            ' end.
            Do Until buffer.Trim.ToUpper = "ORDER NUMBER:" Or eof = True
                If infile.Peek <> -1 Then
                    buffer = StripTags(infile.ReadLine())
                Else
                    eof = True
                End If
            Loop


            If eof = False Then

                ' Get the order number
                infile.ReadLine()

                buffer = StripTags(infile.ReadLine())
                ' Every text value bound for the semicolon-delimited rows goes through
                ' modMisc.StripSemiColon first.
                ordernum = modMisc.StripSemiColon(buffer.Trim)

                ' Get the resident's name
                Do While buffer.Trim.ToUpper() <> "INMATE NAME:"
                    buffer = StripTags(infile.ReadLine())
                Loop
                infile.ReadLine()
                buffer = StripTags(infile.ReadLine())
                ' The name line is split on spaces. row(0) is the ID, row(1) is skipped, row(2) is
                ' the last name with its comma trimmed and row(3) is the first name. "A100 x DOE,
                ' JOHN Q" gives DOE, JOHN and middle name Q. Six parts set a dorm/cell from row(5)
                ' instead, and fewer than four parts throw.
                row = buffer.Split(" "c)
                inmateid = modMisc.StripSemiColon(row(0))
                lastname = modMisc.StripSemiColon(row(2).Trim(","c))
                firstname = modMisc.StripSemiColon(row(3))
                If row.Length = 5 Then middlename = modMisc.StripSemiColon(row(4))
                If row.Length = 6 Then dormCell = modMisc.StripSemiColon(row(5))
                If _Location.Length > 0 Then locationCode = _Location

                ' Get the payment
                Do While buffer.Trim.ToUpper() <> "ENDING BALANCE:"
                    buffer = StripTags(infile.ReadLine())
                Loop
                infile.ReadLine()
                ' Ending balance converted to cents as text; "12.5" becomes "1250". The same value
                ' goes on every row of the order.
                payment = CStr(CDbl(StripTags(infile.ReadLine())) * 100)

                Do While buffer.Trim.ToUpper() <> "TOTAL"
                    buffer = StripTags(infile.ReadLine())

                Loop
                'Skip next two
                buffer = infile.ReadLine()
                buffer = StripTags(infile.ReadLine())
                Do Until buffer.Trim.ToUpper() = "SUB TOTAL"
                    ' Each pass reads one item block, which starts at an item-number line and
                    ' holds name, quantity and price at fixed offsets.
                    li = New LineItem

                    ' Item number
                    li.ID = CInt(buffer.Substring(2))

                    ' Item name
                    infile.ReadLine()
                    li.Name = StripTags(infile.ReadLine())

                    ' Item quantity
                    infile.ReadLine()
                    li.Quantity = CInt(StripTags(infile.ReadLine()))

                    ' Item price
                    infile.ReadLine()
                    ' The first character of the price line is dropped and the rest is scaled to
                    ' cents, so "$1.25" becomes 125.
                    li.Price = CInt(CSng(StripTags(infile.ReadLine()).Substring(1)) * 100)

                    ' Hashtable.Add throws if the same item ID appears twice in one order.
                    items.Add(li.ID, li)

                    ' Skip to next item
                    Do
                        ' Lines are skipped until the next item line, recognized by its "80"
                        ' prefix, or until the subtotal label.
                        buffer = StripTags(infile.ReadLine())
                    Loop Until (buffer.StartsWith("80") = True Or buffer.Trim.ToUpper() = "SUB TOTAL")
                Loop

                ' Get the subtotal
                infile.ReadLine()
                Dim subtotal As Double = CDbl(StripTags(infile.ReadLine()).Substring(1))

                ' Skip next three
                infile.ReadLine()
                infile.ReadLine()
                infile.ReadLine()

                ' Get the total price
                Dim total As Double = CDbl(StripTags(infile.ReadLine()).Substring(1))

                Dim pl As New ProductPriceList

                Dim col As New FinancialEntityList
                Dim t As CustomerDetail
                Dim success As Boolean = False
                ' Runs once for every order: all customer-site entities are loaded and the one
                ' whose customer detail Code equals SiteCode is found. If none matches, Import
                ' ends with an exception, and rows written so far stay in the file.
                col.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.CustomerSite)
                For Each e In col
                    t = e.GetCustomerDetail()
                    If t.Code = _SiteCode Then
                        success = True
                        Exit For
                    End If
                Next
                If success Then
                    pl.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, t.PriceListID)

                    ' Get the tax rate for each of these items
                    Dim plist As New ProductList
                    Dim p As Product
                    plist.DBFind(True, ProductList.DBFindEnum.AllProducts)
                    For Each l As LineItem In items.Values
                        ' An item whose order code has no product raises a message box and is
                        ' still written, with zero tax. Other items take the customer's
                        ' TaxRatePercent only if their price entry is taxable.
                        p = plist.Find(ProductList.FindEnum.ByOrderCode, l.ID)
                        If p Is Nothing Then
                            MsgBox("SEVERE ERROR!" & vbCrLf & "ITEM " & CStr(l.ID) & " " & l.Name & " IS MISSING!", MsgBoxStyle.Critical)
                            l.Tax = 0
                        Else
                            Dim pp As ProductPrice = pl.Find(ProductPriceList.FindEnum.ByProductID, p.ProductID)
                            If pp.IsTaxable = False Then
                                l.Tax = 0
                            Else
                                l.Tax = t.TaxRatePercent
                            End If
                        End If
                    Next
                Else
                    Throw New Exception("Customer not found.")
                End If

                ' Add all the rows
                For Each li In items.Values
                    ' Row layout: ID, names, dorm/cell, location, three empty fields, item ID,
                    ' quantity, cents price, tax, payment, quantity again, an empty field, order
                    ' total and order number. Rows come out in Hashtable order, not receipt order.
                    outfile.WriteLine(inmateid & ";" & lastname & ";" & firstname & ";" & middlename & ";" & dormCell & ";" & locationCode & ";;;;" & CStr(li.ID) & ";" & CStr(li.Quantity) & ";" & CStr(li.Price) & ";" & CStr(li.Tax) & ";" & payment & ";" & CStr(li.Quantity) & ";;" & CStr(total) & ";" & ordernum)
                Next
            End If
            ' Names and dorm/cell are cleared so they don't carry into the next order;
            ' locationCode is not cleared.
            items.Clear()
            firstname = ""
            lastname = ""
            middlename = ""
            dormCell = ""
        Loop
        Finally
            infile.Close()
            ' outfile can still be Nothing here if its constructor threw.
            If outfile IsNot Nothing Then outfile.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the text between the first and second '&gt;' with any "&lt;/div" removed;
    ''' "&lt;div&gt;12.50&lt;/div&gt;" becomes "12.50". A line with no '&gt;' comes back unchanged.
    ''' </summary>
    Private Function StripTags(ByVal buffer As String) As String
        Dim row() As String = buffer.Split(">"c)
        If row.Length > 1 Then
            buffer = row(1)
            buffer = buffer.Replace("</div", "")
        End If
        Return buffer
    End Function
End Class
