Imports System.IO

''' <summary>
''' The debit card load that a work-release card release sends to the card library as an ACH entry:
''' one "Name;CardNumber4;Date;Amount;CardNumber;" record, each field ending in a semicolon, written
''' to DebitCardACHLoad.txt in the site folder, in the form of clDebitCardLoad (the record the unit
''' tests read back).
''' </summary>
Public Class clACHImport
    Inherits TFFileFromString

    Public Function Export(ByVal Name As String, ByVal CardNumber4 As String, ByVal LoadDate As Date, ByVal Amount As Long, ByVal CardNumber As String) As String
        _FileContents.Append(Name & ";")
        _FileContents.Append(CardNumber4 & ";")
        _FileContents.Append(LoadDate.ToString("MM/dd/yyyy HH:mm:ss") & ";")
        _FileContents.Append(Amount & ";")
        _FileContents.Append(CardNumber & ";")
        _FileName = Path.Combine(GlobalSettings.StationConfig.SiteFolder, "DebitCardACHLoad.txt")
        Return ExportFile(Nothing)
    End Function
End Class
