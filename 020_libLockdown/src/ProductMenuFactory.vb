''' <summary>
''' Builds ProductMenu instances through the shared Create property, which returns a new factory on
''' every read, so calls chain as ProductMenuFactory.Create.KioskMenu(). Every public method funnels
''' into the private four-argument Menu, which picks the concrete type from ProductMenuType. Kiosk
''' menus receive the data set and the reduced flag, which only KioskMenuReduced sets to True. Vend
''' menus receive the data set and the vending machine as their base table. Overloads without a data
''' set pass a new empty DataSet. An enum value outside the two cases yields Nothing.
''' </summary>
Public Class ProductMenuFactory
    Enum ProductMenuType
        KioskMenu = 0
        VendMenu = 1
    End Enum

    Public Shared ReadOnly Property Create As ProductMenuFactory
        Get
            Return New ProductMenuFactory
        End Get
    End Property

    Private Function Menu(ByVal type As ProductMenuType) As ProductMenu
        Return Menu(type, New DataSet)
    End Function

    Private Function Menu(ByVal type As ProductMenuType, ByVal underLyingDataSet As DataSet) As ProductMenu
        Return Menu(type, underLyingDataSet, Nothing, False)
    End Function

    Private Function Menu(ByVal type As ProductMenuType, ByVal underLyingDataSet As DataSet, ByRef BaseTable As TableBase, ByVal reduced As Boolean) As ProductMenu
        Select Case type
            Case ProductMenuType.KioskMenu
                Return New KioskProductMenu(underLyingDataSet, reduced)
            Case ProductMenuType.VendMenu
                Return New VendProductMenu(underLyingDataSet, BaseTable)
            Case Else
                Return Nothing
        End Select
    End Function

    Public Function KioskMenuReduced() As ProductMenu
        Return Menu(ProductMenuType.KioskMenu, New DataSet, Nothing, True)
    End Function

    Public Function KioskMenu() As ProductMenu
        Return KioskMenu(New DataSet)
    End Function

    Public Function KioskMenu(ByVal underLyingDataSet As DataSet) As ProductMenu
        Return Menu(ProductMenuType.KioskMenu, underLyingDataSet)
    End Function

    Public Function VendMenu(ByRef VendMachine As VendingMachine) As ProductMenu
        Return VendMenu(New DataSet, VendMachine)
    End Function

    Public Function VendMenu(ByVal underLyingDataSet As DataSet, ByRef VendMachine As VendingMachine) As ProductMenu
        Return Menu(ProductMenuType.VendMenu, underLyingDataSet, VendMachine, False)
    End Function
End Class
