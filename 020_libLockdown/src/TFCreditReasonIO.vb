Imports System.IO

Public Class TFCreditReasonIO : Inherits TFFileFromString

   Private _Customer As FinancialEntity
   Private _CustomerDetail As CustomerDetail
   Private _DefaultReasonGUID As String
   Private _FileVersion As Integer
   Private _Header As TFHeader
   Private _ImportedReasons As ArrayList

   ''' <summary>
   ''' The member order is the header field position: version 0, site 1, date 2, line count 3,
   ''' normal 4, mass 5, IXVELIOAuto 6.
   ''' </summary>
   Private Enum TFHeaderMap
      Version
      Sitecode
      DateChanged
      NumDataLines
      GUIDOfDefaltNormal
      GUIDOfDefaultMass
      GUIDOfDefaultIXVELIOAuto
   End Enum

   Private Enum TFImportLineMap
      IsActive
      GUIDRef
      CodeNumber
      CodeDescription
      IsCreditInventory
      CreditType
   End Enum

   Private Structure TFHeader
      Dim Version As CreditReasonFormatEnum
      Dim SiteCode As String
      Dim DateCreated As Date
      Dim NumberOfLines As Integer
      Dim GUIDOfDefaltNormal As Guid
      Dim GUIDOfDefaultMass As Guid
      Dim GUIDOfDefaultIXVELIOAuto As Guid
   End Structure

   Private Structure ImportLine
      Dim IsActive As Boolean
      Dim GUIDRef As Guid
      Dim CodeNumber As Integer
      Dim CodeDescription As String
      Dim IsCreditInventory As Boolean
      Dim CreditType As CreditReason.CreditTypes
   End Structure

   ''' <summary>
   ''' Stored per customer detail: Disabled stops export, BlankV1File exports a header with no
   ''' reasons and empty default GUIDs, and TFFormatV1 exports the full list; both V1 values write
   ''' file version 1.
   ''' </summary>
   Public Enum CreditReasonFormatEnum
      Disabled = 0
      BlankV1File = 1
      TFFormatV1 = 2
   End Enum

   Public Function ExportCreditReasonList(ByVal Customer As FinancialEntity)
      'CreditReason List
      Dim Database As clDatabase.Database = GlobalSettings.Database
      Dim CRList As New CreditReasonList
      Dim CustomerDetailList = New CustomerDetailList
      Dim canCheckFTP As Boolean

      Me._Customer = Customer
      Me._CustomerDetail = GlobalSettings.CustomerSiteDetails.Find(Customer.EntityID)

      ' Site details cached in GlobalSettings are tried first, and the customer's own detail is
      ' the fallback; with neither, nothing is exported.
      If Me._CustomerDetail Is Nothing Then Me._CustomerDetail = Customer.GetCustomerDetail()
      If Me._CustomerDetail Is Nothing Then Exit Function

      If Me._CustomerDetail.CreditReasonFormat.Equals(CreditReasonFormatEnum.Disabled) Then Exit Function

      CRList.DBFind(True, CreditReasonList.DBFindEnum.LocalCurrentByIsActive, True)

      Me.FileName = Path.Combine(Customer.GetCustomerIOPath(True), "CreditReasons.csv")
      If Not Me._CustomerDetail.CreditReasonFormat = CreditReasonFormatEnum.BlankV1File Then
         For Each cr In CRList
            AddReasonLine(cr)
         Next
      End If

      ' The header has to come after the body lines because it counts them from _FileContents and
      ' is inserted at position 0.
      AddHeader()
      Dim stream As Stream = Nothing
      ExportFile(stream)

      ' Sending needs the global transfer option and a site that is open or not yet closed; the
      ' web service route also needs both its global flag and the site's flag.
      canCheckFTP = GlobalSettings.UserOptions.FileTransferEnabled AndAlso CheckFileTransferDisabledDate(Me._CustomerDetail)

      If canCheckFTP Then
         FileTransfer.SendFile(Me.FileName, Me._CustomerDetail.Code, GlobalSettings.UserOptions.WebserviceFileTransferEnabled AndAlso Me._CustomerDetail.WebserviceFileTransfer, Me._CustomerDetail.WebPackEmailCode)
      End If
   End Function

   ''' <summary>
   ''' File transfer to a customer site stops from the date the site is closed: an open site, or one
   ''' whose closing date is still ahead, passes.
   ''' </summary>
   Private Function CheckFileTransferDisabledDate(ByVal Detail As CustomerDetail) As Boolean
      ' Only the customer being exported is checked; a detail for any other entity gives Nothing,
      ' which passes.
      Dim Site As FinancialEntity = If(_Customer IsNot Nothing AndAlso _Customer.EntityID = Detail.EntityID, _Customer, Nothing)
      Return Site Is Nothing OrElse Site.IsActive OrElse Site.DateClosed > DateNow()
   End Function

   Private Function AddHeader()
      Dim StrHeader As New Text.StringBuilder
      Dim crl As New CustomerDetailList
      Dim intNumberOfLines As Integer

      crl.DBFind(CustomerDetailList.DBFindEnum.ByEntityID, _Customer.EntityID)
      Dim ImportString As String = Me._FileContents.toString
      Dim dataline As String() = ImportString.Split(vbCrLf)
      intNumberOfLines = dataline.Length

      ' The file version field is 1 for both V1 formats and 0 otherwise, and import accepts only
      ' 1.
      Select Case Me._CustomerDetail.CreditReasonFormat
         Case CreditReasonFormatEnum.TFFormatV1
            StrHeader.Append(StripSemiColon("1"))
         Case CreditReasonFormatEnum.BlankV1File
            StrHeader.Append(StripSemiColon("1"))
         Case Else
            StrHeader.Append(StripSemiColon("0"))
      End Select

      StrHeader.Append(";")

      StrHeader.Append(StripSemiColon(Me._CustomerDetail.Code) & ";")
      StrHeader.Append(StripSemiColon(modMisc.DateNow) & ";")
      StrHeader.Append(StripSemiColon(intNumberOfLines) & ";")

      ' For BlankV1File, each default GUID field is written as Guid.Empty, matching its empty
      ' body.
      If Not Me._CustomerDetail.CreditReasonFormat = CreditReasonFormatEnum.BlankV1File Then
         StrHeader.Append(StripSemiColon(Me._CustomerDetail.DefaultNormalCreditReason.ToString) & ";")

      Else
         StrHeader.Append(StripSemiColon(Guid.Empty.ToString) & ";")
      End If

      If Not Me._CustomerDetail.CreditReasonFormat = CreditReasonFormatEnum.BlankV1File Then
         StrHeader.Append(StripSemiColon(Me._CustomerDetail.DefaultMassCreditReason.ToString) & ";")
      Else
         StrHeader.Append(StripSemiColon(Guid.Empty.ToString) & ";")
      End If

      ' The IXVELIOAuto default is written only for non-blank formats with the option set.
      ' Otherwise Guid.Empty is written.
      If Me._CustomerDetail.CreditReasonFormat <> CreditReasonFormatEnum.BlankV1File AndAlso GlobalSettings.UserOptions.OrderCreditReasonDefaultIXVELIOAuto <> String.Empty Then

         If GlobalSettings.UserOptions.OrderCreditReasonDefaultIXVELIOAuto = Guid.Empty.ToString Then
            StrHeader.Append(StripSemiColon(Guid.Empty.ToString) & ";")
         Else
            StrHeader.Append(StripSemiColon(GlobalSettings.UserOptions.OrderCreditReasonDefaultIXVELIOAuto) & ";")
         End If
      Else
         StrHeader.Append(StripSemiColon(Guid.Empty.ToString) & ";")
      End If

      StrHeader.Append(vbCrLf)
      Me._FileContents.Insert(0, StrHeader.ToString)
   End Function

   ''' <summary>
   ''' Writes one reason as six semicolon-separated fields in TFImportLineMap order, the last with
   ''' no trailing separator, and ends the line with a line break.
   ''' </summary>
   Public Function AddReasonLine(ByRef CR As CreditReason)

      'Version 1 file format
      'IsActive(Boolean)
      'GUIDREf(String)
      'CodeNum(Int)
      'CodeDesc(String 50 Chars MAX)
      'IsCreditInventory(Boolean)
      'CreditReasonType(Int)
      Me._FileContents.Append(StripSemiColon(CR.IsActive.ToString) & ";")
      Me._FileContents.Append(StripSemiColon(CR.GUIDRef.ToString) & ";")
      Me._FileContents.Append(StripSemiColon(CR.CodeNumber) & ";")
      Me._FileContents.Append(StripSemiColon(CR.CodeDescription) & ";")
      Me._FileContents.Append(StripSemiColon(CR.IsCreditInventory.ToString) & ";")
      Me._FileContents.Append(StripSemiColon(CR.CreditType))
      Me._FileContents.Append(vbCrLf)
   End Function

   Public Function AddTFHeader(ByRef Customer As FinancialEntity)

   End Function

   Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
      If LineNumber = 1 Then
         ParseTFCreditReasonsHeader(Line, LineNumber)
      Else
         Dim il As ImportLine = ParseTFReasonLine(Line, LineNumber)
         Me._ImportedReasons.Add(il)
      End If
   End Function

   Protected Overrides Function BeforeImport() As String
      Me._ImportedReasons = New ArrayList
   End Function

   Protected Overrides Function AfterImport() As String
      Dim DefaultReasonGUIDs As New Hashtable
      Dim crl As New CreditReasonList
      Dim crList As New CreditReasonList
      Dim NewReasons As New ArrayList
      crList.DBFind(True, CreditReasonList.DBFindEnum.ImportedCurrentByIsActive, 1)

      ' All database inserts, updates and deactivations below commit together; any exception rolls
      ' back and is rethrown, so ImportComplete is raised only after a commit.
      GlobalSettings.Database.JoinTransaction()
      Try
         For Each item In Me._ImportedReasons
            Dim il As ImportLine
            il = item
            Dim currentcr = crl.Find(CreditReasonList.FindEnum.ByGUIDRef, il.GUIDRef)
            If currentcr Is Nothing Then
               Dim crlc As New CreditReasonList
               ' Without an in-memory match, the current imported reason with this GUID is loaded;
               ' if there is none, a new CreditReason is created and later inserted.
               crlc.DBFind(True, CreditReasonList.DBFindEnum.ImportedCurrentByGUIDRef, il.GUIDRef)
               If crlc.Count = 0 Then currentcr = New CreditReason Else currentcr = crlc.Find(CreditReasonList.FindEnum.ByGUIDRef, il.GUIDRef)
            End If
            ' Reasons whose fields are unchanged are not written, so their posted date and
            ' updating user stay as they were.
            If Not DoCreditReasonsMatch(currentcr, il) Then
               With currentcr
                  .CodeDescription = il.CodeDescription
                  .CodeNumber = il.CodeNumber
                  .CreditType = il.CreditType
                  .IsActive = il.IsActive
                  .IsCreditInventory = il.IsCreditInventory
                  .DatePosted = Me._Header.DateCreated
                  .UserIDUpdate = GlobalSettings.CurrentUser.UserID
                  .CreditReasonType = CreditReason.CreditReasonTypes.Imported
                  If .IsNew Then
                     .GUIDRef = il.GUIDRef
                     .DBNew()
                  Else
                     .DBUpdate()
                  End If
               End With
            End If
            ' Each GUID in the file is recorded, changed or not, so the pass below keeps it
            ' active.
            NewReasons.Add(il.GUIDRef)
         Next
         ' Current imported reasons missing from the file are deactivated with the file's date.
         ' Example: the file lists A and B, the database has A, B and C, so only C is set
         ' inactive.
         crList.DBFind(True, CreditReasonList.DBFindEnum.AllImportedCurrent)
         For Each cr In crList
            If Not NewReasons.Contains(cr.GUIDRef) Then
               cr.IsActive = False
               cr.DatePosted = Me._Header.DateCreated
               cr.UserIDUpdate = GlobalSettings.CurrentUser.UserID
               cr.DBUpdate()
            End If
         Next
         ' A header default is kept only if that reason appears in the file; otherwise the option
         ' is cleared to an empty string, which makes the Guid constructor in TFCreditImport fall
         ' back to Guid.Empty.
         If NewReasons.Contains(Me._Header.GUIDOfDefaltNormal) Then
            GlobalSettings.UserOptions.OrderCreditReasonDefaultNormalReason = Me._Header.GUIDOfDefaltNormal.ToString
         Else
            GlobalSettings.UserOptions.OrderCreditReasonDefaultNormalReason = String.Empty
         End If
         If NewReasons.Contains(Me._Header.GUIDOfDefaultMass) Then
            GlobalSettings.UserOptions.OrderCreditReasonDefaultMassReason = Me._Header.GUIDOfDefaultMass.ToString
         Else
            GlobalSettings.UserOptions.OrderCreditReasonDefaultMassReason = String.Empty
         End If
         If NewReasons.Contains(Me._Header.GUIDOfDefaultIXVELIOAuto) Then
            GlobalSettings.UserOptions.OrderCreditReasonDefaultIXVELIOAuto = Me._Header.GUIDOfDefaultIXVELIOAuto.ToString
         Else
            GlobalSettings.UserOptions.OrderCreditReasonDefaultIXVELIOAuto = String.Empty
         End If
         GlobalSettings.Database.CommitTransaction()

      Catch ex As Exception
         GlobalSettings.Database.RollbackTransaction()
         Throw
      End Try
      RaiseEvent ImportComplete()
   End Function

   ''' <summary>
   ''' All six fields must be equal; DatePosted and the updating user are not compared, so a file
   ''' that differs only in its date changes nothing.
   ''' </summary>
   Private Function DoCreditReasonsMatch(ByVal CR As CreditReason, ByVal IL As ImportLine) As Boolean
      'Determines if the two data in a import line and a creditreason match.
      If (IL.CodeDescription = CR.CodeDescription And _
         IL.CodeNumber = CR.CodeNumber And _
         IL.CreditType = CR.CreditType And _
         IL.GUIDRef = CR.GUIDRef And _
         IL.IsActive = CR.IsActive And _
         IL.IsCreditInventory = CR.IsCreditInventory) Then
         Return True
      Else
         Return False
      End If
   End Function

   Private Function ParseTFCreditReasonsHeader(ByVal Line As String, ByVal LineNumber As Integer)
      Dim DataString() As String
      DataString = Line.Split(";")
      InitHeader()
      ' A header with fewer than two fields raises IndexOutOfRangeException here; each field below
      ' catches any error, including a missing position, and falls back to 0, Guid.Empty or the
      ' current date.
      Me._Header.SiteCode = DataString(TFHeaderMap.Sitecode).Trim.ToUpper
      Try : Me._Header.NumberOfLines = Integer.Parse(DataString(TFHeaderMap.NumDataLines)) : Catch ex As Exception : Me._Header.NumberOfLines = 0 : End Try
      Try : Me._Header.GUIDOfDefaltNormal = New Guid(DataString(TFHeaderMap.GUIDOfDefaltNormal)) : Catch ex As Exception : Me._Header.GUIDOfDefaltNormal = Guid.Empty : End Try
      Try : Me._Header.GUIDOfDefaultMass = New Guid(DataString(TFHeaderMap.GUIDOfDefaultMass)) : Catch ex As Exception : Me._Header.GUIDOfDefaultMass = Guid.Empty : End Try
      Try : Me._Header.GUIDOfDefaultIXVELIOAuto = New Guid(DataString(TFHeaderMap.GUIDOfDefaultIXVELIOAuto)) : Catch ex As Exception : Me._Header.GUIDOfDefaultIXVELIOAuto = Guid.Empty : End Try
      Try : Me._Header.DateCreated = Date.Parse(DataString(TFHeaderMap.DateChanged)) : Catch ex As Exception : Me._Header.DateCreated = modMisc.DateNow : End Try
      ' A non-numeric version raises InvalidCastException, and any number other than 1 is thrown
      ' as an invalid version.
      Me._FileVersion = CLng(DataString(TFHeaderMap.Version))
      Select Case Me._FileVersion
         Case 1
            Me._Header.Version = CreditReasonFormatEnum.TFFormatV1
            ' A version-1 header with fewer than seven fields returns here, before the site code
            ' comparison.
            If DataString.GetUpperBound(0) < TFHeaderMap.GUIDOfDefaultIXVELIOAuto Then Exit Function
         Case Else
            Throw New Exception("Invalid File Version")
      End Select

      ' The upper-cased facility code is compared with the trimmed, upper-cased site code; Yes
      ' accepts a mismatch, while No or Cancel throws to stop the import.
      If GlobalSettings.CurrentFacility.LoftsCustomerCode.ToUpper <> Me._Header.SiteCode Then
         Dim msgResult = MsgBox("This credit reason list was intended for " & Me._Header.SiteCode & ". Do you want to import it anyway?", MsgBoxStyle.YesNoCancel, "Site Code Mismatch")
         If msgResult = MsgBoxResult.No Or msgResult = MsgBoxResult.Cancel Then
            Throw New Exception("User cancelled import.")
         End If
      End If
   End Function

   Private Sub InitHeader()
      ' Every header field is reset so that nothing from a previously parsed header remains.
      Me._Header.DateCreated = #1/1/1900#
      Me._Header.GUIDOfDefaltNormal = Guid.Empty
      Me._Header.GUIDOfDefaultIXVELIOAuto = Guid.Empty
      Me._Header.GUIDOfDefaultMass = Guid.Empty
      Me._Header.NumberOfLines = 0
      Me._Header.SiteCode = String.Empty
      Me._Header.Version = CreditReasonFormatEnum.Disabled
   End Sub

   Private Function ParseTFReasonLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
      Dim DataString() As String
      Dim il As ImportLine
      DataString = Line.Split(";")
      ' A line with fewer than six fields returns a default ImportLine with Guid.Empty and no
      ' description.
      If DataString.GetUpperBound(0) < 5 Then Exit Function
      With il
         ' Text converts implicitly: the Booleans expect True or False as ToString writes them,
         ' the numbers must be whole, and a malformed GUID makes the Guid constructor throw.
         .IsActive = DataString(TFImportLineMap.IsActive)
         .GUIDRef = New Guid(DataString(TFImportLineMap.GUIDRef))
         .CodeNumber = DataString(TFImportLineMap.CodeNumber)
         .CodeDescription = DataString(TFImportLineMap.CodeDescription)
         .IsCreditInventory = DataString(TFImportLineMap.IsCreditInventory)
         .CreditType = DataString(TFImportLineMap.CreditType)
      End With
      Return il
   End Function

   Public Event ImportComplete()

End Class
