Option Strict Off
Option Explicit On

Namespace dsPendingExportsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the PendingExports table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PendingExportsTableAdapter
        Inherits TableAdapterBase(Of dsPendingExports.PendingExportsDataTable)

        Public Sub New()
            MyBase.New("PendingExports", "PendingExportID", True, _
                "PendingExportID Int, ExportType Int, ExportDate DateTime, IsExported Bit, " & _
                "ExportData VarChar")
        End Sub
    End Class

End Namespace
