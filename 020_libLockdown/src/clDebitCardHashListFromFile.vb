''' <summary>
''' Reads a card import file and builds two parenthesized, comma-separated SQL value lists, one of
''' card hashes and one of proxy numbers, exposed through HashInList and ProxyInList. BeforeImport
''' opens each list, ProcessImportLine adds one entry per parsed data line, and AfterImport closes
''' them. The properties therefore hold a complete list only after the import finishes.
''' DebitCardCompany must be set before importing because it selects both the parser and the cast
''' applied to its result. IsEmptyFile starts true and turns false once any line after the first is
''' seen.
''' </summary>
Public Class clDebitCardHashListFromFile
    Inherits TFFileFromString

    Private _HashInList As String
    Private _ProxyInList As String

    Public Enum DebitCardCompanyType
        Caldenex
        Rapid
    End Enum

    Private _DebitCardCompany As DebitCardCompanyType
    Public Property DebitCardCompany() As DebitCardCompanyType
        Get
            Return _DebitCardCompany
        End Get
        Set(value As DebitCardCompanyType)
            _DebitCardCompany = value
        End Set
    End Property

    Private _IsEmptyFile As Boolean = True
    Public Property IsEmptyFile() As Boolean
        Get
            Return _IsEmptyFile
        End Get
        Set(value As Boolean)
            _IsEmptyFile = value
        End Set
    End Property

    Private _ForceProcessFullQuery As Boolean = False
    Public Property ForceProcessFullQuery() As Boolean
        Get
            Return _ForceProcessFullQuery
        End Get
        Set(value As Boolean)
            _ForceProcessFullQuery = value
        End Set
    End Property

    Public Property HashInList() As String
        Get
            Return _HashInList
        End Get
        Set(value As String)
            _HashInList = value
        End Set
    End Property

    Public Property ProxyInList() As String
        Get
            Return _ProxyInList
        End Get
        Set(value As String)
            _ProxyInList = value
        End Set
    End Property

    ''' <summary>
    ''' Seeding with '-1' keeps each list from being empty and lets every later entry be prefixed
    ''' with a comma; a file with no data gives ('-1').
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        _HashInList = "('-1'"
        _ProxyInList = "('-1'"
    End Function

    Protected Overrides Function AfterImport() As String
        _HashInList &= ")"
        _ProxyInList &= ")"
    End Function

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim SingleLine As Object, HashOnly As String, CurrentChar As String

        If LineNumber > 1 Then
            _IsEmptyFile = False

            Select Case _DebitCardCompany
                Case DebitCardCompanyType.Caldenex
                    SingleLine = ParseImportLine(Line, LineNumber)
                    If Not SingleLine Is Nothing Then
                        With DirectCast(SingleLine, clACHImport.ImportLine)
                            ' Each hash character becomes CHAR(code) joined with +, so no hash
                            ' character appears inside a quoted literal; the hash Ab adds ",
                            ' CHAR(65) + CHAR(98) " to the list.
                            If .CardHash.Length > 0 Then
                                HashOnly = .CardHash
                                _HashInList &= ", "
                                ' CurrentChar is a String used as a counter through implicit
                                ' conversion; only whether it is still zero matters.
                                CurrentChar = 0
                                For Each Character In HashOnly
                                    If CurrentChar > 0 Then _HashInList &= " + "
                                    _HashInList &= "CHAR(" & Asc(Character).ToString & ")"
                                    CurrentChar += 1
                                Next Character
                                _HashInList &= " "
                            End If

                            If .ProxyNumber.Length > 0 Then
                                ' Proxy numbers are quoted with any single quote doubled, so 12'3
                                ' is added as '12''3'.
                                _ProxyInList &= ", '" & .ProxyNumber.Replace("'", "''") & "'"
                            End If
                        End With
                    End If

                ' This branch adds only hashes; ProxyInList receives nothing beyond its '-1' seed
                ' from these lines.
                Case DebitCardCompanyType.Rapid
                    SingleLine = ParseImportLine(Line, LineNumber)
                    If Not SingleLine Is Nothing Then
                        Dim ImportLine As clACHImport_TransysaRapid.ImportLine
                        Dim HashOnly2 As String
                        Dim CurrentChar2 As String

                        ImportLine = DirectCast(SingleLine, clACHImport_TransysaRapid.ImportLine)

                        HashOnly2 = ImportLine.CardHash
                        If HashOnly2.Length > 0 Then
                            _HashInList &= ", "
                            CurrentChar2 = 0
                            For Each Character In HashOnly2
                                If CurrentChar2 > 0 Then
                                    _HashInList &= " + "
                                End If
                                _HashInList &= "CHAR(" & Asc(Character).ToString & ")"
                                CurrentChar2 += 1
                            Next Character
                            _HashInList &= " "
                        End If
                    End If
            End Select
        End If
    End Function

    ''' <summary>
    ''' Returns the company-specific parser's result as Object; the caller casts it to the matching
    ''' ImportLine type.
    ''' </summary>
    Private Function ParseImportLine(Line As String, LineNumber As Integer) As Object
        Select Case _DebitCardCompany
            Case DebitCardCompanyType.Caldenex
                Return clACHImport.ParseCaldenexImportLine(Line, LineNumber)
            Case DebitCardCompanyType.Rapid
                Return clACHImport_TransysaRapid.ParseRapidImportLine(Line, LineNumber)
        End Select
    End Function
End Class
