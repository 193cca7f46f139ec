''' <summary>
''' Returns an ODISGetInmateResult array for given credentials and module name.
''' </summary>
Public Interface IODIS

    Function GetCurrentInmate(ByVal username As String, ByVal password As String, ByVal moduleName As String) As ODISGetInmateResult()

End Interface
