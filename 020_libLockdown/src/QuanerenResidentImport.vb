''' <summary>
''' Imports pipe-delimited roster rows, matching residents by resident ID and syncing names, housing
''' location, optional PIN and balance. BeforeImport deactivates every active resident, and
''' ProcessImportLine reopens or opens each resident found in a data row. Run in that order,
''' residents missing from the file stay inactive. The balance is reconciled to the file's figure by
''' posting the difference. Residents with no first location are deactivated again after their row
''' is processed.
''' </summary>
Public Class QuanerenResidentImport
    Inherits TFFileFromString

    Private _Residents As New FinancialEntityList

    ''' <summary>
    ''' One parsed row; Balance is already in cents, and Pin carries an error prefix when its length
    ''' is wrong.
    ''' </summary>
    Private Structure ImportLine
        Public InmateID As String
        Public LastName As String
        Public FirstName As String
        Public MiddleName As String
        Public Pod As String
        Public Cell As String
        Public Bed As String
        Public Balance As Integer
        Public HavePin As Boolean
        Public Pin As String
    End Structure

    ''' <summary>
    ''' Ordinals are zero-based column positions; Pin is the only optional column.
    ''' </summary>
    Private Enum QuanerenFormat As Integer
        InmateID
        LastName
        FirstName
        MiddleName
        Pod
        Cell
        Bed
        Balance
        Pin
    End Enum

    Private Function ParseQuanerenImportLine(ByVal Line As String) As ImportLine
        'This function interprets a line from the spreadsheet

        Dim Fields() As String
        Dim ResidentLine As ImportLine

        ' Columns are split on '|', so a pipe inside a name shifts every later column.
        Fields = Line.Split(CType("|", Char))

        ResidentLine.InmateID = Fields(CInt(QuanerenFormat.InmateID))
        ResidentLine.LastName = Fields(CInt(QuanerenFormat.LastName))
        ResidentLine.FirstName = Fields(CInt(QuanerenFormat.FirstName))
        ResidentLine.MiddleName = Fields(CInt(QuanerenFormat.MiddleName))
        ResidentLine.Pod = Fields(CInt(QuanerenFormat.Pod))
        ResidentLine.Cell = Fields(CInt(QuanerenFormat.Cell))
        ResidentLine.Bed = Fields(CInt(QuanerenFormat.Bed))
        ' Balance text is converted to cents, e.g. "25.50" becomes 2550; non-numeric text throws.
        ResidentLine.Balance = CInt(CDbl(Fields(CInt(QuanerenFormat.Balance))) * 100)

        If Fields.Length > CInt(QuanerenFormat.Pin) Then

            ' A PIN is accepted only when its trimmed length equals the configured passcode
            ' length.
            If Fields(CInt(QuanerenFormat.Pin)).Trim.Length = Globals.GlobalSettings.UserOptions.PasscodeLength Then

                ResidentLine.HavePin = True
                ResidentLine.Pin = Fields(CInt(QuanerenFormat.Pin)).Trim

            Else

                ResidentLine.HavePin = False

                If Fields(CInt(QuanerenFormat.Pin)).Trim.Length > 0 Then
                    ' The "ErrorPCL" prefix carries a wrong-length PIN to ProcessImportLine, which
                    ' strips the prefix and throws with a length message.
                    ResidentLine.Pin = "ErrorPCL" & Fields(CInt(QuanerenFormat.Pin)).Trim
                Else
                    ResidentLine.Pin = ""
                End If

            End If

        Else
            ResidentLine.HavePin = False
            ResidentLine.Pin = ""
        End If

        Return ResidentLine
    End Function

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String

        ' The first line is treated as a header and skipped.
        If LineNumber > 1 Then

            Dim li As ImportLine
            Dim fe As FinancialEntity

            li = ParseQuanerenImportLine(Line)

            ' Get the resident object
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, li.InmateID)
            ' Matching uses the resident ID untrimmed, so surrounding spaces produce a separate
            ' new resident.
            If _Residents.Count = 0 Then
                fe = _Residents.NewEntity
            Else
                fe = _Residents.Item(0)
            End If

            fe.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            fe.PrivilegeLevel = 5
            fe.ResidentIDString = li.InmateID
            fe.LastName = li.LastName
            fe.FirstName = li.FirstName
            fe.MiddleName = li.MiddleName
            fe.Location1 = li.Pod
            fe.Location2 = li.Cell
            fe.Location3 = li.Bed

            If li.HavePin Then
                Try
                    ' Integer.Parse drops leading zeros, e.g. "0042" is stored as 42.
                    fe.PhonePassword = Integer.Parse(li.Pin)
                Catch ex As FormatException
                    Throw New Exception("Pin :" & li.Pin & " is not a valid Integer")
                End Try
            Else
                ' A blank or missing PIN leaves the existing phone password unchanged; only a
                ' wrong-length PIN throws.
                If li.Pin.StartsWith("ErrorPCL") Then
                    Throw New Exception("Pin :" & li.Pin.Remove(0, "ErrorPCL".Length) & " does not match length specified in the setting (" & Globals.GlobalSettings.UserOptions.PasscodeLength & ")")
                End If
            End If

            Dim Balance As Integer = li.Balance

            ' Make sure they have the appropriate balance on their system
            If fe.IsNew Then
                ' If they are a new resident, then open them with the balance from the import file
                fe.OpenEntity(Globals.GlobalSettings.Database, Balance, Transaction.AddTypeEnum.Import, "IMPORTED BALANCE", False, System.DateTime.Now, System.DateTime.Now, "", 0, 0, False)

            Else
                ' Otherwise, they are already on the system, and we just need to make sure that the balances are matching up
                fe.ReopenEntity(False, False)

                Dim bal As Long
                ' The difference between the file and the system balance is posted, e.g. file 2550
                ' and system 2000 post 550; a lower file balance gives a negative amount.
                bal = Balance - fe.GetPrimaryAccountBalance

                If bal <> 0 Then
                    ' If there is a difference between their balance on the system and in the file, then balance them up
                    fe.CashReceipt(Globals.GlobalSettings.Database, Nothing, bal, fe.Comment, Transaction.AddTypeEnum.Import, modMisc.DateNow, modMisc.DateNow, "", 0, 0, False, Nothing, "", 0, Nothing, 0)
                End If

            End If

            'Release residents that have no housing location

            If fe.Location1.Trim.Length = 0 Then
                ' A resident whose first location is blank is deactivated after any balance
                ' posting, so they stay inactive after the import.
                fe.IsActive = False
                fe.DBUpdate(Nothing)
            End If
        End If
    End Function

    Protected Overrides Function BeforeImport() As String
       
        ' Every currently active resident is deactivated and saved before rows are read; only
        ' residents present in the file are reactivated.
        Dim lst As New FinancialEntityList
        Dim fe As FinancialEntity

        ' Find all active residents
        lst.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

        ' Release them all
        For Each fe In lst
            fe.IsActive = False
            fe.DBUpdate(Nothing)
        Next
    End Function

End Class
