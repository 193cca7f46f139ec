Imports System.Xml.Serialization
Imports System.xml
Imports System.IO

''' <summary>
''' Base for settings objects that are saved and loaded as XML through the xmlIO module. FileName,
''' NamePart and Errors are never written to the XML.
''' </summary>
Public MustInherit Class TFXMLIO

    Private _FileName As String = String.Empty
    Private _NamePart As String = String.Empty
    <XmlIgnore()>
    Public Property Errors As String
    <XmlIgnore()>
    Public Property FileName As String
        Get
            Return _FileName
        End Get
        Set(value As String)
            _FileName = value
            ' FileInfo throws for an empty or Nothing name.
            _NamePart = New FileInfo(FileName).Name
        End Set
    End Property

    <XmlIgnore()>
    Public ReadOnly Property NamePart As String
        Get
            Return _NamePart
        End Get
    End Property

    Public Overridable Sub BeforeExport()
        If String.IsNullOrEmpty(_FileName) Then
            ' Default name built from the date and a 24-hour hour and minute. Assigning the field
            ' directly leaves NamePart unchanged.
            _FileName = GlobalSettings.UserOptions.DebtExportFolder & "\" & DateNow.ToString("yyyyMMdd_HHmm") & ".xml"
        End If
    End Sub

    Public Overridable Sub AfterExport()
    End Sub

    Public Overridable Sub BeforeImport()
    End Sub

    Public Overridable Sub AfterImport()
    End Sub


End Class


Module xmlIO
    Public Sub import(Of T As TFXMLIO)(ByRef importer As T)
        importer.BeforeImport()
        Dim bOrig = importer
        Dim x As New XmlSerializer(GetType(T))
        Using Fs As New FileStream(importer.FileName, FileMode.Open)
            ' Replaces the caller's reference with a freshly deserialized object.
            importer = x.Deserialize(Fs)
        End Using

        Dim pin As Reflection.PropertyInfo
        Dim bNew = Activator.CreateInstance(bOrig.GetType)
        ' Every property that was set on the original (non-null and not the value a new object
        ' starts with) and differs is copied back. So values set before the import win over the
        ' file, including FileName, which the XML never carries.
        For Each pin In bOrig.GetType.GetProperties
            If Not IsNothing(pin.GetValue(bOrig, Nothing)) AndAlso Not Object.Equals(pin.GetValue(bOrig, Nothing), pin.GetValue(bNew, Nothing)) Then
                If Not Object.Equals(pin.GetValue(bOrig, Nothing), importer.GetType().GetProperty(pin.Name).GetValue(importer, Nothing)) Then
                    importer.GetType().GetProperty(pin.Name).SetValue(importer, pin.GetValue(bOrig, Nothing), Nothing)
                End If
            End If
        Next

        importer.AfterImport()
    End Sub

    Public Sub export(Of T As TFXMLIO)(ByRef Exporter As T)
        Exporter.BeforeExport()
        Dim x As New XmlSerializer(GetType(T))
        Using sw As New StreamWriter(Exporter.FileName)
            x.Serialize(sw, Exporter)
        End Using
        Exporter.AfterExport()
    End Sub
End Module
