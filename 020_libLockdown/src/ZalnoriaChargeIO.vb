''' <summary>
''' Imports the Zalnoria charge feed: the whole feed is collected and the charges and cash bonds in
''' it are handled as NorrofenBondingChargeInterface handles them. The code base holds no other
''' layout for this feed.
''' </summary>
Public Class ZalnoriaChargeIO
    Inherits NorrofenBondingChargeInterface
End Class
