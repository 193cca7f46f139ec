' Moves kiosk transactions in and out as semicolon-separated lines whose column order is
' KioskTransFormat. On import, ProcessImportLine parses a line with ParseTransLine, skips a GUID
' that is already stored and resolves the resident from ResidentIDString. It then inserts, in this
' order, a KioskTransaction, a Transaction that references its GUID, and a FinancialInterface row
' that ties that transaction to the line's facility. On export, Export builds a file name in a
' configured folder, ExportTransLine appends KioskTrans as one line to the inherited
' _FileContents, and ExportFile writes it out. The exported line ends with the configured facility
' kiosk code, which import reads back as FacilityID.
Imports System.IO

Public Class SELROLORKioskTransactionIO
    Inherits TFFileFromString

    ''' <summary>
    ''' The record Export writes; it starts as a new KioskTransaction until KioskTrans is set.
    ''' </summary>
    Private _KioskTrans As New KioskTransaction

    Public Property KioskTrans() As KioskTransaction
        Get
            Return _KioskTrans
        End Get
        Set(ByVal value As KioskTransaction)
            _KioskTrans = value
        End Set
    End Property

    ''' <summary>
    ''' Column positions shared by import and export. Each member's value is the field index from 0
    ''' to 38, so a line carries 39 semicolon-separated fields with FacilityID last.
    ''' </summary>
    Public Enum KioskTransFormat
        ResidentIDString
        ReceiptNumber
        Type
        Amount
        FeeAmount
        QtyCredit
        Qty1
        Qty5
        Qty10
        Qty20
        Qty50
        Qty100
        DatePosted
        Comment
        Depositor
        CCNumber
        CCAuthorization
        CCLocation
        CCTransactionID
        CCExpiration
        EntityID
        GiftCardNumber
        KioskCode
        IsPosted
        IsComplete
        GUID
        OtherFee
        PhoneAccount
        DepositorFirstName
        DepositorLastName
        Address
        Address2
        City
        State
        ZIP
        LastExportError
        PhoneProviderID
        DepositorPhone
        FacilityID 'need to export facility id in kiosk transaction files
    End Enum


    ''' <summary>
    ''' Typed form of one imported line. CCNumber and CCExpiration are declared here, but
    ''' ParseTransLine never fills them.
    ''' </summary>
    Private Structure TransImportLine
        Public ResidentIDString As String
        Public ReceiptNumber As String
        Public Type As Integer
        Public Amount As Integer
        Public FeeAmount As Integer
        Public QtyCredit As Integer 'This is the calculated credit qty for media device transactions
        Public Qty1 As Integer
        Public Qty5 As Integer
        Public Qty10 As Integer
        Public Qty20 As Integer
        Public Qty50 As Integer
        Public Qty100 As Integer
        Public DatePosted As Date
        Public Comment As String
        Public Depositor As String
        Public CCNumber As Byte
        Public CCAuthorization As String
        Public CCLocation As String
        Public CCTransactionID As String
        Public CCExpiration As Byte 'CC expiration in format MMYY
        Public EntityID As Integer
        Public GiftCardNumber As String
        Public KioskCode As String
        Public IsPosted As Boolean
        Public IsComplete As Boolean
        Public GUID As Guid
        Public OtherFee As Integer 'Other fee is available to charge additional fees for deposits through kiosk.  Seperating from Fee field for clarity
        Public PhoneAccount As String
        Public DepositorFirstName As String
        Public DepositorLastName As String
        Public Address As String
        Public Address2 As String
        Public City As String
        Public State As String
        Public ZIP As String
        Public LastExportError As String
        Public PhoneProviderID As Integer
        Public DepositorPhone As String
        Public FacilityID As String
    End Structure

    Private Function ParseTransLine(ByVal Line As String) As TransImportLine
        Dim Item As New TransImportLine
        ' Splits on every semicolon, which is why export removes semicolons from Comment so its
        ' text cannot shift later columns. Fewer than 39 pieces makes the FacilityID lookup throw.
        Dim Pieces() As String = Line.Split(";")

        'Old Translog.csv import file format
        Item.ResidentIDString = Pieces(KioskTransFormat.ResidentIDString)
        Item.ReceiptNumber = Pieces(KioskTransFormat.ReceiptNumber)
        ' These assignments rely on implicit conversion from text. A non-numeric count, a non-date
        ' DatePosted or a non-Boolean flag throws here.
        Item.Type = Pieces(KioskTransFormat.Type)
        Item.Amount = Pieces(KioskTransFormat.Amount)
        Item.FeeAmount = Pieces(KioskTransFormat.FeeAmount)
        Item.QtyCredit = Pieces(KioskTransFormat.QtyCredit)
        Item.Qty1 = Pieces(KioskTransFormat.Qty1)
        Item.Qty5 = Pieces(KioskTransFormat.Qty5)
        Item.Qty10 = Pieces(KioskTransFormat.Qty10)
        Item.Qty20 = Pieces(KioskTransFormat.Qty20)
        Item.Qty50 = Pieces(KioskTransFormat.Qty50)
        Item.Qty100 = Pieces(KioskTransFormat.Qty100)
        Item.DatePosted = Pieces(KioskTransFormat.DatePosted)
        Item.Comment = Pieces(KioskTransFormat.Comment)
        Item.Depositor = Pieces(KioskTransFormat.Depositor)
        Item.CCAuthorization = Pieces(KioskTransFormat.CCAuthorization)
        Item.CCLocation = Pieces(KioskTransFormat.CCLocation)
        Item.CCTransactionID = Pieces(KioskTransFormat.CCTransactionID)
        ' EntityID is parsed, but ProcessImportLine resolves the entity from ResidentIDString
        ' instead.
        Item.EntityID = Pieces(KioskTransFormat.EntityID)
        Item.GiftCardNumber = Pieces(KioskTransFormat.GiftCardNumber)
        Item.KioskCode = Pieces(KioskTransFormat.KioskCode)
        Item.IsPosted = Pieces(KioskTransFormat.IsPosted)
        Item.IsComplete = Pieces(KioskTransFormat.IsComplete)
        ' New Guid throws on text that is not a GUID.
        Item.GUID = New Guid(Pieces(KioskTransFormat.GUID))
        Item.OtherFee = Pieces(KioskTransFormat.OtherFee)
        Item.PhoneAccount = Pieces(KioskTransFormat.PhoneAccount)
        Item.DepositorFirstName = Pieces(KioskTransFormat.DepositorFirstName)
        Item.DepositorLastName = Pieces(KioskTransFormat.DepositorLastName)
        Item.Address = Pieces(KioskTransFormat.Address)
        Item.Address2 = Pieces(KioskTransFormat.Address2)
        Item.City = Pieces(KioskTransFormat.City)
        Item.State = Pieces(KioskTransFormat.State)
        Item.ZIP = Pieces(KioskTransFormat.ZIP)
        Item.LastExportError = Pieces(KioskTransFormat.LastExportError)
        Item.PhoneProviderID = Pieces(KioskTransFormat.PhoneProviderID)
        Item.DepositorPhone = Pieces(KioskTransFormat.DepositorPhone)
        Item.FacilityID = Pieces(KioskTransFormat.FacilityID)

        Return Item
    End Function
    ''' <summary>
    ''' Every line is treated as data, with no header skip. The method returns an empty string both
    ''' on success and for a duplicate.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim Item As New TransImportLine
        Item = ParseTransLine(Line)

        Dim Entities As New FinancialEntityList
        Dim Trans As New KioskTransactionList
        Dim NewTrans As New KioskTransaction


        ' A GUID that is already stored means the line was imported before. It is logged as an
        ' error and skipped without inserting anything.
        Trans.DBFind(True, KioskTransactionList.DBFindEnum.ByGUID, Item.GUID.ToString)
        If Trans.Count > 0 Then
            EventLogEntry(Me.GetType, "Kiosk Transaction with GUID " & Item.GUID.ToString & " is already imported", EventLogType.Error)
            Return ""
        End If
        Entities.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, Item.ResidentIDString)
        ' Unlike a duplicate, a missing resident throws, and nothing is inserted for this line.
        If Entities.Count = 0 Then
            Throw New Exception("Kiosk Transaction with GUID " & Item.GUID.ToString & " has no resident with ID " & Item.ResidentIDString)
        End If


        ' The first matching resident supplies the entity ID.
        NewTrans.EntityID = Entities.Item(0).EntityID
        NewTrans.ReceiptNumber = Item.ReceiptNumber
        NewTrans.Type = Item.Type
        NewTrans.Amount = Item.Amount
        NewTrans.FeeAmount = Item.FeeAmount
        NewTrans.QtyCredit = Item.QtyCredit
        NewTrans.Qty1 = Item.Qty1
        NewTrans.Qty5 = Item.Qty5
        NewTrans.Qty10 = Item.Qty10
        NewTrans.Qty20 = Item.Qty20
        NewTrans.Qty50 = Item.Qty50
        NewTrans.Qty100 = Item.Qty100
        NewTrans.DatePosted = Item.DatePosted
        NewTrans.Comment = Item.Comment
        NewTrans.Depositor = Item.Depositor
        NewTrans.CCAuthorization = Item.CCAuthorization
        NewTrans.CCLocation = Item.CCLocation
        NewTrans.CCTransactionID = Item.CCTransactionID
        NewTrans.GiftCardNumber = Item.GiftCardNumber
        NewTrans.KioskCode = Item.KioskCode
        ' IsPosted is stored as False whatever the file says.
        NewTrans.IsPosted = False
        NewTrans.IsComplete = Item.IsComplete
        NewTrans.GUID = Item.GUID.ToString
        NewTrans.OtherFee = Item.OtherFee
        NewTrans.PhoneAccount = Item.PhoneAccount
        NewTrans.DepositorFirstName = Item.DepositorFirstName
        NewTrans.DepositorLastName = Item.DepositorLastName
        NewTrans.Address = Item.Address
        NewTrans.Address2 = Item.Address2
        NewTrans.City = Item.City
        NewTrans.State = Item.State
        NewTrans.ZIP = Item.ZIP
        NewTrans.LastExportError = Item.LastExportError
        NewTrans.PhoneProviderID = Item.PhoneProviderID
        NewTrans.DepositorPhone = Item.DepositorPhone

        ' Inserted first; the log line below reads KioskTransactionID after this insert.
        NewTrans.DBNew()

        Dim DataIO As New BratevioBiDirectionalIO

        DataIO.WriteLog("Importing Kiosk Transactions " & NewTrans.KioskTransactionID)

        Dim NewTran As New Transaction
        ' The ledger transaction links back to the kiosk record only through this GUID.
        NewTran.GUIDReference = NewTrans.GUID
        NewTran.Type = Transaction.TransactionType.BratevioKioskImport
        NewTran.CommentOrig = "Kiosk Transaction Import"
        NewTran.DBNew()
        'the goal is khiosktransids connecting to transaction id

        Dim NewReference As New FinancialInterface

        ' Uses NewTran.TransactionID after NewTran.DBNew, so that insert must come first.
        ' FacilityID comes from the line's last column.
        NewReference.TransactionID = NewTran.TransactionID
        NewReference.Type = FinancialInterface.FinancialInterfaceTypes.BratevioKioskDeposit
        NewReference.IsComplete = True
        NewReference.FacilityID = Item.FacilityID
        NewReference.DBNew()

        Return ""


    End Function
    ''' <summary>
    ''' Writes one file per call holding only KioskTrans. The name is KioskTransaction, then the ID,
    ''' then MMddyyyyHHmmss on a 24-hour clock; ID 42 gives KioskTransaction42
    ''' followed by the timestamp. A failure to build the line or write the file is logged and
    ''' thrown to the caller.
    ''' </summary>
    Public Function Export() As Boolean


        ' Creates the export folder on demand.
        If Not System.IO.Directory.Exists(GlobalSettings.UserOptions.SELROLORKioskTranFolder) Then System.IO.Directory.CreateDirectory(GlobalSettings.UserOptions.SELROLORKioskTranFolder)
        ' FileName is the inherited property that ExportFile writes to; ".txt" follows the
        ' timestamp.
        FileName = Path.Combine(GlobalSettings.UserOptions.SELROLORKioskTranFolder, "KioskTransaction" & KioskTrans.KioskTransactionID.ToString & Date.Now.ToString("MMddyyyyHHmmss") & ".txt")

        Try

            ' The line is complete in _FileContents before ExportFile is called.
            ExportTransLine()

            Dim AltStream As Stream = Nothing
            ExportFile(AltStream)

        Catch ex As Exception
            EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
            Throw
        End Try

        Return True


    End Function

    ''' <summary>
    ''' Appends one line with no trailing line break. Errors are logged and rethrown, so Export does
    ''' not write a partial line out as a file.
    ''' </summary>
    Private Sub ExportTransLine()
        Try

            Dim FinancialEntity As New FinancialEntityList
            ' Looks up the resident by EntityID to write ResidentIDString in column 0, the key
            ' ProcessImportLine uses. If no resident is found, Item(0) throws, and the error is
            ' logged and rethrown.
            FinancialEntity.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _KioskTrans.EntityID)

            ' Write Line
            _FileContents.Append(FinancialEntity.Item(0).ResidentIDString & ";")
            _FileContents.Append(_KioskTrans.ReceiptNumber.Trim & ";")
            _FileContents.Append(CStr(_KioskTrans.Type) & ";")
            _FileContents.Append(_KioskTrans.Amount & ";")
            _FileContents.Append(_KioskTrans.FeeAmount & ";")
            _FileContents.Append(_KioskTrans.QtyCredit & ";")
            _FileContents.Append(_KioskTrans.Qty1 & ";")
            _FileContents.Append(_KioskTrans.Qty5 & ";")
            _FileContents.Append(_KioskTrans.Qty10 & ";")
            _FileContents.Append(_KioskTrans.Qty20 & ";")
            _FileContents.Append(_KioskTrans.Qty50 & ";")
            _FileContents.Append(_KioskTrans.Qty100 & ";")
            ' Written with the default Date-to-text conversion and read back by implicit
            ' conversion in ParseTransLine, so both ends follow the current culture.
            _FileContents.Append(_KioskTrans.DatePosted & ";")
            ' Semicolons and CRLF pairs are removed, so the comment cannot add columns or break
            ' the single line.
            _FileContents.Append(_KioskTrans.Comment.Replace(";", "").Replace(vbCrLf, "") & ";")
            _FileContents.Append(StripSemiColon(_KioskTrans.Depositor) & ";")
            ' CCNumber and CCExpiration are written Base64-encoded; ParseTransLine does not read
            ' these two columns back.
            _FileContents.Append(Convert.ToBase64String(_KioskTrans.CCNumber) & ";")
            _FileContents.Append(_KioskTrans.CCAuthorization & ";")
            _FileContents.Append(_KioskTrans.CCLocation & ";")
            _FileContents.Append(_KioskTrans.CCTransactionID & ";")
            _FileContents.Append(Convert.ToBase64String(_KioskTrans.CCExpiration) & ";")
            _FileContents.Append(_KioskTrans.EntityID & ";") 'used for testing
            _FileContents.Append(_KioskTrans.GiftCardNumber & ";")
            _FileContents.Append(_KioskTrans.KioskCode & ";")
            ' Booleans are written as True or False, which the implicit conversion in
            ' ParseTransLine reads back.
            _FileContents.Append(_KioskTrans.IsPosted & ";")
            _FileContents.Append(_KioskTrans.IsComplete & ";")
            _FileContents.Append(_KioskTrans.GUID & ";")
            _FileContents.Append(_KioskTrans.OtherFee & ";")
            _FileContents.Append(_KioskTrans.PhoneAccount & ";")
            _FileContents.Append(StripSemiColon(_KioskTrans.DepositorFirstName) & ";")
            _FileContents.Append(StripSemiColon(_KioskTrans.DepositorLastName) & ";")
            _FileContents.Append(StripSemiColon(_KioskTrans.Address) & ";")
            _FileContents.Append(StripSemiColon(_KioskTrans.Address2) & ";")
            _FileContents.Append(StripSemiColon(_KioskTrans.City) & ";")
            _FileContents.Append(StripSemiColon(_KioskTrans.State) & ";")
            _FileContents.Append(StripSemiColon(_KioskTrans.ZIP) & ";")
            _FileContents.Append(StripSemiColon(_KioskTrans.LastExportError) & ";")
            _FileContents.Append(_KioskTrans.PhoneProviderID & ";")
            _FileContents.Append(_KioskTrans.DepositorPhone & ";")
            ' The last column has no trailing semicolon. It holds the facility kiosk code from
            ' settings, which import reads as FacilityID.
            _FileContents.Append(GlobalSettings.UserOptions.SELROLORFacilityKioskCode)


        Catch ex As Exception
            EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
            Throw
        End Try

    End Sub

End Class
