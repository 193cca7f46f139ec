' Fills a text template with resident, contact and transaction values by replacing "!Name"
' markers, then writes the result to an .rtf file on the desktop and opens it. The template is
' loaded once into a memory stream, from either a file path or a shared document. Setting Resident
' and Transaction also loads the primary contact and the first transaction detail that the
' substitutions read. Callers set the template, Resident and Transaction, then call MergeFields
' and then OpenMergedFile, which writes whatever text the last merge produced.
Imports System.Text

Public Class MailMerge
    Private _FileString As New StringBuilder
    Private _TemplateFile As String
    Private _TemplateFileStream As IO.MemoryStream
    ''' <summary>
    ''' Used with IndexOfAny to test whether a ZIP or SSN value holds at least one digit; a value
    ''' with no digit gets a blank line instead.
    ''' </summary>
    Private Numbers() As Char = {"0"c, "1"c, "2"c, "3"c, "4"c, "5"c, "6"c, "7"c, "8"c, "9"c, "0"c}

    Public Sub SetTemplateFile(ByVal Value As String)
        _TemplateFile = Value
        ' The template is read only while no stream is loaded, so a later call with another path
        ' updates _TemplateFile but keeps the first template. ReadWrite sharing lets a file that
        ' is open elsewhere still be read.
        If _TemplateFile <> String.Empty AndAlso (IsNothing(_TemplateFileStream) = True) Then
            Using myFilestream As New IO.FileStream(Value, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                _TemplateFileStream = New IO.MemoryStream
                ' Copying into memory lets the file close at the end of the Using block, while
                ' MergeFields can still reread the template on every call.
                myFilestream.CopyTo(_TemplateFileStream)
                _TemplateFileStream.Position = 0
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Same load-once rule as the path overload: the shared document's stream is copied only when
    ''' no template is loaded yet.
    ''' </summary>
    Public Sub SetTemplateFile(ByVal name As String, ByVal type As libLockdown.SharedDocument.FileTypes, ByVal priority As clDatabase.Registry.Priority)
        If (IsNothing(_TemplateFileStream) = True) Then
            Using myStream As IO.Stream = libLockdown.SharedDocument.GetDataByNameAndTypeAndPriority(name, type, priority)
                _TemplateFileStream = New IO.MemoryStream
                myStream.CopyTo(_TemplateFileStream)
                _TemplateFileStream.Position = 0
            End Using
        End If
    End Sub

    Private _Resident As libLockdown.FinancialEntity
    Public Property Resident() As libLockdown.FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal Value As libLockdown.FinancialEntity)
            _Resident = Value
            Dim myContacts As New libLockdown.ContactList
            ' Only the primary contact of the resident's entity is fetched; when none is found a
            ' new Contact is used, so _Contact is never Nothing after Resident is set.
            myContacts.DBFind(libLockdown.ContactList.DBFindEnum.ByEntityID, _Resident.EntityID, libLockdown.Contact.ContactType.Primary)
            If myContacts.Count = 0 Then
                _Contact = New libLockdown.Contact
            Else
                _Contact = myContacts(0)
            End If
        End Set
    End Property

    Private _Contact As libLockdown.Contact

    Private _Transaction As libLockdown.Transaction
    Public Property Transaction() As libLockdown.Transaction
        Get
            Return _Transaction
        End Get
        Set(ByVal Value As libLockdown.Transaction)
            _Transaction = Value
            Dim myTransactionDetails As New libLockdown.TransactionDetailList
            myTransactionDetails.DBFind(True, libLockdown.TransactionDetailList.DBFindEnum.ByTransactionID, _Transaction.TransactionID)
            ' A transaction with no detail rows is rejected here, which lets MergeFields rely on
            ' _Detail; only the first detail row is used.
            If myTransactionDetails.Count = 0 Then Throw New Exception("Could not find detail for transaction " & _Transaction.TransactionID)
            _Detail = myTransactionDetails(0)
        End Set
    End Property

    Private _Detail As libLockdown.TransactionDetail

    Public Sub MergeFields()
        If _TemplateFileStream Is Nothing Then Throw New Exception("Template file must be specified.")
        Dim myFileRead As Boolean
        Dim myIterations As Integer
        Dim myReader As System.IO.StreamReader
        ' Makes up to five attempts, two seconds apart, to create the reader; if all of them fail,
        ' myReader stays Nothing when ReadToEnd is reached.
        While myFileRead = False And myIterations < 5
            Try
                myReader = New IO.StreamReader(New IO.MemoryStream(_TemplateFileStream.ToArray()))
                myFileRead = True
            Catch ex As Exception
                myIterations += 1
                Threading.Thread.Sleep(2000)
            End Try
        End While
        Try
            ' Clearing the builder first makes each call start from a fresh copy of the template,
            ' not from text that was already merged.
            _FileString.Length = 0
            _FileString.Append(myReader.ReadToEnd)
        Finally
            ' The reader works on a copy of the template, so closing it leaves the template
            ' stream usable for later calls.
            If myReader IsNot Nothing Then myReader.Close()
        End Try
        ' Each marker is replaced wherever it appears; empty values fall back to underscore lines
        ' that leave space to be filled in by hand.
        _FileString.Replace("!ResidentName", _Resident.Name)
        If _Contact.HomeStreet.Length > 0 Then
            _FileString.Replace("!ResidentStreet", _Contact.HomeStreet)
        Else
            _FileString.Replace("!ResidentStreet", "___________________________________")
        End If
        If _Contact.HomeCity.Length > 0 Then
            _FileString.Replace("!ResidentCity", _Contact.HomeCity)
        Else
            _FileString.Replace("!ResidentCity", "_______________")
        End If
        If _Contact.HomeState.Length > 0 Then
            _FileString.Replace("!ResidentState", _Contact.HomeState)
        Else
            _FileString.Replace("!ResidentState", "______")
        End If
        If _Contact.HomeZIP.IndexOfAny(Numbers) >= 0 Then
            _FileString.Replace("!ResidentZIP", _Contact.HomeZIP)
        Else
            _FileString.Replace("!ResidentZIP", "___________")
        End If
        If _Detail.CaseNumber.Length > 0 Then
            _FileString.Replace("!CaseNumber", _Detail.CaseNumber)
        Else
            _FileString.Replace("!CaseNumber", "_______________")
        End If
        _FileString.Replace("!Amount", MoneyFormat(_Transaction.WriteAmount))
        If _Detail.BondPercentDeposit = True Then
            ' The deposit is a tenth of the written amount, rounded by CLng: 2500 gives 250, while
            ' 25 gives 2.5, which CLng rounds to even, 2.
            _FileString.Replace("!PercentDeposit", MoneyFormat(CLng(_Transaction.WriteAmount / 10)))
        Else
            _FileString.Replace("!PercentDeposit", "___________")
        End If
        ' Both bond fee amounts are summed into the single fee marker.
        _FileString.Replace("!FeeAmount", MoneyFormat(_Detail.BondFeeAmount + _Detail.SecondBondFeeAmount))
        ' CR LF pairs in the comment become spaces, so the comment fills a single line of the
        ' document.
        _FileString.Replace("!Comment", _Transaction.CommentOrig.Replace(vbCrLf, " "))
        ' A year of 1900 or earlier counts as no date set, and this also covers DateTime.MinValue.
        If _Detail.CourtDateTime.Year > 1900 Then
            _FileString.Replace("!CourtDate", _Detail.CourtDateTime.ToString("M/d/yyyy h:mm tt"))
        Else
            _FileString.Replace("!CourtDate", "________________ 20____")
        End If
        If _Resident.Birthday.Year > 1900 Then
            _FileString.Replace("!ResidentBirthday", _Resident.Birthday.ToString("M/d/yyyy"))
        Else
            _FileString.Replace("!ResidentBirthday", "_____________")
        End If
        If _Resident.SocialSecurityID.IndexOfAny(Numbers) >= 0 Then
            _FileString.Replace("!ResidentSSN", _Resident.SocialSecurityID)
        Else
            _FileString.Replace("!ResidentSSN", "_____________")
        End If
        If _Detail.Courtroom.Length > 0 Then
            _FileString.Replace("!Courtroom", _Detail.Courtroom)
        Else
            _FileString.Replace("!Courtroom", "_________")
        End If
        If _Detail.WarrantNumber.Length > 0 Then
            _FileString.Replace("!WarrantNumber", _Detail.WarrantNumber)
        Else
            _FileString.Replace("!WarrantNumber", "_______________")
        End If
        If _Detail.ArrestNumber.Length > 0 Then
            _FileString.Replace("!ArrestNumber", _Detail.ArrestNumber)
        Else
            _FileString.Replace("!ArrestNumber", "_______________")
        End If
        If _Detail.CitationNumber.Length > 0 Then
            _FileString.Replace("!CitationNumber", _Detail.CitationNumber)
        Else
            _FileString.Replace("!CitationNumber", "_______________")
        End If
        If _Detail.CauseNumber.Length > 0 Then
            _FileString.Replace("!CauseNumber", _Detail.CauseNumber)
        Else
            _FileString.Replace("!CauseNumber", "_______________")
        End If
        If _Resident.ResidentIDString.Length > 0 Then
            _FileString.Replace("!ResidentID", _Resident.ResidentIDString)
        Else
            _FileString.Replace("!ResidentID", "_______________")
        End If
    End Sub

    Public Sub OpenMergedFile()
        ' The file is named from the resident ID string and the transaction ID, so merging the
        ' same transaction again overwrites the earlier file on the desktop.
        Dim myFileName As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), _Resident.ResidentIDString & " " & _Transaction.TransactionID & ".rtf")
        Dim myStreamWriter As New IO.StreamWriter(myFileName)
        Try
            myStreamWriter.Write(_FileString)
        Finally
            If myStreamWriter IsNot Nothing Then myStreamWriter.Close()
        End Try
        ' Starting a process with the file path as its FileName opens the file in the program
        ' associated with .rtf files.
        Dim myProcess As New System.Diagnostics.Process
        myProcess.StartInfo.FileName = myFileName
        myProcess.Start()
    End Sub

End Class
