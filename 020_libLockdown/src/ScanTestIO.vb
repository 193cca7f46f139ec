''' <summary>
''' Writes a scan test file through ExportTestFile: numbered test lines in the fixed-width preorder
''' scan layout (resident ID, product order code, quantity) that TFPreorderIO reads back, with
''' residents and products taken from the site.
''' </summary>
Public Class ScanTestIO
    Inherits TFPreorderIO
End Class
