''' <summary>
''' The Transysa Rapid ACH file of debit card loads (a *.csv named by date and underscore): a header
''' line, then "Date,CardNumber,Amount" lines, the amount in dollars. The service fills HashInList
''' from clDebitCardHashListFromFile before it imports the file.
''' </summary>
Public Class clACHImport_TransysaRapid
    Inherits TFFileFromString

    Public Property HashInList As String
    Public Property ForceProcessFullQuery As Boolean

    ''' <summary>
    ''' CardHash is the DebitRelease hash of the card's last four digits and the amount in cents.
    ''' </summary>
    Public Structure ImportLine
        Dim TransactionDate As Date
        Dim CardNumber4 As String
        Dim Amount As Long
        Dim CardHash As String
    End Structure

    ''' <summary>
    ''' Returns Nothing for a line with fewer than three fields (a blank or trailing line).
    ''' </summary>
    Private _Releases As DebitReleaseList
    Private _Cleared As DebitReleaseList
    Private _Voided As DebitReleaseList

    ''' <summary>
    ''' Loads the uncleared releases in the hash list, or every uncleared release when the list
    ''' could not be built.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        _Releases = New DebitReleaseList
        _Cleared = New DebitReleaseList
        _Voided = New DebitReleaseList
        If ForceProcessFullQuery Then
            _Releases.DBFind(True, DebitReleaseList.DBFindEnum.AllUncleared, 0)
        Else
            _Releases.DBFind(True, DebitReleaseList.DBFindEnum.UnVoidedByCardHashInlist, HashInList)
        End If
        Return ""
    End Function

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        If LineNumber < 2 Then Return ""
        Dim Parsed As Object = ParseRapidImportLine(Line, LineNumber)
        If Parsed Is Nothing Then Return ""
        Dim Load As ImportLine = DirectCast(Parsed, ImportLine)
        For Each Release As DebitRelease In _Releases
            If Release.CardHash = Load.CardHash Then clACHImport.ClearRelease(Release, Load.Amount, _Cleared, _Voided)
        Next
        Return ""
    End Function

    Protected Overrides Function AfterImport() As String
        clACHImport.PostACH(_Cleared, _Voided, FileName)
        Return ""
    End Function

    Public Shared Function ParseRapidImportLine(ByVal Line As String, ByVal LineNumber As Integer) As Object
        Dim Pieces() As String = Line.Split(","c)
        If Pieces.Length < 3 Then Return Nothing
        For i As Integer = 0 To Pieces.Length - 1
            Pieces(i) = Pieces(i).Trim.Trim(""""c).Trim
        Next
        Dim Parsed As New ImportLine
        Parsed.TransactionDate = CDate(Pieces(0))
        Parsed.CardNumber4 = If(Pieces(1).Length > 4, Pieces(1).Substring(Pieces(1).Length - 4), Pieces(1))
        Parsed.Amount = CLng(Math.Round(CDbl(Pieces(2)) * 100))
        Parsed.CardHash = DebitReleaseList.ComputeHashValue(Parsed.CardNumber4 & Parsed.Amount)
        Return Parsed
    End Function
End Class
