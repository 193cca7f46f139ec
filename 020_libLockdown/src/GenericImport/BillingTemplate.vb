' Reads an XML billing import template and turns it into a BillingImport. The template gives the
' record source, optional global actions, optional options and the field definitions. Parse checks
' the template's structure and passes each section to parsing helpers on the TemplateImporter
' base. It then combines the filled field and action lists with the global database setting. The
' file also defines ImportField, which runs a raw value through a chain of parsers. It also holds
' a typed list of ImportField and the option classes used by billing and resident imports.
Imports System.Xml

Namespace GenericImport

    ''' <summary>
    ''' Builds a BillingImport from a template stream. The work starts in Parse.
    ''' </summary>
    Public Class BillingTemplateImporter

        Inherits TemplateImporter

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Expects a BillingImport root element that has exactly one RecordSource and one Fields
        ''' child. BillingActions and Options are optional.
        ''' </summary>
        Public Function Parse(Template As System.IO.Stream) As BillingImport

            Dim ImportXMLDoc As New XmlDocument
            Dim RecordSource As RecordSource

            Dim OutFields As New ImportFieldList()
            Dim GlobalActions As New ActionList
            Dim ValueActions As New ActionList
            Dim PropertyActions As New PropertyActionList

            Dim TemplateXMLReader As XmlTextReader

            ' The stream is rewound before reading, so it must be seekable. A stream that was
            ' already read can be passed in again.
            Template.Position = 0
            TemplateXMLReader = New System.Xml.XmlTextReader(Template)
            ' With no resolver, the reader does not fetch external DTDs or entities that the
            ' template refers to.
            TemplateXMLReader.XmlResolver = Nothing

            ' Sets the element name the base importer uses for line nodes. It is set before any
            ' section is parsed.
            Me.LineNodeName = "BillNode"

            ImportXMLDoc.Load(TemplateXMLReader)

            'Process Record Sources

            Dim RecordSources As XmlNodeList = ImportXMLDoc.SelectSingleNode("BillingImport").SelectNodes("RecordSource")

            ' Both zero and more than one RecordSource element are rejected.
            If RecordSources.Count <> 1 Then
                Throw New Exception("Invalid number of RecordSource Nodes")
            End If

            RecordSource = Me.ParseRecordSource(RecordSources.Item(0))

            Dim ActionsNode As XmlNode = ImportXMLDoc.SelectSingleNode("BillingImport").SelectSingleNode("BillingActions")

            If ActionsNode IsNot Nothing Then
                ' Global actions are not tied to a data field, so they get the shared empty
                ' ImportField. The PropertyActionList passed here is thrown away afterwards, and
                ' only GlobalActions is kept.
                Call Me.ParseActions(ActionsNode, ImportField.Empty, New PropertyActionList, GlobalActions, True)
            End If

            Dim OptionsNode As XmlNode = ImportXMLDoc.SelectSingleNode("BillingImport").SelectSingleNode("Options")
            Dim BillOptions As BillingImportOptions

            ' Without an Options element, every index keeps its default of -1 and the export path
            ' stays empty.
            If OptionsNode Is Nothing Then
                BillOptions = New BillingImportOptions
            Else
                BillOptions = Me.ParseImportOptions(OptionsNode)
            End If

            Dim FieldsNode As XmlNode = ImportXMLDoc.SelectSingleNode("BillingImport").SelectSingleNode("Fields")

            If FieldsNode Is Nothing Then
                Throw New Exception("Could not find fields node")
            End If

            ' Starts as Nothing and is passed to ParseDataFields together with the field and
            ' action lists. The BillingImport is then built from whatever these hold after that
            ' call.
            Dim RecIDField As ImportField = Nothing

            Call ParseDataFields(FieldsNode, RecIDField, OutFields, PropertyActions, ValueActions)

            Return New BillingImport(RecordSource, Globals.GlobalSettings.Database, RecIDField, OutFields, ValueActions, PropertyActions, GlobalActions, BillOptions)

        End Function

        ''' <summary>
        ''' Reads the BillingOptions child of Options. If that child is missing, the defaults are
        ''' returned without any check.
        ''' </summary>
        Private Function ParseImportOptions(OptionsNode As XmlNode) As BillingImportOptions

            Dim ImportOptions As New BillingImportOptions

            Dim ImportOptionsNode As XmlNode = OptionsNode.SelectSingleNode("BillingOptions")
            If ImportOptionsNode IsNot Nothing Then
                Dim XMLAttrib As XmlAttribute

                XMLAttrib = ImportOptionsNode.Attributes.Item("UCResponseExportPath")
                ' A missing or empty export path attribute both give String.Empty.
                If XMLAttrib IsNot Nothing AndAlso XMLAttrib.Value.Length > 0 Then
                    ImportOptions.UCBillExportPath = XMLAttrib.Value
                Else
                    ImportOptions.UCBillExportPath = String.Empty
                End If

                ' BillToIndex, BillFromIndex and AmountIndex are required and throw when missing
                ' or empty. CInt also throws on text that is not a number. For example,
                ' BillToIndex="2" gives 2.
                XMLAttrib = ImportOptionsNode.Attributes.Item("BillToIndex")
                If XMLAttrib IsNot Nothing AndAlso XMLAttrib.Value.Length > 0 Then
                    ImportOptions.BillToIndex = CInt(XMLAttrib.Value)
                Else
                    Throw New Exception("BillToIndex must be set")
                End If

                XMLAttrib = ImportOptionsNode.Attributes.Item("BillFromIndex")
                If XMLAttrib IsNot Nothing AndAlso XMLAttrib.Value.Length > 0 Then
                    ImportOptions.BillFromIndex = CInt(XMLAttrib.Value)
                Else
                    Throw New Exception("BillFromIndex must be set")
                End If

                XMLAttrib = ImportOptionsNode.Attributes.Item("AmountIndex")
                If XMLAttrib IsNot Nothing AndAlso XMLAttrib.Value.Length > 0 Then
                    ImportOptions.AmountIndex = CInt(XMLAttrib.Value)
                Else
                    Throw New Exception("AmountIndex must be set")
                End If

                ' CommentIndex, UniqueIDIndex and BillDateIndex are optional. They fall back to -1
                ' when missing or empty.
                XMLAttrib = ImportOptionsNode.Attributes.Item("CommentIndex")
                If XMLAttrib IsNot Nothing AndAlso XMLAttrib.Value.Length > 0 Then
                    ImportOptions.CommentIndex = CInt(XMLAttrib.Value)
                Else
                    ImportOptions.CommentIndex = -1
                End If

                XMLAttrib = ImportOptionsNode.Attributes.Item("UniqueIDIndex")
                If XMLAttrib IsNot Nothing AndAlso XMLAttrib.Value.Length > 0 Then
                    ImportOptions.UniqueIDIndex = CInt(XMLAttrib.Value)
                Else
                    ImportOptions.UniqueIDIndex = -1
                End If

                XMLAttrib = ImportOptionsNode.Attributes.Item("BillDateIndex")
                If XMLAttrib IsNot Nothing AndAlso XMLAttrib.Value.Length > 0 Then
                    ImportOptions.BillDateIndex = CInt(XMLAttrib.Value)
                Else
                    ImportOptions.BillDateIndex = -1
                End If
            End If

            Return ImportOptions

        End Function

    End Class

    ''' <summary>
    ''' A single input field at a column position. It holds the raw text and the result of passing
    ''' that text through its parsers.
    ''' </summary>
    Public Class ImportField

        Private _Parsers() As FieldParser
        Private _RawValue As String
        Private _ParsedValue As Object
        Private _Position As Int32

        ''' <summary>
        ''' One shared instance with no parsers at position 0, returned by Empty. Because Position
        ''' can be set, a change made through one caller is seen by all of them.
        ''' </summary>
        Private Shared _EmptyField As New ImportField(Nothing, 0)

        Public ReadOnly Property Parsers As FieldParser()
            Get
                Return _Parsers
            End Get
        End Property

        Public Sub New(Parsers() As FieldParser, Position As Integer)

            Me._Parsers = Parsers
            Me._Position = Position

        End Sub

        Public Property Position As Int32
            Get
                Return _Position
            End Get
            Set(value As Int32)
                _Position = value
            End Set
        End Property

        Public ReadOnly Property ParsedValue As Object
            Get
                Return _ParsedValue
            End Get
        End Property

        ''' <summary>
        ''' Resets the values between records but keeps the parsers and the position.
        ''' </summary>
        Public Sub Clear()

            _RawValue = String.Empty
            _ParsedValue = Nothing

        End Sub

        ''' <summary>
        ''' Each parser receives the output of the previous one, starting from the raw string. One
        ''' parser could split the text into a String() and the next could change the parts. The
        ''' last result becomes ParsedValue.
        ''' </summary>
        Public Sub SetValue(RawValue As String)

            ' With no parsers, the call changes nothing, and both the raw and the parsed value
            ' keep their earlier contents.
            If Me._Parsers IsNot Nothing Then

                Me._RawValue = RawValue
                Me._ParsedValue = RawValue

                For Each Parser As FieldParser In Me._Parsers

                    Me._ParsedValue = Parser.Parse(Me._ParsedValue)

                Next

            End If

        End Sub

        Public Shared Function Empty() As ImportField

            Return ImportField._EmptyField

        End Function

    End Class

    ''' <summary>
    ''' ArrayList with typed ImportField overloads, plus a lookup by column position.
    ''' </summary>
    Public Class ImportFieldList

        Inherits ArrayList

        Public Overloads Function Add(ImportField As ImportField) As Integer

            Return MyBase.Add(ImportField)

        End Function

        Public Overloads Sub Remove(ImportField As ImportField)

            MyBase.Remove(ImportField)

        End Sub

        Public Overloads Function Contains(ImportField As ImportField) As Boolean

            Return MyBase.Contains(ImportField)

        End Function

        ''' <summary>
        ''' Linear search that returns the first field whose Position matches, or Nothing when none
        ''' does. If two fields share a position, the later one is never returned.
        ''' </summary>
        Public Function GetByFieldPosition(Position As Integer) As ImportField

            For Each Field As ImportField In Me

                If Field.Position = Position Then
                    Return Field
                End If

            Next

            Return Nothing

        End Function

        Public Overloads Function IndexOf(ImportField As ImportField) As Integer

            Return MyBase.IndexOf(ImportField)

        End Function

        Public Overloads Function IndexOf(ImportField As ImportField, startindex As Integer) As Integer

            Return MyBase.IndexOf(ImportField, startindex)

        End Function

        Public Overloads Function IndexOf(ImportField As ImportField, StartIndex As Integer, Count As Integer) As Integer

            Return MyBase.IndexOf(ImportField, StartIndex, Count)

        End Function

        Public Overloads Function LastIndexOf(ImportField As ImportField) As Integer

            Return MyBase.LastIndexOf(ImportField)

        End Function

        Public Overloads Function LastIndexOf(ImportField As ImportField, StartIndex As Integer) As Integer

            Return MyBase.LastIndexOf(ImportField, StartIndex)

        End Function

        Public Overloads Function LastIndexOf(ImportField As ImportField, StartIndex As Integer, Count As Integer) As Integer

            Return MyBase.LastIndexOf(ImportField, StartIndex, Count)

        End Function

        Public Overloads Sub Insert(Index As Integer, ImportField As ImportField)

            MyBase.Insert(Index, ImportField)

        End Sub

        Default Public Overloads Property Item(Index As Integer) As ImportField
            Get
                Return MyBase.Item(Index)
            End Get
            Set(value As ImportField)
                MyBase.Item(Index) = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Column indexes used by a billing import. The value -1 means the column is not set.
    ''' </summary>
    Public Class BillingImportOptions

        Dim _UCBillExportPath As String = String.Empty
        Dim _BillToIndex As Int32 = -1
        Dim _BillFromIndex As Int32 = -1
        Dim _AmountIndex As Int32 = -1
        Dim _CommentIndex As Int32 = -1
        Dim _UniqueIDIndex As Int32 = -1
        Dim _BillDateIndex As Int32 = -1

        Property UCBillExportPath() As String
            Get
                Return _UCBillExportPath
            End Get
            Set(value As String)
                _UCBillExportPath = value
            End Set
        End Property

        Property BillToIndex() As Int32
            Get
                Return _BillToIndex
            End Get
            Set(value As Int32)
                _BillToIndex = value
            End Set
        End Property

        Property BillFromIndex() As Int32
            Get
                Return _BillFromIndex
            End Get
            Set(value As Int32)
                _BillFromIndex = value
            End Set
        End Property

        Property AmountIndex() As Int32
            Get
                Return _AmountIndex
            End Get
            Set(value As Int32)
                _AmountIndex = value
            End Set
        End Property

        Property CommentIndex() As Int32
            Get
                Return _CommentIndex
            End Get
            Set(value As Int32)
                _CommentIndex = value
            End Set
        End Property

        Property UniqueIDIndex() As Int32
            Get
                Return _UniqueIDIndex
            End Get
            Set(value As Int32)
                _UniqueIDIndex = value
            End Set
        End Property

        Property BillDateIndex() As Int32
            Get
                Return _BillDateIndex
            End Get
            Set(value As Int32)
                _BillDateIndex = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Options for resident imports. It groups the close settings and the active-not-in-file
    ''' settings, and each group is created once per instance.
    ''' </summary>
    Public Class ResidentImportOptions

        Dim _CloseOptions As New AccountCloseOptions
        Dim _ActiveNotInFileOptions As New AccountActiveNotInFileOptions

        Public Class AccountActiveNotInFileOptions

            ''' <summary>
            ''' Defaults to 3 records.
            ''' </summary>
            Private _RequiredRecordsToApply As Integer = 3
            Public Property RequiredRecordsToApply() As Integer
                Get
                    Return _RequiredRecordsToApply
                End Get
                Set(value As Integer)
                    _RequiredRecordsToApply = value
                End Set
            End Property

        End Class

        Public Class AccountCloseOptions

            ''' <summary>
            ''' The values are given explicitly, so stored or configured integers map to the same
            ''' members even if the order is changed.
            ''' </summary>
            Public Enum Types As Integer
                FieldActionOnly = 0
                FullRosterClose = 1
                FullRosterNoClose = 2
                FullRosterRelease = 3
            End Enum

            ''' <summary>
            ''' A new instance uses FieldActionOnly unless Type is set.
            ''' </summary>
            Private _Type As Types = Types.FieldActionOnly
            Public Property Type() As Types
                Get
                    Return _Type
                End Get
                Set(value As Types)
                    _Type = value
                End Set
            End Property

            Private _UseBalanceThreshold As Boolean
            Public Property UseBalanceThreshold() As Boolean
                Get
                    Return _UseBalanceThreshold
                End Get
                Set(value As Boolean)
                    _UseBalanceThreshold = value
                End Set
            End Property

            Private _BalanceThreshold As Integer
            Public Property BalanceThreshold() As Integer
                Get
                    Return _BalanceThreshold
                End Get
                Set(value As Integer)
                    _BalanceThreshold = value
                End Set
            End Property

            ''' <summary>
            ''' Defaults to 3 records, the same default as RequiredRecordsToApply.
            ''' </summary>
            Private _RequiredRecordsToClose As Integer = 3
            Public Property RequiredRecordsToClose() As Integer
                Get
                    Return _RequiredRecordsToClose
                End Get
                Set(value As Integer)
                    _RequiredRecordsToClose = value
                End Set
            End Property

            ''' <summary>
            ''' An empty pattern is the default.
            ''' </summary>
            Private _RecordSourceNameRegEx As String = String.Empty
            Public Property RecordSourceNameRegEx() As String
                Get
                    Return _RecordSourceNameRegEx
                End Get
                Set(value As String)
                    _RecordSourceNameRegEx = value
                End Set
            End Property

            Private _IgnoreOpensOnImmediateCloses As Boolean = False
            Public Property IgnoreOpensOnImmediateCloses() As Boolean
                Get
                    Return _IgnoreOpensOnImmediateCloses
                End Get
                Set(value As Boolean)
                    _IgnoreOpensOnImmediateCloses = value
                End Set
            End Property

            Private _IgnoreCloseErrors As Boolean = False
            Public Property IgnoreCloseErrors() As Boolean
                Get
                    Return _IgnoreCloseErrors
                End Get
                Set(value As Boolean)
                    _IgnoreCloseErrors = value
                End Set
            End Property

            Private _ReleaseProperty As Boolean = False
            Public Property ReleaseProperty() As Boolean
                Get
                    Return _ReleaseProperty
                End Get
                Set(value As Boolean)
                    _ReleaseProperty = value
                End Set
            End Property

        End Class

        Public ReadOnly Property CloseOptions() As AccountCloseOptions
            Get
                Return Me._CloseOptions
            End Get
        End Property

        Public ReadOnly Property ActiveNotInFileOptions() As AccountActiveNotInFileOptions
            Get
                Return Me._ActiveNotInFileOptions
            End Get
        End Property

    End Class

End Namespace
