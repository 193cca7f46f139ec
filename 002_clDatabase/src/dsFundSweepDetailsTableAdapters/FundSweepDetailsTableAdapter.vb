Option Strict Off
Option Explicit On

Namespace dsFundSweepDetailsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the FundSweepDetails table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FundSweepDetailsTableAdapter
        Inherits TableAdapterBase(Of dsFundSweepDetails.FundSweepDetailsDataTable)

        Public Sub New()
            MyBase.New("FundSweepDetails", "FundSweepDetailID", True, _
                "FundSweepDetailID Int, TransactionID Int, StartDate DateTime, EndDate DateTime, " & _
                "CollectionsSweep Bit, FundGroupID Int")
        End Sub
    End Class

End Namespace
