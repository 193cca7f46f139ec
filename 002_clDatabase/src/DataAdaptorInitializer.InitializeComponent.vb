Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.SqlDeleteCommand33 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand33 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand33 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand33 = New System.Data.SqlClient.SqlCommand
        Me.daKitProducts = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand34 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand34 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand34 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand34 = New System.Data.SqlClient.SqlCommand
        Me.daHandheldTransactions = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand30 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand7 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand7 = New System.Data.SqlClient.SqlCommand
        Me.daPerDiem = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlInsertCommand30 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand30 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand30 = New System.Data.SqlClient.SqlCommand
        Me.daProductUPCs = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlInsertCommand7 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand7 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand8 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand8 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand8 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand8 = New System.Data.SqlClient.SqlCommand
        Me.daReconciles = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand15 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand15 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand15 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand15 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand14 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand14 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand14 = New System.Data.SqlClient.SqlCommand
        Me.daResidentBalanceTypes = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand14 = New System.Data.SqlClient.SqlCommand
        Me.daProductGroups = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand27 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand27 = New System.Data.SqlClient.SqlCommand
        Me.daSavedTransactions = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand27 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand27 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand20 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand20 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand20 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand20 = New System.Data.SqlClient.SqlCommand
        Me.daProducts = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand36 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand36 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand36 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand36 = New System.Data.SqlClient.SqlCommand
        Me.daEntitySetAssignments = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand35 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand35 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand35 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand35 = New System.Data.SqlClient.SqlCommand
        Me.daEntitySets = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand25 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand25 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand25 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand25 = New System.Data.SqlClient.SqlCommand
        Me.daVendorProducts = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand37 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand37 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand37 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand37 = New System.Data.SqlClient.SqlCommand
        Me.daIVRCalls = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand39 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand39 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand39 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand39 = New System.Data.SqlClient.SqlCommand
        Me.daUserGroupAssignments = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand3 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand3 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand3 = New System.Data.SqlClient.SqlCommand
        Me.daJournal = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand41 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand41 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand41 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand41 = New System.Data.SqlClient.SqlCommand
        Me.daFileTransfers = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand40 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand40 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand40 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand40 = New System.Data.SqlClient.SqlCommand
        Me.daLocations = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand22 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand22 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand22 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand22 = New System.Data.SqlClient.SqlCommand
        Me.daVendorDetails = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand46 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand46 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand46 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand46 = New System.Data.SqlClient.SqlCommand
        Me.daWorkSignouts = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand21 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand21 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand21 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand21 = New System.Data.SqlClient.SqlCommand
        Me.daPriceLists = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand38 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand38 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand38 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand38 = New System.Data.SqlClient.SqlCommand
        Me.daRestrictionFunds = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand53 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand53 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand53 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand53 = New System.Data.SqlClient.SqlCommand
        Me.daFacilities = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand54 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand54 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand54 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand54 = New System.Data.SqlClient.SqlCommand
        Me.daFacilityEntityDetails = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand50 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand50 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand50 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand50 = New System.Data.SqlClient.SqlCommand
        Me.daJobPayrollDetails = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand55 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand55 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand55 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand55 = New System.Data.SqlClient.SqlCommand
        Me.daCheckGroups = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand56 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand56 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand56 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand56 = New System.Data.SqlClient.SqlCommand
        Me.daPayrollDetails = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand9 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand9 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand9 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand9 = New System.Data.SqlClient.SqlCommand
        Me.daUsers = New System.Data.SqlClient.SqlDataAdapter
        Me.DsUsers1 = New clDatabase.dsUsers
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand2 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand2 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand2 = New System.Data.SqlClient.SqlCommand
        Me.daAccounts = New System.Data.SqlClient.SqlDataAdapter
        Me.All_adaptors_above_this_must_have_their_rowversion_columns_removed_from_the_insert_portion_of_the_insert_command_Put_it_back_above_here_when_you_regenerate = New System.Windows.Forms.Label
        Me.SqlSelectCommand51 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand51 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand51 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand51 = New System.Data.SqlClient.SqlCommand
        Me.daInterfaceTransactionDetails = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand47 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand47 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand47 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand47 = New System.Data.SqlClient.SqlCommand
        Me.daResidentWorkerJob = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand58 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand58 = New System.Data.SqlClient.SqlCommand
        Me.daPRITANIXTransactions = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand59 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand59 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand58 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand58 = New System.Data.SqlClient.SqlCommand
        Me.daTransactionTypes = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand60 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand60 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand59 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand59 = New System.Data.SqlClient.SqlCommand
        Me.daEntityMessages = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand61 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand61 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand60 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand60 = New System.Data.SqlClient.SqlCommand
        Me.daCommunicationLinks = New System.Data.SqlClient.SqlDataAdapter
        Me.daPendingCashloads = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand45 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand45 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand45 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand45 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand64 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand64 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand63 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand63 = New System.Data.SqlClient.SqlCommand
        Me.daFinancialInterfaceDetails = New System.Data.SqlClient.SqlDataAdapter
        Me.DsRestrictions1 = New clDatabase.dsRestrictions
        Me.SqlSelectCommand19 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand19 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand19 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand19 = New System.Data.SqlClient.SqlCommand
        Me.daEntityHistory = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand48 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand48 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand48 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand48 = New System.Data.SqlClient.SqlCommand
        Me.daJobPayGrades = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand62 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand62 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand61 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand61 = New System.Data.SqlClient.SqlCommand
        Me.daTags = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand63 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand63 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand62 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand62 = New System.Data.SqlClient.SqlCommand
        Me.daFinancialInterfaces = New System.Data.SqlClient.SqlDataAdapter
        Me.daRestrictionLimits = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand4 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand4 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand4 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand4 = New System.Data.SqlClient.SqlCommand
        Me.daPropertyGroup = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand43 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand43 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand43 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand43 = New System.Data.SqlClient.SqlCommand
        Me.daResidentProperty = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand44 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand44 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand44 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand44 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand10 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand10 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand10 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand10 = New System.Data.SqlClient.SqlCommand
        Me.daContacts = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand18 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand18 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand18 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand18 = New System.Data.SqlClient.SqlCommand
        Me.daRestrictionAssignments = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand67 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand67 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand66 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand66 = New System.Data.SqlClient.SqlCommand
        Me.daPaymentPlans = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand31 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand31 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand31 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand31 = New System.Data.SqlClient.SqlCommand
        Me.daPropertyKitItems = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand68 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand68 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand67 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand67 = New System.Data.SqlClient.SqlCommand
        Me.daPropertyKits = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand52 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand52 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand52 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand52 = New System.Data.SqlClient.SqlCommand
        Me.daInventoryProducts = New System.Data.SqlClient.SqlDataAdapter
        Me.daResidentEvents = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand64 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand65 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand65 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand64 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand69 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand69 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand68 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand68 = New System.Data.SqlClient.SqlCommand
        Me.daPostings = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand32 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand32 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand32 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand32 = New System.Data.SqlClient.SqlCommand
        Me.daInvoices = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand66 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand66 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand65 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand65 = New System.Data.SqlClient.SqlCommand
        Me.daEntities = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand12 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand12 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand12 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand12 = New System.Data.SqlClient.SqlCommand
        Me.daTransactions = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand29 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand29 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand29 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand29 = New System.Data.SqlClient.SqlCommand
        Me.daCustomerEntities = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand70 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand70 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand69 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand69 = New System.Data.SqlClient.SqlCommand
        Me.daCreditReasons = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand28 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand28 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand28 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand28 = New System.Data.SqlClient.SqlCommand
        Me.daInventoryDetails = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand6 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand6 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand6 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand6 = New System.Data.SqlClient.SqlCommand
        Me.daCashDrawers = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand
        Me.daProductPricing = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand24 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand24 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand24 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand24 = New System.Data.SqlClient.SqlCommand
        Me.daInvoiceDetails = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand11 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand11 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand11 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand11 = New System.Data.SqlClient.SqlCommand
        Me.daPreOrders = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand71 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand71 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand70 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand70 = New System.Data.SqlClient.SqlCommand
        Me.daResidentInvoiceDetails = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand49 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand49 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand49 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand49 = New System.Data.SqlClient.SqlCommand
        Me.daJobAssignments = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand72 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand72 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand71 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand71 = New System.Data.SqlClient.SqlCommand
        Me.daTransactionGroups = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand23 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand23 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand23 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand23 = New System.Data.SqlClient.SqlCommand
        Me.daCustomerDetails = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand73 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand73 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand72 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand72 = New System.Data.SqlClient.SqlCommand
        Me.daDeductionRules = New System.Data.SqlClient.SqlDataAdapter
        Me.daRegistry = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand
        Me.SqlSelectCommand57 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand57 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand57 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand57 = New System.Data.SqlClient.SqlCommand
        Me.daDebitReleases = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand17 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand17 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand17 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand17 = New System.Data.SqlClient.SqlCommand
        Me.daTransactionDetails = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand42 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand42 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand42 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand42 = New System.Data.SqlClient.SqlCommand
        Me.daKioskTransactions = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand13 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand13 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand13 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand13 = New System.Data.SqlClient.SqlCommand
        Me.daRestrictionRules = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand74 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand74 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand73 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand73 = New System.Data.SqlClient.SqlCommand
        Me.daIndigentEmailChoices = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand26 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand26 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand26 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand26 = New System.Data.SqlClient.SqlCommand
        Me.daAutoTransactions = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand16 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand16 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand16 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand16 = New System.Data.SqlClient.SqlCommand
        Me.daRestrictions = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand75 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand75 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand74 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand74 = New System.Data.SqlClient.SqlCommand
        Me.daRestrictionOverrides = New System.Data.SqlClient.SqlDataAdapter
        Me.daEntityReleases = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand75 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand76 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand76 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand75 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand5 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand5 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand5 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand5 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.daBankAccounts = New System.Data.SqlClient.SqlDataAdapter
        CType(Me.DsUsers1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsRestrictions1, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'SqlDeleteCommand33
        '
        Me.SqlDeleteCommand33.CommandText = "DELETE FROM HandheldTransactions WHERE (HandheldLineID = @Original_HandheldLineID" & _
            ") AND (DateSold = @Original_DateSold) AND (EntityID = @Original_EntityID) AND (H" & _
            "HTransactionID = @Original_HHTransactionID) AND (HandheldCode = @Original_Handhe" & _
            "ldCode) AND (IsPosted = @Original_IsPosted) AND (ProductID = @Original_ProductID)" & _
            " AND (QtyPaidFor = @Original_QtyPaidFor) AND (QtySold = @Original_QtySold) AND (R" & _
            "eceiptNumber = @Original_ReceiptNumber) AND (ResidentPrice = @Original_ResidentPr" & _
            "ice) AND (TaxRate = @Original_TaxRate) AND (UserID = @Original_UserID)"
        Me.SqlDeleteCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HandheldLineID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HandheldLineID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateSold", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateSold", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HHTransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HHTransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HandheldCode", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HandheldCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsPosted", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPosted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyPaidFor", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyPaidFor", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtySold", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtySold", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReceiptNumber", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReceiptNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ResidentPrice", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ResidentPrice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlInsertCommand33
        '
        Me.SqlInsertCommand33.CommandText = "INSERT INTO HandheldTransactions(HandheldCode, ProductID, EntityID, UserID, QtySo" & _
            "ld, QtyPaidFor, ResidentPrice, TaxRate, DateSold, ReceiptNumber, IsPosted, HHTran" & _
            "sactionID) VALUES (@HandheldCode, @ProductID, @EntityID, @UserID, @QtySold, @QtyP" & _
            "aidFor, @ResidentPrice, @TaxRate, @DateSold, @ReceiptNumber, @IsPosted, @HHTransa" & _
            "ctionID); SELECT HandheldLineID, HandheldCode, ProductID, EntityID, UserID, QtySo" & _
            "ld, QtyPaidFor, ResidentPrice, TaxRate, DateSold, ReceiptNumber, IsPosted, HHTran" & _
            "sactionID FROM HandheldTransactions WHERE (HandheldLineID = @@IDENTITY)"
        Me.SqlInsertCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HandheldCode", System.Data.SqlDbType.Int, 4, "HandheldCode"))
        Me.SqlInsertCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductID", System.Data.SqlDbType.Int, 4, "ProductID"))
        Me.SqlInsertCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlInsertCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlInsertCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtySold", System.Data.SqlDbType.Int, 4, "QtySold"))
        Me.SqlInsertCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyPaidFor", System.Data.SqlDbType.Int, 4, "QtyPaidFor"))
        Me.SqlInsertCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ResidentPrice", System.Data.SqlDbType.Int, 4, "ResidentPrice"))
        Me.SqlInsertCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate", System.Data.SqlDbType.Int, 4, "TaxRate"))
        Me.SqlInsertCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateSold", System.Data.SqlDbType.DateTime, 8, "DateSold"))
        Me.SqlInsertCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReceiptNumber", System.Data.SqlDbType.Int, 4, "ReceiptNumber"))
        Me.SqlInsertCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsPosted", System.Data.SqlDbType.Bit, 1, "IsPosted"))
        Me.SqlInsertCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HHTransactionID", System.Data.SqlDbType.Int, 4, "HHTransactionID"))
        '
        'SqlSelectCommand33
        '
        Me.SqlSelectCommand33.CommandText = "SELECT HandheldLineID, HandheldCode, ProductID, EntityID, UserID, QtySold, QtyPai" & _
            "dFor, ResidentPrice, TaxRate, DateSold, ReceiptNumber, IsPosted, HHTransactionID" & _
            " FROM HandheldTransactions"
        '
        'SqlUpdateCommand33
        '
        Me.SqlUpdateCommand33.CommandText = "UPDATE HandheldTransactions SET HandheldCode = @HandheldCode, ProductID = @Produc" & _
            "tID, EntityID = @EntityID, UserID = @UserID, QtySold = @QtySold, QtyPaidFor = @Qt" & _
            "yPaidFor, ResidentPrice = @ResidentPrice, TaxRate = @TaxRate, DateSold = @DateSold" & _
            ", ReceiptNumber = @ReceiptNumber, IsPosted = @IsPosted, HHTransactionID = @HHTran" & _
            "sactionID WHERE (HandheldLineID = @Original_HandheldLineID) AND (DateSold = @Orig" & _
            "inal_DateSold) AND (EntityID = @Original_EntityID) AND (HHTransactionID = @Origin" & _
            "al_HHTransactionID) AND (HandheldCode = @Original_HandheldCode) AND (IsPosted = @" & _
            "Original_IsPosted) AND (ProductID = @Original_ProductID) AND (QtyPaidFor = @Origi" & _
            "nal_QtyPaidFor) AND (QtySold = @Original_QtySold) AND (ReceiptNumber = @Original_" & _
            "ReceiptNumber) AND (ResidentPrice = @Original_ResidentPrice) AND (TaxRate = @Orig" & _
            "inal_TaxRate) AND (UserID = @Original_UserID); SELECT HandheldLineID, HandheldCod" & _
            "e, ProductID, EntityID, UserID, QtySold, QtyPaidFor, ResidentPrice, TaxRate, Date" & _
            "Sold, ReceiptNumber, IsPosted, HHTransactionID FROM HandheldTransactions WHERE (H" & _
            "andheldLineID = @HandheldLineID)"
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HandheldCode", System.Data.SqlDbType.Int, 4, "HandheldCode"))
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductID", System.Data.SqlDbType.Int, 4, "ProductID"))
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtySold", System.Data.SqlDbType.Int, 4, "QtySold"))
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyPaidFor", System.Data.SqlDbType.Int, 4, "QtyPaidFor"))
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ResidentPrice", System.Data.SqlDbType.Int, 4, "ResidentPrice"))
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate", System.Data.SqlDbType.Int, 4, "TaxRate"))
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateSold", System.Data.SqlDbType.DateTime, 8, "DateSold"))
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReceiptNumber", System.Data.SqlDbType.Int, 4, "ReceiptNumber"))
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsPosted", System.Data.SqlDbType.Bit, 1, "IsPosted"))
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HHTransactionID", System.Data.SqlDbType.Int, 4, "HHTransactionID"))
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HandheldLineID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HandheldLineID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateSold", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateSold", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HHTransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HHTransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HandheldCode", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HandheldCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsPosted", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPosted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyPaidFor", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyPaidFor", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtySold", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtySold", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReceiptNumber", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReceiptNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ResidentPrice", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ResidentPrice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand33.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HandheldLineID", System.Data.SqlDbType.Int, 4, "HandheldLineID"))
        '
        'daKitProducts
        '
        Me.daKitProducts.DeleteCommand = Me.SqlDeleteCommand34
        Me.daKitProducts.InsertCommand = Me.SqlInsertCommand34
        Me.daKitProducts.SelectCommand = Me.SqlSelectCommand34
        Me.daKitProducts.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "KitProducts", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("KitProductLineID", "KitProductLineID"), New System.Data.Common.DataColumnMapping("KitProductID", "KitProductID"), New System.Data.Common.DataColumnMapping("PartProductID", "PartProductID"), New System.Data.Common.DataColumnMapping("Qty", "Qty")})})
        Me.daKitProducts.UpdateCommand = Me.SqlUpdateCommand34
        '
        'SqlDeleteCommand34
        '
        Me.SqlDeleteCommand34.CommandText = "DELETE FROM KitProducts WHERE (KitProductLineID = @Original_KitProductLineID) AND" & _
            " (KitProductID = @Original_KitProductID) AND (PartProductID = @Original_PartProdu" & _
            "ctID) AND (Qty = @Original_Qty)"
        Me.SqlDeleteCommand34.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_KitProductLineID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "KitProductLineID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand34.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_KitProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "KitProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand34.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PartProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PartProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand34.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlInsertCommand34
        '
        Me.SqlInsertCommand34.CommandText = "INSERT INTO KitProducts(KitProductID, PartProductID, Qty) VALUES (@KitProductID, " & _
            "@PartProductID, @Qty); SELECT KitProductLineID, KitProductID, PartProductID, Qty " & _
            "FROM KitProducts WHERE (KitProductLineID = @@IDENTITY)"
        Me.SqlInsertCommand34.Parameters.Add(New System.Data.SqlClient.SqlParameter("@KitProductID", System.Data.SqlDbType.Int, 4, "KitProductID"))
        Me.SqlInsertCommand34.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PartProductID", System.Data.SqlDbType.Int, 4, "PartProductID"))
        Me.SqlInsertCommand34.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty", System.Data.SqlDbType.Int, 4, "Qty"))
        '
        'SqlSelectCommand34
        '
        Me.SqlSelectCommand34.CommandText = "SELECT KitProductLineID, KitProductID, PartProductID, Qty FROM KitProducts"
        '
        'SqlUpdateCommand34
        '
        Me.SqlUpdateCommand34.CommandText = "UPDATE KitProducts SET KitProductID = @KitProductID, PartProductID = @PartProduct" & _
            "ID, Qty = @Qty WHERE (KitProductLineID = @Original_KitProductLineID) AND (KitProd" & _
            "uctID = @Original_KitProductID) AND (PartProductID = @Original_PartProductID) AN" & _
            "D (Qty = @Original_Qty); SELECT KitProductLineID, KitProductID, PartProductID, Qt" & _
            "y FROM KitProducts WHERE (KitProductLineID = @KitProductLineID)"
        Me.SqlUpdateCommand34.Parameters.Add(New System.Data.SqlClient.SqlParameter("@KitProductID", System.Data.SqlDbType.Int, 4, "KitProductID"))
        Me.SqlUpdateCommand34.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PartProductID", System.Data.SqlDbType.Int, 4, "PartProductID"))
        Me.SqlUpdateCommand34.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty", System.Data.SqlDbType.Int, 4, "Qty"))
        Me.SqlUpdateCommand34.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_KitProductLineID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "KitProductLineID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand34.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_KitProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "KitProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand34.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PartProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PartProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand34.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand34.Parameters.Add(New System.Data.SqlClient.SqlParameter("@KitProductLineID", System.Data.SqlDbType.Int, 4, "KitProductLineID"))
        '
        'daHandheldTransactions
        '
        Me.daHandheldTransactions.DeleteCommand = Me.SqlDeleteCommand33
        Me.daHandheldTransactions.InsertCommand = Me.SqlInsertCommand33
        Me.daHandheldTransactions.SelectCommand = Me.SqlSelectCommand33
        Me.daHandheldTransactions.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "HandheldTransactions", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("HandheldLineID", "HandheldLineID"), New System.Data.Common.DataColumnMapping("HandheldCode", "HandheldCode"), New System.Data.Common.DataColumnMapping("ProductID", "ProductID"), New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("UserID", "UserID"), New System.Data.Common.DataColumnMapping("QtySold", "QtySold"), New System.Data.Common.DataColumnMapping("QtyPaidFor", "QtyPaidFor"), New System.Data.Common.DataColumnMapping("ResidentPrice", "ResidentPrice"), New System.Data.Common.DataColumnMapping("TaxRate", "TaxRate"), New System.Data.Common.DataColumnMapping("DateSold", "DateSold"), New System.Data.Common.DataColumnMapping("ReceiptNumber", "ReceiptNumber"), New System.Data.Common.DataColumnMapping("IsPosted", "IsPosted"), New System.Data.Common.DataColumnMapping("HHTransactionID", "HHTransactionID")})})
        Me.daHandheldTransactions.UpdateCommand = Me.SqlUpdateCommand33
        '
        'SqlDeleteCommand30
        '
        Me.SqlDeleteCommand30.CommandText = "DELETE FROM PerDiem WHERE (PerDiemID = @Original_PerDiemID) AND (DateClosed = @Or" & _
            "iginal_DateClosed) AND (DateEnd = @Original_DateEnd) AND (DateOpened = @Original" & _
            "_DateOpened) AND (DateStart = @Original_DateStart) AND (EntityID = @Original_Ent" & _
            "ityID) AND (IsClosed = @Original_IsClosed) AND (PerDiemEntityID = @Original_PerDi" & _
            "emEntityID) AND (UserIDClose = @Original_UserIDClose) AND (UserIDOpen = @Original" & _
            "_UserIDOpen)"
        Me.SqlDeleteCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PerDiemID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PerDiemID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateClosed", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateClosed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateEnd", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateEnd", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateOpened", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOpened", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateStart", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateStart", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsClosed", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsClosed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PerDiemEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PerDiemEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserIDClose", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserIDClose", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserIDOpen", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserIDOpen", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlUpdateCommand7
        '
        Me.SqlUpdateCommand7.CommandText = "UPDATE ProductUPCs SET UPC = @UPC, ProductID = @ProductID WHERE (UPC = @Original_" & _
            "UPC) AND (ProductID = @Original_ProductID); SELECT UPC, ProductID FROM ProductUP" & _
            "Cs WHERE (UPC = @UPC)"
        Me.SqlUpdateCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UPC", System.Data.SqlDbType.NVarChar, 50, "UPC"))
        Me.SqlUpdateCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductID", System.Data.SqlDbType.Int, 4, "ProductID"))
        Me.SqlUpdateCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UPC", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UPC", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlDeleteCommand7
        '
        Me.SqlDeleteCommand7.CommandText = "DELETE FROM ProductUPCs WHERE (UPC = @Original_UPC) AND (ProductID = @Original_Pr" & _
            "oductID)"
        Me.SqlDeleteCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UPC", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UPC", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daPerDiem
        '
        Me.daPerDiem.DeleteCommand = Me.SqlDeleteCommand30
        Me.daPerDiem.InsertCommand = Me.SqlInsertCommand30
        Me.daPerDiem.SelectCommand = Me.SqlSelectCommand30
        Me.daPerDiem.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PerDiem", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PerDiemID", "PerDiemID"), New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("PerDiemEntityID", "PerDiemEntityID"), New System.Data.Common.DataColumnMapping("UserIDOpen", "UserIDOpen"), New System.Data.Common.DataColumnMapping("UserIDClose", "UserIDClose"), New System.Data.Common.DataColumnMapping("IsClosed", "IsClosed"), New System.Data.Common.DataColumnMapping("DateStart", "DateStart"), New System.Data.Common.DataColumnMapping("DateEnd", "DateEnd"), New System.Data.Common.DataColumnMapping("DateOpened", "DateOpened"), New System.Data.Common.DataColumnMapping("DateClosed", "DateClosed")})})
        Me.daPerDiem.UpdateCommand = Me.SqlUpdateCommand30
        '
        'SqlInsertCommand30
        '
        Me.SqlInsertCommand30.CommandText = "INSERT INTO PerDiem(EntityID, PerDiemEntityID, UserIDOpen, UserIDClose, IsClosed," & _
            " DateStart, DateEnd, DateOpened, DateClosed) VALUES (@EntityID, @PerDiemEntityID," & _
            " @UserIDOpen, @UserIDClose, @IsClosed, @DateStart, @DateEnd, @DateOpened, @DateCl" & _
            "osed); SELECT PerDiemID, EntityID, PerDiemEntityID, UserIDOpen, UserIDClose, IsCl" & _
            "osed, DateStart, DateEnd, DateOpened, DateClosed FROM PerDiem WHERE (PerDiemID =" & _
            " @@IDENTITY)"
        Me.SqlInsertCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlInsertCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PerDiemEntityID", System.Data.SqlDbType.Int, 4, "PerDiemEntityID"))
        Me.SqlInsertCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserIDOpen", System.Data.SqlDbType.Int, 4, "UserIDOpen"))
        Me.SqlInsertCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserIDClose", System.Data.SqlDbType.Int, 4, "UserIDClose"))
        Me.SqlInsertCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsClosed", System.Data.SqlDbType.Bit, 1, "IsClosed"))
        Me.SqlInsertCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateStart", System.Data.SqlDbType.DateTime, 8, "DateStart"))
        Me.SqlInsertCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateEnd", System.Data.SqlDbType.DateTime, 8, "DateEnd"))
        Me.SqlInsertCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateOpened", System.Data.SqlDbType.DateTime, 8, "DateOpened"))
        Call InitializeComponentPart2()
        Call InitializeComponentPart3()
        Call InitializeComponentPart4()
        Call InitializeComponentPart5()
        Call InitializeComponentPart6()
        Call InitializeComponentPart7()
        Call InitializeComponentPart8()
        Call InitializeComponentPart9()
        Call InitializeComponentPart10()
        Call InitializeComponentPart11()
        Call InitializeComponentPart12()
        Call InitializeComponentPart13()
        Call InitializeComponentPart14()
        Call InitializeComponentPart15()
        Call InitializeComponentPart16()
        Call InitializeComponentPart17()
        Call InitializeComponentPart18()
        Call InitializeComponentPart19()
        Call InitializeComponentPart20()
        Call InitializeComponentPart21()
        Call InitializeComponentPart22()
        Call InitializeComponentPart23()
        Call InitializeComponentPart24()
        Call InitializeComponentPart25()
        Call InitializeComponentPart26()
        Call InitializeComponentPart27()
        Call InitializeComponentPart28()
    End Sub

End Class
