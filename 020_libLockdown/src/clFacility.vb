' Bills a configured fixed amount, as one group billing, to every resident listed in a file with
' one ID per line. BeforeImport must run first: it loads active residents (unless billing closed
' accounts is enabled), picks the site fund and sets the comment. Each line then either adds the
' resident's row to _Residents or appends the ID to _BillingIssueResidents. AfterImport bills all
' collected residents together and emails any problem IDs.
Imports libLockdown.Database


''' <summary>Class for handling all billing imports and exports of any kind</summary>
Public Class GenericInterfaceBilling
    Inherits TFFileFromString

    '''<remarks>Residents Import Format:
    '''                  0 Resident ID</remarks>
    Private _ActiveResidents As New FinancialEntityList
    ''' <summary>
    ''' Residents to bill, built up line by line and billed once in AfterImport.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _SiteFund As FinancialEntity

    ''' <summary>
    ''' Problem IDs, one per line, used for the error email.
    ''' </summary>
    Private _BillingIssueResidents As String = ""

    Private _Comment As String

    '''
    ''' <summary>Bill all accounts included in the billing file.</summary>
    ''' <param name="Line">Current file line to be processed.</param>
    ''' <returns>Success/Failure Message</returns>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, LineNumber As Integer) As String
        Dim CurrentResident As FinancialEntity
        Dim CurrentResidentList As FinancialEntityList
        Dim CurrentRestriction As RestrictionFund
        Dim DoBilling As Boolean

        If Line.Length > 0 Then
            If GlobalSettings.UserOptions.GenericInterfaceBillingBillClosed("") = False Then
                ' Matches the whole line against the preloaded active list, so the ID of a closed
                ' resident is reported as an issue.
                CurrentResident = _ActiveResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, Line)
            Else
                CurrentResidentList = New FinancialEntityList
                ' With closed accounts allowed, each line queries the database; zero or several
                ' matches leave CurrentResident unset, and the ID is reported.
                CurrentResidentList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, Line)
                If CurrentResidentList.Count = 1 Then
                    CurrentResident = CurrentResidentList.Item(0)
                End If
            End If

            If Not CurrentResident Is Nothing Then
                ' A restriction on this resident for the billing fund can suppress billing.
                CurrentRestriction = RestrictionCheck.GetRestrictionFund(CurrentResident, _SiteFund)

                'Check to see if this resident has no billing active.
                If Not CurrentRestriction Is Nothing Then
                    Dim Restrict As New RestrictionList
                    Restrict.dbfind(RestrictionList.DBFindEnum.ByID, CurrentRestriction.RestrictionID)

                    ' NoBilling counts only while the restriction is active today; an inactive
                    ' restriction bills normally.
                    If Restrict.Item(0).IsActiveToday Then
                        DoBilling = Not CurrentRestriction.NoBilling
                    Else
                        DoBilling = True
                    End If

                End If

                ' Bills when there is no restriction or when the restriction allows billing;
                ' otherwise the ID goes to the issue list.
                If CurrentRestriction Is Nothing OrElse DoBilling Then

                    _Residents.AddRow(CurrentResident.DataRow)
                Else
                    _BillingIssueResidents &= Line & vbCrLf
                End If
            Else
                _BillingIssueResidents &= Line & vbCrLf
            End If

        End If
    End Function

    '''
    ''' <summary>Create the combo transaction</summary>
    ''' <returns>Success/Failure Message</returns>
    Protected Overrides Function BeforeImport() As String
        If GlobalSettings.UserOptions.GenericInterfaceBillingBillClosed("") = False Then
            _ActiveResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        End If

        _SiteFund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.GenericInterfaceBillingFundID(""))

        If GlobalSettings.UserOptions.GenericInterfaceBillingComment("") <> "" Then
            _Comment = GlobalSettings.UserOptions.GenericInterfaceBillingComment("")
        Else
            _Comment = "Generic Interface Billing"
        End If
    End Function

    '''
    ''' <summary>Group bill all billed accounts</summary>
    ''' <returns>Success/Failure Message</returns>
    Protected Overrides Function AfterImport() As String
        ' One group bill at the configured amount covers all collected residents; it runs even
        ' when no resident was collected.
        FinancialEntity.GroupBillInternal(Nothing, _SiteFund, GlobalSettings.UserOptions.GenericInterfaceBillingAmount(""), _Comment, GlobalSettings.CashDrawer.BankAccountID, _Residents, Date.Now, Date.Now, "", 0)
        'Send email to sitefund email address if they want to be alerted and there were errors!
        If _BillingIssueResidents <> "" Then
            Try
                ' A configured error address receives the list; otherwise it goes to the support
                ' address along with the site code.
                If GlobalSettings.UserOptions.GenericInterfaceBillingEmailErrors("") <> "" Then
                    EMail.SendMailTF(GlobalSettings.UserOptions.GenericInterfaceBillingEmailErrors(""), _SiteFund.Name & " automatic billing",
                             "Could not find inmates/bill with the ID(s): " & vbCrLf & _BillingIssueResidents, False, "")
                Else
                    EMail.SendMailTF(GlobalSettings.UserOptions.TFSupportEmail(""), "Generic Interface Billing Error at " & GlobalSettings.Site.Code,
                             "Could not find/bill inmates with the ID(s): " & vbCrLf & _BillingIssueResidents, False, "")
                End If
            Catch ex As Exception
                ' If sending fails, the IDs are written to the event log instead.
                EventLogEntry(Me.GetType, "Could not find/bill inmates with the ID(s): " & vbCrLf & _BillingIssueResidents, EventLogType.Error)
            End Try
        End If
    End Function
End Class
