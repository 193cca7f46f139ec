' Keeps values in memory by key, each with its own lifetime, and drops expired entries both on
' lookup and from a periodic timer. Entries live in a concurrent dictionary. When a maximum count
' is given, keys are also queued in first-insertion order so the oldest can be evicted once that
' count is exceeded. Remove keeps the dictionary and the queue in step, and the queue is swapped
' for a rebuilt copy under a shared lock object.
Imports System.Collections.Concurrent
Imports System.Linq
Imports System.Threading

Public Class Cache(Of keyType, valueType)
    ''' <summary>
    ''' Why we use a concurrent dictionary as compared to a standard dictionary:
    ''' http://msdn.microsoft.com/en-us/magazine/cc163709.aspx
    ''' </summary>
    Private ReadOnly _cachedItems As New ConcurrentDictionary(Of keyType, CacheItem(Of valueType))
    ''' <summary>
    ''' Int32.MaxValue means there is no cap: the key queue stays empty and eviction by count is
    ''' off.
    ''' </summary>
    ReadOnly Property MaxNumberOfCachedItems As Integer
    ''' <summary>
    ''' Keys in order of first insertion, oldest at the front; filled only when the cap is active.
    ''' </summary>
    Private Property _cachedItemsQueue As New ConcurrentQueue(Of keyType)
    Private ReadOnly _cleanUpCache_Timer As Threading.Timer

#Region "Supporting functions and properties"
    ''' <summary>
    ''' With no maximum, only expiry ever removes entries.
    ''' </summary>
    Public Sub New(cleanupFrequencyInMinutes As Integer)
        Me.New(cleanupFrequencyInMinutes, Int32.MaxValue)
    End Sub

    Public Sub New(cleanupFrequencyInMinutes As Integer, maxNumberOfCachedItems As Integer)

        '' Set the cleanup timer
        Dim cleanupFrequencyInMilliSeconds As Integer = cleanupFrequencyInMinutes * 60 * 1000
        ' The first tick comes after one full period and then repeats every period; for example, 5
        ' minutes gives 300000 ms.
        Me._cleanUpCache_Timer = New Threading.Timer(Sub() CleanUpTimer_Tick(), Nothing,
                                           cleanupFrequencyInMilliSeconds, cleanupFrequencyInMilliSeconds)

        '' Set the max number of cache items
        Me.MaxNumberOfCachedItems = maxNumberOfCachedItems
    End Sub

    Private Sub CleanUpTimer_Tick()
        If CacheCapActive Then
            ' The queue is cleaned first, so that RemoveZombieCache can then drop dictionary
            ' entries that have no queued key.
            RemoveZombieKeys()
            RemoveZombieCache()
        Else
            ' With no cap the queue is empty, so expired entries can only be found by scanning the
            ' whole dictionary.
            For Each cachedEntry In _cachedItems
                If cachedEntry.Value.IsExpired Then Remove(cachedEntry.Key)
            Next
        End If

        RemoveExpiredCache()
    End Sub

    Private ReadOnly Property CacheCapActive As Boolean
        Get
            Return Not MaxNumberOfCachedItems = Int32.MaxValue
        End Get
    End Property

    Private Property _cacheLock As Object = New Object
    Private Sub RemoveZombieKeys()
        SyncLock _cacheLock
            Dim cleanedQueue As New Queue(Of keyType)
            For Each cachedKey In _cachedItemsQueue
                ' Me(...) is the Contains default property, which also removes the key if it has
                ' expired, so only live keys are kept, in their original order.
                If Me(cachedKey) Then cleanedQueue.Enqueue(cachedKey)
            Next

            _cachedItemsQueue = New ConcurrentQueue(Of keyType)
            While cleanedQueue.Count > 0
                _cachedItemsQueue.Enqueue(cleanedQueue.Dequeue())
            End While
        End SyncLock
    End Sub

    Private Sub RemoveZombieCache()
        Dim cacheToRemove = (From cacheItem In _cachedItems Select cacheItem.Key) _
            .Where(Function(cacheItemKey) Not _cachedItemsQueue.Contains(cacheItemKey))
        For Each itm In cacheToRemove
            Dim tmp As CacheItem(Of valueType) = Nothing
            _cachedItems.TryRemove(itm, tmp)
        Next
    End Sub

    Private Sub RemoveExpiredCache()
        Dim oldestKey As keyType
        Dim cachedItem As CacheItem(Of valueType)
        ' Only the front of the queue is checked. The loop stops at the first oldest key that is
        ' live or absent from the dictionary, so expired keys behind it wait for a later lookup or
        ' tick. A Nothing from the null-conditional tests counts as false.
        Do While (_cachedItemsQueue?.Count > 0) AndAlso
            (_cachedItemsQueue?.TryPeek(oldestKey) AndAlso _cachedItems.TryGetValue(oldestKey, cachedItem)) AndAlso
            (cachedItem?.IsExpired)
            Remove(oldestKey)
        Loop
    End Sub
#End Region

    Default Public ReadOnly Property Contains(ByVal itemKey As keyType) As Boolean
        Get
            RemoveExpiredCache()
            Dim cachedItem As CacheItem(Of valueType) = Nothing
            If _cachedItems.TryGetValue(itemKey, cachedItem) AndAlso cachedItem.IsExpired Then Remove(itemKey)
            Return _cachedItems.ContainsKey(itemKey)
        End Get
    End Property

    Public Sub Cache(ByVal cacheKey As keyType, ByVal cacheItem As valueType, ByVal durationToCacheInMinutes As Integer)
        Dim newCacheItem As New CacheItem(Of valueType)(cacheItem, durationToCacheInMinutes)

        SyncLock _cacheLock
            ' This is checked before the write, so updating an existing key keeps its original
            ' queue position and is not queued twice.
            Dim isNewKey As Boolean = Not _cachedItems.ContainsKey(cacheKey)
            '' Insert new value or update existing value
            _cachedItems(cacheKey) = newCacheItem
            If CacheCapActive AndAlso isNewKey Then
                '' Add key to queue based off of age
                _cachedItemsQueue.Enqueue(cacheKey)

                ' At most one key is evicted per insert; for example, with a maximum of 2,
                ' inserting A, B, C gives a queue of 3, which is more than 2, so A is removed.
                FilterCacheBasedOffMaxCacheItems()
            End If
        End SyncLock
    End Sub

    Private Sub FilterCacheBasedOffMaxCacheItems()
        If _cachedItemsQueue?.Count > MaxNumberOfCachedItems Then
            Dim oldestKey As keyType
            If _cachedItemsQueue?.TryPeek(oldestKey) Then
                Remove(oldestKey)
            End If
        End If
    End Sub

    Public Function Find(ByVal cacheKey As keyType) As valueType
        Dim cachedItem As CacheItem(Of valueType)

        '' Cache item found, cached item has not expired then return
        _cachedItems.TryGetValue(cacheKey, cachedItem)
        ' A missing key is treated like an expired one: Remove is still called and the default of
        ' valueType is returned.
        If cachedItem Is Nothing OrElse cachedItem.IsExpired Then
            Remove(cacheKey) '' Remove the item if it has expired
            Return Nothing  '' Cached item has expired
        End If

        Return cachedItem.Item
    End Function

    Private Sub Remove(cacheKey As keyType)
        '' Attempt to remove cacheItem
        _cachedItems?.TryRemove(cacheKey, Nothing)

        If CacheCapActive Then
            '' Remove key from _cachedItemsQueue
            SyncLock _cacheLock
                ' Rebuilds the queue without any occurrence of the key, keeping the remaining keys
                ' in order.
                _cachedItemsQueue = New ConcurrentQueue(Of keyType)(_cachedItemsQueue.Where(Function(queuedKey) Not EqualityComparer(Of keyType).Default.Equals(queuedKey, cacheKey)))
            End SyncLock
        End If
    End Sub

End Class
