''' <summary>
''' Converts a semicolon-delimited menu file into a pipe-delimited one, one output line per input
''' line, using product data from the database. BeforeImport loads all products, and this must
''' happen before any line is processed, because each line's order code must match a loaded product
''' or the line throws. AfterImport writes the accumulated text to a fixed file path.
''' </summary>
Public Class clRalvotecMenuConvert
    Inherits libLockdown.TFFileFromString
    ''' <summary>
    ''' Field positions within an input line.
    ''' </summary>
    Public Enum RalvotecProductFormat
        IsActive
        OrderCode
        Description
        GroupName
        Price
    End Enum

    Private Structure ImportLine
        Public IsActive As Boolean
        Public OrderCode As Integer
        Public Description As String
        Public GroupName As String
        Public Price As Double
    End Structure

    ''' <summary>
    ''' Never cleared, so it holds every line processed by this instance.
    ''' </summary>
    Dim ConvertedFile As New Text.StringBuilder
    Dim _Products As New ProductList
    Dim _ProductGroups As New ProductGroupList

    Private Function ParseProductLine(ByVal line As String, ByVal linenumber As Integer) As ImportLine
        Dim strAry() As String
        Dim RetVal As New ImportLine

        strAry = line.Split(";"c)
        ' Lines with fewer than five fields return the default structure: inactive, order code 0
        ' and price 0.
        If strAry.Length >= 5 Then
            ' The first field is a suppression flag, so it is inverted: True there makes the
            ' product inactive.
            RetVal.IsActive = Not CBool(strAry(RalvotecProductFormat.IsActive))
            RetVal.OrderCode = CInt(strAry(RalvotecProductFormat.OrderCode))
            RetVal.Description = strAry(RalvotecProductFormat.Description)
            RetVal.GroupName = strAry(RalvotecProductFormat.GroupName)
            RetVal.Price = CDbl(strAry(RalvotecProductFormat.Price))
        End If
        Return RetVal
    End Function

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim MCLine As ImportLine
        Dim CurrentProduct As Product

        MCLine = ParseProductLine(Line, LineNumber)

        ' Only the order code is taken from the input; the description and group come from the
        ' stored product.
        CurrentProduct = _Products.Find(ProductList.FindEnum.ByOrderCode, MCLine.OrderCode)
        If CurrentProduct Is Nothing Then Throw New Exception("Product does not exist")

        ' Output shape is order code, short description, two prices, fixed fields, then the group
        ' code, e.g. 101|Chips|1.5|1.5|0||||True|True||3.
        ConvertedFile.Append(CurrentProduct.OrderCode)
        ConvertedFile.Append("|")
        ConvertedFile.Append(CurrentProduct.ShortDescription)
        ConvertedFile.Append("|")
        If MCLine.IsActive = False Then
            ConvertedFile.Append("-1|-1|") 'supress 0 price before min price
        Else
            ConvertedFile.Append(MCLine.Price)
            ConvertedFile.Append("|")
            ConvertedFile.Append(MCLine.Price)
            ConvertedFile.Append("|")
        End If
        ConvertedFile.Append("0||||True|True||")
        ConvertedFile.Append(CurrentProduct.Group.GroupCode)
        ConvertedFile.Append(vbCrLf)
    End Function

    Protected Overrides Function BeforeImport() As String
        _Products.DBFind(True, ProductList.DBFindEnum.AllProducts, 0)
        _ProductGroups.DBFind(ProductGroupList.DBFindEnum.All, 0)
    End Function

    Protected Overrides Function AfterImport() As String
        ' This constructor overwrites any existing file at the path.
        Dim sw As New IO.StreamWriter("C:\Lockdownshare\convertedmenu.txt")
        sw.Write(ConvertedFile.ToString)
        sw.Close()
    End Function
End Class
