''' <summary>
''' Lets the user pick one of four clDatabase.Registry.Priority values by pressing a button, and
''' reports the pick through SelectedPriority. Each priority button stores its value and then sets
''' DialogResult to OK, while cmdCancel only sets Cancel. When the form is shown with ShowDialog,
''' setting DialogResult closes it, so the caller should read SelectedPriority only after an OK
''' result.
''' </summary>
Public Class frmEditPriority

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Variables "

    ''' <summary>
    ''' Holds the enum's default value until a priority button is clicked, and a cancel leaves it
    ''' unchanged.
    ''' </summary>
    Private _SelectedPriority As clDatabase.Registry.Priority
#End Region

#Region " Properties "

    Public ReadOnly Property SelectedPriority() As clDatabase.Registry.Priority
        Get
            Return _SelectedPriority
        End Get
    End Property


#End Region

#Region " Handlers "

    Private Sub cmdFacility_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFacility.Click
        Me._SelectedPriority = clDatabase.Registry.Priority.Facility
        ' The value is stored before DialogResult is set, so the dialog never closes with OK while
        ' the field still holds an old value.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub cmdGlobal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGlobal.Click

        Me._SelectedPriority = clDatabase.Registry.Priority.[Global]
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub cmdStation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStation.Click
        Me._SelectedPriority = clDatabase.Registry.Priority.Station
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub cmdUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUser.Click
        Me._SelectedPriority = clDatabase.Registry.Priority.User
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

#End Region

End Class
