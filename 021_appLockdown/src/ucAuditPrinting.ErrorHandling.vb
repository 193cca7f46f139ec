Imports libLockdown
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinGrid

Partial Public Class ucAuditPrinting
    Inherits System.Windows.Forms.UserControl

    ''' <summary>How far RunReports got, named in its error message.</summary>
    Private v As Integer

    Private Sub HandleException(ByVal ex As Exception, ByVal Message As String)
        MsgBoxLog(Message, ErrorMsgType.PopupError, "", ex.Message, ex)
    End Sub

End Class
