''' <summary>
''' Keeps one shared full product menu and, for each viewing user, what the full menu's Except
''' returns for that user's restriction-checked menu. It also hands out lazily created singletons
''' for commissary, reduced commissary and vend use; each factory uses its size arguments only on
''' the first call. UpdateCachedMenuUsing keys the full menu by the vending machine's GUIDReference
''' for a VendProductMenu and by a fixed GUID otherwise. It builds a user entry when forced or when
''' none exists, caching it for 15 minutes. GetMenuFor fills a missing entry that way, then returns
''' the full menu's Except of that entry with the entry's indigent flag. Both run under one lock
''' shared by all instances, which the nested call re-enters on the same thread.
''' </summary>
Public Class ProductMenuCache
    Public ReadOnly Property CachedFullMenu As ProductMenu
        Get
            Return _FullMenuCache
        End Get
    End Property
    Private ReadOnly _ProductMenus As New Cache(Of Guid, ProductMenu)(15, 50)
    Private ReadOnly _TimeToLiveInMinutes As Integer = 15
    Private ReadOnly _SingleMenuGroupingGuid As New Guid("8b1d2bdd-8097-40c6-8cee-b4e6d370448c")
    Private Shared _CachedMenu As ProductMenuCache
    Private Shared _CachedMenuReduced As ProductMenuCache
    Private Shared _CachedVendMenu As ProductMenuCache
    Private _FullMenuCache As ProductMenu
    Private _FullMenuCacheDate As Date
    Private _FullMenuCacheIntervalMinutes As Integer = 15
    Private _FullMenuGUID As Guid = Guid.Empty
    Private Shared _MenuLock As New Object

    Public Sub New()
        _ProductMenus = New Cache(Of Guid, ProductMenu)(15, 50)
    End Sub

    Public Sub New(ByVal MaxCachedItems As Integer, ByVal CacheDuration As Integer)
        _ProductMenus = New Cache(Of Guid, ProductMenu)(CacheDuration, MaxCachedItems)
    End Sub

    Public Shared Function CommissaryInstance(ByVal MaxCacheSize As Integer, ByVal CacheDuration As Integer) As ProductMenuCache
        If _CachedMenu Is Nothing Then
            SyncLock _MenuLock
                If _CachedMenu Is Nothing Then
                    _CachedMenu = New ProductMenuCache(MaxCacheSize, CacheDuration)
                End If
            End SyncLock
        End If

        Return _CachedMenu
    End Function

    Public Shared Function ReducedCommissaryInstance(ByVal MaxCacheSize As Integer, ByVal CacheDuration As Integer) As ProductMenuCache
        If _CachedMenuReduced Is Nothing Then
            SyncLock _MenuLock
                If _CachedMenuReduced Is Nothing Then
                    _CachedMenuReduced = New ProductMenuCache(MaxCacheSize, CacheDuration)
                End If
            End SyncLock
        End If

        Return _CachedMenuReduced
    End Function

    Public Shared Function VendInstance() As ProductMenuCache
        If IsNothing(_CachedVendMenu) Then
            SyncLock _MenuLock
                If IsNothing(_CachedVendMenu) Then
                    _CachedVendMenu = New ProductMenuCache(500, 15)
                End If
            End SyncLock
        End If

        Return _CachedVendMenu
    End Function

    Public Sub UpdateCachedMenuUsing(ByVal productMenu As ProductMenu, ByVal userViewingMenu As FinancialEntity)
        UpdateCachedMenuUsing(productMenu, userViewingMenu, False)
    End Sub

    Public Sub UpdateCachedMenuUsing(ByVal productMenu As ProductMenu, ByVal userViewingMenu As FinancialEntity, ForceRefresh As Boolean)
        SyncLock _MenuLock
        Dim grpGuid As Guid = Guid.Empty

        ' Figure out which grouping guid to use
        Dim menuType As Type = productMenu.[GetType]()
        If menuType Is GetType(VendProductMenu) Then
            grpGuid = New Guid(DirectCast(productMenu, VendProductMenu).VendMachine.GUIDReference)
        Else
            grpGuid = _SingleMenuGroupingGuid
        End If

        ' Rebuilds the full menu when none is held, it belongs to another grouping guid, or it is
        ' older than 15 minutes. For example, one cached at 10:00 is rebuilt on the first call after 10:15.
        If _FullMenuCache Is Nothing OrElse _FullMenuGUID <> grpGuid OrElse _FullMenuCacheDate.AddMinutes(_FullMenuCacheIntervalMinutes) < Date.Now Then
            _FullMenuGUID = grpGuid
            productMenu.GenerateMenuFor(userViewingMenu)
            CacheFullMenu(productMenu.Copy)
        End If

        If ForceRefresh OrElse Not ContainsUser(userViewingMenu) Then
            productMenu.GenerateMenuFor(userViewingMenu, True)
            CacheRestrictedItems(userViewingMenu, productMenu.Copy)
        End If
        End SyncLock
    End Sub

    Default Public ReadOnly Property ContainsUser(ByVal user As FinancialEntity) As Boolean
        Get
            Return _ProductMenus(user.GUIDRef)
        End Get
    End Property

    Public Function GetMenuFor(ByVal user As FinancialEntity, ByVal menu As KioskProductMenu) As ProductMenu
        SyncLock _MenuLock
        Dim cachedMenu As ProductMenu = _ProductMenus.Find(user.GUIDRef)?.Copy

        If cachedMenu Is Nothing Then
            UpdateCachedMenuUsing(menu, user)
            cachedMenu = _ProductMenus.Find(user.GUIDRef).Copy
        End If

        Dim result As ProductMenu = CachedFullMenu.Except(cachedMenu)
        result.SetIndigentSetting(cachedMenu.GetIndigentSetting)

        Return result
        End SyncLock
    End Function

    Public Sub CacheFullMenu(ByVal productMenu As ProductMenu)
        _FullMenuCache = productMenu
        _FullMenuCacheDate = Date.Now
    End Sub

    Public Sub CacheRestrictedItems(ByVal user As FinancialEntity, ByVal productMenu As ProductMenu)
        Dim result As ProductMenu = CachedFullMenu.Except(productMenu)
        _ProductMenus.Cache(user.GUIDRef, result, _TimeToLiveInMinutes)
    End Sub
End Class
