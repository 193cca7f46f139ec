' Captures a card swipe typed into the text box and stores it through
' CreditCard.StoreResidentCreditCard against the resident's reference. It then records the
' returned payment method as a property on the resident, tagged with the receive-batch Guid.
' Resident must be set before Enter is pressed. Callers read DialogResult, which is OK after a
' successful save or Cancel from the cancel label.
Imports libLockdown
Imports libLockdown.Globals
Imports libLockdown.CCService


Public Class frmStoreCC

    ''' <summary>
    ''' Each form instance gets a new batch Guid unless the caller replaces it through
    ''' GUIDReceiveBatch.
    ''' </summary>
    Private _GUIDReceiveBatch As Guid = Guid.NewGuid()

#Region " Code to auto-generate "
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
#End Region

    Public Property GUIDReceiveBatch() As Guid
        Get
            Return _GUIDReceiveBatch
        End Get
        Set(ByVal Value As Guid)
            _GUIDReceiveBatch = Value
        End Set
    End Property

    Private _Resident As FinancialEntity

    Public Property Resident() As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal Value As FinancialEntity)
            _Resident = Value
        End Set
    End Property
    Private Sub frmCCSwipe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtSwipe.Focus()
    End Sub

    ''' <summary>
    ''' Focus goes back to the swipe box on every activation, so reader keystrokes land there.
    ''' </summary>
    Private Sub frmCCSwipe_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.txtSwipe.Focus()
    End Sub

    Private Sub txtSwipe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSwipe.KeyPress
        ' Enter ends a swipe and triggers the save. A line feed is swallowed so it never reaches
        ' the text.
        If e.KeyChar = ChrW(Keys.Return) Then
            SaveSwipeData()
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.LineFeed) Then e.Handled = True
    End Sub

    Private Sub SaveSwipeData()
        Dim guidPayerRef As Guid = Guid.Empty

        Try

            Cursor.Current = Cursors.WaitCursor
            ' If Resident is unset, this throws, and the Catch below reports it.
            Dim ccPayment As WSPaymentMethod2 = CreditCard.StoreResidentCreditCard(txtSwipe.Text, Resident.GUIDRef)
            ' The property label joins CardType and MaskedAccount with a space. The card's ID is
            ' stored as a string, and the batch Guid fills both trailing arguments.
            Resident.CreateProperty(String.Concat(ccPayment.CardType, " ", ccPayment.MaskedAccount), 0, GlobalSettings.UserOptions.CreditCardStoragePropertyGroupID, Date.Now, "", "", "", "", CStr(ccPayment.ID), , , , , , , , _GUIDReceiveBatch, _GUIDReceiveBatch)
            MessageBox.Show("Card Saved", "Lockdown")
            Me.DialogResult = DialogResult.OK
            Me.Close()

        Catch ex As Exception
            Cursor.Current = Cursors.Arrow
            ' Clearing the box lets the next swipe start from empty text rather than appending to
            ' the failed one.
            txtSwipe.Text = ""
            MessageBox.Show(ex.ToString)
        Finally
            Cursor.Current = Cursors.Arrow
        End Try


    End Sub

    Private Sub lblCancel_Click(sender As Object, e As EventArgs) Handles lblCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing on MouseDown means the dialog ends before any Click event can follow.
    ''' </summary>
    Private Sub lblCancel_MouseDown(sender As Object, e As MouseEventArgs) Handles lblCancel.MouseDown
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
