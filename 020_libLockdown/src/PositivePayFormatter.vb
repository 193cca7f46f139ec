''' <summary>
''' Turns check transactions into text lines laid out by a template, which
''' PositivePayTemplateImporter loads into the public settings and the three node lists.
''' FormatAsDataLine builds one line per check from the data nodes and, as a side effect, adds to
''' the count and amount totals. GetHeaderLine and GetFooterLine build their lines from those totals
''' plus bank account details, so they reflect only checks formatted before the call. Every
''' non-literal field value passes through FormatDataField, which applies a node's options in a
''' fixed order.
''' </summary>
Public Class PositivePayFormatter
    'These variables are defined by the template file
    Public Delimiter As String = String.Empty
    ''' <summary>
    ''' Sort direction for check numbers; GenericPositivePay splices it into a DataView sort
    ''' expression, so it must be ASC or DESC.
    ''' </summary>
    Public CheckOrder As String = "DESC"
    Public FileName As String = "PositivePay"
    Public FileNameDate As String = String.Empty
    Public FileFormat As String = ".txt"
    ''' <summary>
    ''' Each s-prefixed value is the DataField name that selects a bank or total value instead of a
    ''' Transaction property.
    ''' </summary>
    Public sAccountNumber As String = "AccountNumber"
    Public sDateNow As String = "DateNow"
    Public sBankAccountName As String = "BankAccountName"
    Public sRoutingNumber As String = "RoutingNumber"
    Public sChecksCount As String = "ChecksCount"
    Public sTotalAmount As String = "TotalAmount"
    Public sVoidedCount As String = "VoidedCount"
    Public sIssuedCount As String = "IssuedCount"
    Public sVoidedAmount As String = "VoidedAmount"
    Public sIssuedAmount As String = "IssuedAmount"
    ''' <summary>
    ''' A HardCode equal to this marker yields an empty field, since an empty HardCode means the
    ''' node reads a data field instead.
    ''' </summary>
    Private _Blank As String = "[BLANK]"

    Private _HeaderLine As List(Of DataNodeFormat)
    Private _FooterLine As List(Of DataNodeFormat)
    Private _DataLine As New List(Of DataNodeFormat)

    'counters for header and footer lines
    Private _AccountNumber As Integer
    Private _DateNow As Date = modMisc.DateNow
    ''' <summary>
    ''' The header's bank name and routing number are read once, at construction, from the cash
    ''' drawer's current bank account.
    ''' </summary>
    Private _BankAccountName As String = Globals.GlobalSettings.BankAccounts.Find(BankAccountList.FindEnum.ByID, Globals.GlobalSettings.CashDrawer.BankAccountID).AccountName
    Private _RoutingNumber As String = Globals.GlobalSettings.BankAccounts.Find(BankAccountList.FindEnum.ByID, Globals.GlobalSettings.CashDrawer.BankAccountID).Routing
    Private _ChecksCount As Integer
    ''' <summary>
    ''' Running totals fed by FormatAsDataLine; amounts sum WriteAmount values and are stored as
    ''' Integer.
    ''' </summary>
    Private _TotalAmount As Integer
    Private _VoidedCount As Integer
    Private _IssuedCount As Integer
    Private _VoidedAmount As Integer
    Private _IssuedAmount As Integer

    Public Sub ParseTemplateFile()
        Dim importer As New PositivePayTemplateImporter
        importer.ImportFormat(Me)
    End Sub

    Public Function GetParsingException(dataStr As String, dataField As String, dataType As String) As Exception
        Return New Exception(String.Format("Generic positive pay formatting error: cannot parse data {0} for field {1} to {2}.", dataStr, dataField, dataType))
    End Function

    ''' <summary>
    ''' Options apply in this order: money, void override, date, boolean, padding, max length,
    ''' replace, surround, append. So MaxLength can cut padding but never the surrounding characters
    ''' or appended text, and a void override is still padded. Empty strings and zero lengths switch
    ''' an option off; a value that fails to parse throws.
    ''' </summary>
    Public Sub FormatDataField(format As DataNodeFormat, ByRef dataStr As String, Optional IsVoided As Boolean = False)
        'format money fields
        If Not format.MoneyFormat.Equals(String.Empty) Then
            ' Money fields must hold a whole-number string; Decimal uses MoneyFormatShort,
            ' Decimal$ uses MoneyFormat, and any other MoneyFormat value leaves the text
            ' unchanged.
            If format.MoneyFormat.Equals("Decimal") Then
                Dim tmpInt As Integer
                If Integer.TryParse(dataStr, tmpInt) Then
                    dataStr = MoneyFormatShort(tmpInt)
                Else
                    Throw GetParsingException(dataStr, format.DataField, "Integer")
                End If
            ElseIf format.MoneyFormat.Equals("Decimal$") Then
                Dim tmpInt As Integer
                If Integer.TryParse(dataStr, tmpInt) Then
                    dataStr = MoneyFormat(tmpInt)
                Else
                    Throw GetParsingException(dataStr, format.DataField, "Integer")
                End If
            Else
                'for now only XXX.XX and $XXX.XX formatting is supported
            End If
        End If

        'void amount override
        If If(format.IfVoidAmount <> String.Empty, IsVoided, False) Then
            dataStr = format.IfVoidAmount
        End If

        'format date 
        If Not format.DateFormat.Equals(String.Empty) Then
            Dim tmpDate As Date
            ' Dates arrive as text, so a Date converted to string upstream is parsed back before
            ' the template format is applied.
            If Date.TryParse(dataStr, tmpDate) Then
                dataStr = tmpDate.ToString(format.DateFormat)
            Else
                Throw GetParsingException(dataStr, format.DataField, "Date")
            End If
        End If

        'format boolean
        If Not format.FalseValue.Equals(String.Empty) AndAlso Not format.TrueValue.Equals(String.Empty) Then
            Dim tmpBool As Boolean
            If Boolean.TryParse(dataStr, tmpBool) Then
                If tmpBool Then dataStr = format.TrueValue Else dataStr = format.FalseValue
            Else
                Throw GetParsingException(dataStr, format.DataField, "Boolean")
            End If
        End If

        'padding
        If format.PaddingLength > 0 Then
            Dim tmpInt As Integer
            If Integer.TryParse(format.PaddingLength, tmpInt) Then
                Dim padChar As String
                If format.PaddingCharacter.Equals(String.Empty) Then padChar = " " Else padChar = format.PaddingCharacter
                ' Only Right pads on the right; any other direction, including none, pads on the
                ' left, so 123 with length 6 and character 0 becomes 000123. Converting the pad
                ' string to Char uses only its first character.
                If Not format.PaddingDirection.Equals(String.Empty) AndAlso format.PaddingDirection.Equals("Right") Then
                    dataStr = dataStr.PadRight(tmpInt, padChar)
                Else
                    dataStr = dataStr.PadLeft(tmpInt, padChar)
                End If
            Else
                Throw GetParsingException(CStr(format.PaddingLength), format.DataField & ", Padding Length", "Integer")
            End If
        End If

        'cut off at max length
        If format.MaxLength > 0 And dataStr.Length > format.MaxLength Then
            dataStr = dataStr.Substring(0, format.MaxLength)
        End If

        'replace characters
        If Not format.ReplaceChar.Equals(String.Empty) Then
            ' For example, replacing a dot with an empty ReplaceWith turns 12.50 into 1250.
            dataStr = dataStr.Replace(format.ReplaceChar, format.ReplaceWith)
        End If

        'surrounding character
        If Not format.SurroundingCharacter.Equals(String.Empty) Then
            dataStr = format.SurroundingCharacter & dataStr & format.SurroundingCharacter
        End If

        'append
        If Not format.Append.Equals(String.Empty) Then
            dataStr = dataStr & format.Append
        End If

    End Sub

    Public Function FormatAsDataLine(check As Transaction) As String
        Dim fileLine As String = String.Empty

        'keep the header and footer level totals up to date
        _ChecksCount += 1
        ' IsVoided sends each check to either the voided or the issued totals; TotalAmount adds
        ' both, so it equals VoidedAmount plus IssuedAmount.
        If check.IsVoided Then
            _VoidedCount += 1
            _VoidedAmount += check.WriteAmount
        Else
            _IssuedCount += 1
            _IssuedAmount += check.WriteAmount
        End If
        _TotalAmount += check.WriteAmount

        'parse data lines, add all or none of each line
        For Each node In _DataLine
            If Not node.HardCode.Equals(String.Empty) Then
                ' Each node adds one field plus Delimiter; a literal HardCode bypasses
                ' FormatDataField entirely.
                If node.HardCode.Equals(_Blank) Then fileLine &= Delimiter Else fileLine &= node.HardCode & Delimiter
            Else
                Dim dataStr As String
                If node.DataField.Equals(sAccountNumber) Then
                    ' Account and routing numbers come from the check's own bank account, searched
                    ' in BankAccountsAll, unlike the header, which uses the cash drawer's account.
                    dataStr = Globals.GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, check.BankAccountID).AccountNumber.ToString
                ElseIf node.DataField.Equals(sRoutingNumber) Then
                    dataStr = Globals.GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, check.BankAccountID).Routing
                Else
                    ' Any other DataField must name a public property of the check's runtime type;
                    ' ToString turns its value into text before formatting.
                    dataStr = check.GetType.GetProperty(node.DataField).GetValue(check).ToString
                End If
                Me.FormatDataField(node, dataStr, check.IsVoided)
                fileLine &= dataStr & Delimiter
            End If
        Next

        'strip off last character if it is the delimiter
        If Not Delimiter.Equals(String.Empty) Then
            ' Removes one character, which is the whole trailing delimiter when Delimiter is one
            ' character long; with no delimiter nothing is removed, which suits fixed-width
            ' layouts.
            fileLine = fileLine.Substring(0, fileLine.Length - 1)
        End If
        Return fileLine
    End Function

    Public Function GetHeaderLine() As String
        ' A template without header nodes leaves the list Nothing or empty, and Export then writes
        ' no header line.
        If _HeaderLine IsNot Nothing AndAlso _HeaderLine.Count > 0 Then
            Return GetHeaderFooterLine(_HeaderLine)
        Else
            Return String.Empty
        End If
    End Function

    Public Function GetFooterLine() As String
        If _FooterLine IsNot Nothing AndAlso _FooterLine.Count > 0 Then
            Return GetHeaderFooterLine(_FooterLine)
        Else
            Return String.Empty
        End If
    End Function

    Private Function GetHeaderFooterLine(Nodes As List(Of DataNodeFormat)) As String
        Dim fileLine As String = String.Empty
        Dim dataStr As String = String.Empty
        If Not Nodes Is Nothing Then
            'parse data lines, add all or none of each line
            For Each node In Nodes
                If Not node.HardCode.Equals(String.Empty) Then
                    If node.HardCode.Equals(_Blank) Then dataStr = "" Else dataStr = node.HardCode
                Else
                    ' Select Case compares against the configurable names in order, so the first
                    ' match wins if two names are set equal; unknown fields become empty but are
                    ' still formatted.
                    Select Case node.DataField
                        'header fields
                        Case sDateNow : dataStr = _DateNow
                        Case sBankAccountName : dataStr = _BankAccountName
                        Case sRoutingNumber : dataStr = _RoutingNumber
                        Case sAccountNumber : dataStr = Globals.GlobalSettings.BankAccounts.Find(BankAccountList.FindEnum.ByID, Globals.GlobalSettings.CashDrawer.BankAccountID).AccountNumber.ToString

                        'footer fields
                        Case sChecksCount : dataStr = _ChecksCount
                        Case sTotalAmount : dataStr = _TotalAmount
                        Case sVoidedCount : dataStr = _VoidedCount
                        Case sIssuedCount : dataStr = _IssuedCount
                        Case sVoidedAmount : dataStr = _VoidedAmount
                        Case sIssuedAmount : dataStr = _IssuedAmount
                        Case Else : dataStr = String.Empty
                    End Select
                    Me.FormatDataField(node, dataStr)
                End If
                fileLine &= dataStr & Delimiter
            Next
        End If

        'strip off last character if it is the delimiter
        If Not Delimiter.Equals(String.Empty) Then
            fileLine = fileLine.Substring(0, fileLine.Length - 1)
        End If
        Return fileLine
    End Function

    Public Property DataLine As List(Of DataNodeFormat)
        Get
            Return _DataLine
        End Get
        Set(value As List(Of DataNodeFormat))
            _DataLine = value
        End Set
    End Property

    Public Property HeaderLine As List(Of DataNodeFormat)
        Get
            Return _HeaderLine
        End Get
        Set(value As List(Of DataNodeFormat))
            _HeaderLine = value
        End Set
    End Property

    Public Property FooterLine As List(Of DataNodeFormat)
        Get
            Return _FooterLine
        End Get
        Set(value As List(Of DataNodeFormat))
            _FooterLine = value
        End Set
    End Property

    Public ReadOnly Property ExportFileName As String
        Get
            ' The name is FileName, then the current date in FileNameDate format if one is set,
            ' then FileFormat; with the defaults and no date format this gives PositivePay.txt.
            Dim fName As Object = FileName
            If Not FileNameDate.Equals(String.Empty) Then
                fName &= DateNow.ToString(FileNameDate)
            End If
            fName &= FileFormat
            Return fName
        End Get
    End Property

    ''' <summary>
    ''' One field of a template line; every option defaults to empty or zero, which FormatDataField
    ''' treats as off.
    ''' </summary>
    Public Class DataNodeFormat
        Public DataField As String = String.Empty
        Public HardCode As String = String.Empty
        Public IfVoidAmount As String = String.Empty
        Public PaddingDirection As String = String.Empty
        Public PaddingCharacter As String = String.Empty
        Public PaddingLength As Integer = 0
        Public MaxLength As Integer = 0
        Public TrueValue As String = String.Empty
        Public FalseValue As String = String.Empty
        Public SurroundingCharacter As String = String.Empty
        Public DateFormat As String = String.Empty
        Public MoneyFormat As String = String.Empty
        Public ReplaceChar As String = String.Empty
        Public ReplaceWith As String = String.Empty
        Public Append As String = String.Empty
    End Class
End Class
