''' <summary>
''' Imports the jail system's comma-separated roster: each line opens, updates, reopens or moves
''' one resident account, and active residents missing from the file are closed, as
''' JailTrackerImportV2 does. The code base holds no other layout for this system's roster.
''' </summary>
Public Class ILEADSJMSInterface
    Inherits JailTrackerImportV2
End Class
