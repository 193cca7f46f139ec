' Builds a fixed-size dialog in code, fills its fields from the PreBooking assigned before it is
' shown, and on OK copies the trimmed fields back to that same object and saves it. The caller
' must set PreBooking before showing the form, because Load shows nothing when it is Nothing and
' OK writes straight into it. IsNew decides between inserting and updating.
Imports libLockdown

''' <summary>
''' Enters or edits a pre-booking: the person's name, date of birth and ID. OK writes it (a new one
''' with DBNew) and closes with DialogResult.OK, so the caller can take money for it.
''' </summary>
Public Class frmPreBookingEdit
    Inherits System.Windows.Forms.Form

    Private _PreBooking As PreBooking
    Private txtFirstName As New TextBox, txtMiddleName As New TextBox, txtLastName As New TextBox, txtSuffix As New TextBox, txtID As New TextBox
    Private dtDateOfBirth As New DateTimePicker
    Private WithEvents cmdOK As New Button
    Private WithEvents cmdCancel As New Button

    Public Property PreBooking As PreBooking
        Get
            Return _PreBooking
        End Get
        Set(value As PreBooking)
            _PreBooking = value
        End Set
    End Property

    Public Sub New()
        Me.Text = "Pre-Booking"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(320, 235)
        Dim y As Integer = 10
        ' Each row pairs a caption with its editor, and rows are stacked 28 pixels apart from y =
        ' 10. After six rows y is 178, so the buttons sit at 186 and end at 212, inside the
        ' 235-high client area.
        For Each r As Object() In New Object()() {New Object() {"First Name", txtFirstName}, New Object() {"Middle Name", txtMiddleName}, New Object() {"Last Name", txtLastName}, New Object() {"Suffix", txtSuffix}, New Object() {"Date of Birth", dtDateOfBirth}, New Object() {"ID", txtID}}
            Dim lbl As New Label With {.Text = CStr(r(0))}
            lbl.SetBounds(10, y + 3, 95, 20)
            CType(r(1), Control).SetBounds(110, y, 200, 22)
            Me.Controls.Add(lbl)
            Me.Controls.Add(CType(r(1), Control))
            y += 28
        Next
        dtDateOfBirth.Format = DateTimePickerFormat.Short
        cmdOK.Text = "OK" : cmdOK.SetBounds(140, y + 8, 80, 26)
        cmdCancel.Text = "Cancel" : cmdCancel.SetBounds(230, y + 8, 80, 26)
        Me.Controls.Add(cmdOK)
        Me.Controls.Add(cmdCancel)
        ' These assignments make Enter run OK and Escape run Cancel.
        Me.AcceptButton = cmdOK
        Me.CancelButton = cmdCancel
    End Sub

    Private Sub frmPreBookingEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If _PreBooking Is Nothing Then Exit Sub
        txtFirstName.Text = _PreBooking.FirstName
        txtMiddleName.Text = _PreBooking.MiddleName
        txtLastName.Text = _PreBooking.LastName
        txtSuffix.Text = _PreBooking.Suffix
        ' The date is applied only when it lies inside the picker's range, because setting Value
        ' outside MinDate..MaxDate throws. A default or very old date therefore leaves the picker
        ' on its initial value.
        If _PreBooking.DateOfBirth >= dtDateOfBirth.MinDate AndAlso _PreBooking.DateOfBirth <= dtDateOfBirth.MaxDate Then dtDateOfBirth.Value = _PreBooking.DateOfBirth
        ' An ID of zero leaves the box empty instead of showing "0".
        If _PreBooking.ID <> 0 Then txtID.Text = _PreBooking.ID.ToString
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        _PreBooking.FirstName = txtFirstName.Text.Trim
        _PreBooking.MiddleName = txtMiddleName.Text.Trim
        _PreBooking.LastName = txtLastName.Text.Trim
        _PreBooking.Suffix = txtSuffix.Text.Trim
        ' .Date drops the picker's time part, so only the calendar day is stored.
        _PreBooking.DateOfBirth = dtDateOfBirth.Value.Date
        ' Val reads only the leading number, so "12ab" becomes 12 and an empty or non-numeric box
        ' becomes 0. CLng then rounds any fraction.
        _PreBooking.ID = CLng(Val(txtID.Text))
        If _PreBooking.IsNew Then
            _PreBooking.DBNew()
        Else
            _PreBooking.DBUpdate()
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
