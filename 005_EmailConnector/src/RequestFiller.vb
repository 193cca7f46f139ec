' Holds request-filling settings: reply tokens, a separator, product menu caches built from user
' options, and the current inventory, whose product list is reloaded whenever it is assigned.
Imports libLockdown
Imports System.Net.Mail

Partial Public Class RequestFiller

    Public Const SplitChar As String = ";"
    Private Const ResultToken As String = "RESULT"
    Private Const ResultError As String = "ERROR"

    Private Const _PhoneConnectorVersion As String = "30"
    Private _Inventory As libLockdown.FinancialEntity
    Private _InventoryProducts As InventoryProductList

    ''' <summary>
    ''' Shared, so this one flag covers every RequestFiller instance; it starts False.
    ''' </summary>
    Private Shared _BlockBondUpdates As Boolean = False

    Private ReadOnly Property _ProductMenuCache As ProductMenuCache
        Get
            ' Each read calls the factory again, passing the current cache size and duration
            ' options.
            Return ProductMenuCache.CommissaryInstance(Globals.GlobalSettings.UserOptions.ProductCacheSize(), Globals.GlobalSettings.UserOptions.ProductCacheDuration())
        End Get
    End Property
    Private ReadOnly Property _ReducedProductMenuCache As ProductMenuCache
        Get
            Return ProductMenuCache.ReducedCommissaryInstance(Globals.GlobalSettings.UserOptions.ProductCacheSize(), Globals.GlobalSettings.UserOptions.ProductCacheDuration())
        End Get
    End Property
    Private ReadOnly Property _VendMenuCache As ProductMenuCache
        Get
            Return ProductMenuCache.VendInstance
        End Get
    End Property

    Public Property Inventory As FinancialEntity
        Get
            Return _Inventory
        End Get
        Set(value As FinancialEntity)
            ' The value must not be Nothing, since the next line calls into it; reloading
            ' _InventoryProducts here keeps it matched to _Inventory.
            _Inventory = value
            _InventoryProducts = _Inventory.GetInventoryProducts
        End Set
    End Property

End Class
