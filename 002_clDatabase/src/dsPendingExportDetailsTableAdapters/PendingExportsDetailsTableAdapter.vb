Option Strict Off
Option Explicit On

Namespace dsPendingExportDetailsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the PendingExportsDetails table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PendingExportsDetailsTableAdapter
        Inherits TableAdapterBase(Of dsPendingExportDetails.PendingExportsDetailsDataTable)

        Public Sub New()
            MyBase.New("PendingExportsDetails", "PendingExportDetailID", True, _
                "PendingExportDetailID Int, PendingExportID Int, PendingExportAttemptDate DateTime, " & _
                "Response VarChar, Success Bit")
        End Sub
    End Class

End Namespace
