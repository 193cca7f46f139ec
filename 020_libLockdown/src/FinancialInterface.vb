' Wraps one row of the typed FinancialInterfaces dataset table as an object built on TableBase.
' Each constructor runs NewPrep, then points both _row and the inherited _Baserow at a row, then
' runs NewPost. The parameterless and dataset constructors get that row from NewData, which fills
' defaults and appends it to a table, while the row constructor adopts a row that was already
' loaded. Every stored property except DoImmediateTFUpload reads or writes a column of that shared
' row, so edits land in the dataset directly. Two read-only properties sort the Type value into
' interface and TF upload groups, and DBSave passes changed rows on with this table's DataAdapter.
Partial Public Class FinancialInterface
    Inherits TableBase

#Region " ENUMS "
#End Region

#Region " Variables "
    ''' <summary>
    ''' Every column property works on this typed row, and it is the same object assigned to the
    ''' inherited _Baserow, so the object and its base always refer to one row.
    ''' </summary>
    Protected _row As clDatabase.dsFinancialInterfaces.FinancialInterfacesRow
    Private Shared objLock As New Object
    ''' <summary>
    ''' Kept on the object rather than in the row, so its value is never stored with the data, and
    ''' an object built from a reloaded row starts at True again.
    ''' </summary>
    Private _DoImmediateTFUpload As Boolean = True 'Do one by default
#End Region

#Region " Initialize "

    ''' <summary>
    ''' Use to create a New FinancialInterface
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' Same three steps as the other constructors: prepare, attach a row, then post.
        Me.NewPrep()

        'Add our New Row
        Dim ds As New clDatabase.dsFinancialInterfaces
        ' A fresh dataset that only this object holds. The row is appended to its table, so its
        ' row state is Added.
        Me.NewData(ds)

        Me.NewPost()
    End Sub

    ''' <summary>
    ''' Fill this object with data that was previously retrieved from the database.
    ''' </summary>
    ''' <param name="row"></param>
    ''' <remarks></remarks>
    Public Sub New(ByRef row As clDatabase.dsFinancialInterfaces.FinancialInterfacesRow)
        Me.NewPrep()
        ' Both fields must reference the same row: the properties go through _row, while _Baserow
        ' is the inherited field.
        Me._row = row
        Me._Baserow = Me._row

        Me.NewPost()
    End Sub

    ''' <summary>
    ''' Creates a New record and adds it to our local dataset
    ''' </summary>
    ''' <param name="ds"></param>
    ''' <remarks></remarks>
    Public Sub New(ByRef ds As clDatabase.dsFinancialInterfaces)
        Me.NewPrep()
        ' The caller owns this dataset, so several FinancialInterface objects can add rows to one
        ' shared table.
        Me.NewData(ds)
        Me.NewPost()
    End Sub


    ''' <summary>
    ''' Creates a New record and adds it to our local dataset
    ''' </summary>
    ''' <param name="ds"></param>
    ''' <remarks></remarks>
    Public Sub NewData(ByRef ds As clDatabase.dsFinancialInterfaces)

        'Set our Row to a New blank row
        Me._row = ds.FinancialInterfaces.NewFinancialInterfacesRow
        ' _Baserow is pointed at the row before the defaults are written, so both references
        ' already agree while the detached row is being filled.
        Me._Baserow = Me._row

        ' TransactionID, EntityID and Type all start at 0 and change only when the caller sets
        ' them through the properties.
        Me._row.TransactionID = 0
        ' Each new row gets its own Guid, so two objects created in the same instant still differ.
        Me._row.Guid = Guid.NewGuid
        Me._row.IsComplete = False
        ' Date.Now gives local time, not UTC.
        Me._row.DateCreated = Date.Now
        Me._row.EntityID = 0
        Me._row.Type = 0
        ' Read once at creation. GlobalSettings.CurrentFacility must be set at that point, and
        ' changing it later leaves rows already made untouched.
        Me._row.FacilityID = GlobalSettings.CurrentFacility.FacilityID

        'Add our row to the table
        ds.FinancialInterfaces.AddFinancialInterfacesRow(Me._row)

    End Sub

    ''' <summary>
    ''' TableBase hook overridden here. Its only step is ImmediateTFUpload.
    ''' </summary>
    Protected Overrides Sub DBNewPost()
        ImmediateTFUpload()
    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' Has no setter, and NewData never assigns this column, so the key is whatever the row holds
    ''' as loaded or as the dataset supplies it.
    ''' </summary>
    Public ReadOnly Property FinancialInterfacesID() As Integer
        Get
            Return Me._row.FinancialInterfacesID
        End Get
    End Property

    Public Property TransactionID As Integer
        Get
            Return Me._row.TransactionID
        End Get
        Set(value As Integer)
            Me._row.TransactionID = value
        End Set
    End Property

    Public Property Type As FinancialInterface.FinancialInterfaceTypes
        Get
            ' The row stores the type as a number, and it is converted to the enum on the way out.
            ' A row from NewData reads back as type 0.
            Return Me._row.Type
        End Get
        Set(value As FinancialInterface.FinancialInterfaceTypes)
            Me._row.Type = value
        End Set
    End Property

    Public Property IsComplete As Boolean
        Get
            Return Me._row.IsComplete
        End Get
        Set(value As Boolean)
            Me._row.IsComplete = value
        End Set
    End Property

    Public Property DateCreated As Date
        Get
            Return Me._row.DateCreated
        End Get
        Set(value As Date)
            Me._row.DateCreated = value
        End Set
    End Property

    Public Property Guid As Guid
        Get
            Return Me._row.Guid
        End Get
        Set(value As Guid)
            Me._row.Guid = value
        End Set
    End Property

    Public Property EntityID As Integer
        Get
            Return Me._row.EntityID
        End Get
        Set(value As Integer)
            Me._row.EntityID = value
        End Set
    End Property

    Public Property FacilityID As Integer
        Get
            Return Me._row.FacilityID
        End Get
        Set(value As Integer)
            Me._row.FacilityID = value
        End Set
    End Property

    Public ReadOnly Property IsDebitTimeInterface() As Boolean
        Get
            ' Any Type not listed below, including an enum member added later but not put in this
            ' list, falls through and returns False.
            Dim result As Boolean = False

            Select Case Me.Type
                ' Despite the property name, refund and purchase types count here as well as time
                ' debits. Their TF upload counterparts are only in IsDebitTimeTFUpload. For
                ' example, CysariaDebitRefund returns True here, while CysariaDebitRefundTFUpload
                ' returns False.
                Case FinancialInterfaceTypes.CysariaDebitTime,
                     FinancialInterfaceTypes.LatticeDebitTime,
                     FinancialInterfaceTypes.RALSAVIADebitTime,
                     FinancialInterfaceTypes.RALSAVIADebitRefund,
                     FinancialInterfaceTypes.CTIDebitTime,
                     FinancialInterfaceTypes.CTIDebitRefund,
                     FinancialInterfaceTypes.DRABEVOPinDebitTime,
                     FinancialInterfaceTypes.DRABEVOPinDebitRefund,
                     FinancialInterfaceTypes.GTLVACIDebitTime,
                     FinancialInterfaceTypes.GTLVACIRefund,
                     FinancialInterfaceTypes.TelmateDebitRefund,
                     FinancialInterfaceTypes.TelmateDebitPurchase,
                     FinancialInterfaceTypes.GTLICMPinDebitTime,
                     FinancialInterfaceTypes.GTLICMPinDebitRefund,
                     FinancialInterfaceTypes.InfinityDebitTime,
                     FinancialInterfaceTypes.RentanexDebit,
                     FinancialInterfaceTypes.LANVAVIOPhoneInterfaceDebit,
                     FinancialInterfaceTypes.LANVAVIOPhoneInterfaceRefund,
                     FinancialInterfaceTypes.ICSPhoneTimeDebit,
                     FinancialInterfaceTypes.ICSPhoneTimeRefund,
                     FinancialInterfaceTypes.CalbemexDebitInterface,
                     FinancialInterfaceTypes.CalbemexDebitInterfaceRefund,
                     FinancialInterfaceTypes.CysariaDebitRefund,
                     FinancialInterfaceTypes.RelianceDebitTime,
                     FinancialInterfaceTypes.RelianceDebitRefund,
                     FinancialInterfaceTypes.InfinityDebitTimeRefund,
                     FinancialInterfaceTypes.LatticeDebitRefund,
                     FinancialInterfaceTypes.LatticeDebitTimeRealTime,
                     FinancialInterfaceTypes.CalbemexServiceDebitTime,
                     FinancialInterfaceTypes.CalbemexServiceDebitRefund,
                     FinancialInterfaceTypes.LegacyInmateDebitTime,
                     FinancialInterfaceTypes.LegacyInmateRefund,
                     FinancialInterfaceTypes.ZenriVioDebitUpload,
                     FinancialInterfaceTypes.ZenriVioRefundUpload,
                     FinancialInterfaceTypes.RenmerenDebitRefund,
                     FinancialInterfaceTypes.RenmerenDebitTimeRealTime,
                     FinancialInterfaceTypes.QuaviLiaPurchase,
                     FinancialInterfaceTypes.QuaviLiaRefund,
                     FinancialInterfaceTypes.ComAppDebitPurchase,
                     FinancialInterfaceTypes.ComAppDebitRefund,
                     FinancialInterfaceTypes.TALSALIADebitRefund,
                     FinancialInterfaceTypes.TALSALIADebitTimePurchase,
                     FinancialInterfaceTypes.HomeWAVDebitPurchase,
                     FinancialInterfaceTypes.HomeWAVDebitRefund,
                     FinancialInterfaceTypes.CSGDebitTimePurchase,
                     FinancialInterfaceTypes.CSGDebitRefund,
                     FinancialInterfaceTypes.SyvedexDebitTimePurchase,
                     FinancialInterfaceTypes.SyvedexDebitTimeRefund,
                     FinancialInterfaceTypes.EdovoDebitTimePurchase,
                     FinancialInterfaceTypes.EdovoDebitTimeRefund
                    result = True

            End Select

            Return result
        End Get
    End Property

    ''' <summary>
    ''' The upload type names do not share one suffix: TALSALIA, CSG and Syvedex end in Upload and
    ''' Reliance ends in TF. Matching on "TFUpload" in the name would miss them, so this list is
    ''' kept explicit.
    ''' </summary>
    Public ReadOnly Property IsDebitTimeTFUpload As Boolean
        Get
            ' An unlisted Type returns False, so for types outside both lists this property and
            ' IsDebitTimeInterface are both False.
            Dim result As Boolean = False

            Select Case Me.Type
                ' A type placed in only one of the two lists reads False in the other. A name
                ' ending in Upload is not enough to land here: ZenriVioDebitUpload is in the
                ' IsDebitTimeInterface list and returns False, while ZenriVioDebitTFUpload returns
                ' True.
                Case FinancialInterfaceTypes.CysariaDebitTimeTFUpload,
                    FinancialInterfaceTypes.CysariaDebitRefundTFUpload,
                    FinancialInterfaceTypes.RALSAVIADebitTimeTFUpload,
                    FinancialInterfaceTypes.LatticeDebitTimeTFUpload,
                    FinancialInterfaceTypes.LatticeDebitRefundTFUpload,
                    FinancialInterfaceTypes.CTIDebitTimeTFUpload,
                    FinancialInterfaceTypes.DRABEVOPinDebitTimeTFUpload,
                    FinancialInterfaceTypes.DRABEVOPinDebitRefundTFUpload,
                    FinancialInterfaceTypes.GTLVACITFUpload,
                    FinancialInterfaceTypes.GTLVACIRefundTFUpload,
                    FinancialInterfaceTypes.GTLICMPinDebitTimeTFUpload,
                    FinancialInterfaceTypes.GTLICMPinDebitRefundTFUpload,
                    FinancialInterfaceTypes.InfinityDebitTimeTFUpload,
                    FinancialInterfaceTypes.InfinityDebitTimeRefundTFUpload,
                    FinancialInterfaceTypes.CalbemexDebitInterfaceTFUpload,
                    FinancialInterfaceTypes.CalbemexDebitInterfaceRefundTFUpload,
                    FinancialInterfaceTypes.RALSAVIADebitTimeRefundTFUpload,
                    FinancialInterfaceTypes.TelmateDebitPurchaseTFUpload,
                    FinancialInterfaceTypes.TelmateDebitRefundTFUpload,
                    FinancialInterfaceTypes.RentanexDebitTFUpload,
                    FinancialInterfaceTypes.LANVAVIOPhoneInterfaceDebitTFUpload,
                    FinancialInterfaceTypes.LANVAVIOPhoneInterfaceRefundTFUpload,
                    FinancialInterfaceTypes.ICSPhoneTimeDebitTFUpload,
                    FinancialInterfaceTypes.ICSPhoneTimeRefundTFUpload,
                    FinancialInterfaceTypes.CTIDebitRefundTFUpload,
                    FinancialInterfaceTypes.RelianceDebitTimeTF,
                    FinancialInterfaceTypes.RelianceDebitRefundTF,
                    FinancialInterfaceTypes.LatticeDebitTimeRealTimeTFUpload,
                    FinancialInterfaceTypes.CalbemexServiceDebitTimeTFUpload,
                    FinancialInterfaceTypes.CalbemexServiceDebitRefundTFUpload,
                    FinancialInterfaceTypes.LegacyInmateDebitTimeTFUpload,
                    FinancialInterfaceTypes.LegacyInmateRefundTFUpload,
                    FinancialInterfaceTypes.ZenriVioDebitTFUpload,
                    FinancialInterfaceTypes.ZenriVioRefundTFUpload,
                    FinancialInterfaceTypes.RenmerenDebitRefundTFUpload,
                    FinancialInterfaceTypes.RenmerenDebitTimeRealTimeTFUpload,
                    FinancialInterfaceTypes.QuaviLiaPurchaseTFUpload,
                    FinancialInterfaceTypes.QuaviLiaRefundTFUpload,
                    FinancialInterfaceTypes.ComAppDebitPurchaseTFUpload,
                    FinancialInterfaceTypes.ComAppDebitRefundTFUpload,
                    FinancialInterfaceTypes.TALSALIADebitRefundUpload,
                    FinancialInterfaceTypes.TALSALIADebitTimePurchaseUpload,
                    FinancialInterfaceTypes.HomeWAVDebitPurchaseTFUpload,
                    FinancialInterfaceTypes.HomeWAVDebitRefundTFUpload,
                    FinancialInterfaceTypes.CSGDebitTimePurchaseUpload,
                    FinancialInterfaceTypes.CSGDebitRefundUpload,
                    FinancialInterfaceTypes.SyvedexDebitTimePurchaseUpload,
                    FinancialInterfaceTypes.SyvedexDebitTimeRefundUpload,
                    FinancialInterfaceTypes.EdovoDebitTimePurchaseTFUpload,
                    FinancialInterfaceTypes.EdovoDebitTimeRefundTFUpload
                    result = True
            End Select

            Return result
        End Get
    End Property

    ''' <summary>
    ''' Only held in memory. Setting it touches no column and is not saved with the row.
    ''' </summary>
    Public Property DoImmediateTFUpload As Boolean
        Get
            Return _DoImmediateTFUpload
        End Get
        Set(value As Boolean)
            _DoImmediateTFUpload = value
        End Set
    End Property

    Public Property Attempts As Integer
        Get
            ' Read and written straight from the row like the other columns. NewData does not
            ' assign it.
            Return Me._row.Attempts
        End Get
        Set(value As Integer)
            Me._row.Attempts = value
        End Set
    End Property

#End Region

#Region " Validate "

    ''' <summary>
    ''' Validates that our Internal Table is ready to be saved.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub Validate()

    End Sub

#End Region

#Region " Save "

    ''' <summary>
    ''' Save our local table to the database   
    ''' </summary>
    ''' <param name="rows"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        ' The rows come ByRef from the base class and are passed on unchanged together with the
        ' FinancialInterfaces table adapter's DataAdapter, so this table's adapter is the one used
        ' for them.
        DBSaveHandler(GlobalSettings.Database.TableAdapters.FinancialInterfaces.DataAdapter, rows)
    End Sub

#End Region

End Class
