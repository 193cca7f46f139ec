''' <summary>
''' The second Paragon roster import; it reads the roster lines as ParagonIO reads them. The code
''' base holds no other layout for this version.
''' </summary>
Public Class Paragon2IO
    Inherits ParagonIO
End Class
