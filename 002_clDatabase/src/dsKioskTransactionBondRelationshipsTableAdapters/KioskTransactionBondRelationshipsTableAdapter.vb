Option Strict Off
Option Explicit On

Namespace dsKioskTransactionBondRelationshipsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the KioskTransactionBondRelationships table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class KioskTransactionBondRelationshipsTableAdapter
        Inherits TableAdapterBase(Of dsKioskTransactionBondRelationships.KioskTransactionBondRelationshipsDataTable)

        Public Sub New()
            MyBase.New("KioskTransactionBondRelationships", "KioskTransactionBondRelationhipID", True, _
                "KioskTransactionBondRelationhipID Int, KioskTransactionID Int, BondTransactionID Int")
        End Sub
    End Class

End Namespace
