''' <summary>
''' STAND-IN: the one-time conversion of a site's residents from the Canteen system. The conversion
''' reads no file (the options screen gives it none); it reads the Canteen system's own database,
''' and neither that database nor a description of its tables is part of this code base, so Import
''' refuses with NotSupportedException instead of converting anything, as CalrevelDataImport does.
''' </summary>
Public Class CanteenImport

    ''' <summary>The text a conversion returns is shown after "Import Complete".</summary>
    Public Function Import() As String
        Throw New NotSupportedException("Converting residents from the Canteen system's database is not available in this build.")
    End Function
End Class
