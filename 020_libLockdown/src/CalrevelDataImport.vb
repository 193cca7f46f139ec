''' <summary>
''' STAND-IN: the one-time conversion of a site's data from the Calrevel system's DB2 database.
''' Neither the DB2 database nor a description of its tables is part of this code base, so
''' LoadCalrevelDatabase refuses with NotSupportedException instead of converting anything. The
''' progress events are those the main window listens to during a conversion.
''' </summary>
Public Class CalrevelDataImport

    Public Event MaximumChanged(ByVal Max As Long)
    Public Event ProgressUpdate(ByVal Value As Long)

    Public Sub LoadCalrevelDatabase(ByVal UserName As String, ByVal Password As String, ByVal Server As String, ByVal DatabaseName As String, ByVal PreloadInmates As Boolean)
        Throw New NotSupportedException("Converting a Calrevel DB2 database (" & DatabaseName & " on " & Server & ") is not available in this build.")
    End Sub
End Class
