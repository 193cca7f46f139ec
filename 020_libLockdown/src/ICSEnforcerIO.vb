Imports System.IO
Imports libLockdown.Globals

''' <summary>
''' The ICS Enforcer phone system's file exchange in ICSEnforcerExportPath: resident files (one
''' resident after a save, or every resident as a complete file), and the cashout of a released
''' resident, which writes a request and waits for the Enforcer's answer file with the amount.
''' </summary>
Public Class ICSEnforcerIO
    Inherits TFFileFromString

    ''' <summary>
    ''' Seconds ProcessICSCashout waits for the Enforcer's answer.
    ''' </summary>
    Private Const CashoutWaitSeconds As Integer = 30

    Private Shared Function EnforcerID(ByVal Resident As FinancialEntity) As String
        Dim Length As Integer = CInt(Val(GlobalSettings.UserOptions.ICSEnforcerIDLength("")))
        Dim ID As String = Resident.ResidentIDString.Trim
        If Length > 0 Then ID = ID.PadLeft(Length, "0"c)
        Return ID
    End Function

    Private Sub AppendResident(ByVal Resident As FinancialEntity)
        _FileContents.Append(EnforcerID(Resident) & ",")
        _FileContents.Append(Resident.LastName & ",")
        _FileContents.Append(Resident.FirstName & ",")
        _FileContents.Append(Resident.MiddleName & ",")
        _FileContents.Append(If(Resident.IsActive, "T", "F") & ",")
        Dim PIN As String = ""
        If GlobalSettings.UserOptions.ICSEnforcerExportSSNAsPIN("") Then
            Dim ssn As String = Resident.SocialSecurityID.Trim.Replace("-", "")
            PIN = If(ssn.Length > 4, ssn.Substring(ssn.Length - 4), ssn)
        ElseIf GlobalSettings.UserOptions.ICSEnforcerExportPIN("") Then
            PIN = CStr(Resident.PhonePassword)
        End If
        _FileContents.Append(PIN & ",")
        _FileContents.Append(If(GlobalSettings.UserOptions.ICSEnforcerExportLocations(""), Resident.Location1, ""))
        _FileContents.Append(vbNewLine)
    End Sub

    ''' <summary>
    ''' FullExport writes every active resident into one "complete" file; otherwise the resident
    ''' EntityID is written on its own.
    ''' </summary>
    Public Sub Export(ByVal FullExport As Boolean, Optional ByVal EntityID As Long = 0)
        Dim Residents As New FinancialEntityList
        If FullExport Then
            Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
            _FileName = Path.Combine(GlobalSettings.UserOptions.ICSEnforcerExportPath(""), "complete" & Date.Now.ToString("MMddyyyyHHmmssfff") & ".txt")
        Else
            Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, EntityID)
            _FileName = Path.Combine(GlobalSettings.UserOptions.ICSEnforcerExportPath(""), Date.Now.ToString("MMddyyyyHHmmssfff") & ".txt")
        End If
        If Residents.Count = 0 Then Exit Sub
        For Each Resident As FinancialEntity In Residents
            AppendResident(Resident)
        Next
        Dim outstream As Stream = Nothing
        ExportFile(outstream)
    End Sub

    ''' <summary>
    ''' Writes "Cashout_ID.txt" and waits for the Enforcer's "CashoutResponse_ID.txt", whose first
    ''' line is the balance in dollars. A positive balance is billed from the phone card fund to the
    ''' resident and queued as an ICSPhoneTimeRefund record. False when no answer came in time.
    ''' </summary>
    Public Shared Function ProcessICSCashout(ByVal Resident As FinancialEntity) As Boolean
        Dim Folder As String = GlobalSettings.UserOptions.ICSEnforcerExportPath("")
        Dim ID As String = EnforcerID(Resident)
        Dim ResponseFile As String = Path.Combine(Folder, "CashoutResponse_" & ID & ".txt")
        If File.Exists(ResponseFile) Then File.Delete(ResponseFile)
        File.WriteAllText(Path.Combine(Folder, "Cashout_" & ID & ".txt"), ID & "," & Resident.LastName & "," & Resident.FirstName & vbNewLine)

        Dim Until As Date = Date.Now.AddSeconds(CashoutWaitSeconds)
        Do While Not File.Exists(ResponseFile)
            If Date.Now > Until Then Return False
            Threading.Thread.Sleep(500)
        Loop
        Dim Amount As Long = CLng(Math.Round(Val(File.ReadAllLines(ResponseFile)(0)) * 100))
        File.Delete(ResponseFile)
        If Amount <= 0 Then Return True
        Try
            GlobalSettings.Database.JoinTransaction()
            Dim PhoneFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund)
            Dim TransactionID As Long = PhoneFund.BillInternal(Nothing, Resident, Amount, "Phone Time Refund", Transaction.BillTypeEnum.PhoneTimeRefund, 0, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0)
            Dim InterfaceTran As New FinancialInterface
            InterfaceTran.TransactionID = TransactionID
            InterfaceTran.Type = FinancialInterface.FinancialInterfaceTypes.ICSPhoneTimeRefund
            InterfaceTran.DBNew(Nothing)
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try
        Return True
    End Function
End Class
