' Stand-in for Xceed.Grid.Editors.GridTextBox (Xceed's grid cell text editor), the base of
' 021 ucCurrencyEditGrid: a Windows Forms TextBox, which gives it all the members it uses.
Public Class GridTextBox
    Inherits System.Windows.Forms.TextBox
End Class
