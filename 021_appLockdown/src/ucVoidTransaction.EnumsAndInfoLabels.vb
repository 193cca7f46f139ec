' Shows or hides optional detail fields for a selected void transaction, and opens a receipt when
' the transferred label is clicked. Each click on the more-information label flips the shared
' _bMoreInfo flag: one click reveals the fields that have content, and the next click hides them
' all. Opening the fields looks up depositor details for the selected grid row. The two
' enumerations are only declared here.
Imports libLockdown

Partial Public Class ucVoidTransaction
    Inherits System.Windows.Forms.UserControl

#Region "Private Properties"

#End Region

#Region "Enumerations"

    Public Enum DisplayPeriodEnum
        Today = 0
        Last7Days = 1
        Last30Days = 2
        AllDates = 3
        SpecifyDates = 4
    End Enum

    ''' <summary>
    ''' CurrentUser has the value 0 and AllUsers has 1, although they are declared in the opposite
    ''' order.
    ''' </summary>
    Public Enum DisplayUserEnum
        AllUsers = 1
        CurrentUser = 0
    End Enum

#End Region

#Region "Input Handlers"

    Private Sub lblMoreInformation_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMoreInformation.MouseDown

        ' Each field and its caption are shown only when the field has text. The cash drawer and
        ' full date labels are shown as they are, with no new lookup.
        If Not (_bMoreInfo) Then

            If txtVoidComment.Text <> "" Then
                lblVoidCommentLabel.Visible = True
                txtVoidComment.Visible = True
            Else
                lblVoidCommentLabel.Visible = False
                txtVoidComment.Visible = False
            End If

            Dim td As New TransactionDetailList

            ' Looks up only when a grid row is selected; with several selected, only the first row's
            ' TransactionID is looked up.
            If gridTransactions.Selected.Rows.Count > 0 Then td.DBFind(True, libLockdown.TransactionDetailList.DBFindEnum.ByTransactionID, gridTransactions.Selected.Rows(0).Cells("TransactionID").Value)

            ' If there are no details (no row is selected or nothing matches), lblDepositor keeps
            ' its earlier text and is shown or hidden based on that text.
            If td.Count > 0 Then
                If td(0).DepositorName.Length > 0 OrElse td(0).DepositorAddress.Length > 0 Then
                    ' If only the name is filled, for example "Smith", the label reads "Smith, "
                    ' with a trailing separator.
                    lblDepositor.Text = td(0).DepositorName + ", " + td(0).DepositorAddress
                Else
                    lblDepositor.Text = ""
                End If
            End If

            If lblDepositor.Text <> "" Then
                lblDepositor.Visible = True
                lblDepositorLabel.Visible = True
            Else
                lblDepositor.Visible = False
                lblDepositorLabel.Visible = False
            End If

            If lblCashDrawer.Text <> "" Then
                lblCashDrawer.Visible = True
                lblCashDrawerLabel.Visible = True
            Else
                lblCashDrawer.Visible = False
                lblCashDrawerLabel.Visible = False
            End If

            If lblFullDate.Text <> "" Then
                lblFullDate.Visible = True
                lblFullDateLabel.Visible = True
            Else
                lblFullDate.Visible = False
                lblFullDateLabel.Visible = False
            End If
        Else

            lblVoidCommentLabel.Visible = False
            txtVoidComment.Visible = False

            lblDepositor.Visible = False
            lblDepositorLabel.Visible = False

            lblCashDrawer.Visible = False
            lblCashDrawerLabel.Visible = False

            lblFullDate.Visible = False
            lblFullDateLabel.Visible = False

        End If
        ' The flag flips after either branch runs, so the clicks alternate between show and hide.
        _bMoreInfo = Not (_bMoreInfo)

    End Sub


    Private Sub lblTransferred_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblTransferred.MouseDown

        ' CLng needs numeric label text; for example, "1234" becomes 1234.
        PrintReceipt(ViewPrintEnum.View, CLng(lblTransferred.Text), False, False)

    End Sub

#End Region

End Class
