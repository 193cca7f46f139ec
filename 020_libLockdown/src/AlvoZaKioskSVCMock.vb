' Declares an empty mock class that has no members and implements no interfaces.
Imports libLockdown
Namespace Global.libLockdown
Public Class AlvoZaKioskSVCMock
End Class
End Namespace
