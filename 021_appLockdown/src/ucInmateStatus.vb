' Keeps a resident summary on screen in step with whatever the host sets. Assigning Inmate redraws
' the name, location and balance labels at once, assigning DisplayTransaction refills the list,
' and the error line is driven only by DisplayError and ClearError. The timer path gives a later
' redraw from the current Inmate without reassigning it.
Imports libLockdown

''' <summary>
''' Status strip of the resident on a screen: name and ID, location, balance, an error line and
''' a short list of transactions. Setting timUpdate.Enabled redraws it once from the database.
''' </summary>
Public Class ucInmateStatus

    Private _Inmate As FinancialEntity
    Private _DisplayLocation As Boolean = True
    Private _DisplayTransaction As TransactionList

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property Inmate() As FinancialEntity
        Get
            Return _Inmate
        End Get
        Set(ByVal Value As FinancialEntity)
            _Inmate = Value
            UpdateDisplay()
        End Set
    End Property

    Public Property DisplayLocation() As Boolean
        Get
            Return _DisplayLocation
        End Get
        Set(ByVal Value As Boolean)
            _DisplayLocation = Value
            ' Only the label's visibility changes here. UpdateDisplay still fills its text while
            ' it is hidden.
            lblLocation.Visible = Value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property DisplayTransaction() As TransactionList
        Get
            Return _DisplayTransaction
        End Get
        Set(ByVal Value As TransactionList)
            _DisplayTransaction = Value
            ShowTransactions()
        End Set
    End Property

    Public Sub UpdateDisplay()
        Try
            ' Nothing or an EntityID below 1 blanks the three labels and stops. The transaction
            ' list and the error line are left untouched.
            If _Inmate Is Nothing OrElse _Inmate.EntityID < 1 Then
                lblName.Text = ""
                lblLocation.Text = ""
                lblBalance.Text = ""
                Exit Sub
            End If
            lblName.Text = _Inmate.DisplayNameID
            ' Trim removes only the outer spaces, so empty middle parts leave runs of spaces
            ' inside. For example, "A", "", "B", "" gives "A  B".
            lblLocation.Text = Trim(_Inmate.Location1 & " " & _Inmate.Location2 & " " & _Inmate.Location3 & " " & _Inmate.Location4)
            Dim Balance As Long = _Inmate.GetTotalBalance()
            lblBalance.Text = "Balance: " & MoneyFormat(Balance)
            lblBalance.ForeColor = If(Balance < 0, Color.Red, Color.Black)
        Catch ex As Exception
            ' The error is logged and not rethrown. Labels set before the failure keep their new
            ' text.
            EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
        End Try
    End Sub

    Private Sub ShowTransactions()
        ' The list is cleared first, so assigning Nothing leaves it empty.
        lstTransactions.Items.Clear()
        If _DisplayTransaction Is Nothing Then Exit Sub
        For Each Trans As Transaction In _DisplayTransaction
            Dim lvi As New ListViewItem(Trans.DateWritten.ToShortDateString)
            lvi.SubItems.Add(Trans.Type.ToString)
            lvi.SubItems.Add(Trans.DisplayWriteAmount)
            lvi.SubItems.Add(Trans.DisplayComment)
            lstTransactions.Items.Add(lvi)
        Next
    End Sub

    Public Sub DisplayError(ByVal Message As String)
        lblError.Text = Message
        lblError.Visible = True
    End Sub

    Public Sub ClearError()
        lblError.Text = ""
        lblError.Visible = False
    End Sub

    Private Sub timUpdate_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timUpdate.Tick
        ' The timer is switched off before the redraw, so each enable produces exactly one
        ' refresh.
        timUpdate.Enabled = False
        UpdateDisplay()
    End Sub

End Class
