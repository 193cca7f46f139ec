''' <summary>
''' The Calrevel resident conversion: reads the Calrevel fixed-width resident layout that
''' clCiscoCalrevelImport reads, creating or updating residents by resident ID.
''' </summary>
Public Class clCalrevelResidentConversion
    Inherits clCiscoCalrevelImport
End Class
