' Extends TFFileFromString with an overridable Inventory property that holds a FinancialEntity.
Imports clDatabase
Public Class TFProductIOBase
    Inherits TFFileFromString

#Region "Public properties"
    Public Overridable Property Inventory As FinancialEntity
#End Region

End Class
