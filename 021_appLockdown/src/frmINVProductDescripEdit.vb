' Edits a product's long description: the load handler fills the text box from Product, and OK
' raises DescriptionSaved with the trimmed text, then closes. The form never changes Product
' itself, so the new text leaves only through that event.
Imports libLockdown

Public Class frmINVProductDescripEdit

    Public Event DescriptionSaved(ByVal Description As String)
    ''' <summary>
    ''' Must be set before the form loads, because Load reads its backing field _Product directly.
    ''' </summary>
    Public Property Product() As Product

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.LockIcon
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub


    Private Sub frmINVProductDescripEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtLongDescriptionEnglish.Text = _Product.LongDescription
        Me.txtLongDescriptionEnglish.Focus()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim Errors As String = ""

        If ValidateInfo(Errors) = True Then
            RaiseEvent DescriptionSaved(Me.txtLongDescriptionEnglish.Text.Trim)
            Me.Close()
        Else
            MsgBox(Errors, vbInformation)
        End If

    End Sub

    ''' <summary>
    ''' Only whitespace fails, e.g. "   " trims to length 0, so Errors gets the message and the
    ''' result is False.
    ''' </summary>
    Private Function ValidateInfo(ByRef Errors As String) As Boolean

        ValidateInfo = True

        If Me.txtLongDescriptionEnglish.Text.Trim.Length < 1 Then
            ValidateInfo = False
            Errors = "You must enter a value to continue" & vbNewLine
        End If

        Return ValidateInfo
    End Function

End Class
