''' <summary>
''' Base class for custom data filtering objects used to filter datasets 
''' passed to data providers during report preview.
''' </summary>
Public MustInherit Class CustomDataFilter
End Class
