Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents notMessage As System.Windows.Forms.NotifyIcon
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If (Not (components) Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.notMessage = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.SuspendLayout()
        '
        'notMessage
        '
        Me.notMessage.Icon = CType(resources.GetObject("notMessage.Icon"), System.Drawing.Icon)
        Me.notMessage.Text = "Lockdown Upgrade"
        '
        'Form1
        '
        Me.ClientSize = New System.Drawing.Size(0, 0)
        Me.ControlBox = False
        Me.Enabled = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.ShowInTaskbar = False
        Me.Text = "Form1"
        Me.ResumeLayout(False)

    End Sub

End Class
