' Turns one XML reply from the CytaTo service, fetched with EndPoint and Password only, into
' import records. The reply is walked by hand: top-level response elements are scanned, and a
' message child other than success aborts the walk. Each inmate child is flattened by matching the
' names of its child elements. Names and the success text are compared lower-cased and trimmed, so
' case and surrounding spaces do not matter. Any exception is logged together with the reply's
' XML, and the records collected before it are still returned.
Imports libLockdown
Namespace Global.libLockdown
    ''' <summary>
    ''' Reads one XML document from the CytaTo service and turns each inmate element into a
    ''' six-field record.
    ''' </summary>
    Public Class CytaToRecordSource
        Inherits libLockdown.GenericImport.WSRecordSource

        Public Sub New(ByVal TimerIntervalMinutes As Integer, ByVal EndPoint As String, ByVal ProxyEndPoint As String, ByVal Username As String, ByVal Password As String, ByVal Domain As String, ByVal SiteCode As String)
            MyBase.New(TimerIntervalMinutes, EndPoint, ProxyEndPoint, Username, Password, Domain, SiteCode)
        End Sub

        Public Overrides Function FetchRecords() As System.Collections.ArrayList
            Dim outList As New ArrayList()

            ' The document is created before the Try so the Catch can log it. If the service call
            ' throws, this empty document is still in place and the log shows no XML.
            Dim responseXML As New Xml.XmlDocument
            Try
                responseXML = ServiceWrappers.GetCytaToLANDAVELResponse(EndPoint, Password)
                ' Only direct children of the document are checked, so a response element nested
                ' deeper is never read.
                For Each xn As Xml.XmlNode In responseXML.ChildNodes
                    If xn.Name.ToLower.Trim = "response" Then
                        For Each innerNode As Xml.XmlNode In xn.ChildNodes
                            If innerNode.Name.ToLower.Trim = "message" Then
                                ' Throwing stops the whole walk. Records for inmate elements that
                                ' came before this message stay in outList and are still returned.
                                If innerNode.InnerText.ToLower.Trim <> "success" Then
                                    Throw New Exception(innerNode.InnerText)
                                End If
                            End If
                            If innerNode.Name.ToLower.Trim = "inmate" Then
                                ' Each value starts empty, so a missing child element gives an
                                ' empty field rather than an error.
                                Dim inmatePermId As String = String.Empty
                                Dim inmateName As String = String.Empty
                                Dim location As String = String.Empty
                                Dim inmateBalance As String = String.Empty
                                Dim indigentBenefit As String = String.Empty
                                Dim restrictions As String = String.Empty
                                ' If a child name repeats, the later element's text wins, and
                                ' unknown names are ignored.
                                For Each innerInnerNode As Xml.XmlNode In innerNode.ChildNodes
                                    If innerInnerNode.Name.ToLower.Trim = "inmate_perm_id" Then
                                        inmatePermId = innerInnerNode.InnerText.Trim
                                    End If
                                    If innerInnerNode.Name.ToLower.Trim = "inmate_name" Then
                                        inmateName = innerInnerNode.InnerText.Trim
                                    End If
                                    If innerInnerNode.Name.ToLower.Trim = "location" Then
                                        location = innerInnerNode.InnerText.Trim
                                    End If
                                    If innerInnerNode.Name.ToLower.Trim = "inmate_balance" Then
                                        inmateBalance = innerInnerNode.InnerText.Trim
                                    End If
                                    If innerInnerNode.Name.ToLower.Trim = "indigent_benefit" Then
                                        indigentBenefit = innerInnerNode.InnerText.Trim
                                    End If
                                    If innerInnerNode.Name.ToLower.Trim = "restrictions" Then
                                        restrictions = innerInnerNode.InnerText.Trim
                                    End If
                                Next
                                ' The six fields are always in this order: perm id, name,
                                ' location, balance, indigent benefit, restrictions. For example,
                                ' an inmate element holding only <location> B2 </location> gives
                                ' {"", "", "B2", "", "", ""}.
                                Dim currentResi As New ArrayList()
                                currentResi.Add(inmatePermId)
                                currentResi.Add(inmateName)
                                currentResi.Add(location)
                                currentResi.Add(inmateBalance)
                                currentResi.Add(indigentBenefit)
                                currentResi.Add(restrictions)
                                outList.Add(New libLockdown.GenericImport.UnparsedRecord(currentResi.ToArray(GetType(String))))
                            End If
                        Next
                    End If
                Next
            Catch ex As Exception
                Dim xml As Object = responseXML.InnerXml
                ' The full reply is appended so the failing message or element can be read from
                ' the event log.
                Call modMisc.EventLogEntry(Me.GetType, "CytaTo Resident Import error: " & ex.ToString & vbNewLine & vbNewLine & "XML: " & xml, EventLogType.Error)
            End Try
            Return outList
        End Function

    End Class


End Namespace
