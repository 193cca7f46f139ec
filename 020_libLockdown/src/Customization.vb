''' <summary>
''' Groups fixed integer and string constants with a CustomizeComments instance that is created for
''' each Customization object.
''' </summary>
Public Class Customization

#Region "Hard customization codes (used in Customization DataTable)"

    ' Administrative
    Const VENDOR As Integer = 1
    Const CUSTOMER As Integer = 1

    ' Administrative
    Friend Const ADMIN_USER As String = "VENDORADMIN"
    Friend Const ADMIN_PASS As String = "PLACEHOLDER_PASSWORD"

#End Region

#Region "Comments"

    Public Comments As New CustomizeComments

#End Region


    Public Sub New()

    End Sub

End Class

''' <summary>
''' Its fields are public, so callers can replace the default Open Account text on any instance.
''' </summary>
Public Class CustomizeComments

    Public OpenAccount As String = "Open Account"

    Public Sub New()

    End Sub

End Class
