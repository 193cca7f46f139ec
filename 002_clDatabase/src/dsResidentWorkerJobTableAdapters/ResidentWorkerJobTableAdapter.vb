Option Strict Off
Option Explicit On

Namespace dsResidentWorkerJobTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the ResidentWorkerJob table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResidentWorkerJobTableAdapter
        Inherits TableAdapterBase(Of dsResidentWorkerJob.ResidentWorkerJobDataTable)

        Public Sub New()
            MyBase.New("ResidentWorkerJob", "JobID", True, _
                "JobID Int, Name VarChar, IsActive Bit, DefaultDays Int, RentPercent Float, FacilityID Int, " & _
                "PreloadDays Bit")
        End Sub
    End Class

End Namespace
