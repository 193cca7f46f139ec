''' <summary>
''' InitExport takes a PendingExport; Export and SaveExport each return a Boolean.
''' </summary>
Public Interface iPendingExportInterface

    Function Export() As Boolean

    Function SaveExport() As Boolean

    Sub InitExport(ByVal PE As PendingExport)

End Interface
