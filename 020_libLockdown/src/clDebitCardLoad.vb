' Writes one record, the card number and the amount each followed by a semicolon, to
' DebitCardLoad.txt in the site folder.
Imports System.IO

Public Class clDebitCardLoad
    Inherits TFFileFromString

    Public Function Export(CardNumber As String, Amount As String) As String

        _FileContents.Append(CardNumber & ";")
        _FileContents.Append(Amount & ";")
        _FileName = Path.Combine(GlobalSettings.StationConfig.SiteFolder, "DebitCardLoad.txt")

        ExportFile(Nothing)
    End Function
End Class
