Partial Public Class Transaction
    Inherits TableBase

    ''' <summary>
    ''' Moves this bond to another bond agency: the bond is voided and written again for the
    ''' same resident, amount, type and details with the new agency as its payee. Returns the new
    ''' bond's TransactionID. Runs in one database transaction.
    ''' </summary>
    Public Function ChangeBondAgency(ByVal Database As clDatabase.Database, ByVal NewAgencyID As Integer, ByVal DateWritten As Date, ByVal DatePosted As Date) As Long
        If Type <> TransactionType.Bond Then Throw New BondException("Only a bond can change its agency.")
        Dim NewID As Long

        Dim Details As New TransactionDetailList
        Details.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, TransactionID)
        If Details.Count = 0 Then Throw New BondException("Could not find detail for bond.")
        Dim Detail As TransactionDetail = Details.Item(0)

        Dim Ents As New FinancialEntityList
        Ents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, PrimaryEntityID)
        If Ents.Count = 0 Then Throw New BondException("Could not find the resident of the bond.")
        Dim Resident As FinancialEntity = Ents.Item(0)
        Dim Agencies As New FinancialEntityList
        Agencies.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, NewAgencyID)
        If Agencies.Count = 0 Then Throw New BondException("Could not find the new bond agency.")

        Try
            Database.JoinTransaction()

            Me.Void(Nothing, "Bond Agency Change", False, DateWritten, DatePosted)

            NewID = Resident.CreateBond(Nothing, Agencies.Item(0), WriteAmount, BondType, CommentOrig, Detail.CaseNumber, Detail.WarrantNumber,
                                        Detail.CitationNumber, Detail.ArrestNumber, Detail.CauseNumber, Detail.Condition1, Detail.Condition2,
                                        Detail.Condition3, Detail.CustomCondition, Detail.CourtDateTime, Detail.Courtroom, Detail.CourtContactID,
                                        DateWritten, DatePosted, "", Detail.BondFeeAmount, Detail.SecondBondFeeAmount, Detail.BondPercentDeposit,
                                        Detail.BondOffenseDate)

            Database.CommitTransaction()
        Catch ex As Exception
            Database.RollbackTransaction()
            Throw
        End Try

        Return NewID
    End Function

    ''' <summary>
    ''' Flips whether the bond fee is included in the bond amount. A bond that charges its fee
    ''' separately takes the fee into its amount and charges no fee; a bond without a fee gives the
    ''' configured bond fee out of its amount and charges it as its fee. The fee bills are voided and
    ''' the fee is collected anew (ResetBondFee).
    ''' </summary>
    Public Shared Sub ToggleBondFeeIncluded(ByVal Database As clDatabase.Database, ByVal Bond As Transaction, ByVal DateWritten As Date, ByVal DatePosted As Date)
        Dim Details As New TransactionDetailList
        Details.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, Bond.TransactionID)
        If Details.Count = 0 Then Throw New BondException("Could not find detail for bond.")

        Dim Fee As Integer = Details.Item(0).BondFeeAmount
        Dim NewFee As Integer
        Try
            Database.JoinTransaction()
            If Fee > 0 Then
                Bond.WriteAmount += Fee
                NewFee = 0
            Else
                NewFee = CInt(GlobalSettings.UserOptions.BondFee(""))
                Bond.WriteAmount -= NewFee
            End If
            Bond.DBUpdate()
            Bond.ResetBondFee(NewFee)
            Database.CommitTransaction()
        Catch ex As Exception
            Database.RollbackTransaction()
            Throw
        End Try
    End Sub

End Class
