''' <summary>
''' Picture box that carries the control it stands beside (the priority and history icons of the
''' options screens keep the edited control in DataValue).
''' </summary>
Public Class ucPictureBox
    Inherits System.Windows.Forms.PictureBox

    Private _DataValue As Control

    Public Property DataValue() As Control
        Get
            Return _DataValue
        End Get
        Set(ByVal Value As Control)
            _DataValue = Value
        End Set
    End Property

End Class
