''' <summary>
''' Imports semicolon-separated product lines into the product catalog, creating or updating each
''' product matched by its scan code and attaching a gender restriction limit when the line asks for
''' one. BeforeImport must run before any line: it loads all products, groups and restriction limits
''' into the private lists and finds or creates two named restrictions, each with one gender rule,
''' keeping their IDs in the two restriction fields. ProcessImportLine then parses each line with
''' ParseProductLine, matches it against those cached lists, and writes the product and any limit
''' straight to the database.
''' </summary>
Public Class GeorgiaProductIO
    Inherits TFFileFromString
    ''' <summary>
    ''' These three lists are caches filled by BeforeImport and searched for every line, so matching
    ''' needs no database query per line.
    ''' </summary>
    Private _Products As New ProductList
    Private _ProductGroups As New ProductGroupList
    Private _Limits As New RestrictionLimitList
    ''' <summary>
    ''' IDs of the two restrictions found or created in BeforeImport; they stay zero until it has
    ''' run.
    ''' </summary>
    Private _MaleRestrictionID As Integer
    Private _FemaleRestrictionID As Integer
    Enum GeorgiaProductIOFormat
        Site = 0
        ItemID = 0
        ScanCode = 1
        Description = 2
        Price = 3
        Category = 4
        SalesType = 5
        GenderRestriction = 6
    End Enum
    Private Structure ImportLine
        Dim ScanCode As String
        Dim ItemID As String
        Dim ShortDescription As String
        Dim SalePrice As String
        Dim GroupName As String
        Dim SalesType As String
        Dim GenderRestriction As String
    End Structure
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim p As ImportLine
        ' A line with fewer than eight fields comes back with empty fields, so the scan code check
        ' below rejects it with a line-numbered exception.
        p = ParseProductLine(Line, LineNumber)

        If Not IsNumeric(p.ScanCode) Then
            Throw New System.Exception("Line " & LineNumber & " has a non-numeric scan code.")
        End If
        If Not IsNumeric(p.ItemID) Then
            Throw New System.Exception("Line " & LineNumber & " has a non-numeric item id.")
        End If

        Dim Prod As Product
        Prod = Nothing
        Dim ep As Product
        ' Linear match of OrderCode against the scan code; both go through CInt, so a scan code of
        ' "0042" matches OrderCode 42.
        For Each ep In _Products
            If ep.OrderCode = CInt(p.ScanCode) Then
                Prod = ep
                Exit For
            End If
        Next
        If Prod Is Nothing Then
            Prod = _Products.NewProduct
        End If
        Prod.ShortDescription = p.ShortDescription
        ' The file gives the price in currency units and it is stored in cents, so "1.25" becomes
        ' 125.
        Prod.SalePrice = CInt(p.SalePrice * 100)
        Prod.OrderCode = CInt(p.ScanCode)
        Dim gr As ProductGroup
        ' Group names are compared ignoring case and surrounding spaces; with no match the GroupID
        ' keeps its previous value, and with several matches the last one wins.
        For Each gr In _ProductGroups
            If gr.Name.ToUpper.Trim = p.GroupName.ToUpper.Trim Then
                Prod.GroupID = gr.GroupID
            End If
        Next
        ' The product is saved before the restriction step because that step reads Prod.ProductID.
        If Prod.IsNew Then
            Prod.DBNew(Nothing)
        Else
            Prod.DBUpdate(Nothing)
        End If
        ' Any other value, including an empty field, leaves restriction limits untouched.
        If p.GenderRestriction.ToUpper.Trim = "FEMALE" Or p.GenderRestriction.ToUpper.Trim = "MALE" Then
            Dim rl As RestrictionLimit
            If p.GenderRestriction.ToUpper.Trim = "FEMALE" Then
                rl = _Limits.FindProduct(_MaleRestrictionID, Prod.ProductID)
            Else
                rl = _Limits.FindProduct(_FemaleRestrictionID, Prod.ProductID)
            End If
            ' An existing limit for this product and restriction is reused, so importing the same
            ' file again updates rather than adds limits.
            If rl Is Nothing Then
                rl = _Limits.NewRestrictionLimit
            End If
            rl.ProductID = Prod.ProductID
            ' The quantity is reset to zero on every import, overwriting any value set since.
            rl.QtySingle = 0
            If p.GenderRestriction.ToUpper.Trim = "FEMALE" Then
                rl.RestrictionID = _MaleRestrictionID
            Else
                rl.RestrictionID = _FemaleRestrictionID
            End If
            If rl.IsNew Then
                rl.DBNew(Nothing)
            Else
                rl.DBUpdate(Nothing)
            End If
        End If
    End Function

    Private Function ParseProductLine(ByVal line As String, ByVal linenumber As Integer) As ImportLine
        ' Field order is item id, scan code, description, price, group, sales type, gender; for
        ' example "7;0042;Soap;1.25;Hygiene;S;MALE;" splits into the eight fields required, and
        ' any fields past the seventh are ignored.
        Dim sSpl() As String = line.Split(New Char() {";"c})

        Dim Ret As ImportLine
        If sSpl.Length >= 8 Then
            Ret.ScanCode = sSpl(1)
            Ret.ItemID = sSpl(0)
            Ret.ShortDescription = sSpl(2)
            Ret.SalePrice = sSpl(3)
            Ret.GroupName = sSpl(4)
            Ret.SalesType = sSpl(5)
            Ret.GenderRestriction = sSpl(6)
        End If

        Return Ret
    End Function
    ''' <summary>
    ''' Recreates the product and group caches so each import starts from current database contents.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        _Products = New ProductList
        _Products.DBFind(True, ProductList.DBFindEnum.AllProducts, 0)
        _ProductGroups = New ProductGroupList
        _ProductGroups.DBFind(ProductGroupList.DBFindEnum.All, 0)
        _Limits.DBFind(RestrictionLimitList.DBFindEnum.All, 0)
        Dim rl As New RestrictionList
        ' Looked up by name so every import reuses one restriction; it and its rule are created
        ' only the first time.
        rl.dbfind(RestrictionList.DBFindEnum.ByName, "IMPORT PRODUCTS MALE")
        If rl.Count = 0 Then
            Dim r As Restriction
            r = rl.NewRestriction
            r.IsActive = True
            r.IsAutoAssign = True
            r.PeriodType = Restriction.RestrictionDateType.Days
            r.Name = "IMPORT PRODUCTS MALE"
            r.DBNew(Nothing)
            _MaleRestrictionID = r.RestrictionID
            Dim rrl As New RestrictionRuleList
            Dim rr As RestrictionRule
            rr = rrl.NewRestrictionRule
            ' The rule is saved after the restriction so that r.RestrictionID is already set.
            rr.Gender = "M"
            rr.RestrictionID = r.RestrictionID
            rr.DBNew(Nothing)
        Else
            _MaleRestrictionID = rl(0).RestrictionID
        End If
        ' The female restriction follows the same steps with a rule for gender "F".
        rl.dbfind(RestrictionList.DBFindEnum.ByName, "IMPORT PRODUCTS FEMALE")
        If rl.Count = 0 Then
            Dim r As Restriction
            r = rl.NewRestriction
            r.IsActive = True
            r.IsAutoAssign = True
            r.PeriodType = Restriction.RestrictionDateType.Days
            r.Name = "IMPORT PRODUCTS FEMALE"
            r.DBNew(Nothing)
            _FemaleRestrictionID = r.RestrictionID
            Dim rrl As New RestrictionRuleList
            Dim rr As RestrictionRule
            rr = rrl.NewRestrictionRule
            rr.Gender = "F"
            rr.RestrictionID = r.RestrictionID
            rr.DBNew(Nothing)
        Else
            _FemaleRestrictionID = rl(0).RestrictionID
        End If
    End Function
End Class
