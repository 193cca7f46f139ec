''' <summary>
''' A half-transparent dark window that Form1.DisplayFade lays over the main window while a
''' transaction dialog is open (when the transaction fade option is on); RemoveFade hides it.
''' </summary>
Public Class frmFade
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        Me.FormBorderStyle = FormBorderStyle.None
        Me.StartPosition = FormStartPosition.Manual
        Me.ShowInTaskbar = False
        Me.ControlBox = False
        Me.BackColor = Color.Black
        Me.Opacity = 0.5
        Me.Text = ""
    End Sub

End Class
