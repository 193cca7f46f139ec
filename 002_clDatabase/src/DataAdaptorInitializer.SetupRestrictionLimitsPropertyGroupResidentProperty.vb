Option Strict Off
Option Explicit On 

Partial Public Class DataAdaptorInitializer
Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart9()
		Me.daRestrictionLimits.DeleteCommand = Me.SqlDeleteCommand4
		Me.daRestrictionLimits.InsertCommand = Me.SqlInsertCommand4
		Me.daRestrictionLimits.SelectCommand = Me.SqlSelectCommand4
		Me.daRestrictionLimits.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "RestrictionLimits", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("RestrictionLimitID", "RestrictionLimitID"), New System.Data.Common.DataColumnMapping("RestrictionID", "RestrictionID"), New System.Data.Common.DataColumnMapping("LimitType", "LimitType"), New System.Data.Common.DataColumnMapping("ProductID", "ProductID"), New System.Data.Common.DataColumnMapping("ProductGroupID", "ProductGroupID"), New System.Data.Common.DataColumnMapping("QtySingle", "QtySingle"), New System.Data.Common.DataColumnMapping("AmountSingle", "AmountSingle"), New System.Data.Common.DataColumnMapping("QtyPeriod", "QtyPeriod"), New System.Data.Common.DataColumnMapping("AmountPeriod", "AmountPeriod"), New System.Data.Common.DataColumnMapping("Period", "Period"), New System.Data.Common.DataColumnMapping("QtyOrders", "QtyOrders"), New System.Data.Common.DataColumnMapping("PropertyGroupID", "PropertyGroupID"), New System.Data.Common.DataColumnMapping("QtyMaxActive", "QtyMaxActive")})})
		Me.daRestrictionLimits.UpdateCommand = Me.SqlUpdateCommand4
		'
		'SqlDeleteCommand4
		'
		Me.SqlDeleteCommand4.CommandText = "DELETE FROM RestrictionLimits WHERE (RestrictionLimitID = @Original_RestrictionL" & _
		"imitID) AND (AmountPeriod = @Original_AmountPeriod) AND (AmountSingle = @Origina" & _
		"l_AmountSingle) AND (LimitType = @Original_LimitType) AND (Period = @Original_Pe" & _
		"riod) AND (ProductGroupID = @Original_ProductGroupID) AND (ProductID = @Original" & _
		"_ProductID) AND (PropertyGroupID = @Original_PropertyGroupID) AND (QtyMaxActive " & _
		"= @Original_QtyMaxActive) AND (QtyOrders = @Original_QtyOrders) AND (QtyPeriod =" & _
		" @Original_QtyPeriod) AND (QtySingle = @Original_QtySingle) AND (RestrictionID =" & _
		" @Original_RestrictionID)"
		Me.SqlDeleteCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RestrictionLimitID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionLimitID", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AmountPeriod", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AmountPeriod", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AmountSingle", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AmountSingle", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LimitType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LimitType", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Period", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Period", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductGroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductGroupID", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PropertyGroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PropertyGroupID", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyMaxActive", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyMaxActive", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyOrders", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyOrders", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyPeriod", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyPeriod", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtySingle", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtySingle", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RestrictionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionID", System.Data.DataRowVersion.Original, Nothing))
		'
		'SqlInsertCommand4
		'
		Me.SqlInsertCommand4.CommandText = "INSERT INTO RestrictionLimits(RestrictionID, LimitType, ProductID, ProductGroupI" & _
		"D, QtySingle, AmountSingle, QtyPeriod, AmountPeriod, Period, QtyOrders, Property" & _
		"GroupID, QtyMaxActive) VALUES (@RestrictionID, @LimitType, @ProductID, @ProductG" & _
		"roupID, @QtySingle, @AmountSingle, @QtyPeriod, @AmountPeriod, @Period, @QtyOrde" & _
		"rs, @PropertyGroupID, @QtyMaxActive); SELECT RestrictionLimitID, RestrictionID, " & _
		"LimitType, ProductID, ProductGroupID, QtySingle, AmountSingle, QtyPeriod, Amount" & _
		"Period, Period, QtyOrders, PropertyGroupID, QtyMaxActive FROM RestrictionLimits " & _
		"WHERE (RestrictionLimitID = @@IDENTITY)"
		Me.SqlInsertCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RestrictionID", System.Data.SqlDbType.Int, 4, "RestrictionID"))
		Me.SqlInsertCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LimitType", System.Data.SqlDbType.Int, 4, "LimitType"))
		Me.SqlInsertCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductID", System.Data.SqlDbType.Int, 4, "ProductID"))
		Me.SqlInsertCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductGroupID", System.Data.SqlDbType.Int, 4, "ProductGroupID"))
		Me.SqlInsertCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtySingle", System.Data.SqlDbType.Int, 4, "QtySingle"))
		Me.SqlInsertCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AmountSingle", System.Data.SqlDbType.Int, 4, "AmountSingle"))
		Me.SqlInsertCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyPeriod", System.Data.SqlDbType.Int, 4, "QtyPeriod"))
		Me.SqlInsertCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AmountPeriod", System.Data.SqlDbType.Int, 4, "AmountPeriod"))
		Me.SqlInsertCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Period", System.Data.SqlDbType.Int, 4, "Period"))
		Me.SqlInsertCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyOrders", System.Data.SqlDbType.Int, 4, "QtyOrders"))
		Me.SqlInsertCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PropertyGroupID", System.Data.SqlDbType.Int, 4, "PropertyGroupID"))
		Me.SqlInsertCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyMaxActive", System.Data.SqlDbType.Int, 4, "QtyMaxActive"))
		'
		'SqlSelectCommand4
		'
		Me.SqlSelectCommand4.CommandText = "SELECT RestrictionLimitID, RestrictionID, LimitType, ProductID, ProductGroupID, " & _
		"QtySingle, AmountSingle, QtyPeriod, AmountPeriod, Period, QtyOrders, PropertyGro" & _
		"upID, QtyMaxActive FROM RestrictionLimits"
		'
		'SqlUpdateCommand4
		'
		Me.SqlUpdateCommand4.CommandText = "UPDATE RestrictionLimits SET RestrictionID = @RestrictionID, LimitType = @LimitT" & _
		"ype, ProductID = @ProductID, ProductGroupID = @ProductGroupID, QtySingle = @QtyS" & _
		"ingle, AmountSingle = @AmountSingle, QtyPeriod = @QtyPeriod, AmountPeriod = @Amo" & _
		"untPeriod, Period = @Period, QtyOrders = @QtyOrders, PropertyGroupID = @Property" & _
		"GroupID, QtyMaxActive = @QtyMaxActive WHERE (RestrictionLimitID = @Original_Rest" & _
		"rictionLimitID) AND (AmountPeriod = @Original_AmountPeriod) AND (AmountSingle = " & _
		"@Original_AmountSingle) AND (LimitType = @Original_LimitType) AND (Period = @Ori" & _
		"ginal_Period) AND (ProductGroupID = @Original_ProductGroupID) AND (ProductID = @" & _
		"Original_ProductID) AND (PropertyGroupID = @Original_PropertyGroupID) AND (QtyMa" & _
		"xActive = @Original_QtyMaxActive) AND (QtyOrders = @Original_QtyOrders) AND (Qty" & _
		"Period = @Original_QtyPeriod) AND (QtySingle = @Original_QtySingle) AND (Restric" & _
		"tionID = @Original_RestrictionID); SELECT RestrictionLimitID, RestrictionID, Lim" & _
		"itType, ProductID, ProductGroupID, QtySingle, AmountSingle, QtyPeriod, AmountPer" & _
		"iod, Period, QtyOrders, PropertyGroupID, QtyMaxActive FROM RestrictionLimits WHE" & _
		"RE (RestrictionLimitID = @RestrictionLimitID)"
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RestrictionID", System.Data.SqlDbType.Int, 4, "RestrictionID"))
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LimitType", System.Data.SqlDbType.Int, 4, "LimitType"))
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductID", System.Data.SqlDbType.Int, 4, "ProductID"))
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductGroupID", System.Data.SqlDbType.Int, 4, "ProductGroupID"))
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtySingle", System.Data.SqlDbType.Int, 4, "QtySingle"))
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AmountSingle", System.Data.SqlDbType.Int, 4, "AmountSingle"))
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyPeriod", System.Data.SqlDbType.Int, 4, "QtyPeriod"))
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AmountPeriod", System.Data.SqlDbType.Int, 4, "AmountPeriod"))
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Period", System.Data.SqlDbType.Int, 4, "Period"))
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyOrders", System.Data.SqlDbType.Int, 4, "QtyOrders"))
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PropertyGroupID", System.Data.SqlDbType.Int, 4, "PropertyGroupID"))
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyMaxActive", System.Data.SqlDbType.Int, 4, "QtyMaxActive"))
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RestrictionLimitID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionLimitID", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AmountPeriod", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AmountPeriod", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AmountSingle", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AmountSingle", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LimitType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LimitType", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Period", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Period", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductGroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductGroupID", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PropertyGroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PropertyGroupID", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyMaxActive", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyMaxActive", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyOrders", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyOrders", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyPeriod", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyPeriod", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtySingle", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtySingle", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RestrictionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionID", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RestrictionLimitID", System.Data.SqlDbType.Int, 4, "RestrictionLimitID"))
		'
		'daPropertyGroup
		'
		Me.daPropertyGroup.DeleteCommand = Me.SqlDeleteCommand43
		Me.daPropertyGroup.InsertCommand = Me.SqlInsertCommand43
		Me.daPropertyGroup.SelectCommand = Me.SqlSelectCommand43
		Me.daPropertyGroup.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PropertyGroup", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PropertyGroupID", "PropertyGroupID"), New System.Data.Common.DataColumnMapping("GroupName", "GroupName"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive"), New System.Data.Common.DataColumnMapping("AllowDuplicates", "AllowDuplicates"), New System.Data.Common.DataColumnMapping("PreBuiltLocations", "PreBuiltLocations"), New System.Data.Common.DataColumnMapping("IsZeroValueUponAssign", "IsZeroValueUponAssign"), New System.Data.Common.DataColumnMapping("IsGivenResidentOnRelease", "IsGivenResidentOnRelease"), New System.Data.Common.DataColumnMapping("ReplacementDays", "ReplacementDays"), New System.Data.Common.DataColumnMapping("IsFacilityProvided", "IsFacilityProvided"), New System.Data.Common.DataColumnMapping("IsInventoryTracked", "IsInventoryTracked"), New System.Data.Common.DataColumnMapping("ReturnPropertyGroupID", "ReturnPropertyGroupID")})})
		Me.daPropertyGroup.UpdateCommand = Me.SqlUpdateCommand43
		'
		'SqlDeleteCommand43
		'
		Me.SqlDeleteCommand43.CommandText = "DELETE FROM PropertyGroup WHERE (PropertyGroupID = @Original_PropertyGroupID) AN" & _
		"D (AllowDuplicates = @Original_AllowDuplicates) AND (GroupName = @Original_Group" & _
		"Name) AND (IsActive = @Original_IsActive) AND (IsFacilityProvided = @Original_Is" & _
		"FacilityProvided) AND (IsGivenResidentOnRelease = @Original_IsGivenResidentOnRel" & _
		"ease) AND (IsInventoryTracked = @Original_IsInventoryTracked) AND (IsZeroValueUp" & _
		"onAssign = @Original_IsZeroValueUponAssign) AND (PreBuiltLocations = @Original_P" & _
		"reBuiltLocations) AND (ReplacementDays = @Original_ReplacementDays) AND (ReturnP" & _
		"ropertyGroupID = @Original_ReturnPropertyGroupID)"
		Me.SqlDeleteCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PropertyGroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PropertyGroupID", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AllowDuplicates", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AllowDuplicates", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GroupName", System.Data.SqlDbType.[VarChar], 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GroupName", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsFacilityProvided", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsFacilityProvided", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsGivenResidentOnRelease", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsGivenResidentOnRelease", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsInventoryTracked", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsInventoryTracked", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsZeroValueUponAssign", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsZeroValueUponAssign", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PreBuiltLocations", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PreBuiltLocations", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReplacementDays", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReplacementDays", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReturnPropertyGroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReturnPropertyGroupID", System.Data.DataRowVersion.Original, Nothing))
		'
		'SqlInsertCommand43
		'
		Me.SqlInsertCommand43.CommandText = "INSERT INTO PropertyGroup(GroupName, IsActive, AllowDuplicates, PreBuiltLocations" & _
		", IsZeroValueUponAssign, IsGivenResidentOnRelease, ReplacementDays, IsFacilityPr" & _
		"ovided, IsInventoryTracked, ReturnPropertyGroupID) VALUES (@GroupName, @IsActive" & _
		", @AllowDuplicates, @PreBuiltLocations, @IsZeroValueUponAssign, @IsGivenResident" & _
		"OnRelease, @ReplacementDays, @IsFacilityProvided, @IsInventoryTracked, @ReturnPr" & _
		"opertyGroupID); SELECT PropertyGroupID, GroupName, IsActive, AllowDuplicates, Pr" & _
		"eBuiltLocations, IsZeroValueUponAssign, IsGivenResidentOnRelease, ReplacementDay" & _
		"s, IsFacilityProvided, IsInventoryTracked, ReturnPropertyGroupID FROM PropertyGr" & _
		"oup WHERE (PropertyGroupID = @@IDENTITY)"
		Me.SqlInsertCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GroupName", System.Data.SqlDbType.[VarChar], 100, "GroupName"))
		Me.SqlInsertCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
		Me.SqlInsertCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AllowDuplicates", System.Data.SqlDbType.Bit, 1, "AllowDuplicates"))
		Me.SqlInsertCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PreBuiltLocations", System.Data.SqlDbType.Bit, 1, "PreBuiltLocations"))
		Me.SqlInsertCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsZeroValueUponAssign", System.Data.SqlDbType.Bit, 1, "IsZeroValueUponAssign"))
		Me.SqlInsertCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsGivenResidentOnRelease", System.Data.SqlDbType.Bit, 1, "IsGivenResidentOnRelease"))
		Me.SqlInsertCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReplacementDays", System.Data.SqlDbType.Int, 4, "ReplacementDays"))
		Me.SqlInsertCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsFacilityProvided", System.Data.SqlDbType.Bit, 1, "IsFacilityProvided"))
		Me.SqlInsertCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsInventoryTracked", System.Data.SqlDbType.Bit, 1, "IsInventoryTracked"))
		Me.SqlInsertCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReturnPropertyGroupID", System.Data.SqlDbType.Int, 4, "ReturnPropertyGroupID"))
		'
		'SqlSelectCommand43
		'
		Me.SqlSelectCommand43.CommandText = "SELECT PropertyGroupID, GroupName, IsActive, AllowDuplicates, PreBuiltLocations," & _
		" IsZeroValueUponAssign, IsGivenResidentOnRelease, ReplacementDays, IsFacilityPro" & _
		"vided, IsInventoryTracked, ReturnPropertyGroupID FROM PropertyGroup"
		'
		'SqlUpdateCommand43
		'
		Me.SqlUpdateCommand43.CommandText = "UPDATE PropertyGroup SET GroupName = @GroupName, IsActive = @IsActive, AllowDupli" & _
		"cates = @AllowDuplicates, PreBuiltLocations = @PreBuiltLocations, IsZeroValueUpo" & _
		"nAssign = @IsZeroValueUponAssign, IsGivenResidentOnRelease = @IsGivenResidentOnR" & _
		"elease, ReplacementDays = @ReplacementDays, IsFacilityProvided = @IsFacilityProv" & _
		"ided, IsInventoryTracked = @IsInventoryTracked, ReturnPropertyGroupID = @ReturnP" & _
		"ropertyGroupID WHERE (PropertyGroupID = @Original_PropertyGroupID) AND (AllowDupl" & _
		"icates = @Original_AllowDuplicates) AND (GroupName = @Original_GroupName) AND (Is" & _
		"Active = @Original_IsActive) AND (IsFacilityProvided = @Original_IsFacilityProvid" & _
		"ed) AND (IsGivenResidentOnRelease = @Original_IsGivenResidentOnRelease) AND (IsIn" & _
		"ventoryTracked = @Original_IsInventoryTracked) AND (IsZeroValueUponAssign = @Orig" & _
		"inal_IsZeroValueUponAssign) AND (PreBuiltLocations = @Original_PreBuiltLocations" & _
		") AND (ReplacementDays = @Original_ReplacementDays) AND (ReturnPropertyGroupID =" & _
		" @Original_ReturnPropertyGroupID); SELECT PropertyGroupID, GroupName, IsActive, A" & _
		"llowDuplicates, PreBuiltLocations, IsZeroValueUponAssign, IsGivenResidentOnRelea" & _
		"se, ReplacementDays, IsFacilityProvided, IsInventoryTracked, ReturnPropertyGroup" & _
		"ID FROM PropertyGroup WHERE (PropertyGroupID = @PropertyGroupID)"
		Me.SqlUpdateCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GroupName", System.Data.SqlDbType.[VarChar], 100, "GroupName"))
		Me.SqlUpdateCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
		Me.SqlUpdateCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AllowDuplicates", System.Data.SqlDbType.Bit, 1, "AllowDuplicates"))
		Me.SqlUpdateCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PreBuiltLocations", System.Data.SqlDbType.Bit, 1, "PreBuiltLocations"))
		Me.SqlUpdateCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsZeroValueUponAssign", System.Data.SqlDbType.Bit, 1, "IsZeroValueUponAssign"))
		Me.SqlUpdateCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsGivenResidentOnRelease", System.Data.SqlDbType.Bit, 1, "IsGivenResidentOnRelease"))
		Me.SqlUpdateCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReplacementDays", System.Data.SqlDbType.Int, 4, "ReplacementDays"))
		Me.SqlUpdateCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsFacilityProvided", System.Data.SqlDbType.Bit, 1, "IsFacilityProvided"))
		Me.SqlUpdateCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsInventoryTracked", System.Data.SqlDbType.Bit, 1, "IsInventoryTracked"))
		Me.SqlUpdateCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReturnPropertyGroupID", System.Data.SqlDbType.Int, 4, "ReturnPropertyGroupID"))
		Me.SqlUpdateCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PropertyGroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PropertyGroupID", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AllowDuplicates", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AllowDuplicates", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GroupName", System.Data.SqlDbType.[VarChar], 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GroupName", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsFacilityProvided", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsFacilityProvided", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsGivenResidentOnRelease", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsGivenResidentOnRelease", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsInventoryTracked", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsInventoryTracked", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsZeroValueUponAssign", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsZeroValueUponAssign", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PreBuiltLocations", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PreBuiltLocations", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReplacementDays", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReplacementDays", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReturnPropertyGroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReturnPropertyGroupID", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand43.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PropertyGroupID", System.Data.SqlDbType.Int, 4, "PropertyGroupID"))
		'
		'daResidentProperty
		'
		Me.daResidentProperty.DeleteCommand = Me.SqlDeleteCommand44
		Me.daResidentProperty.InsertCommand = Me.SqlInsertCommand44
		Me.daResidentProperty.SelectCommand = Me.SqlSelectCommand44
		Me.daResidentProperty.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ResidentProperty", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ResidentPropertyID", "ResidentPropertyID"), New System.Data.Common.DataColumnMapping("ItemDescription", "ItemDescription"), New System.Data.Common.DataColumnMapping("PropertyGroupID", "PropertyGroupID"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive"), New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("IsVoid", "IsVoid"), New System.Data.Common.DataColumnMapping("Location1", "Location1"), New System.Data.Common.DataColumnMapping("Location2", "Location2"), New System.Data.Common.DataColumnMapping("Location3", "Location3"), New System.Data.Common.DataColumnMapping("UserIDReceived", "UserIDReceived"), New System.Data.Common.DataColumnMapping("Amount", "Amount"), New System.Data.Common.DataColumnMapping("Comment", "Comment"), New System.Data.Common.DataColumnMapping("DateReceived", "DateReceived"), New System.Data.Common.DataColumnMapping("DateReleased", "DateReleased"), New System.Data.Common.DataColumnMapping("ItemNumber", "ItemNumber"), New System.Data.Common.DataColumnMapping("UserIDReleased", "UserIDReleased"), New System.Data.Common.DataColumnMapping("BatchNumber", "BatchNumber"), New System.Data.Common.DataColumnMapping("ReleasedTo", "ReleasedTo"), New System.Data.Common.DataColumnMapping("TransID", "TransID"), New System.Data.Common.DataColumnMapping("Condition", "Condition"), New System.Data.Common.DataColumnMapping("VendorEntityID", "VendorEntityID"), New System.Data.Common.DataColumnMapping("OriginalValue", "OriginalValue"), New System.Data.Common.DataColumnMapping("DateRetired", "DateRetired"), New System.Data.Common.DataColumnMapping("DateFacilityReceived", "DateFacilityReceived"), New System.Data.Common.DataColumnMapping("UserIDFacilityReceived", "UserIDFacilityReceived"), New System.Data.Common.DataColumnMapping("UserIDRetired", "UserIDRetired"), New System.Data.Common.DataColumnMapping("IsRetired", "IsRetired"), New System.Data.Common.DataColumnMapping("IsPropertyDeleted", "IsPropertyDeleted"), New System.Data.Common.DataColumnMapping("DatePosted", "DatePosted"), New System.Data.Common.DataColumnMapping("GUIDReference", "GUIDReference"), New System.Data.Common.DataColumnMapping("InventoryEntityID", "InventoryEntityID"), New System.Data.Common.DataColumnMapping("DateReturned", "DateReturned"), New System.Data.Common.DataColumnMapping("IsReturned", "IsReturned"), New System.Data.Common.DataColumnMapping("UserIDReturned", "UserIDReturned"), New System.Data.Common.DataColumnMapping("GUIDFacilityReceiveBatch", "GUIDFacilityReceiveBatch"), New System.Data.Common.DataColumnMapping("GUIDReceiveBatch", "GUIDReceiveBatch"), New System.Data.Common.DataColumnMapping("GUIDReleaseBatch", "GUIDReleaseBatch"), New System.Data.Common.DataColumnMapping("GUIDReturnBatch", "GUIDReturnBatch"), New System.Data.Common.DataColumnMapping("GUIDRetireBatch", "GUIDRetireBatch"), New System.Data.Common.DataColumnMapping("UserIDUpdate", "UserIDUpdate")})})
		Me.daResidentProperty.UpdateCommand = Me.SqlUpdateCommand44
		'
		'SqlDeleteCommand44
		'
		Me.SqlDeleteCommand44.CommandText = "DELETE FROM ResidentProperty WHERE (ResidentPropertyID = @Original_ResidentPrope" & _
		"rtyID) AND (Amount = @Original_Amount) AND (BatchNumber = @Original_BatchNumber)" & _
		" AND (Comment = @Original_Comment) AND (Condition = @Original_Condition) AND (Dat" & _
		"eFacilityReceived = @Original_DateFacilityReceived) AND (DatePosted = @Original_D" & _
		"atePosted) AND (DateReceived = @Original_DateReceived) AND (DateReleased = @Orig" & _
		"inal_DateReleased) AND (DateRetired = @Original_DateRetired) AND (DateReturned =" & _
		" @Original_DateReturned) AND (EntityID = @Original_EntityID) AND (GUIDFacilityRec" & _
		"eiveBatch = @Original_GUIDFacilityReceiveBatch) AND (GUIDReceiveBatch = @Original" & _
		"_GUIDReceiveBatch) AND (GUIDReference = @Original_GUIDReference) AND (GUIDReleas" & _
		"eBatch = @Original_GUIDReleaseBatch) AND (GUIDRetireBatch = @Original_GUIDRetireB" & _
		"atch) AND (GUIDReturnBatch = @Original_GUIDReturnBatch) AND (InventoryEntityID = " & _
		"@Original_InventoryEntityID) AND (IsActive = @Original_IsActive) AND (IsProperty" & _
		"Deleted = @Original_IsPropertyDeleted) AND (IsRetired = @Original_IsRetired) AND " & _
		"(IsReturned = @Original_IsReturned) AND (IsVoid = @Original_IsVoid) AND (ItemDesc" & _
		"ription = @Original_ItemDescription) AND (ItemNumber = @Original_ItemNumber) AND " & _
		"(Location1 = @Original_Location1 OR @Original_Location1 IS NULL AND Location1 IS" & _
		" NULL) AND (Location2 = @Original_Location2 OR @Original_Location2 IS NULL AND " & _
		"Location2 IS NULL) AND (Location3 = @Original_Location3 OR @Original_Location3 IS" & _
		" NULL AND Location3 IS NULL) AND (OriginalValue = @Original_OriginalValue) AND (P" & _
		"ropertyGroupID = @Original_PropertyGroupID) AND (ReleasedTo = @Original_ReleasedT" & _
		"o) AND (TransID = @Original_TransID) AND (UserIDFacilityReceived = @Original_User" & _
		"IDFacilityReceived) AND (UserIDReceived = @Original_UserIDReceived) AND (UserIDR" & _
		"eleased = @Original_UserIDReleased) AND (UserIDRetired = @Original_UserIDRetired)" & _
		" AND (UserIDReturned = @Original_UserIDReturned) AND (UserIDUpdate = @Original_U" & _
		"serIDUpdate) AND (VendorEntityID = @Original_VendorEntityID)"
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ResidentPropertyID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ResidentPropertyID", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Amount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Amount", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BatchNumber", System.Data.SqlDbType.[VarChar], 35, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BatchNumber", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.[VarChar], 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Condition", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Condition", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateFacilityReceived", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateFacilityReceived", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DatePosted", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DatePosted", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateReceived", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateReceived", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateReleased", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateReleased", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateRetired", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateRetired", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateReturned", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateReturned", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDFacilityReceiveBatch", System.Data.SqlDbType.[VarChar], 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDFacilityReceiveBatch", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDReceiveBatch", System.Data.SqlDbType.[VarChar], 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDReceiveBatch", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDReference", System.Data.SqlDbType.[VarChar], 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDReference", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDReleaseBatch", System.Data.SqlDbType.[VarChar], 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDReleaseBatch", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDRetireBatch", System.Data.SqlDbType.[VarChar], 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDRetireBatch", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDReturnBatch", System.Data.SqlDbType.[VarChar], 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDReturnBatch", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InventoryEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InventoryEntityID", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsPropertyDeleted", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPropertyDeleted", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsRetired", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsRetired", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsReturned", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsReturned", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsVoid", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsVoid", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ItemDescription", System.Data.SqlDbType.[VarChar], 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemDescription", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ItemNumber", System.Data.SqlDbType.[VarChar], 35, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemNumber", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location1", System.Data.SqlDbType.[VarChar], 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location1", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location2", System.Data.SqlDbType.[VarChar], 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location2", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location3", System.Data.SqlDbType.[VarChar], 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location3", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OriginalValue", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OriginalValue", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PropertyGroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PropertyGroupID", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReleasedTo", System.Data.SqlDbType.[VarChar], 35, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReleasedTo", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransID", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserIDFacilityReceived", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserIDFacilityReceived", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserIDReceived", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserIDReceived", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserIDReleased", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserIDReleased", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserIDRetired", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserIDRetired", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserIDReturned", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserIDReturned", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserIDUpdate", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserIDUpdate", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_VendorEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VendorEntityID", System.Data.DataRowVersion.Original, Nothing))
		'
		'SqlInsertCommand44
		'
		Me.SqlInsertCommand44.CommandText = "INSERT INTO ResidentProperty(ItemDescription, PropertyGroupID, IsActive, EntityI" & _
		"D, IsVoid, Location1, Location2, Location3, UserIDReceived, Amount, Comment, Dat" & _
		"eReceived, DateReleased, ItemNumber, UserIDReleased, BatchNumber, ReleasedTo, Tr" & _
		"ansID, Condition, VendorEntityID, OriginalValue, DateRetired, DateFacilityReceiv" & _
		"ed, UserIDFacilityReceived, UserIDRetired, IsRetired, IsPropertyDeleted, DatePost" & _
		"ed, GUIDReference, InventoryEntityID, DateReturned, IsReturned, UserIDReturned, " & _
		"GUIDFacilityReceiveBatch, GUIDReceiveBatch, GUIDReleaseBatch, GUIDReturnBatch, G" & _
		"UIDRetireBatch, UserIDUpdate) VALUES (@ItemDescription, @PropertyGroupID, @IsAct" & _
		"ive, @EntityID, @IsVoid, @Location1, @Location2, @Location3, @UserIDReceived, @A" & _
		"mount, @Comment, @DateReceived, @DateReleased, @ItemNumber, @UserIDReleased, @Ba" & _
		"tchNumber, @ReleasedTo, @TransID, @Condition, @VendorEntityID, @OriginalValue, @" & _
		"DateRetired, @DateFacilityReceived, @UserIDFacilityReceived, @UserIDRetired, @Is" & _
		"Retired, @IsPropertyDeleted, @DatePosted, @GUIDReference, @InventoryEntityID, @Da" & _
		"teReturned, @IsReturned, @UserIDReturned, @GUIDFacilityReceiveBatch, @GUIDReceive" & _
		"Batch, @GUIDReleaseBatch, @GUIDReturnBatch, @GUIDRetireBatch, @UserIDUpdate); SE" & _
		"LECT ResidentPropertyID, ItemDescription, PropertyGroupID, IsActive, EntityID, I" & _
		"sVoid, Location1, Location2, Location3, UserIDReceived, Amount, Comment, DateRec" & _
		"eived, DateReleased, ItemNumber, UserIDReleased, BatchNumber, ReleasedTo, TransI" & _
		"D, Condition, VendorEntityID, OriginalValue, DateRetired, DateFacilityReceived, " & _
		"UserIDFacilityReceived, UserIDRetired, IsRetired, IsPropertyDeleted, DatePosted," & _
		" GUIDReference, InventoryEntityID, DateReturned, IsReturned, UserIDReturned, GUI" & _
		"DFacilityReceiveBatch, GUIDReceiveBatch, GUIDReleaseBatch, GUIDReturnBatch, GUID" & _
		"RetireBatch, UserIDUpdate FROM ResidentProperty WHERE (ResidentPropertyID = @@ID" & _
		"ENTITY)"
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ItemDescription", System.Data.SqlDbType.[VarChar], 100, "ItemDescription"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PropertyGroupID", System.Data.SqlDbType.Int, 4, "PropertyGroupID"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsVoid", System.Data.SqlDbType.Bit, 1, "IsVoid"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location1", System.Data.SqlDbType.[VarChar], 100, "Location1"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location2", System.Data.SqlDbType.[VarChar], 100, "Location2"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location3", System.Data.SqlDbType.[VarChar], 100, "Location3"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserIDReceived", System.Data.SqlDbType.Int, 4, "UserIDReceived"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Amount", System.Data.SqlDbType.Int, 4, "Amount"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.[VarChar], 2000, "Comment"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateReceived", System.Data.SqlDbType.DateTime, 8, "DateReceived"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateReleased", System.Data.SqlDbType.DateTime, 8, "DateReleased"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ItemNumber", System.Data.SqlDbType.[VarChar], 35, "ItemNumber"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserIDReleased", System.Data.SqlDbType.Int, 4, "UserIDReleased"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BatchNumber", System.Data.SqlDbType.[VarChar], 35, "BatchNumber"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReleasedTo", System.Data.SqlDbType.[VarChar], 35, "ReleasedTo"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransID", System.Data.SqlDbType.Int, 4, "TransID"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Condition", System.Data.SqlDbType.Int, 4, "Condition"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@VendorEntityID", System.Data.SqlDbType.Int, 4, "VendorEntityID"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OriginalValue", System.Data.SqlDbType.Int, 4, "OriginalValue"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateRetired", System.Data.SqlDbType.DateTime, 8, "DateRetired"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateFacilityReceived", System.Data.SqlDbType.DateTime, 8, "DateFacilityReceived"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserIDFacilityReceived", System.Data.SqlDbType.Int, 4, "UserIDFacilityReceived"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserIDRetired", System.Data.SqlDbType.Int, 4, "UserIDRetired"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsRetired", System.Data.SqlDbType.Bit, 1, "IsRetired"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsPropertyDeleted", System.Data.SqlDbType.Bit, 1, "IsPropertyDeleted"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DatePosted", System.Data.SqlDbType.DateTime, 8, "DatePosted"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDReference", System.Data.SqlDbType.[VarChar], 36, "GUIDReference"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InventoryEntityID", System.Data.SqlDbType.Int, 4, "InventoryEntityID"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateReturned", System.Data.SqlDbType.DateTime, 8, "DateReturned"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsReturned", System.Data.SqlDbType.Bit, 1, "IsReturned"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserIDReturned", System.Data.SqlDbType.Int, 4, "UserIDReturned"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDFacilityReceiveBatch", System.Data.SqlDbType.[VarChar], 36, "GUIDFacilityReceiveBatch"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDReceiveBatch", System.Data.SqlDbType.[VarChar], 36, "GUIDReceiveBatch"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDReleaseBatch", System.Data.SqlDbType.[VarChar], 36, "GUIDReleaseBatch"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDReturnBatch", System.Data.SqlDbType.[VarChar], 36, "GUIDReturnBatch"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDRetireBatch", System.Data.SqlDbType.[VarChar], 36, "GUIDRetireBatch"))
		Me.SqlInsertCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserIDUpdate", System.Data.SqlDbType.Int, 4, "UserIDUpdate"))
		'
		'SqlSelectCommand44
		'
		Me.SqlSelectCommand44.CommandText = "SELECT ResidentPropertyID, ItemDescription, PropertyGroupID, IsActive, EntityID, " & _
		"IsVoid, Location1, Location2, Location3, UserIDReceived, Amount, Comment, DateRe" & _
		"ceived, DateReleased, ItemNumber, UserIDReleased, BatchNumber, ReleasedTo, Trans" & _
		"ID, Condition, VendorEntityID, OriginalValue, DateRetired, DateFacilityReceived," & _
		" UserIDFacilityReceived, UserIDRetired, IsRetired, IsPropertyDeleted, DatePosted," & _
		" GUIDReference, InventoryEntityID, DateReturned, IsReturned, UserIDReturned, GUI" & _
		"DFacilityReceiveBatch, GUIDReceiveBatch, GUIDReleaseBatch, GUIDReturnBatch, GUID" & _
		"RetireBatch, UserIDUpdate FROM ResidentProperty"
	End Sub
#End Region

End Class
