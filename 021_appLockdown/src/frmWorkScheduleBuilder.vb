''' <summary>
''' Holds no controls or logic beyond the designer layout.
''' </summary>
Public Class frmWorkScheduleBuilder

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

End Class
