Partial Class ucInmate
    Inherits System.Windows.Forms.UserControl

End Class
