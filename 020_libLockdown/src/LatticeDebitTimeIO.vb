' Builds a Lattice PIN-debit XML request for a resident and appends it to the inherited
' file-contents buffer for export. The resident key comes from `SetLatticeIDs`, which reads global
' user options to pick a source field and a PIN layout. `SetLatticeIDs` fills either the APIN or
' the DOCID value. `GenerateDebitRequest` writes whichever element `PhoneLatticeExportIDType`
' selects, which is the same setting `SetLatticeIDs` checks. `ExportDebitPurchaseFile` runs that
' generator, appends the XML text and calls the inherited `ExportFile`.
Imports System.IO
Imports System.IO.Compression
Imports System.Text
Imports System.Xml
Imports Xceed.Zip

Public Class LatticeDebitTimeIO
    Inherits TFFileFromString
#Region "Module Variables"
    Const SecurityToken As String = "YOUR_SECURITY_TOKEN"

    Protected _Resident As FinancialEntity = New FinancialEntity
    Protected _SiteID As String
    Protected _EndPoint As String
    Protected _ApinID As String
    Protected _DocID As String
    ''' <summary>
    ''' Held as Object, so the property getter converts it back with `CStr`.
    ''' </summary>
    Protected _LatticeServiceEndPoint As Object
#End Region
#Region "Imported XSD Information"
#End Region

    Public Property LatticeServiceEndPoint As String
        Get
            Return CStr(_LatticeServiceEndPoint)
        End Get
        Set(ByVal Value As String)
            _LatticeServiceEndPoint = Value
        End Set
    End Property

    Public Property SiteID As String
        Get
            Return _SiteID
        End Get
        Set(ByVal Value As String)
            _SiteID = Value
        End Set
    End Property

    Public Property Resident As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal Value As FinancialEntity)
            _Resident = Value
        End Set
    End Property

    Public Property EndPoint As String
        Get
            Return _EndPoint
        End Get
        Set(ByVal Value As String)
            _EndPoint = Value
        End Set
    End Property

    ''' <summary>
    ''' Generate a debit request to be sent to Lattice in an XML Format
    ''' </summary>
    ''' <param name="Resident"></param>
    ''' <param name="Amount"></param>
    ''' <param name="Transaction"></param>
    ''' <param name="FinancialInterfaceID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Shared Function GenerateDebitRequest(ByVal Resident As FinancialEntity, ByVal Amount As Integer, ByVal Transaction As Transaction, ByVal FinancialInterfaceID As Integer) As System.Xml.XmlDocument
        Dim ms As New MemoryStream
        Dim xtw As New XmlTextWriter(ms, System.Text.Encoding.UTF8)
        Dim ApinID As String = Nothing
        Dim DocID As String = Nothing
        ' Only the ID matching the export type is filled; the other comes back as an empty string.
        SetLatticeIDs(ApinID, DocID, Resident)

        'start document with formatting
        xtw.Formatting = Formatting.Indented
        xtw.WriteStartDocument()

        xtw.WriteStartElement("SDCPIN")
        xtw.WriteAttributeString("VERSION", "1.00")

        xtw.WriteStartElement("PINDEBIT")
        xtw.WriteAttributeString("ACTION", "MODIFY")

        ' The KEY attribute and the child element are written as a pair, so the receiver sees the
        ' key name next to its value; any other setting value aborts before the document is
        ' finished.
        Select Case Globals.GlobalSettings.UserOptions.PhoneLatticeExportIDType("")
            Case LatticeDebitTimeIO.IdFields.APIN
                xtw.WriteAttributeString("KEY", "PINID")
                xtw.WriteElementString("APIN", ApinID)
            Case LatticeDebitTimeIO.IdFields.DOCID
                xtw.WriteAttributeString("KEY", "DOCID")
                xtw.WriteElementString("DOCID", DocID)
            Case Else
                Throw New Exception("Invalid Lattice ID type")
        End Select

        xtw.WriteElementString("SITEID", Globals.GlobalSettings.UserOptions.ExportSiteCode(""))
        'If the system is set to use the financial interface ID, use that. otherwise use the transaction ID
        If Globals.GlobalSettings.UserOptions.LatticeUseFinancialInterfaceID("") Then
            ' `IIf` picks the interface ID only when it is below the configured maximum, otherwise
            ' 0; e.g. with a maximum of 100000, ID 123456 is sent as "0".
            xtw.WriteElementString("TRANSACTION-ID", CStr(IIf(FinancialInterfaceID < Globals.GlobalSettings.UserOptions.PhoneLatticeMaxFinancialInterfaceID(""), FinancialInterfaceID, 0)))
        Else
            xtw.WriteElementString("TRANSACTION-ID", CStr(IIf(Transaction.TransactionID < Globals.GlobalSettings.UserOptions.PhoneLatticeMaxFinancialInterfaceID(""), Transaction.TransactionID, 0)))
        End If
        xtw.WriteElementString("SENDER-ID", Globals.GlobalSettings.UserOptions.PhoneLatticeSenderID(""))
        ' `DatePosted` is split into an 8-digit date and a 6-digit 24-hour time, e.g. 2:05:09 PM
        ' gives "140509".
        xtw.WriteElementString("TRANSDATE", Transaction.DatePosted.ToString("yyyyMMdd"))
        xtw.WriteElementString("TRANSTIME", Transaction.DatePosted.ToString("HHmmss"))
        xtw.WriteElementString("TRANSTYPE", "Credit")
        xtw.WriteElementString("PAYTYPE", "Cash")
        xtw.WriteElementString("AMOUNT", CStr(Amount))
        xtw.WriteElementString("POA", "TFCommIVR")
        xtw.WriteEndElement()
        xtw.WriteEndElement()

        'end document
        xtw.WriteEndDocument()
        xtw.Flush()

        'read the stream into an XMLDocument
        ms.Seek(0, SeekOrigin.Begin)
        Dim xd As New System.Xml.XmlDocument
        ' Keeps the indentation produced by `Formatting.Indented`, so `OuterXml` reproduces the
        ' formatted text.
        xd.PreserveWhitespace = True
        xd.Load(ms)
        Return xd
    End Function

    Protected Overrides Function ExportContents() As String
        ' Returns everything appended to the shared buffer, so repeated debit calls on one
        ' instance accumulate several documents.
        Return _FileContents.ToString
    End Function
    Public Enum IdFields
        APIN = 0
        DOCID = 1
    End Enum
    ''' <summary>
    ''' Issue a debit.
    ''' </summary>
    ''' <param name="Resident"></param>
    ''' <param name="Amount"></param>
    ''' <param name="Transaction"></param>
    ''' <param name="FinancialInterfaceID"></param>
    ''' <returns></returns>
    ''' <remarks>The debit request is appended to the file contents and exported</remarks>
    Public Overridable Function ExportDebitPurchaseFile(ByVal Resident As FinancialEntity, ByVal Amount As Integer, ByVal Transaction As Transaction, ByVal FinancialInterfaceID As Integer) As Object
        Dim xmlResponse As Object = Nothing

        Dim i As XmlDocument = GenerateDebitRequest(Resident, Amount, Transaction, FinancialInterfaceID)
        ' Appends rather than replaces, so earlier requests stay in the buffer that
        ' `ExportContents` returns.
        _FileContents.Append(i.OuterXml)

        Dim f As Stream = Nothing
        ExportFile(f)

        Return xmlResponse
    End Function

#Region "Events"
    Public Event BalanceReceived(ByVal ResidentID As String, ByVal Balance As Integer)
#End Region

    ''' <summary>
    ''' Derives the resident key from global options and returns it through the ByRef parameters, so
    ''' shared callers such as `GenerateDebitRequest` need no instance.
    ''' </summary>
    Protected Shared Sub SetLatticeIDs(ByRef ApinID As String, ByRef DOCID As String, ByVal Resident As FinancialEntity)
        ' Both outputs start empty, so the one not chosen below is returned as an empty string.
        ApinID = String.Empty
        DOCID = String.Empty

        Dim AResidentID As String = Nothing
        'pick what type of id we use
        Select Case Globals.GlobalSettings.UserOptions.PhoneLatticeIDType("")
            Case FinancialEntity.ResidentIDTypes.BookingID
                AResidentID = Resident.BookingID
            Case FinancialEntity.ResidentIDTypes.DOCNumber
                AResidentID = Resident.DOCNumber
            Case FinancialEntity.ResidentIDTypes.FederalID
                AResidentID = Resident.FederalID
            Case FinancialEntity.ResidentIDTypes.PhoneOrderID
                AResidentID = Resident.PhoneOrderID
            Case FinancialEntity.ResidentIDTypes.ResidentIDString
                AResidentID = Resident.ResidentIDString
            Case FinancialEntity.ResidentIDTypes.SocialSecurityID
                AResidentID = Resident.SocialSecurityID
        End Select

        If Globals.GlobalSettings.UserOptions.PhoneLatticeExportIDType("") = IdFields.APIN Then
            If Globals.GlobalSettings.UserOptions.LatticeTALSALIAPins("") Then
                ' With the birthdate excluded, the TALSALIA PIN is the unchanged resident ID.
                If Globals.GlobalSettings.UserOptions.LatticeTALSALIAPinsExcludeBirthdate("") = False Then
                    ' Four `MMyy` birth digits plus at most six ID characters, right-padded with
                    ' zeros to ten; e.g. ID "12345678" contributes "123456", while ID "4567"
                    ' contributes "4567" and gets two trailing zeros.
                    If AResidentID.Trim.Length > 6 Then
                        AResidentID = (Resident.Birthday.ToString("MMyy") & AResidentID.Substring(0, 6)).PadRight(10, "0"c)
                    Else
                        AResidentID = (Resident.Birthday.ToString("MMyy") & AResidentID).PadRight(10, "0"c)
                    End If
                End If
            ElseIf Globals.GlobalSettings.UserOptions.LatticeDOBSSNPINs("") = True Then
                ' Six `MMddyy` digits plus the last four SSN digits after dashes are removed, ten
                ' characters in all; "123-45-6789" contributes "6789". The stripped SSN needs at
                ' least four characters or `Substring` throws.
                AResidentID = Resident.Birthday.ToString("MMddyy") & Resident.SocialSecurityID.Trim.Replace("-", "").Substring(Resident.SocialSecurityID.Trim.Replace("-", "").Length - 4)
            ElseIf Globals.GlobalSettings.UserOptions.LatticeDOBSSNPINsV2("") = True Then
                ' Four `MMyy` digits plus the last six stripped SSN digits; "123-45-6789"
                ' contributes "456789".
                AResidentID = Resident.Birthday.ToString("MMyy") & Resident.SocialSecurityID.Trim.Replace("-", "").Substring(Resident.SocialSecurityID.Trim.Replace("-", "").Length - 6)
            ElseIf Globals.GlobalSettings.UserOptions.LatticeTALSALIADobAndResidentID("") Then
                ' A long ID gives its last four characters after the six `MMddyy` digits, e.g.
                ' "12345678" contributes "5678", making ten characters, so `PadLeft(10)` has no
                ' effect. A short ID such as "42" is padded to "0042" first.
                If AResidentID.Trim.Length > 4 Then
                    AResidentID = (Resident.Birthday.ToString("MMddyy") & AResidentID.Substring(AResidentID.Length - 4, 4)).PadLeft(10, "0"c)
                Else
                    AResidentID = (Resident.Birthday.ToString("MMddyy") & AResidentID.PadLeft(4, "0"c))
                End If
            End If

            ' This option replaces any PIN built above with the last six stripped SSN digits,
            ' left-padded with zeros to `ICSEnforcerIDLength`.
            If Globals.GlobalSettings.UserOptions.LatticeSSNAPIN("") Then
                If Resident.SocialSecurityID.Trim.Replace("-", "").Length > 0 Then
                    ApinID = Resident.SocialSecurityID.Trim.Replace("-", "").Substring(Resident.SocialSecurityID.Trim.Replace("-", "").Length - 6).PadLeft(Globals.GlobalSettings.UserOptions.ICSEnforcerIDLength(""), "0"c)
                Else
                    ApinID = String.Empty
                End If
            Else
                ApinID = AResidentID
            End If
        Else
            ' For the DOCID export type the selected resident ID is used as-is, with no PIN
            ' formatting.
            DOCID = AResidentID
        End If
    End Sub
    ''' <summary>
    ''' Instance overload that stores the results in `_ApinID` and `_DocID` instead of returning
    ''' them.
    ''' </summary>
    Public Sub SetLatticeIDs(ByVal Resident As FinancialEntity)
        SetLatticeIDs(_ApinID, _DocID, Resident)
    End Sub
End Class
