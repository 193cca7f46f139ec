' Dialog that collects a billing ZIP code: the caller can set ZipCode to prefill the box, then
' reads ZipCode back after an OK result.
Imports libLockdown.cData

Public Class frmCCZIP

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

#Region "Property ZipCode"

    ''' <summary>
    ''' Changes only through the property setter or the close button, so a cancelled dialog keeps
    ''' the prefilled value.
    ''' </summary>
    Dim _ZIP As String = ""

    Public Property ZipCode() As String
        Get
            Return _ZIP
        End Get
        Set(ByVal NewValue As String)
            _ZIP = NewValue
        End Set
    End Property

#End Region

    Private Sub frmCCSwipe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        txtSwipeData.Text = _ZIP
        txtSwipeData.Focus()
    End Sub

    Private Sub frmCCSwipe_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Refocusing on every activation sends typing back to the text box after the window loses
        ' focus.
        txtSwipeData.Focus()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        _ZIP = txtSwipeData.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


    Private Sub lblCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCancel.Click
        Dim x As MsgBoxResult
        x = MsgBox("The credit card transaction will be cancelled without a valid ZIP code for the credit card billing address." & vbNewLine & vbNewLine & "Are you sure?", MsgBoxStyle.YesNoCancel)
        ' No and Cancel both leave the dialog open for another entry.
        If x = MsgBoxResult.Yes Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub
End Class
