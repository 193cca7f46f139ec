Imports System.IO

''' <summary>
''' The debit card load that a work-release card release sends to the card library as an ACH entry:
''' one "Name;CardNumber4;Date;Amount;CardNumber;" record, each field ending in a semicolon, written
''' to DebitCardACHLoad.txt in the site folder, in the form of clDebitCardLoad (the record the unit
''' tests read back). Imported, a Caldenex ACH file of card loads clears the releases it names and
''' posts them as one ACH transaction, as the service's ACH import runs it.
''' </summary>
Public Class clACHImport
    Inherits TFFileFromString

    ' The card hashes and proxy numbers of the ACH file (SQL IN lists built by
    ' clDebitCardHashListFromFile), and whether the file could not be read so the import must
    ' query every card.
    Public Property HashInList As String
    Public Property ProxyInList As String
    Public Property ForceProcessFullQuery As Boolean

    ''' <summary>
    ''' One card load of a Caldenex ACH file: "Date,CardNumber,Amount,ProxyNumber" after a header line,
    ''' the amount in dollars. CardHash is the DebitRelease hash of the card's last four digits and the
    ''' amount in cents, the key a release was saved under.
    ''' </summary>
    Public Structure ImportLine
        Dim TransactionDate As Date
        Dim CardNumber4 As String
        Dim Amount As Long
        Dim ProxyNumber As String
        Dim CardHash As String
    End Structure

    ''' <summary>
    ''' Returns Nothing for a line with fewer than three fields (a blank or trailing line).
    ''' </summary>
    Public Shared Function ParseCaldenexImportLine(ByVal Line As String, ByVal LineNumber As Integer) As Object
        Dim Pieces() As String = Line.Split(","c)
        If Pieces.Length < 3 Then Return Nothing
        For i As Integer = 0 To Pieces.Length - 1
            Pieces(i) = Pieces(i).Trim.Trim(""""c).Trim
        Next
        Dim Parsed As New ImportLine
        Parsed.TransactionDate = CDate(Pieces(0))
        Parsed.CardNumber4 = If(Pieces(1).Length > 4, Pieces(1).Substring(Pieces(1).Length - 4), Pieces(1))
        Parsed.Amount = CLng(Math.Round(CDbl(Pieces(2)) * 100))
        Parsed.ProxyNumber = If(Pieces.Length > 3, Pieces(3), "")
        Parsed.CardHash = If(Parsed.CardNumber4.Length = 4, DebitReleaseList.ComputeHashValue(Parsed.CardNumber4 & Parsed.Amount), "")
        Return Parsed
    End Function

    Private _Releases As DebitReleaseList
    Private _Cleared As DebitReleaseList
    Private _Voided As DebitReleaseList

    ''' <summary>
    ''' Loads the uncleared releases the file can name: those in the hash and proxy lists, or every
    ''' uncleared release when the lists could not be built.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        _Releases = New DebitReleaseList
        _Cleared = New DebitReleaseList
        _Voided = New DebitReleaseList
        If ForceProcessFullQuery Then
            _Releases.DBFind(True, DebitReleaseList.DBFindEnum.AllUncleared, 0)
        Else
            _Releases.DBFind(True, DebitReleaseList.DBFindEnum.UnVoidedByCardHashOrProxyInLists, HashInList, ProxyInList)
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Each load line clears the release saved under its hash (or its proxy number) whose
    ''' transaction carries the line's amount; a negative line names a voided release.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        If LineNumber < 2 Then Return ""
        Dim Parsed As Object = ParseCaldenexImportLine(Line, LineNumber)
        If Parsed Is Nothing Then Return ""
        Dim Load As ImportLine = DirectCast(Parsed, ImportLine)
        For Each Release As DebitRelease In _Releases
            If (Load.CardHash.Length > 0 AndAlso Release.CardHash = Load.CardHash) OrElse (Load.ProxyNumber.Length > 0 AndAlso Release.ProxyName = Load.ProxyNumber) Then
                ClearRelease(Release, Load.Amount, _Cleared, _Voided)
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' The cleared and voided releases become one ACH transaction, numbered by the digits of the
    ''' file's name (ACH_0105.csv is ACH 105) and referenced by the name.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        PostACH(_Cleared, _Voided, FileName)
        Return ""
    End Function

    Friend Shared Sub ClearRelease(ByVal Release As DebitRelease, ByVal Amount As Long, ByVal Cleared As DebitReleaseList, ByVal Voided As DebitReleaseList)
        Dim Transactions As New TransactionList
        Transactions.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Release.TransactionID)
        If Transactions.Count = 0 Then Exit Sub
        If Amount > 0 AndAlso Transactions.Item(0).ClrAmount = Amount Then
            If Cleared.Find(Release.DebitReleaseID) Is Nothing Then Cleared.AddRow(Release.DataRow)
        ElseIf Amount < 0 AndAlso Transactions.Item(0).ClrAmount = -Amount AndAlso Transactions.Item(0).IsVoided Then
            If Voided.Find(Release.DebitReleaseID) Is Nothing Then Voided.AddRow(Release.DataRow)
        End If
    End Sub

    Friend Shared Sub PostACH(ByVal Cleared As DebitReleaseList, ByVal Voided As DebitReleaseList, ByVal FileName As String)
        If Cleared.Count > 0 OrElse Voided.Count > 0 Then
            Dim Name As String = Path.GetFileNameWithoutExtension(FileName)
            Dim ACHNumber As String = New String(Name.Where(Function(c) Char.IsDigit(c)).ToArray)
            If ACHNumber.Length = 0 Then ACHNumber = "0"
            Dim Transactions As New TransactionList
            Transactions.CreateDebitCardACHTransaction(Cleared, Voided, CStr(CLng(ACHNumber)), DateNow, Name)
        End If
    End Sub

    Public Function Export(ByVal Name As String, ByVal CardNumber4 As String, ByVal LoadDate As Date, ByVal Amount As Long, ByVal CardNumber As String) As String
        _FileContents.Append(Name & ";")
        _FileContents.Append(CardNumber4 & ";")
        _FileContents.Append(LoadDate.ToString("MM/dd/yyyy HH:mm:ss") & ";")
        _FileContents.Append(Amount & ";")
        _FileContents.Append(CardNumber & ";")
        _FileName = Path.Combine(GlobalSettings.StationConfig.SiteFolder, "DebitCardACHLoad.txt")
        Return ExportFile(Nothing)
    End Function
End Class
