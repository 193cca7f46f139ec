' Checks that the typed DataTables from the clDatabase datasets match both the registered table
' adapters and the live database schema. Each difference appends a line to the caller's Errors
' string. ValidateDatabase first rebuilds tableList, then compares table names with the adapter
' keys in both directions, ignoring case. For each table it reads INFORMATION_SCHEMA.COLUMNS and
' matches every database column to the typed column of the same name, checking that it exists and
' comparing nullability and varchar length; it then compares the column counts. Each query goes
' through the database object's SetTransaction and ends with CommitTransaction, so the two calls
' must stay paired.
Imports System.Data.SqlClient

Public Class DatabaseValidation

    ''' <summary>
    ''' Cleared and refilled at the start of each ValidateDatabase call.
    ''' </summary>
    Public tableList As New List(Of Object)

    ''' <summary>
    ''' Errors is ByRef and only ever appended to, so any text already in it is kept and the caller
    ''' reads the full report after the call. An unexpected exception appends its message and stops
    ''' the checks for the remaining tables.
    ''' </summary>
    Sub ValidateDatabase(ByRef Errors As String)

        ' Clearing first stops repeated calls from checking each table twice. The items are typed
        ' Object, so TableName and Columns below are resolved by late binding.
        tableList.Clear()
        tableList.Add(New clDatabase.dsAccounts.AccountsDataTable)
        tableList.Add(New clDatabase.dsAutoOffsiteBackups.AutoOffsiteBackupsDataTable)
        tableList.Add(New clDatabase.dsKioskTransactionBondRelationships.KioskTransactionBondRelationshipsDataTable)
        tableList.Add(New clDatabase.dsAutoTransactions.AutoTransactionsDataTable)
        tableList.Add(New clDatabase.dsBankAccounts.BankAccountsDataTable)
        tableList.Add(New clDatabase.dsCashDrawers.CashDrawersDataTable)
        tableList.Add(New clDatabase.dsCheckGroups.CheckGroupsDataTable)
        tableList.Add(New clDatabase.dsCommunicationLinks.CommunicationLinksDataTable)
        tableList.Add(New clDatabase.dsContacts.ContactsDataTable)
        tableList.Add(New clDatabase.dsCreditReasons.CreditReasonsDataTable)
        tableList.Add(New clDatabase.dsCustomerDetails.CustomerDetailsDataTable)
        tableList.Add(New clDatabase.dsCustomerEntities.CustomerEntitiesDataTable)
        tableList.Add(New clDatabase.dsDebitReleases.DebitReleasesDataTable)
        tableList.Add(New clDatabase.dsDeductionRules.DeductionRulesDataTable)
        tableList.Add(New clDatabase.dsEntities.EntitiesDataTable)
        tableList.Add(New clDatabase.dsEntityHistory.EntityHistoryDataTable)
        tableList.Add(New clDatabase.dsEntityMessages.EntityMessagesDataTable)
        tableList.Add(New clDatabase.dsEntityReleaseActions.EntityReleaseActionsDataTable)
        tableList.Add(New clDatabase.dsEntityReleases.EntityReleasesDataTable)
        tableList.Add(New clDatabase.dsEntitySetAssignments.EntitySetAssignmentsDataTable)
        tableList.Add(New clDatabase.dsEntitySets.EntitySetsDataTable)
        tableList.Add(New clDatabase.dsFacilities.FacilitiesDataTable)
        tableList.Add(New clDatabase.dsFacilityEntityDetails.FacilityEntityDetailsDataTable)
        tableList.Add(New clDatabase.dsFileTransfers.FileTransfersDataTable)
        tableList.Add(New clDatabase.dsFinancialInterfaceDetails.FinancialInterfaceDetailsDataTable)
        tableList.Add(New clDatabase.dsFinancialInterfaces.FinancialInterfacesDataTable)
        tableList.Add(New clDatabase.dsForfeitures.ForfeituresDataTable)
        tableList.Add(New clDatabase.dsFundGroups.FundGroupsDataTable)
        tableList.Add(New clDatabase.dsFundSweepDetails.FundSweepDetailsDataTable)
        tableList.Add(New clDatabase.dsHandheldTransactions.HandheldTransactionsDataTable)
        tableList.Add(New clDatabase.dsIndigentEmailChoices.IndigentEmailChoicesDataTable)
        tableList.Add(New clDatabase.dsInterfaceMappings.InterfaceMappingsDataTable)
        tableList.Add(New clDatabase.dsInterfaceTransactionDetails.InterfaceTransactionDetailsDataTable)
        tableList.Add(New clDatabase.dsInventoryDetails.InventoryDetailsDataTable)
        tableList.Add(New clDatabase.dsInventoryProducts.InventoryProductsDataTable)
        tableList.Add(New clDatabase.dsInvoiceDetails.InvoiceDetailsDataTable)
        tableList.Add(New clDatabase.dsInvoices.InvoicesDataTable)
        tableList.Add(New clDatabase.dsIVRCalls.IVRCallsDataTable)
        tableList.Add(New clDatabase.dsJobAssignments.JobAssignmentsDataTable)
        tableList.Add(New clDatabase.dsJobPaygrades.JobPaygradesDataTable)
        tableList.Add(New clDatabase.dsJobPayrollDetails.JobPayrollDetailsDataTable)
        tableList.Add(New clDatabase.dsJournal.JournalDataTable)
        tableList.Add(New clDatabase.dsKioskTransactions.KioskTransactionsDataTable)
        tableList.Add(New clDatabase.dsKitProducts.KitProductsDataTable)
        tableList.Add(New clDatabase.dsLocations.LocationsDataTable)
        tableList.Add(New clDatabase.dsPaymentPlans.PaymentPlansDataTable)
        tableList.Add(New clDatabase.dsPayrollDetails.PayrollDetailsDataTable)
        tableList.Add(New clDatabase.dsPendingCashLoads.PendingCashLoadsDataTable)
        tableList.Add(New clDatabase.dsPendingExportDetails.PendingExportsDetailsDataTable)
        tableList.Add(New clDatabase.dsPendingExports.PendingExportsDataTable)
        tableList.Add(New clDatabase.dsPerDiem.PerDiemDataTable)
        tableList.Add(New clDatabase.dsPhoneTimeRefundRetries.PhoneTimeRefundRetriesDataTable)
        tableList.Add(New clDatabase.dsPostings.PostingsDataTable)
        tableList.Add(New clDatabase.dsPreBookingDetails.PreBookingDetailsDataTable)
        tableList.Add(New clDatabase.dsPreBookings.PreBookingsDataTable)
        tableList.Add(New clDatabase.dsPreorders.PreordersDataTable)
        tableList.Add(New clDatabase.dsPricelists.PriceListsDataTable)
        tableList.Add(New clDatabase.dsProductGroups.ProductGroupsDataTable)
        tableList.Add(New clDatabase.dsProductPricing.ProductPricingDataTable)
        tableList.Add(New clDatabase.dsProducts.ProductsDataTable)
        tableList.Add(New clDatabase.dsProductUPCs.ProductUPCsDataTable)
        tableList.Add(New clDatabase.dsPropertyGroup.PropertyGroupDataTable)
        tableList.Add(New clDatabase.dsPropertyKitItems.PropertyKitItemsDataTable)
        tableList.Add(New clDatabase.dsPropertyKits.PropertyKitsDataTable)
        tableList.Add(New clDatabase.dsReconciles.ReconcilesDataTable)
        tableList.Add(New clDatabase.dsReleaseActionConditions.ReleaseActionConditionsDataTable)
        tableList.Add(New clDatabase.dsResidentBalanceTypes.ResidentBalanceTypesDataTable)
        tableList.Add(New clDatabase.dsResidentEvents.ResidentEventsDataTable)
        tableList.Add(New clDatabase.dsResidentInvoiceDetails.ResidentInvoiceDetailsDataTable)
        tableList.Add(New clDatabase.dsResidentProperty.ResidentPropertyDataTable)
        tableList.Add(New clDatabase.dsResidentWorkerJob.ResidentWorkerJobDataTable)
        tableList.Add(New clDatabase.dsRestrictionAssignments.RestrictionAssignmentsDataTable)
        tableList.Add(New clDatabase.dsRestrictionFunds.RestrictionFundsDataTable)
        tableList.Add(New clDatabase.dsRestrictionLimits.RestrictionLimitsDataTable)
        tableList.Add(New clDatabase.dsRestrictionOverrides.RestrictionOverridesDataTable)
        tableList.Add(New clDatabase.dsRestrictionRules.RestrictionRulesDataTable)
        tableList.Add(New clDatabase.dsRestrictions.RestrictionsDataTable)
        tableList.Add(New clDatabase.dsSavedTransactions.SavedTransactionsDataTable)
        tableList.Add(New clDatabase.dsSharedDocuments.SharedDocumentsDataTable)
        tableList.Add(New clDatabase.dsSites.SitesDataTable)
        tableList.Add(New clDatabase.dsStations.StationsDataTable)
        tableList.Add(New clDatabase.dsTags.TagsDataTable)
        tableList.Add(New clDatabase.dsTransactionDetails.TransactionDetailsDataTable)
        tableList.Add(New clDatabase.dsTransactionDupeProtections.TransactionDupeProtectionsDataTable)
        tableList.Add(New clDatabase.dsTransactionGroups.TransactionGroupsDataTable)
        tableList.Add(New clDatabase.dsTransactions.TransactionsDataTable)
        tableList.Add(New clDatabase.dsTransactionTypes.TransactionTypesDataTable)
        tableList.Add(New clDatabase.dsUserAuths.UserAuthsDataTable)
        tableList.Add(New clDatabase.dsUserGroupAssignments.UserGroupAssignmentsDataTable)
        tableList.Add(New clDatabase.dsUsers.UsersDataTable)
        tableList.Add(New clDatabase.dsVendingLocationDetails.VendingLocationDetailsDataTable)
        tableList.Add(New clDatabase.dsVendingLocations.VendingLocationsDataTable)
        tableList.Add(New clDatabase.dsVendingMachines.VendingMachinesDataTable)
        tableList.Add(New clDatabase.dsVendorDetails.VendorDetailsDataTable)
        tableList.Add(New clDatabase.dsVendorProducts.VendorProductsDataTable)
        tableList.Add(New clDatabase.dsWebResidents.WebResidentsDataTable)
        tableList.Add(New clDatabase.dsWorkSignouts.WorkSignoutsDataTable)


        Dim _Schema As New clDatabase.dsWorkSignouts.WorkSignoutsDataTable

        Try
            Dim _AdapterList As New List(Of String)
            Dim _TableList As New List(Of String)

            Dim _SqlConnection As SqlConnection = GlobalSettings.Database.TableAdapters.Item1("Accounts").Connection

            ' Adapter keys and table names are both lowercased so that the name comparisons in
            ' both directions ignore case; for example, an adapter key accounts still matches the
            ' Accounts table.
            For Each _KeyValuePair As DictionaryEntry In GlobalSettings.Database.TableAdapters
                _AdapterList.Add(_KeyValuePair.Key.ToString.ToLower)
            Next

            For Each _Table As Object In tableList
                _TableList.Add(CStr(_Table.TableName).ToLower)
            Next

            For Each _Name As String In _TableList
                ' A typed table with no adapter of the same name is reported, but the message does
                ' not include the table name.
                If _AdapterList.Contains(_Name) = False Then
                    Errors = Errors & "could not find adapter" & vbCrLf
                End If
            Next

            For Each _Adapter As String In _AdapterList
                ' An adapter with no typed table in tableList is reported, so each new adapter
                ' needs a matching line in the list above.
                If _TableList.Contains(_Adapter) = False Then
                    Errors = Errors & "could not find table (add to DatabaseValidation)" & vbCrLf
                End If

            Next

            For Each _Table As Object In tableList
                Dim _TableName As String

                Dim _ColumnList As DataColumnCollection
                Dim _ColumnDictionary As Dictionary(Of String, DataColumn)

                _TableName = _Table.TableName()
                _ColumnList = _Table.Columns()

                _ColumnDictionary = New Dictionary(Of String, DataColumn)
                ' The dictionary uses its default case-sensitive comparer, so a database column
                ' whose name differs only in letter case is reported as missing from the schema.
                For Each _Column As DataColumn In _ColumnList
                    _ColumnDictionary.Add(_Column.ColumnName, _Column)
                Next


                ' Each table gets a new command on the connection returned by JoinConnection,
                ' which replaces the connection taken earlier from the Accounts adapter.
                _SqlConnection = GlobalSettings.Database.JoinConnection()
                ' Filters by table name and keeps only the table the unqualified name resolves to,
                ' so tables of the same name in other database schemas are skipped.
                Dim _Sql As New SqlCommand("SELECT COLUMN_NAME, DATA_TYPE, CHARACTER_MAXIMUM_LENGTH, NUMERIC_PRECISION, IS_NULLABLE FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = @C1 AND OBJECT_ID(QUOTENAME(TABLE_SCHEMA) + '.' + QUOTENAME(TABLE_NAME)) = OBJECT_ID(@C1)", _SqlConnection)

                GlobalSettings.Database.SetTransaction(_Sql)

                ' The table name is passed as a parameter and is used both as the TABLE_NAME
                ' filter and as the argument to OBJECT_ID.
                _Sql.Parameters.AddWithValue("@C1", _TableName)

                Dim _Reader As SqlDataReader = Nothing

                Dim _Reselect As Boolean = False

                Try


                    _Reader = _Sql.ExecuteReader()

                    Dim _Count As Integer = 0
                    While _Reader.Read()
                        _Count = _Count + 1

                        Dim _ColumnName As String = CStr(_Reader.Item(0))
                        ' Stays -1 when CHARACTER_MAXIMUM_LENGTH is NULL, as it is for
                        ' non-character types. SQL Server also reports -1 for varchar(max), so
                        ' both cases skip the length check below.
                        Dim _MaxLength As Integer = -1
                        Dim _DataType As String = CStr(_Reader.Item(1))

                        If IsDBNull(_Reader.Item(2)) = False Then
                            _MaxLength = CInt(_Reader.Item(2))
                        End If

                        Dim _IsNulble As Boolean = False

                        ' IS_NULLABLE holds YES or NO. Any value other than NO counts as nullable,
                        ' while a NULL leaves the flag False.
                        If IsDBNull(_Reader.Item(4)) = False Then
                            _IsNulble = (_Reader.Item(4) <> "NO")
                        End If

                        Dim _Column As DataColumn = Nothing

                        _ColumnDictionary.TryGetValue(_ColumnName, _Column)

                        If _Column Is Nothing Then

                            ' vbCrLf fills placeholder {2}, so each message ends with a line
                            ' break.
                            Errors = Errors & String.Format("{0}.{1} does not exist in schema {2}", _TableName, _ColumnName, vbCrLf)
                        Else

                            ' Nullability differences are not reported for timestamp columns, or
                            ' for the ProxyName column of DebitReleases.
                            If _Column.AllowDBNull <> _IsNulble Then

                                If _DataType <> "timestamp" Then
                                    If _Column.ColumnName = "ProxyName" AndAlso _TableName = "DebitReleases" Then

                                    Else
                                        Errors = Errors & String.Format("{0}.{1} Null Mismatch Colum:{2} Schema:{3}{4}", _TableName, _ColumnName, _IsNulble.ToString, _Column.AllowDBNull.ToString, vbCrLf)

                                    End If

                                End If
                            End If

                            If _DataType = "varchar" Then
                                ' Only varchar columns are checked. The check is skipped when the
                                ' database length is -1 or the typed column's MaxLength is
                                ' Integer.MaxValue. For example, varchar(50) against a MaxLength
                                ' of 40 is reported as Colum:50 Schema:40.
                                If _Column.MaxLength <> _MaxLength AndAlso _MaxLength <> -1 AndAlso _Column.MaxLength <> Integer.MaxValue Then
                                    Errors = Errors & String.Format("{0}.{1} length Mismatch Colum:{2} Schema:{3}{4}", _TableName, _ColumnName, _MaxLength.ToString, _Column.MaxLength.ToString, vbCrLf)
                                End If
                            End If

                        End If


                    End While

                    _Reader.Close()

                    ' _Count counts database rows and the dictionary counts typed columns, so any
                    ' difference is reported whichever side has more; Sites and Stations are
                    ' exempt. With 10 typed columns and 9 database columns the message is written,
                    ' though the missing column is not named.
                    If _Count <> _ColumnDictionary.Count Then


                        If (_TableName <> "Sites") AndAlso (_TableName <> "Stations") Then
                            Errors = Errors & String.Format("{0} schema has more columns than database {1}", _TableName, vbCrLf)
                        End If

                    End If

                Finally
                    ' Runs whether the query succeeded or threw, ending this table's transaction
                    ' begun by SetTransaction before the next table starts. An exception still
                    ' reaches the outer Catch afterwards.
                    GlobalSettings.Database.CommitTransaction()

                End Try


            Next

        Catch ex As Exception

            ' The message is appended without a line break and the table loop stops, so tables
            ' after the failing one are not checked.
            Errors = Errors & ex.Message
        End Try
    End Sub
End Class
