' Supplies the bank-account specifics to the list-and-edit form it inherits. It loads the accounts
' into a plain list, creates new accounts with a placeholder name and captions each item by its
' account name.
Imports libLockdown

''' <summary>
''' Lists the bank accounts and edits or adds them.
''' </summary>
Public Class frmBankAccountEdit
    Inherits frmEntityListEdit

    Private _BankAccounts As New BankAccountList

    Public Sub New()
        MyBase.New()
        Me.Text = "Bank Accounts"
    End Sub

    Protected Overrides Function LoadItems() As IEnumerable
        _BankAccounts.DBFind(True, BankAccountList.DBFindEnum.All, 0, True)
        Dim Items As New List(Of BankAccount)
        ' Copies the accounts into a typed list so a fresh list is returned on each load.
        For Each b As BankAccount In _BankAccounts
            Items.Add(b)
        Next
        Return Items
    End Function

    Protected Overrides Function NewItem() As TableBase
        ' The new account comes from the list, so it belongs to _BankAccounts.
        Dim b As BankAccount = _BankAccounts.NewBankAccount
        b.AccountName = "New Bank Account"
        Return b
    End Function

    Protected Overrides Function ItemCaption(ByVal Item As TableBase) As String
        ' Throws InvalidCastException if given anything but a BankAccount.
        Return CType(Item, BankAccount).AccountName
    End Function
End Class
