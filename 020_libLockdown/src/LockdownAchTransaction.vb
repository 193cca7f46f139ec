Imports System.Text
Imports libLockdown.LockdownTransactionsWeb


Public Class LockdownAchTransaction
    Public Enum ACHTypes As Integer
        GiftCardSettlement = 0
        PhoneTimeDebit = 1
        Partner = 2
        CollectCommissary = 4
        Email = 5
    End Enum
 
    ' Used by and saved to the database when importing a partner ACH transaction.
    Public Enum PartnerSubTypes As Integer
        LockdownFees = 0
        GoldPass = 1
        WesternUnionDepositFees = 2
        MoneyGramV2DepositFees = 3
    End Enum

    ''' <summary>
    ''' This method is used to translate an object of type wsLockdownAchTransaction
    ''' into a MemoryStream object.
    ''' </summary>
    ''' <param name="wsLockdownAchTransaction">The wsLockdownAchTransaction object to be translated.</param>
    ''' <returns>The translated MemoryStream object.</returns>
    Public Function TranslateObjectToStream(wsLockdownAchTransaction As wsLockdownAchTransaction) As IO.Stream

        ' Declare a new StringBuilder object.
        Dim strBuff As New StringBuilder

        ' Append the header row to the string buffer.
        strBuff.Append(wsLockdownAchTransaction.Amount & ",")
        strBuff.Append(wsLockdownAchTransaction.FacilityName & ",")
        strBuff.Append(wsLockdownAchTransaction.FacilityCode & ",")
        strBuff.Append(",") 'Ignored in the webservice
        strBuff.Append(",") 'Ignored in the webservice
        strBuff.Append(",") 'Ignored in the webservice
        ' Month/day/year without zero padding, independent of culture.
        strBuff.Append(wsLockdownAchTransaction.ACHBatchDate.Month & "/" & wsLockdownAchTransaction.ACHBatchDate.Day & "/" & wsLockdownAchTransaction.ACHBatchDate.Year & ",")
        strBuff.Append(",") 'Ignored in the webservice
        strBuff.Append(",") 'Ignored in the webservice
        strBuff.Append(wsLockdownAchTransaction.Version & ",") 'Ignored in the webservice
        'ACHType: Positive values credit the jail account, negative values debit the jail...
        If wsLockdownAchTransaction.Amount > 0 Then
            strBuff.Append("0" & ",")
        Else
            strBuff.Append("1" & ",")
        End If

        strBuff.Append(wsLockdownAchTransaction.ACHType.ToString("D") & ",") 'Ignored in the webservice
        ' A Boolean concatenates as "True" or "False".
        strBuff.Append(wsLockdownAchTransaction.IsFacilityImported & ",")
        strBuff.Append(wsLockdownAchTransaction.GUIDRef)

        ' Loop through each wsLockdownAchTransactionDetail object and add the information
        ' to the string buffer.
        If (wsLockdownAchTransaction.Details IsNot Nothing) Then
            For Each wsLockdownAchTransactionDetail As wsLockdownAchTransactionDetail In wsLockdownAchTransaction.Details
                ' Detail layout is chosen by the parent's ACHType. CollectCommissary, Email and
                ' unlisted types throw when Details is present; with no details, only the header
                ' is written.
                Select Case wsLockdownAchTransaction.ACHType
                    Case LockdownAchTransaction.ACHTypes.Partner
                        strBuff.Append(vbCrLf)
                        strBuff.Append(wsLockdownAchTransactionDetail.SubType & ",")
                        strBuff.Append(wsLockdownAchTransactionDetail.Amount & ",")

                        Select Case CType(wsLockdownAchTransactionDetail.SubType, PartnerSubTypes)
                            Case PartnerSubTypes.GoldPass
                                strBuff.Append("Tablet Pass Fees")
                            Case PartnerSubTypes.LockdownFees
                                strBuff.Append("Lockdown Fees/Commissions")
                            Case PartnerSubTypes.WesternUnionDepositFees
                                strBuff.Append("Western Union Deposit Fees")
                            Case PartnerSubTypes.MoneyGramV2DepositFees
                                strBuff.Append("MoneyGram Deposit Fees")
                            Case Else
                                ' The whole translation fails on any sub type not listed in
                                ' PartnerSubTypes.
                                Throw New NotImplementedException("Unknown Partner Sub Type")
                        End Select

                        strBuff.Append(" for ACH on " & wsLockdownAchTransactionDetail.TransDate.ToString("MM/dd/yyyy") & ",")
                        ' Uses the current culture's full date and time format, unlike the fixed
                        ' MM/dd/yyyy above.
                        strBuff.Append(wsLockdownAchTransactionDetail.TransDate.ToString() & ",")
                        strBuff.Append(wsLockdownAchTransactionDetail.TransactionGUID.ToString)
                    Case LockdownAchTransaction.ACHTypes.GiftCardSettlement
                        Dim Amount As Integer = wsLockdownAchTransactionDetail.Amount
                        'String buffer is built so the object can be passed, then the object can be translated into
                        'files or streams as necessary or used via the web service interface.
                        strBuff.Append(vbCrLf)
                        ' The sign is written as is, and the reason column reads Refund.
                        If (Amount < 0) Then
                            'Gift card refund.  Currently file import format dictate that instead of negative 
                            'amounts, refunds are a positive amount and a transaction reason debit.
                            strBuff.Append(wsLockdownAchTransactionDetail.GCNumber & ",")
                            strBuff.Append(CStr(Amount) & ",") 'Pass through the negative sign
                            strBuff.Append("Refund,")
                        Else
                            strBuff.Append(wsLockdownAchTransactionDetail.GCNumber & ",")
                            strBuff.Append(CStr(Amount) & ",")
                            strBuff.Append("Add,")
                        End If
                        ' Short date format follows the current culture.
                        strBuff.Append(wsLockdownAchTransactionDetail.TransDate.ToShortDateString)
                        ' Phone Time Debit
                    Case LockdownAchTransaction.ACHTypes.PhoneTimeDebit
                        strBuff.Append(vbCrLf)
                        strBuff.Append(wsLockdownAchTransactionDetail.TransactionGUID.ToString & ",")
                        strBuff.Append(wsLockdownAchTransactionDetail.PhoneACHType)
                        'Some type of ACH not currently implemented through the web service interface.
                    Case Else
                        Throw New NotImplementedException()
                End Select
            Next
        End If

        ' Return the translated object.
        Return New IO.MemoryStream(System.Text.Encoding.ASCII.GetBytes(strBuff.ToString()))
    End Function
End Class
