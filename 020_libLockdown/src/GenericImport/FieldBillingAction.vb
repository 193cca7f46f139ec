' Bills the transaction held in the ActionData: the primary entity is billed from the secondary
' one for the transaction's write amount, date and comment. A resident under a restriction that is
' active today and marked NoBilling for that fund cannot be billed, and the action throws. When
' the InterfaceMapping carries an external ID, a mapping already stored with that ID and type
' stops the import. Otherwise the bill's return value is saved on the mapping with DBUpdate, which
' marks the ID as imported.
Imports libLockdown.GenericImport.ActionCondition
Imports libLockdown.GenericImport.ImportField
Imports System.Reflection

Namespace GenericImport
Public Class FieldBillingAction
    Inherits Action

    Public Sub New(ByVal ImportField As ImportField, ByVal Conditions() As ActionCondition)
        MyBase.New(ImportField, Conditions)
    End Sub

    Protected Overrides Sub ExecuteData(ByVal Data As Object)
        Dim AD As ActionData
        If Data.GetType IsNot GetType(ActionData) Then
            Throw New Exception("Data for field billing action must be of type ActionData")
        Else
            AD = Data
        End If

        ' GetValue(Type) throws when a type is absent. The ActionData must therefore hold a
        ' FinancialEntityList, a Transaction and an InterfaceMapping.
        Dim FL As FinancialEntityList = AD.GetValue(GetType(FinancialEntityList))
        Dim tx As Transaction = AD.GetValue(GetType(Transaction))
        Dim im As InterfaceMapping = AD.GetValue(GetType(InterfaceMapping))

        Dim fe1 As FinancialEntity = FL.Find(tx.PrimaryEntityID)
        Dim fe2 As FinancialEntity = FL.Find(tx.SecEntityID)

        Dim rf As RestrictionFund = Nothing
        ' Restriction funds are looked up only for residents. For other entity groups rf stays
        ' Nothing and billing goes ahead.
        If fe1.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
            rf = RestrictionCheck.GetRestrictionFund(fe1, fe2)
        End If
        If rf IsNot Nothing Then
            Dim RL As New RestrictionList
            RL.dbfind(RestrictionList.DBFindEnum.ByID, rf.RestrictionID)
            If RL(0).IsActiveToday Then
                If rf.NoBilling Then
                    Throw New Exception("This resident is marked " & RL(0).Name & " and is not allowed to be billed from this fund.")
                End If
            End If
        End If

        Dim irv As Integer

        ' A Mapping1ID of zero or less takes the Else branch. That branch bills with no duplicate
        ' check and no mapping update.
        If im IsNot Nothing AndAlso im.Mapping1ID > 0 Then

            Dim IML As New InterfaceMappingList
            ' Any stored mapping of the generic billing type with the same Mapping1ID means the
            ' transaction was already imported.
            IML.DBFind(True, InterfaceMappingList.DBFindEnum.ByInterfaceTypeAndMapping1ID, InterfaceMapping.InterfaceTypes.GenericBillingExternalTransaction, im.Mapping1ID)

            If IML.Count > 0 Then
                Throw New Exception("Transaction with unique ID " & im.Mapping1ID & " has already been imported.")
            End If

            im.Mapping2ID = fe1.BillInternal(tx.Cashier, _
                fe2, _
                0, _
                tx.WriteAmount, _
                tx.CommentOrig, _
                Transaction.BillTypeEnum.ExcessNoChildren, _
                0, _
                0, _
                tx.DateWritten, _
                DateNow, _
                "", _
                0, _
                0, _
                0, _
                True, _
                0, _
                False, _
                False, _
                fe2.SalesTaxInPrice, _
                fe2.SalesTaxPercent, _
                irv, False, False, Nothing, 0, 0)
            ' The type is set after billing and saved with DBUpdate. That makes this mapping the
            ' record the duplicate check above finds on later runs.
            im.InterfaceType = InterfaceMapping.InterfaceTypes.GenericBillingExternalTransaction
            im.ExportID = "0"
            im.DBUpdate()

        Else
            fe1.BillInternal(tx.Cashier, _
                fe2, _
                0, _
                tx.WriteAmount, _
                tx.CommentOrig, _
                Transaction.BillTypeEnum.ExcessNoChildren, _
                0, _
                0, _
                tx.DateWritten, _
                DateNow, _
                "", _
                0, _
                0, _
                0, _
                True, _
                0, _
                False, _
                False, _
                fe2.SalesTaxInPrice, _
                fe2.SalesTaxPercent, _
                irv, False, False, Nothing, 0, 0)
        End If



    End Sub

End Class
End Namespace
