Imports System.Xml

Namespace GenericImport
    ''' <summary>
    ''' Maps record XML onto a template node list and gives one value for each template leaf, in
    ''' template order.
    ''' </summary>
    Public Class XMLRecordSplitter
        Inherits RecordSplitter

        'Used to split a xml document into its constituent nodes
        Private _RecordNodes As XmlNodeList


#Region " Initialization "
        'Initialization code.
        Public Sub New(ByVal RecordNodes As XmlNodeList)
            'Initialize the class variables.
            _RecordNodes = RecordNodes
        End Sub
#End Region

#Region " Overriden Methods "
        'Splits specified record.
        Public Overrides Function SplitRecord(ByVal RecordData As String) As String()

            ' FirstChild is the record element when the record text is a single element's outer
            ' XML.
            Dim xmlDoc As New XmlDocument
            xmlDoc.XmlResolver = Nothing
            'Load the string into an xml object
            xmlDoc.LoadXml(RecordData)
            'Extract all values from the xmlObject
            Return GetArrayList(_RecordNodes, xmlDoc.FirstChild)
        End Function

#End Region

#Region " Private Methods "

        ''' <summary>
        ''' A missing record node gives an empty value unless its template node has Required="true",
        ''' in which case it throws. Its template children still produce empty values.
        ''' </summary>
        Public Function GetArrayList(ByVal NodeStructure As XmlNodeList, ByVal ResidentNodes As XmlNode) As String()
            Dim arrList As New ArrayList
            Dim objResidentNode As XmlNode
            For Each objNode As XmlNode In NodeStructure
                'get the matching node from the list of resident nodes.
                If Not ResidentNodes Is Nothing Then
                    ' The template node name is used as an XPath, and only the first matching
                    ' child is taken.
                    objResidentNode = ResidentNodes.SelectSingleNode(objNode.Name)
                Else
                    objResidentNode = Nothing
                End If

                'does the resident value contain anything?
                If objResidentNode Is Nothing Then
                    'Check if this xml node is a required node.
                    If Not objNode.Attributes("Required") Is Nothing AndAlso CBool(objNode.Attributes("Required").Value) Then
                        'Throw an exception
                        Throw New Exception("Missing required xml node")
                    End If
                End If

                'are there still child nodes to examine?
                If objNode.HasChildNodes Then
                    'call this function again with the new nodes
                    arrList.AddRange(GetArrayList(objNode.ChildNodes, objResidentNode))
                Else
                    'build the result array
                    arrList.Add(GetNodeValue(objResidentNode))
                End If
            Next
            Return arrList.ToArray(GetType(String))
        End Function

        Public Function GetNodeValue(ByVal Node As XmlNode) As String
            Dim strValue As String = String.Empty
            'does the node contain anything?
            If Not Node Is Nothing Then
                ' InnerText joins the text of all descendants.
                strValue = Node.InnerText
            End If

            Return strValue
        End Function

#End Region

    End Class
End Namespace
