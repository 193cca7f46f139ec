Option Strict Off
Option Explicit On

Namespace dsPreBookingDetailsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the PreBookingDetails table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PreBookingDetailsTableAdapter
        Inherits TableAdapterBase(Of dsPreBookingDetails.PreBookingDetailsDataTable)

        Public Sub New()
            MyBase.New("PreBookingDetails", "PreBookingDetailID", True, _
                "PreBookingDetailID Int, PreBookingID Int, TransactionID Int")
        End Sub
    End Class

End Namespace
