''' <summary>
''' Describes one sensitive-search field by type, length and value, with ID defaulting to -1;
''' DisplayName shows the enum name with underscores as spaces, adding " - " and the value for
''' Birthday, Other and Custom.
''' </summary>
Public Class SensitiveSearchFormatStruct


    Public Property ID As Integer = -1

    Public Property FieldType As modMisc.SensitiveSearchFieldEnum

    Public Property Length As Integer

    Public Property Value As String

    Public ReadOnly Property DisplayName As String
        Get
            Select Case FieldType
                Case modMisc.SensitiveSearchFieldEnum.Birthday, modMisc.SensitiveSearchFieldEnum.Other, modMisc.SensitiveSearchFieldEnum.Custom
                    Return FieldType.ToString.Replace("_", " ") & " - " & Value

                Case Else
                    Return FieldType.ToString.Replace("_", " ")

            End Select
        End Get
    End Property
End Class
