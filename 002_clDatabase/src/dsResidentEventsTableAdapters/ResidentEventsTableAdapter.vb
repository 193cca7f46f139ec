Option Strict Off
Option Explicit On

Namespace dsResidentEventsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the ResidentEvents table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResidentEventsTableAdapter
        Inherits TableAdapterBase(Of dsResidentEvents.ResidentEventsDataTable)

        Public Sub New()
            MyBase.New("ResidentEvents", "EventID", True, _
                "EventID Int, ParentEventID Int, EntityID Int, DatePosted DateTime, Action Int, UserID Int, " & _
                "Comment VarChar, DocGUID VarChar, PaymentPlanID Int, GUIDRef VarChar, PrintingStatus Int, " & _
                "PrintedDate DateTime")
        End Sub
    End Class

End Namespace
