Partial Public Class Transaction

    ''' <summary>
    ''' The transaction as one entry of the kiosk's transaction history, in the JSON form of
    ''' OMSInterface.PodKioskTransaction (the external transactions the kiosk lists beside these).
    ''' The amount and type are shown for Entity; the cash drawer it was taken at, when it is one of
    ''' CashDrawers, stands as the other party.
    ''' </summary>
    Public Function ToJsonString(Entity As FinancialEntity, CashDrawers As CashDrawerList) As String
        Dim Item As New OMSInterface.PodKioskTransaction
        Dim LongType As String = ""
        DisplayTypeString(Entity, LongType)
        Item.TransactionID = TransactionID.ToString
        Item.CommentOrig = If(CommentOrig, "")
        Item.WriteAmount = CInt(WriteAmount)
        Item.ClrAmount = CInt(ClrAmount)
        Item.DisplayAmount = DisplayAdjustAmount(Entity)
        Item.DatePosted = DatePosted.ToString
        Item.PrimaryEntityName = Entity.DisplayName
        Item.SecEntityName = ""
        If CashDrawerID > 0 AndAlso CashDrawers IsNot Nothing Then
            For Each Drawer As CashDrawer In CashDrawers
                If Drawer.CashDrawerID = CashDrawerID Then
                    Item.SecEntityName = Drawer.Name
                    Exit For
                End If
            Next
        End If
        Item.Type = LongType
        Return Item.ToJsonString
    End Function
End Class
