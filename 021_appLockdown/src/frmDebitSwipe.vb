' A dialog that hosts the UcDebitCardRelease1 control and passes its card-swipe state through to
' the caller. Every property reads or writes the control directly, so a caller can set
' ReleaseBalance and MaxReleaseBalance before showing the dialog and read CardNumbers, CardProxys
' and KSNHash after it closes. The dialog closes with OK when the control raises DoneSwiping and
' with Cancel when the cancel label is clicked.
Imports System
Imports clDatabase
Public Class frmDebitSwipe

#Region "Initialization"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Nothing is stored on the form, so each read reflects the control's state at that moment.
    ''' </summary>
    ReadOnly Property CardsSwiped() As Integer
        Get
            Return UcDebitCardRelease1.CardsLoaded
        End Get
    End Property

    Property ReleaseBalance() As Long
        Get
            Return UcDebitCardRelease1.ReleaseBalance
        End Get
        Set(ByVal Value As Long)
            UcDebitCardRelease1.ReleaseBalance = Value
        End Set
    End Property

    Property MaxReleaseBalance() As Long
        Get
            Return UcDebitCardRelease1.MaxReleaseBalance
        End Get
        Set(ByVal Value As Long)
            UcDebitCardRelease1.MaxReleaseBalance = Value
        End Set
    End Property

    ReadOnly Property CardsNeeded() As Integer
        Get
            Return UcDebitCardRelease1.CardsNeeded
        End Get
    End Property

    ReadOnly Property CardNumbers() As ArrayList
        Get
            Return UcDebitCardRelease1.CardNumbers
        End Get
    End Property

    ReadOnly Property CardProxys() As List(Of String)
        Get
            Return UcDebitCardRelease1.CardProxys
        End Get
    End Property

    ReadOnly Property KSNHash() As Hashtable
        Get
            Return UcDebitCardRelease1.KSNHash
        End Get
    End Property

    Sub SetCardText()
        UcDebitCardRelease1.SetCardText()
    End Sub
#End Region

    Sub DoneSwiping() Handles UcDebitCardRelease1.DoneSwiping
        ' Setting DialogResult before Close makes ShowDialog return OK to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub lblCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCancel.Click
        ' Cancel lets the caller tell an abandoned swipe from a finished one.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmDebitSwipe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The receipt checkbox is made visible only when it is already checked on load; otherwise
        ' its visibility is left as set in the designer.
        If chkWindowReceipt.Checked Then
            chkWindowReceipt.Visible = True
        End If
    End Sub
End Class
