Public Class PINResetExport : Inherits TFFileFromString

    ''' <summary>
    ''' Column order of the file. AddHeader and AddExportLine must write their fields in this order.
    ''' </summary>
    Public Enum ExportFormat
        ResidentID = 0
        ResidentName
        Location
        OldPIN
        NewPIN
    End Enum

    Public Structure PINResetExportInfo
        Dim ResidentID As Long
        Dim Name As String
        Dim Location As String
        Dim OldPIN As Long
        Dim NewPIN As Long
    End Structure

    Public Property ExportInfo As List(Of PINResetExportInfo)

    Public Sub Export(ByVal Info As List(Of PINResetExportInfo))
        Me.ExportInfo = Info
        'Set the delimiter
        Me.Delimiter = ","
        'Add the header
        Me.AddHeader()
        'Add the line items
        For Each di As PINResetExportInfo In ExportInfo
            ' Rows are written in list order. Nothing is sorted or deduplicated.
            AddExportLine(di)
        Next
        'Lastly... Write the file if something is in the string builder.
        If _FileContents.ToString.Length > 0 Then
            Dim ExportStream As IO.Stream = Nothing
            ExportFile(ExportStream)
        End If
    End Sub

    Private Sub AddExportLine(ByVal ExportLine As PINResetExportInfo)

        ' PINs are held as Long, so leading zeros are lost: a PIN of 0042 is written as 42.
        Me.AddExportField(CStr(ExportLine.ResidentID))   'Resident ID
        Me.AddExportField(ExportLine.Name)  'Resident Name
        Me.AddExportField(ExportLine.Location)  'Resident Location
        Me.AddExportField(CStr(ExportLine.OldPIN)) 'Old PIN
        Me.AddExportField(CStr(ExportLine.NewPIN)) 'New PIN
        Me.AddNewLine()

    End Sub

    Private Sub AddHeader()

        'Add the export column headers.
        Me.AddExportField("ResidentID")    'Resident ID
        Me.AddExportField("Name")     'Resident Name
        Me.AddExportField("Location")     'Resident Location
        Me.AddExportField("OldPIN")  'Old PIN
        Me.AddExportField("NewPIN") 'New PIN
        Me.AddNewLine()
    End Sub

End Class
