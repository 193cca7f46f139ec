''' <summary>
''' Holds private state: a WithEvents frmCCSwipe reference, whose events this class can handle, and
''' two strings.
''' </summary>
Public Class ucCreditCard

#Region " Private Variables"
    Private WithEvents frmSwipe As frmCCSwipe
    Private _DLSwipe As String
    Private _PhoneInfo As String

#End Region


End Class
