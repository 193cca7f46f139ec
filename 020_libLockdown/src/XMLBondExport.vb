' Builds an XML list of bonds with the amount each still owes and its case details, then either
' uploads it through the transfer service or writes it to a file as base64 text of a random IV
' followed by AES ciphertext. Export loads bonds for the selected list type and asks
' BondListChanged whether they differ from the list kept from the previous call. Output is built
' only when something relevant changed or the export is forced. The loaded list is then stored for
' the next comparison, whether or not anything was written.
Imports System.Xml
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports libLockdown.LockdownTransfer
Public Class XMLBondExport
    Inherits TFFileFromString

    ''' <summary>
    ''' Bond list from the previous successful pass of Export; it stays Nothing until then, which
    ''' makes BondListChanged report a change.
    ''' </summary>
    Private _LastBondList As TransactionList

    Public Enum BondListTypes
        AllUnpaid = 0
    End Enum

    Private _Type As BondListTypes
    Public Property Type() As BondListTypes
        Get
            Return _Type
        End Get
        Set(ByVal value As BondListTypes)
            _Type = value
        End Set
    End Property

    Public Function Export() As Boolean
        Return Export(False)
    End Function

    ''' <summary>
    ''' Returns True only when output was produced. If the upload fails, the exception leaves before
    ''' _LastBondList is updated, so the next call compares against the older list and exports
    ''' again.
    ''' </summary>
    Public Function Export(ByVal ForceExport As Boolean) As Boolean
        Dim NewExport As Boolean
        Dim Bonds As New TransactionList
        Dim Residents As New FinancialEntityList

        NewExport = False
        ' Only AllUnpaid runs a query; any other value leaves Bonds as newly created.
        Select Case _Type
            Case BondListTypes.AllUnpaid
                Bonds.DBFind(True, TransactionList.DBFindEnum.BondsUnpaid, 0)
        End Select

        ' Details must be loaded here because both the export loop and BondListChanged look them
        ' up through Bonds.Details.
        Bonds.LoadDetailList()

        If ForceExport OrElse BondListChanged(Bonds) Then
            '19358 - Always export resident name
            Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, Bonds.BuildPrimaryEntityIDList())

            Using MS As MemoryStream = New MemoryStream
                Dim wTextWriter As XmlTextWriter
                Try
                    wTextWriter = New XmlTextWriter(MS, System.Text.Encoding.UTF8)
                    wTextWriter.Formatting = Formatting.Indented
                    wTextWriter.WriteStartDocument()
                    wTextWriter.WriteStartElement("Root")
                    wTextWriter.WriteAttributeString("CreditCardSiteCode", GlobalSettings.UserOptions.CreditCardSiteCode(""))
                    wTextWriter.WriteAttributeString("EmailSiteCode", CType(GlobalSettings.UserOptions.EmailSiteCode(""), String))

                    Dim BondDetail As TransactionDetail

                    For Each Bond As Transaction In Bonds
                        'Format values for export
                        BondDetail = Bonds.Details.Find(TransactionDetailList.FindEnum.ByTransactionID, Bond.TransactionID)
                        Dim BondResident As FinancialEntity

                        BondResident = Residents.Find(Bond.PrimaryEntityID)
                        Dim BondAgency As FinancialEntity = GlobalSettings.BondFunds.Find(Bond.SecEntityID)
                        Dim tmpResidentAmt As Integer
                        Dim tmpAgencyAmt As Integer

                        ' NotHoused residents get no Bond element, yet their bonds still count in
                        ' BondListChanged, so a change to them still triggers an export.
                        If BondResident.ResidentSubGroup <> FinancialEntity.ResidentSubGroups.NotHoused Then
                            tmpResidentAmt = 0
                            tmpAgencyAmt = 0

                            'Get Resident Amount (Cash)
                            If BondDetail.BondPercentDeposit Then
                                ' A percent deposit makes the resident liable for a tenth, e.g.
                                ' WriteAmount 5000 gives 500; CInt rounds rather than truncates.
                                tmpResidentAmt = CInt(Bond.WriteAmount / 10)
                            Else
                                tmpResidentAmt = CInt(Bond.WriteAmount)
                            End If
                            'If resident paid bond with a check, don't export bondout
                            If Bond.ClrAmount < tmpResidentAmt Then
                                ' Only the uncleared part of the resident amount is owed, e.g. 500
                                ' due with 200 cleared adds 300; nothing is added once ClrAmount
                                ' reaches the amount due.
                                tmpAgencyAmt = tmpAgencyAmt + (tmpResidentAmt - Bond.ClrAmount)
                            End If

                            'Bond Fees - Resident pays fee with cash
                            tmpAgencyAmt = tmpAgencyAmt + (BondDetail.BondFeeAmount - BondDetail.BondFeeCollected)
                            tmpAgencyAmt = tmpAgencyAmt + (BondDetail.SecondBondFeeAmount - BondDetail.SecondBondFeeCollected)

                            With wTextWriter
                                .WriteStartElement("Bond")
                                .WriteElementString("GUID", Bond.GUIDReference)
                                .WriteElementString("ResGUID", BondResident.GUIDRef.ToString("N"))
                                .WriteElementString("Amount", CStr(tmpAgencyAmt))
                                .WriteElementString("CaseNumber", BondDetail.CaseNumber)
                                ' Court date uses a fixed 12-hour pattern with AM/PM, while
                                ' OffenseDate below goes through CStr and follows the current
                                ' culture's format.
                                .WriteElementString("CourtDate", BondDetail.CourtDateTime.ToString("MM/dd/yyyy hh:mm tt"))
                                .WriteElementString("BondAgency", BondAgency.Name)
                                .WriteElementString("OffenseDate", CStr(BondDetail.BondOffenseDate))
                                .WriteElementString("WarrantNumber", BondDetail.WarrantNumber)
                                .WriteElementString("CitationNumber", BondDetail.CitationNumber)
                                .WriteElementString("ArrestNumber", BondDetail.ArrestNumber)
                                .WriteElementString("CauseNumber", BondDetail.CauseNumber)
                            End With
                        End If

                    Next

                    wTextWriter.WriteEndElement()
                    wTextWriter.WriteEndDocument()
                Finally
                    ' Flushed rather than closed, because closing an XmlTextWriter also closes MS,
                    ' which is still read by the upload or file branch below.
                    If wTextWriter IsNot Nothing Then
                        wTextWriter.Flush()
                    End If
                End Try

                If GlobalSettings.UserOptions.WebExportsEnabled("") Then
                    Dim client As ILockdownTransferSvc = Global.libLockdown.ServiceWrappers.GetLockdownTransfer()
                    Dim l_TransferResults = client.UploadBonds(MS)

                    ' A failed transfer surfaces as an exception carrying the service's message,
                    ' so the caller sees it instead of a False return.
                    If Not l_TransferResults.Success() Then
                        Throw New Exception(l_TransferResults.Message)
                    End If
                Else
                    Dim OutFileStream As FileStream
                    Try
                        'Open File 
                        OutFileStream = New FileStream(FileName, FileMode.Create, FileAccess.Write, FileShare.None)
                        Dim OutFileStreamWrite As StreamWriter = New StreamWriter(OutFileStream)
                        ' The writer leaves MS positioned at its end; without rewinding, ReadToEnd
                        ' would return an empty string and an empty document would be encrypted.
                        MS.Position = 0
                        Dim msReader As StreamReader = New StreamReader(MS)

                        Dim cCrypt As New Crypto
                        Using c As RijndaelManaged = New RijndaelManaged
                            ' RijndaelManaged is used here only to produce a fresh random IV for
                            ' each file.
                            c.GenerateIV()

                            Dim enc As UTF8Encoding = New UTF8Encoding
                            Dim encData As Byte() = Crypto.EncryptAESwithRandomIV(msReader.ReadToEnd(), c.IV)
                            ' The output buffer holds the IV followed by the ciphertext, e.g. a
                            ' 16-byte IV and 48 bytes of ciphertext give 64 bytes, indexes 0 to
                            ' 63, so a reader can take the IV from the front.
                            Dim npwd(c.IV.Length + encData.Length - 1) As Byte
                            c.IV.CopyTo(npwd, 0)
                            encData.CopyTo(npwd, c.IV.Length)

                            OutFileStreamWrite.Write(Convert.ToBase64String(npwd))
                        End Using
                        OutFileStreamWrite.Flush()
                        OutFileStreamWrite.Close()
                    Finally
                        If OutFileStream IsNot Nothing Then
                            OutFileStream.Close()
                        End If
                    End Try
                End If
            End Using
            NewExport = True
        Else
            NewExport = False
        End If

        ' Stored on both branches so that an unchanged list is not exported again on the next
        ' call.
        _LastBondList = Bonds
        Return NewExport
    End Function

    ''' <summary>
    ''' Matches bonds by TransactionID, so order in either list does not matter; with equal counts
    ''' and every current bond found in the old list, only the fields below can signal a change.
    ''' </summary>
    Private Function BondListChanged(ByVal Bonds As TransactionList) As Boolean
        If _LastBondList Is Nothing Then Return True
        If _LastBondList.Count <> Bonds.Count Then Return True

        For Each Bond As Transaction In Bonds

            Dim LastBond As Transaction = CType(_LastBondList.Find(Bond.TransactionID), Transaction)

            If LastBond Is Nothing Then Return True

            ' Details come from each list's own detail set, so the comparison sees the old values
            ' even after the database has changed.
            Dim B As TransactionDetail = Bonds.Details.Find(TransactionDetailList.FindEnum.ByTransactionID, Bond.TransactionID)
            Dim LastB As TransactionDetail = _LastBondList.Details.Find(TransactionDetailList.FindEnum.ByTransactionID, LastBond.TransactionID)


            ' Balances (written minus cleared) are compared, not raw amounts. A write change
            ' matched by an equal cleared change does not count as a change, except for a
            ' percent deposit, where the amount due is a tenth of the written amount.
            If (LastBond.WriteAmount - LastBond.ClrAmount <> Bond.WriteAmount - Bond.ClrAmount) OrElse
                (B.BondPercentDeposit AndAlso LastBond.WriteAmount <> Bond.WriteAmount) OrElse
                (LastB.BondFeeAmount - LastB.BondFeeCollected <> B.BondFeeAmount - B.BondFeeCollected) OrElse
                (LastB.SecondBondFeeAmount - LastB.SecondBondFeeCollected <> B.SecondBondFeeAmount - B.SecondBondFeeCollected) OrElse
                LastB.CaseNumber <> B.CaseNumber OrElse
                LastB.WarrantNumber <> B.WarrantNumber OrElse
                LastB.CitationNumber <> B.CitationNumber OrElse
                LastB.ArrestNumber <> B.ArrestNumber OrElse
                LastB.CauseNumber <> B.CauseNumber OrElse
                Date.Compare(LastB.CourtDateTime, B.CourtDateTime) <> 0 OrElse
                Date.Compare(LastB.BondOffenseDate, B.BondOffenseDate) <> 0 Then
                Return True
            End If
        Next

        ' Reached only when counts match and every bond's balances, fees, identifying numbers and
        ' dates are unchanged.
        Return False
    End Function


End Class
