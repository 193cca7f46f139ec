''' <summary>
''' Base for product menus that keep their products in their own copy of a DataSet. Both
''' constructors copy the given DataSet, or a new one, and then call the overridden
''' InitProductsTable. That override therefore runs before the derived class's constructor body.
''' ResetData swaps in an empty DataSet and runs InitProductsTable again. CastToDataSet returns the
''' held DataSet itself, not a copy. The indigent flag is reached only through its getter and
''' setter.
''' </summary>
Public MustInherit Class ProductMenu
    Protected Property DataSet As DataSet
    Protected Property MenuIsIndigent As Boolean = False


    Protected MustOverride Sub InitProductsTable()

    Public MustOverride Sub GenerateMenuFor(ByVal userViewingMenu As FinancialEntity, Optional ByVal checkForRestrictions As Boolean = False)
    Public MustOverride Sub AddProduct(ByVal product As Product)
    Public MustOverride Function [Except](ByVal opposingProductMenu As ProductMenu) As ProductMenu
    Public MustOverride ReadOnly Property ProductCount() As Integer
    Public MustOverride Function Copy() As ProductMenu
    Public MustOverride Function Find(ByVal FindType As System.Enum, ByVal val As Object) As DataRow

    Public Sub New()
        Me.New(New DataSet)
    End Sub

    Public Sub New(ByVal dataSet As DataSet)
        Me.DataSet = dataSet.Copy
        InitProductsTable()
    End Sub

    Public Function CastToDataSet() As DataSet
        Return DataSet
    End Function

    Protected Sub ResetData()
        Me.DataSet = New DataSet
        InitProductsTable()
    End Sub

    Public Function GetIndigentSetting() As Boolean
        Return MenuIsIndigent
    End Function

    Public Sub SetIndigentSetting(value As Boolean)
        MenuIsIndigent = value
    End Sub
End Class
