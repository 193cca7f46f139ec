''' <summary>
''' The Syrevel jail system interface: the resident download (csdownld.txt) is read, and the
''' per-resident invoice file written, in the comma-separated layouts CylaVelIO reads and writes.
''' The code base holds no other layout for this system.
''' </summary>
Public Class SyrevelIO
    Inherits CylaVelIO
End Class
