' Reads an XML template that describes a positive pay file and turns it into a
' PositivePayFormatter. The root element's attributes give the file settings. A required Data
' section and optional Header and Footer sections each hold child elements, and each child becomes
' one field format. ParseSection rejects unknown attribute names, requires each field to be either
' hard-coded or a whitelisted data field, and hands data fields to ParseNodeFormat for the
' formatting attributes. ImportFormat uses the template path from user options and throws on
' problems, while Validate parses any file and test-formats every field with sample values,
' collecting messages in errors.
Imports System.Xml

Public Class PositivePayTemplateImporter
#Region "XmlNodes"
    ''' <summary>
    ''' Set from user options in the constructor and read only by ImportFormat; Validate loads
    ''' whatever path it is given.
    ''' </summary>
    Private _TemplateFile As String
    ''' <summary>
    ''' Element names. SelectSingleNode with a bare name matches direct children only, so the
    ''' template's root element must be named GenericPositivePay, with the sections directly under
    ''' it.
    ''' </summary>
    Private _MainNode As String = "GenericPositivePay"
    Private _HeaderSection As String = "Header"
    Private _HeaderField As String = "HeaderField"
    Private _DataSection As String = "Data"
    Private _DataNode As String = "DataNode"
    Private _FooterSection As String = "Footer"
    Private _FooterField As String = "FooterField"
#End Region

#Region "MainFileAttributes"
    ''' <summary>
    ''' Attribute names accepted on the root element; any other name makes ParseMainNode throw.
    ''' </summary>
    Private _Delimiter As String = "Delimiter"
    Private _CheckOrder As String = "CheckOrder"
    Private _FileNameBase As String = "FileNameBase"
    Private _FileNameDateFormat As String = "FileNameDateFormat"
    Private _FileFormat As String = "FileFormat"
#End Region

#Region "Data Node Attributes"
    ''' <summary>
    ''' Attribute names accepted on each field element of a section.
    ''' </summary>
    Private _HardCoded As String = "HardCode"
    Private _DataField As String = "DataField"
    Private _MoneyFormat As String = "MoneyFormat"
    Private _IfVoidedAmount As String = "IfVoidedAmount"
    Private _DateFormat As String = "DateFormat"
    Private _TrueValue As String = "TrueValue"
    Private _FalseValue As String = "FalseValue"
    Private _PaddingLength As String = "PaddingLength"
    Private _PaddingCharacter As String = "PaddingCharacter"
    Private _PaddingDirection As String = "PaddingDirection"
    Private _MaxLength As String = "MaxLength"
    Private _SurroundingCharacter As String = "SurroundingCharacter"
    Private _ReplaceCharacter As String = "ReplaceCharacter"
    Private _ReplaceWith As String = "ReplaceWith"
    Private _Append As String = "Append"
    ''' <summary>
    ''' Applied only when a field has a PaddingLength and leaves out the direction or the character.
    ''' </summary>
    Private _DefaultPaddingDirection As String = "Left"
    Private _DefaultPaddingCharacter As String = " "
#End Region

#Region "HeaderFooterDataFields"
    ''' <summary>
    ''' Field names for header and footer lines. ImportFormat also copies these same strings into
    ''' the formatter's s-properties, so the template and the formatter use identical keys.
    ''' </summary>
    Private _AccountNumber As String = "AccountNumber"
    Private _DateNow As String = "DateNow"
    Private _BankAccountName As String = "BankAccountName"
    Private _RoutingNumber As String = "RoutingNumber"
    Private _ChecksCount As String = "ChecksCount"
    Private _TotalAmount As String = "TotalAmount"
    Private _VoidedCount As String = "VoidedCount"
    Private _IssuedCount As String = "IssuedCount"
    Private _VoidedAmount As String = "VoidedAmount"
    Private _IssuedAmount As String = "IssuedAmount"
#End Region

#Region "WhiteLists"
    ''' <summary>
    ''' Allowed only on HeaderField or FooterField elements.
    ''' </summary>
    Private _WhiteListedHeaderFooterDataFields As List(Of String) = New List(Of String) From {
        _AccountNumber, _DateNow, _BankAccountName, _RoutingNumber, _ChecksCount, _TotalAmount, _VoidedCount, _IssuedCount, _VoidedAmount, _IssuedAmount
    }

    ''' <summary>
    ''' Allowed only on DataNode elements. AccountNumber and RoutingNumber appear on both lists, so
    ''' they are valid in every section.
    ''' </summary>
    Private _WhiteListedDataFields As List(Of String) = New List(Of String) From {
        "PayableTo", "AccountNumber", "ReissueNumber", "WriteAmount", "ClrAmount", "UnclearedAmount", "DateWritten", "IsCleared",
         "IsBankCleared", "IsPosted", "IsVoided", "DateVoided", "CommentOrig", "DatePosted", "CheckNumber", "DateCleared", _RoutingNumber
    }

    Private _MainNodeAttributes As List(Of String) = New List(Of String) From {
        _Delimiter, _CheckOrder, _FileFormat, _FileNameBase, _FileNameDateFormat
    }

    ''' <summary>
    ''' Attribute names are compared case-sensitively by List.Contains, so "datafield" is rejected.
    ''' </summary>
    Private _ValidDataAttributes As List(Of String) = New List(Of String) From {
        _DataField, _HardCoded, _MoneyFormat, _IfVoidedAmount, _DateFormat, _TrueValue, _FalseValue, _PaddingLength, _PaddingCharacter,
        _PaddingDirection, _MaxLength, _SurroundingCharacter, _ReplaceCharacter, _ReplaceWith, _Append
    }
#End Region

    Sub New()
        _TemplateFile = GlobalSettings.UserOptions.PositivePayTemplatePath
    End Sub
#Region "DataFields"
    Private _HeaderFooterDataFields As List(Of DataFieldStruct)
    Private _DataFields As List(Of DataFieldStruct)

    Private Structure DataFieldStruct
        Dim Field As String
        Dim Type As String
    End Structure

#End Region

    ''' <summary>
    ''' Joins the items with ", " and cuts the trailing separator, so {"A","B"} builds "A, B, " and
    ''' returns "A, B". Concatenating onto the initial Nothing behaves like an empty string in VB.
    ''' It is called only with the non-empty lists above.
    ''' </summary>
    Private Function ListToString(ByVal list As List(Of String)) As String
        Dim sb As String = Nothing
        For Each s As String In list
            sb = sb & s & ", "
        Next
        Return sb.Substring(0, sb.Length - 2)
    End Function


    ''' <summary>
    ''' Yields one DataNodeFormat per child element, in document order. Children with no attribute
    ''' collection, such as text or comment nodes, are skipped. An element with no attributes still
    ''' reaches the final Else and throws.
    ''' </summary>
    Public Function ParseSection(ByVal Section As XmlNode) As List(Of PositivePayFormatter.DataNodeFormat)
        Dim list As New List(Of PositivePayFormatter.DataNodeFormat)
        For Each n As XmlNode In Section.ChildNodes
            If Not n.Attributes Is Nothing Then
                For Each attr As XmlAttribute In n.Attributes
                    If Not _ValidDataAttributes.Contains(attr.Name) Then
                        Throw New Exception("Attribute " & attr.Name & " in node " & n.Name & " is not recognized. Valid attributes are: " + ListToString(_ValidDataAttributes))
                    End If
                Next
                Dim nodeformat As New PositivePayFormatter.DataNodeFormat
                ' HardCode wins over DataField: a hard-coded node never reaches ParseNodeFormat,
                ' so any formatting attributes on it are accepted by the check above but not read.
                If Not n.Attributes(_HardCoded) Is Nothing Then
                    If Not n.Attributes(_HardCoded).Value.Equals(String.Empty) Then
                        nodeformat.HardCode = n.Attributes(_HardCoded).Value
                    Else
                        Throw New Exception("HardCode value cannot be empty. Use [BLANK] for an empty string.")
                    End If
                ElseIf Not n.Attributes(_DataField) Is Nothing Then
                    Dim datafield As String = n.Attributes(_DataField).Value
                    ' The field name must be on the whitelist that matches the element name. For
                    ' example, DataField="TotalAmount" passes on a HeaderField but throws on a
                    ' DataNode, and an element named anything other than DataNode, HeaderField or
                    ' FooterField always throws here.
                    If (_WhiteListedDataFields.Contains(datafield) AndAlso n.Name.Equals(_DataNode)) OrElse (_WhiteListedHeaderFooterDataFields.Contains(datafield) AndAlso (n.Name.Equals(_HeaderField) OrElse n.Name.Equals(_FooterField))) Then
                        nodeformat.DataField = datafield
                        ParseNodeFormat(n, nodeformat)
                    Else
                        Throw New Exception("DataField value " & datafield & " is not allowed. Allowed data fields are: " + ListToString(_WhiteListedDataFields) & " for data fields and " & ListToString(_WhiteListedHeaderFooterDataFields) & " for header/footer fields.")
                    End If
                Else
                    Throw New Exception("Data section node does not contain a HardCoded or DataField value. ")
                End If
                list.Add(nodeformat)
            End If
        Next
        Return list
    End Function

    ''' <summary>
    ''' ByRef so every assignment reaches the caller's variable, even if DataNodeFormat is a value
    ''' type. Attributes that are absent leave the matching properties untouched.
    ''' </summary>
    Public Sub ParseNodeFormat(ByVal node As XmlNode, ByRef field As PositivePayFormatter.DataNodeFormat)

        ' IfVoidedAmount is read only for the three amount fields; on any other field it is
        ' accepted but ignored.
        If field.DataField.Equals("WriteAmount") OrElse field.DataField.Equals("ClrAmount") OrElse field.DataField.Equals("UnclearedAmount") Then
            If Not node.Attributes(_IfVoidedAmount) Is Nothing Then field.IfVoidAmount = node.Attributes(_IfVoidedAmount).Value
        End If

        If Not node.Attributes(_MoneyFormat) Is Nothing Then field.MoneyFormat = node.Attributes(_MoneyFormat).Value
        If Not node.Attributes(_DateFormat) Is Nothing Then field.DateFormat = node.Attributes(_DateFormat).Value
        ' TrueValue and FalseValue must come as a pair; giving only one throws.
        If Not node.Attributes(_TrueValue) Is Nothing AndAlso Not node.Attributes(_FalseValue) Is Nothing Then
            field.TrueValue = node.Attributes(_TrueValue).Value
            field.FalseValue = node.Attributes(_FalseValue).Value
        ElseIf Not node.Attributes(_TrueValue) Is Nothing OrElse Not node.Attributes(_FalseValue) Is Nothing Then
            Throw New Exception("Node must have both a true and a false value. ")
        End If
        ' PaddingDirection and PaddingCharacter are read only inside this block, so without a
        ' PaddingLength they are ignored. PaddingLength="8" on its own gives length 8, direction
        ' "Left" and a space as the character.
        If Not node.Attributes(_PaddingLength) Is Nothing Then
            Dim number As Integer
            ' Integer.TryParse rejects values such as "8.5" or "eight", and either one aborts the
            ' parse.
            If Not Integer.TryParse(node.Attributes(_PaddingLength).Value, number) Then
                Throw New Exception("PaddingLength of " & node.Attributes(_PaddingLength).Value & " cannot be converted to an integer. ")
            Else
                field.PaddingLength = number
            End If
            If Not node.Attributes(_PaddingDirection) Is Nothing Then
                field.PaddingDirection = node.Attributes(_PaddingDirection).Value
            Else
                field.PaddingDirection = _DefaultPaddingDirection
            End If
            If Not node.Attributes(_PaddingCharacter) Is Nothing Then
                field.PaddingCharacter = node.Attributes(_PaddingCharacter).Value
            Else
                field.PaddingCharacter = _DefaultPaddingCharacter
            End If
        End If
        If Not node.Attributes(_MaxLength) Is Nothing Then
            Dim number As Integer
            If Not Integer.TryParse(node.Attributes(_MaxLength).Value, number) Then
                Throw New Exception("MaxLength of " & node.Attributes(_MaxLength).Value & " cannot be converted to an integer. ")
            Else
                field.MaxLength = number
            End If
        End If
        ' ReplaceWith is read only together with ReplaceCharacter.
        If Not node.Attributes(_ReplaceCharacter) Is Nothing Then
            field.ReplaceChar = node.Attributes(_ReplaceCharacter).Value
            If Not node.Attributes(_ReplaceWith) Is Nothing Then
                field.ReplaceWith = node.Attributes(_ReplaceWith).Value
            End If
        End If
        If Not node.Attributes(_SurroundingCharacter) Is Nothing Then
            field.SurroundingCharacter = node.Attributes(_SurroundingCharacter).Value
        End If
        If Not node.Attributes(_Append) Is Nothing Then
            field.Append = node.Attributes(_Append).Value
        End If

    End Sub

    ''' <summary>
    ''' Rejects any unknown root attribute before reading the known ones; absent attributes leave
    ''' the formatter's existing values in place.
    ''' </summary>
    Public Sub ParseMainNode(ByVal node As XmlNode, ByRef format As PositivePayFormatter)
        If Not node.Attributes Is Nothing Then
            For Each attr As XmlAttribute In node.Attributes
                If Not _MainNodeAttributes.Contains(attr.Name) Then
                    Throw New Exception("Main node attribute " & attr.Name & " is not valid. Valid main node attributes are: " + ListToString(_MainNodeAttributes))
                End If
            Next
            If Not node.Attributes(_Delimiter) Is Nothing Then format.Delimiter = node.Attributes(_Delimiter).Value
            If Not node.Attributes(_CheckOrder) Is Nothing Then format.CheckOrder = node.Attributes(_CheckOrder).Value
            ' Normalises to a single leading dot: "csv", ".csv" and "..csv" all become ".csv",
            ' because TrimStart removes every leading dot.
            If Not node.Attributes(_FileFormat) Is Nothing Then format.FileFormat = "." & node.Attributes(_FileFormat).Value.TrimStart("."c)
            If Not node.Attributes(_FileNameBase) Is Nothing Then format.FileName = node.Attributes(_FileNameBase).Value
            If Not node.Attributes(_FileNameDateFormat) Is Nothing Then format.FileNameDate = node.Attributes(_FileNameDateFormat).Value
        End If
    End Sub

    ''' <summary>
    ''' Order: file settings, then the Data section, then the optional Header and Footer sections,
    ''' then the field-name keys. Any exception thrown by the parse methods propagates to the
    ''' caller, and format is partly filled by then.
    ''' </summary>
    Public Sub ImportFormat(ByRef format As PositivePayFormatter)
        Dim xmlDoc As New XmlDocument()
        xmlDoc.Load(_TemplateFile)

        Dim MainNode As XmlNode = xmlDoc.SelectSingleNode(_MainNode)
        If Not MainNode Is Nothing Then
            ParseMainNode(MainNode, format)
            format.DataLine = ParseSection(MainNode.SelectSingleNode(_DataSection))
            If Not MainNode.SelectSingleNode(_HeaderSection) Is Nothing Then format.HeaderLine = ParseSection(MainNode.SelectSingleNode(_HeaderSection))
            If Not MainNode.SelectSingleNode(_FooterSection) Is Nothing Then format.FooterLine = ParseSection(MainNode.SelectSingleNode(_FooterSection))

            format.sAccountNumber = _AccountNumber
            format.sDateNow = _DateNow
            format.sBankAccountName = _BankAccountName
            format.sRoutingNumber = _RoutingNumber
            format.sChecksCount = _ChecksCount
            format.sTotalAmount = _TotalAmount
            format.sVoidedCount = _VoidedCount
            format.sIssuedCount = _IssuedCount
            format.sVoidedAmount = _VoidedAmount
            format.sIssuedAmount = _IssuedAmount
        Else
            Throw New Exception("Main node does not exisit in generic positive pay format template.")
        End If
    End Sub

    ''' <summary>
    ''' Appends messages to errors instead of throwing. Structural problems build up and still
    ''' return, while a parse exception from ParseSection returns False at once with its message.
    ''' </summary>
    Public Function Validate(ByRef errors As String, ByVal filePath As String) As Boolean
        Dim valid As Boolean = True
        Dim xmlDoc As New XmlDocument()
        xmlDoc.Load(filePath)

        Dim MainNode As XmlNode = xmlDoc.SelectSingleNode(_MainNode)
        If Not MainNode Is Nothing Then
            If Not MainNode.Attributes(_CheckOrder) Is Nothing Then
                Dim checkorder As String = MainNode.Attributes(_CheckOrder).Value
                ' Case-sensitive, so "asc" is reported as an error.
                If Not checkorder.Equals("ASC") AndAlso Not checkorder.Equals("DESC") Then
                    errors &= "CheckOrder must be ASC or DESC, defaults to DESC. "
                    valid = False
                End If
            End If
            Dim Data As XmlNode = MainNode.SelectSingleNode(_DataSection)
            If Not Data Is Nothing Then
                If Data.ChildNodes.Count > 0 Then
                    Dim tempFormat As New PositivePayFormatter
                    Try
                        tempFormat.DataLine = ParseSection(Data)
                    Catch ex As Exception
                        errors &= ex.Message
                        Return False
                    End Try
                    For Each x In tempFormat.DataLine
                        ' Uses And rather than AndAlso, so every field is still checked and
                        ' reports its message after an earlier one fails.
                        valid = valid And ValidateFormatting(errors, x, False)
                    Next

                    ' Header and footer are checked only when every data field passed.
                    If valid Then
                        If Not MainNode.SelectSingleNode(_HeaderSection) Is Nothing Then
                            Try
                                tempFormat.HeaderLine = ParseSection(MainNode.SelectSingleNode(_HeaderSection))
                            Catch ex As Exception
                                errors &= ex.Message
                                Return False
                            End Try
                            For Each x As PositivePayFormatter.DataNodeFormat In tempFormat.HeaderLine
                                valid = valid And ValidateFormatting(errors, x, True)
                            Next
                        End If
                        If Not MainNode.SelectSingleNode(_FooterSection) Is Nothing Then
                            Try
                                tempFormat.FooterLine = ParseSection(MainNode.SelectSingleNode(_FooterSection))
                            Catch ex As Exception
                                errors &= ex.Message
                                Return False
                            End Try
                            For Each x As PositivePayFormatter.DataNodeFormat In tempFormat.FooterLine
                                valid = valid And ValidateFormatting(errors, x, True)
                            Next
                        End If
                    End If
                Else
                    errors &= _DataSection & " has no child nodes to retrieve data, cannot parse. "
                    valid = False
                End If
            Else
                errors &= "There is no node named " & _DataSection & ", cannot parse. "
                valid = False
            End If
        Else
            errors &= "There is no main node named " & _MainNode & ", cannot parse. "
            valid = False
        End If
        Return valid
    End Function

    ''' <summary>
    ''' Test-formats one field against a sample value of the right kind, appending a message and
    ''' returning False at the first problem. Hard-coded fields are not checked. Every failure
    ''' returns early, so reaching the end means the field passed.
    ''' </summary>
    Private Function ValidateFormatting(ByRef errors As String, ByVal node As PositivePayFormatter.DataNodeFormat, ByVal IsHeaderFooter As Boolean) As Boolean
        Dim valid As Boolean = True
        If node.HardCode.Equals(String.Empty) Then
            Dim value As String
            If Not IsHeaderFooter Then
                If node.DataField.Equals(_AccountNumber) Then
                    value = "1234"
                ElseIf node.DataField.Equals(_RoutingNumber) Then
                    value = "12345"
                Else
                    ' Other data fields must name a property of Transaction; the sample value is
                    ' that property's value on a new Transaction, read by reflection.
                    Dim t As New Transaction()
                    If Not t.GetType().GetProperty(node.DataField) Is Nothing Then
                        value = t.GetType().GetProperty(node.DataField).GetValue(t).ToString
                    Else
                        errors &= "Transactions property " & node.DataField & " does not exist. "
                        Return False
                    End If
                End If
            Else
                ' Header and footer fields get fixed samples: numbers as integer strings, and
                ' DateNow as the current time.
                Select Case node.DataField
                    Case _AccountNumber
                        value = "1234"
                    Case _DateNow
                        value = modMisc.DateNow.ToString
                    Case _BankAccountName
                        value = "Bank Account Name"
                    Case _RoutingNumber
                        value = "12345"
                    Case _ChecksCount
                        value = "123"
                    Case _TotalAmount
                        value = "12345"
                    Case _VoidedCount
                        value = "123"
                    Case _IssuedCount
                        value = "123"
                    Case _VoidedAmount
                        value = "12345"
                    Case _IssuedAmount
                        value = "12345"
                    Case Else
                        errors &= "Header/Footer DataField value " & node.DataField & " is not valid. "
                        Return False
                End Select
            End If

            ' MoneyFormat must be exactly Decimal, Cents or Decimal$, and the sample must parse as
            ' an Integer. The header sample "12345" for TotalAmount passes, while a non-numeric
            ' sample such as "Bank Account Name" fails.
            If Not node.MoneyFormat.Equals(String.Empty) Then
                If Not node.MoneyFormat.Equals("Decimal") AndAlso Not node.MoneyFormat.Equals("Cents") AndAlso Not node.MoneyFormat.Equals("Decimal$") Then
                    errors &= node.MoneyFormat & " is not a valid money format. "
                    Return False
                End If
                Dim d As Integer
                If Not Integer.TryParse(value, d) Then
                    errors &= node.DataField & " cannot be converted to a money format. "
                    Return False
                End If
            End If

            If Not node.DateFormat.Equals(String.Empty) Then
                Dim d As DateTime
                ' The sample must parse as a date, then the date is formatted with DateFormat and
                ' parsed back with ParseExact in the current culture. A format whose output can't
                ' be read back that way is reported along with the text it produced.
                If Not DateTime.TryParse(value, d) Then
                    errors &= node.DataField & " cannot be converted to a date format. "
                    Return False
                Else
                    Dim s As String = d.ToString(node.DateFormat)
                    Try
                        Dim f As DateTime = DateTime.ParseExact(s, node.DateFormat, System.Globalization.CultureInfo.CurrentCulture)
                    Catch ex As Exception
                        errors &= node.DateFormat & " is not a valid date format. It returned the string " & s
                        Return False
                    End Try
                End If
            End If

            ' A field that has TrueValue or FalseValue needs a sample that Boolean.TryParse
            ' accepts, such as "True" or "False"; a numeric sample like "123" fails.
            If Not node.TrueValue.Equals(String.Empty) OrElse Not node.FalseValue.Equals(String.Empty) Then
                Dim d As Boolean
                If Not Boolean.TryParse(value, d) Then
                    errors &= node.DataField & " cannot be converted to a boolean for true/false. "
                    Return False
                End If
            End If

        End If

        Return valid
    End Function
End Class
