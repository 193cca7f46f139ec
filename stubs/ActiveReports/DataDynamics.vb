' Stand-in for the report engine under its older names (one report of 021 uses them). Its layout
' comes from an embedded layout resource read by LoadLayout.
Imports System.Xml

Namespace DataDynamics.ActiveReports

    Public Class ActiveReport
        Inherits GrapeCity.ActiveReports.SectionReport

        Public Shadows Class FetchEventArgs
            Inherits GrapeCity.ActiveReports.SectionReport.FetchEventArgs
        End Class

        Public Shadows Event FetchData(sender As Object, eArgs As FetchEventArgs)

        Protected Overrides Sub OnFetchData(e As GrapeCity.ActiveReports.SectionReport.FetchEventArgs)
            Dim args As New FetchEventArgs With {.EOF = e.EOF}
            RaiseEvent FetchData(Me, args)
            e.EOF = args.EOF
        End Sub

        ''' <summary>Builds the sections and controls from the layout resource named resourceName in
        ''' type's assembly: Section elements (attributes Type, Name, Height) holding Control elements
        ''' (attribute Type, and the control's properties as attributes, sizes in inches).</summary>
        Public Sub LoadLayout(type As Type, resourceName As String)
            Dim stream = type.Assembly.GetManifestResourceStream(resourceName)
            If stream Is Nothing Then Throw New IO.FileNotFoundException("Report layout resource not found.", resourceName)
            Dim xml As New XmlDocument()
            Using stream
                xml.Load(stream)
            End Using
            For Each sectionNode As XmlElement In xml.GetElementsByTagName("Section")
                Dim section = DirectCast(Create(sectionNode), GrapeCity.ActiveReports.SectionReportModel.Section)
                For Each controlNode As XmlElement In sectionNode.GetElementsByTagName("Control")
                    section.Controls.Add(DirectCast(Create(controlNode), GrapeCity.ActiveReports.SectionReportModel.ARControl))
                Next
                Sections.Add(section)
            Next
        End Sub

        ''' <summary>An object of the class this namespace names by the element's Type, with its attributes set.</summary>
        Private Shared Function Create(node As XmlElement) As Object
            Dim t = System.Type.GetType(GetType(ActiveReport).Namespace & "." & node.GetAttribute("Type"), True)
            Dim obj = Activator.CreateInstance(t)
            For Each a As XmlAttribute In node.Attributes
                If a.Name = "Type" Then Continue For
                Dim p = t.GetProperty(a.Name)
                If p Is Nothing OrElse Not p.CanWrite Then Continue For
                p.SetValue(obj, Convert.ChangeType(a.Value, p.PropertyType, Globalization.CultureInfo.InvariantCulture), Nothing)
            Next
            Return obj
        End Function
    End Class

    Public Class ReportHeader
        Inherits GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    End Class

    Public Class PageHeader
        Inherits GrapeCity.ActiveReports.SectionReportModel.PageHeader
    End Class

    Public Class Detail
        Inherits GrapeCity.ActiveReports.SectionReportModel.Detail
    End Class

    Public Class PageFooter
        Inherits GrapeCity.ActiveReports.SectionReportModel.PageFooter
    End Class

    Public Class ReportFooter
        Inherits GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    End Class

    Public Class Label
        Inherits GrapeCity.ActiveReports.SectionReportModel.Label
    End Class

    Public Class TextBox
        Inherits GrapeCity.ActiveReports.SectionReportModel.TextBox
    End Class

    Public Class Line
        Inherits GrapeCity.ActiveReports.SectionReportModel.Line
    End Class

    Public Class Shape
        Inherits GrapeCity.ActiveReports.SectionReportModel.Shape
    End Class

End Namespace
