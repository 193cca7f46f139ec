' Adapts TableAdapterBase to the TransactionDupeProtections table by passing the table name, its
' TransactionDupeProtectionID key column, a flag and the typed column list. Unlike the Sites and
' Stations adapters, it does not override DefaultConnectionString.
Option Strict Off
Option Explicit On

Namespace dsTransactionDupeProtectionsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the TransactionDupeProtections table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TransactionDupeProtectionsTableAdapter
        Inherits TableAdapterBase(Of dsTransactionDupeProtections.TransactionDupeProtectionsDataTable)

        Public Sub New()
            ' Each column is written as a name followed by its SQL type, all in one
            ' comma-separated string.
            MyBase.New("TransactionDupeProtections", "TransactionDupeProtectionID", True, _
                "TransactionDupeProtectionID Int, EntityID Int, SecEntityID Int, ThirdEntityID Int, " & _
                "RowVersion Timestamp, TransType Int, TransSubType Int, StepStatus Int, " & _
                "LastUpdated DateTime2")
        End Sub
    End Class

End Namespace
