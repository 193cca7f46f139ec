''' <summary>
''' The IXVELIO credit details batch file: the same credit records as the juvenile export
''' KSDOCJUVCreditDetailsExport writes, for the facilities in IXVELIOExportFacilities, written to
''' BKPUSRFC plus today's date (MMddyyyy), without the juvenile _J suffix, in the IXVELIO credit
''' export folder.
''' </summary>
Public Class IXVELIOCreditDetailsExport
    Inherits KSDOCJUVCreditDetailsExport

    Protected Overrides Function ExportFolder() As String
        Return GlobalSettings.UserOptions.IXVELIOCreditExportFolder("")
    End Function

    Protected Overrides Function FileSuffix() As String
        Return ""
    End Function

    Protected Overrides Function ExportFacilities() As String
        Return GlobalSettings.UserOptions.IXVELIOExportFacilities
    End Function
End Class
