''' <summary>
''' The resident import of the New World system at this site: resident lines read and posted as
''' NewWorldResidentIO reads them. The code base holds no other layout for this site's file.
''' </summary>
Public Class NewWorldTelrozaMD
    Inherits NewWorldResidentIO
End Class
