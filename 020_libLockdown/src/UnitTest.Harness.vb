Imports System.Reflection
Imports clDatabase

''' <summary>
''' The step loop of the harness: Run hands every script line to ParseStep, which sends it to the
''' Parse…Step handler its command names; each handler reports through LogSuccess.
''' </summary>
Partial Public Class UnitTest

    ''' <summary>
    ''' Receives the pooled account list count that Run found above five.
    ''' </summary>
    ''' <summary>
    ''' Commands whose names the handlers' comments give in short form.
    ''' </summary>
    Private Shared ReadOnly _CommandAliases As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"SP62PBONDVERIFY", "Spillman62PlusBondVerify"}, {"CHECKEXPORTED", "CheckExportVerify"}, {"COMPFILE", "CompareFiles"}}

    Public Delegate Sub AccountPoolErrorEventHandler(ByVal PoolCount As Integer)

    ''' <summary>
    ''' A script line is Command;token1;token2… (the layout enums give each command's columns). The
    ''' command picks the handler Parse&lt;Command&gt;Step, or Parse&lt;Command&gt; for the few handlers
    ''' named without Step, or the handler of that very name, case aside. Blank lines and lines starting with ' are skipped; BREAKPOINT
    ''' stops in the debugger unless IgnoreBreakpoints is set; EXPECTFAIL makes the next step pass
    ''' only if it fails.
    ''' </summary>
    Private Sub ParseStep(ByVal strLine As String)
        Dim sLine As String = strLine.Trim(ControlChars.Cr, ControlChars.Lf, " "c, ControlChars.Tab)
        If sLine.Length = 0 OrElse sLine.StartsWith("'") Then Exit Sub
        ' The first ; or | on the line is its separator (check designer exports use ;, the bond and
        ' file checks |), so a value may hold the other character.
        Dim iSep As Integer = sLine.IndexOfAny(New Char() {";"c, "|"c})
        Dim sTokens() As String = If(iSep < 0, New String() {sLine}, sLine.Split(sLine(iSep)))
        For i As Integer = 0 To sTokens.Length - 1
            sTokens(i) = sTokens(i).Trim
        Next
        Dim sCommand As String = sTokens(0).Replace(" ", "").Replace("_", "")
        If _CommandAliases.ContainsKey(sCommand) Then sCommand = _CommandAliases(sCommand)
        RaiseEvent ProgressUpdate(_iCurrentStep)

        Select Case sCommand.ToUpper
            Case "BREAKPOINT"
                If Not _IgnoreBreakpoints AndAlso Debugger.IsAttached Then Debugger.Break()
                Exit Sub
            Case "EXPECTFAIL"
                _bFailExpected = True
                Exit Sub
        End Select

        Dim Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.IgnoreCase
        Dim Handler As MethodInfo = Nothing
        For Each sName As String In New String() {"Parse" & sCommand & "Step", "Parse" & sCommand, sCommand}
            For Each m As MethodInfo In Me.GetType.GetMethods(Flags)
                If String.Equals(m.Name, sName, StringComparison.OrdinalIgnoreCase) AndAlso (m.GetParameters.Length = 0 OrElse (m.GetParameters.Length = 1 AndAlso m.GetParameters(0).ParameterType Is GetType(String()))) Then Handler = m : Exit For
            Next
            If Handler IsNot Nothing Then Exit For
        Next
        If Handler Is Nothing Then
            LogSuccess(False, "Unknown command " & sTokens(0))
            Exit Sub
        End If

        Try
            If Handler.GetParameters.Length = 0 Then
                Handler.Invoke(Me, Nothing)
            Else
                Handler.Invoke(Me, New Object() {sTokens})
            End If
        Catch ex As TargetInvocationException
            LogSuccess(False, ex.InnerException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Records the outcome of the current step. A failure (or a success where EXPECTFAIL asked for a
    ''' failure) marks the run failed and adds the step number and message to the run's output.
    ''' </summary>
    Private Sub LogSuccess(Optional ByVal Success As Boolean = True, Optional ByVal Message As String = "")
        If Success = _bFailExpected Then
            _bRunSuccess = False
            _sOutMsg.Append("Step " & _iCurrentStep & ": " & If(Success, "succeeded but was expected to fail. ", "") & Message & vbCrLf)
        End If
        _bFailExpected = False
    End Sub

    ''' <summary>
    ''' Opens a resident (or the entity group given) by the columns of OpenFormatEnum, with the
    ''' initial deposit, admit kits and reference the line carries.
    ''' </summary>
    Private Sub ParseOpenStep(ByVal sTokens() As String)
        Try
            Dim T As Func(Of OpenFormatEnum, String) = Function(i) If(sTokens.Length > i AndAlso sTokens(i).Trim.Length > 0, sTokens(i).Trim, Nothing)
            Dim oEntity As New FinancialEntity
            oEntity.ResidentIDString = T(OpenFormatEnum.ID)
            oEntity.BookingID = If(T(OpenFormatEnum.BookingID), T(OpenFormatEnum.ID))
            If T(OpenFormatEnum.FirstName) IsNot Nothing Then oEntity.FirstName = T(OpenFormatEnum.FirstName)
            If T(OpenFormatEnum.MiddleName) IsNot Nothing Then oEntity.MiddleName = T(OpenFormatEnum.MiddleName)
            If T(OpenFormatEnum.LastName) IsNot Nothing Then oEntity.LastName = T(OpenFormatEnum.LastName)
            If T(OpenFormatEnum.SurName) IsNot Nothing Then oEntity.SurName = T(OpenFormatEnum.SurName)
            oEntity.Name = If(T(OpenFormatEnum.Name), T(OpenFormatEnum.ID))
            If T(OpenFormatEnum.Location1) IsNot Nothing Then oEntity.Location1 = T(OpenFormatEnum.Location1)
            If T(OpenFormatEnum.Location2) IsNot Nothing Then oEntity.Location2 = T(OpenFormatEnum.Location2)
            If T(OpenFormatEnum.Location3) IsNot Nothing Then oEntity.Location3 = T(OpenFormatEnum.Location3)
            If T(OpenFormatEnum.Location4) IsNot Nothing Then oEntity.Location4 = T(OpenFormatEnum.Location4)
            If T(OpenFormatEnum.Gender) IsNot Nothing Then oEntity.Gender = T(OpenFormatEnum.Gender)
            If T(OpenFormatEnum.Birthday) IsNot Nothing Then oEntity.Birthday = CDate(T(OpenFormatEnum.Birthday))
            If T(OpenFormatEnum.Comment) IsNot Nothing Then oEntity.Comment = T(OpenFormatEnum.Comment)
            If T(OpenFormatEnum.CollectPercent) IsNot Nothing Then oEntity.CollectPercent = CInt(T(OpenFormatEnum.CollectPercent))
            If T(OpenFormatEnum.CollectPriority) IsNot Nothing Then oEntity.CollectPriority = CInt(T(OpenFormatEnum.CollectPriority))
            oEntity.EntityGroup = If(T(OpenFormatEnum.EntityGroup) Is Nothing, FinancialEntity.EntityGroupEnum.Resident, CInt(T(OpenFormatEnum.EntityGroup)))
            If T(OpenFormatEnum.CollectPercentInitial) IsNot Nothing Then oEntity.CollectPercentInitial = CInt(T(OpenFormatEnum.CollectPercentInitial))
            If T(OpenFormatEnum.AllowNegBalance) IsNot Nothing Then oEntity.AllowNegativeBalance = CBool(T(OpenFormatEnum.AllowNegBalance))
            If T(OpenFormatEnum.PayrollPercent) IsNot Nothing Then oEntity.PayrollCollectionPercent = CInt(T(OpenFormatEnum.PayrollPercent))
            If T(OpenFormatEnum.AverageBalancePayrollCollection) IsNot Nothing Then oEntity.AvgBalancePayrollCollection = CBool(T(OpenFormatEnum.AverageBalancePayrollCollection))
            If T(OpenFormatEnum.CollectInitialPercentBill) IsNot Nothing Then oEntity.CollectInitialPercentBill = CBool(T(OpenFormatEnum.CollectInitialPercentBill))
            If T(OpenFormatEnum.CollectOnRelease) IsNot Nothing Then oEntity.CollectOnRelease = CBool(T(OpenFormatEnum.CollectOnRelease))
            If T(OpenFormatEnum.CollectOnlyWhileClosed) IsNot Nothing Then oEntity.CollectOnlyWhileClosed = CBool(T(OpenFormatEnum.CollectOnlyWhileClosed))
            If T(OpenFormatEnum.CheckPayTo) IsNot Nothing Then oEntity.CheckPayTo = T(OpenFormatEnum.CheckPayTo)

            ' The initial deposit is given in dollars and posted in cents.
            Dim InitialAdd As Long = If(T(OpenFormatEnum.InitialDepositAmt) Is Nothing, 0, CLng(CDec(T(OpenFormatEnum.InitialDepositAmt)) * 100))
            oEntity.OpenEntity(_Database, InitialAdd, Transaction.AddTypeEnum.Cash, If(T(OpenFormatEnum.InitialDepositComment), ""),
                               T(OpenFormatEnum.AdmitKit) IsNot Nothing AndAlso CBool(T(OpenFormatEnum.AdmitKit)), DateNow, DateNow,
                               If(T(OpenFormatEnum.Reference), ""), , , T(OpenFormatEnum.SecondAdmitKit) IsNot Nothing AndAlso CBool(T(OpenFormatEnum.SecondAdmitKit)))
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each purchase a debit time mock reports must match the next amount that
    ''' ProcessPushDebitTimePurchase queued, in order.
    ''' </summary>
    Private Sub DebitTimePurchased(ByVal Amount As Double)
        If _DebitTimePurchases.Count = 0 Then
            LogSuccess(False, "Unexpected debit time purchase of " & Amount)
        Else
            Dim Expected As Double = CDbl(_DebitTimePurchases.Dequeue)
            If Math.Round(Expected, 2) <> Math.Round(Amount, 2) Then LogSuccess(False, "Debit time purchase of " & Amount & " where " & Expected & " was expected")
        End If
    End Sub

    ''' <summary>
    ''' The in-process store behind BratevioBiDirectionalMock: the accounts it answers with, the
    ''' transactions and post codes posted to it, and the accounts marked as updated. Shared by
    ''' every mock in the process until the harness clears it at the start of a run.
    ''' </summary>
    Public Class SELROLORUnitTest
        Public Shared SELROLORBratevioResponse As New Dictionary(Of String, BratevioBiDirectional.EntityObject)
        Public Shared SELROLORBratevioRequest As New Dictionary(Of String, BratevioBiDirectional.Transaction)
        Public Shared SELROLORBratevioPostCodes As New Dictionary(Of String, String)
        Public Shared SELROLORBratevioResidentUpdated As New List(Of BratevioBiDirectional.EntityObject)

        ''' <summary>
        ''' The residents 123, 124 and 125 that the mock's account inquiry knows by default.
        ''' </summary>
        Public Shared Sub LoadDefaultSELROLORBratevioResponse()
            For Each ID As String In New String() {"123", "124", "125"}
                If Not SELROLORBratevioResponse.ContainsKey(ID) Then SELROLORBratevioResponse.Add(ID, New BratevioBiDirectional.EntityObject With {.ResidentID = ID})
            Next
        End Sub

        ''' <summary>
        ''' Nothing for a resident the store does not hold.
        ''' </summary>
        Public Shared Function AccountInquiry(ByVal ResidentID As String) As BratevioBiDirectional.EntityObject
            If SELROLORBratevioResponse.ContainsKey(ResidentID) Then Return SELROLORBratevioResponse(ResidentID)
            Return Nothing
        End Function

        ''' <summary>
        ''' Adds or replaces the resident's account and marks it updated for the next account update sync.
        ''' </summary>
        Public Shared Sub UpdateResidentInSELROLORBratevioResponse(ByVal ResidentID As String, ByVal sTokens() As String)
            Dim Entity As New BratevioBiDirectional.EntityObject With {.ResidentID = ResidentID}
            SELROLORBratevioResponse(ResidentID) = Entity
            SELROLORBratevioResidentUpdated.Add(Entity)
        End Sub

        Public Shared Sub RemoveEntityFromSELROLORBratevioResponse(ByVal ResidentID As String)
            SELROLORBratevioResponse.Remove(ResidentID)
        End Sub

        ''' <summary>
        ''' What was posted to the kiosk's balances: the post code of every transaction it received.
        ''' </summary>
        Public Shared Sub ClearBalances()
            SELROLORBratevioPostCodes.Clear()
        End Sub

        Public Shared Sub ClearPostCodeDictionary()
            SELROLORBratevioPostCodes.Clear()
        End Sub

        Public Shared Sub ClearSELROLORBratevioResponse()
            SELROLORBratevioResponse.Clear()
        End Sub

        Public Shared Sub ClearSELROLORBratevioRequest()
            SELROLORBratevioRequest.Clear()
        End Sub

        Public Shared Sub ClearSELROLORBratevioResidentUpdated()
            SELROLORBratevioResidentUpdated.Clear()
        End Sub
    End Class

End Class
