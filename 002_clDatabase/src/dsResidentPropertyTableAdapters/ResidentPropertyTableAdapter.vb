' Ties the typed ResidentProperty data table to the generic TableAdapterBase through one fixed
' constructor call and adds no other members.
Option Strict Off
Option Explicit On

Namespace dsResidentPropertyTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the ResidentProperty table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResidentPropertyTableAdapter
        Inherits TableAdapterBase(Of dsResidentProperty.ResidentPropertyDataTable)

        ''' <summary>
        ''' Parameterless, so every instance receives the same table definition.
        ''' </summary>
        Public Sub New()
            ' ResidentPropertyID is key and first entry. Each step has its own date and user ID
            ' columns: received, facility received, released, returned and retired. GUIDReference
            ' and the five GUID batch columns are VarChar rather than UniqueIdentifier. Amount and
            ' OriginalValue are Int. IsVoid, IsRetired, IsReturned and IsPropertyDeleted are
            ' separate Bit columns.
            MyBase.New("ResidentProperty", "ResidentPropertyID", True, _
                "ResidentPropertyID Int, ItemDescription VarChar, PropertyGroupID Int, IsActive Bit, " & _
                "EntityID Int, IsVoid Bit, Location1 VarChar, Location2 VarChar, Location3 VarChar, " & _
                "UserIDReceived Int, Amount Int, Comment VarChar, DateReceived DateTime, " & _
                "DateReleased DateTime, ItemNumber VarChar, UserIDReleased Int, BatchNumber VarChar, " & _
                "ReleasedTo VarChar, TransID Int, Condition Int, VendorEntityID Int, OriginalValue Int, " & _
                "DateRetired DateTime, DateFacilityReceived DateTime, UserIDFacilityReceived Int, " & _
                "UserIDRetired Int, IsRetired Bit, IsPropertyDeleted Bit, DatePosted DateTime, " & _
                "GUIDReference VarChar, InventoryEntityID Int, DateReturned DateTime, IsReturned Bit, " & _
                "UserIDReturned Int, GUIDFacilityReceiveBatch VarChar, GUIDReceiveBatch VarChar, " & _
                "GUIDReleaseBatch VarChar, GUIDReturnBatch VarChar, GUIDRetireBatch VarChar, " & _
                "UserIDUpdate Int")
        End Sub
    End Class

End Namespace
