Imports libLockdown

''' <summary>
''' Resident receipts of an invoice in the MA formats (extended laser, Epson): the receipts of
''' rptINVResidentReceipt, with the resident's photo beside the name when ShowResidentPicture is
''' set. The photo is the resident's PhotoFile (else BookingID.jpg), read from the photo folder
''' when shared folders are on, else from the document store; one that cannot be read is left
''' blank.
''' </summary>
Public Class rptINVResReceiptMA
    Inherits rptINVResidentReceipt

    Private ReadOnly picResident As New GrapeCity.ActiveReports.SectionReportModel.Picture

    Private _ShowResidentPicture As Boolean

    ''' <summary>The photo column widens the printed area to take it.</summary>
    Public Property ShowResidentPicture As Boolean
        Get
            Return _ShowResidentPicture
        End Get
        Set(value As Boolean)
            _ShowResidentPicture = value
            If value AndAlso PrintWidth < picResident.Left + picResident.Width Then PrintWidth = picResident.Left + picResident.Width
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        picResident.Name = "picResident"
        picResident.Left = 5.0!
        picResident.Top = 0!
        picResident.Width = 0.9375!
        picResident.Height = 1.125!
        picResident.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        picResident.Visible = False
        Sections("GroupHeader1").Controls.Add(picResident)
        AddHandler Sections("GroupHeader1").Format, AddressOf ResidentHeader_Format
    End Sub

    Private Sub ResidentHeader_Format(sender As Object, e As EventArgs)
        picResident.Visible = ShowResidentPicture
        picResident.Image = Nothing
        If Not ShowResidentPicture Then Exit Sub
        Dim Resident As FinancialEntity = Residents.Find(Fields("EntityID").Value)
        If Resident Is Nothing Then Exit Sub
        Dim PhotoName As String = If(Resident.PhotoFile.Length > 0, Resident.PhotoFile, Resident.BookingID & ".jpg")
        Try
            If Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
                picResident.Image = New System.Drawing.Bitmap(IO.Path.Combine(Globals.GlobalSettings.UserOptions.PhotoFolder(""), PhotoName))
            Else
                Dim Photo As IO.Stream = SharedDocument.GetDataByNameAndType(PhotoName, SharedDocument.FileTypes.PhotoFolder)
                If Photo IsNot Nothing Then picResident.Image = New System.Drawing.Bitmap(Photo)
            End If
        Catch ex As Exception
            picResident.Image = Nothing
            Globals.GlobalSettings.Log.WriteEntry("Inventory Receipt Photo Error: " & ex.ToString)
        End Try
    End Sub

End Class
