<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ucAccountFind
    Inherits Infragistics.Win.UltraWinEditors.UltraComboEditor

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Me.components IsNot Nothing Then Me.components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub 'Dispose

    Friend WithEvents timSelectEvent As System.Windows.Forms.Timer
    Friend WithEvents mnuAcctFind As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuOpenAccounts As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClosedAccounts As System.Windows.Forms.MenuItem
    Friend WithEvents timLoadDropDown As System.Windows.Forms.Timer
    Friend WithEvents timFindResidentList As System.Windows.Forms.Timer

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.timSelectEvent = New System.Windows.Forms.Timer(Me.components)
        Me.mnuAcctFind = New System.Windows.Forms.ContextMenu()
        Me.mnuOpenAccounts = New System.Windows.Forms.MenuItem()
        Me.mnuClosedAccounts = New System.Windows.Forms.MenuItem()
        Me.timLoadDropDown = New System.Windows.Forms.Timer(Me.components)
        Me.timFindResidentList = New System.Windows.Forms.Timer(Me.components)
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'timSelectEvent
        '
        Me.timSelectEvent.Interval = 10
        '
        'mnuOpenAccounts
        '
        Me.mnuOpenAccounts.Checked = True
        Me.mnuOpenAccounts.Index = -1
        Me.mnuOpenAccounts.Text = "Open Accounts"
        '
        'mnuClosedAccounts
        '
        Me.mnuClosedAccounts.Index = -1
        Me.mnuClosedAccounts.Text = "Closed Accounts"
        '
        'timLoadDropDown
        '
        Me.timLoadDropDown.Interval = 150
        '
        'timFindResidentList
        '
        Me.timFindResidentList.Interval = 10
        '
        'ucAccountFind
        '
        Me.ContextMenu = Me.mnuAcctFind
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
