''' <summary>
''' Carries the bond agencies from one site to another through BondAgencies.csv in the site folder
''' (FileName): Export writes one line per bond agency (name, check pay-to name, vendor number and
''' whether it is active, each in double quotes); Import reads such a file and adds each agency the
''' site does not have by name as a bond fund, or updates the one it has.
''' </summary>
Public Class clBondAgencyImportExport
    Inherits TFFileFromString

    Private Enum AgencyFields
        Name
        CheckPayTo
        VendorNumber
        Active
    End Enum

    Private _Agencies As FinancialEntityList

    Public Sub New()
        _FileName = IO.Path.Combine(GlobalSettings.StationConfig.SiteFolder, "BondAgencies.csv")
    End Sub

    Public Sub Export()
        Dim Agencies As New FinancialEntityList
        Agencies.DBFind(True, FinancialEntityList.DBFindEnum.BondFunds, 0)
        For Each Agency As FinancialEntity In Agencies
            _FileContents.Append(String.Join(",", New String() {Quote(Agency.Name), Quote(Agency.CheckPayTo), Quote(Agency.DriversLicense), Quote(If(Agency.IsActive, "1", "0"))}) & vbCrLf)
        Next
        ExportFile()
    End Sub

    Private Shared Function Quote(ByVal Value As String) As String
        Return """" & If(Value, "").Replace("""", "'") & """"
    End Function

    Protected Overrides Function BeforeImport() As String
        _Agencies = New FinancialEntityList
        _Agencies.DBFind(True, FinancialEntityList.DBFindEnum.BondFunds, 0)
        Return ""
    End Function

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        If Line.Trim.Length = 0 Then Return ""
        Dim Fields() As String = System.Text.RegularExpressions.Regex.Split(Line, ",(?=(?:[^""]*""[^""]*"")*[^""]*$)")
        For i As Integer = 0 To Fields.Length - 1
            Fields(i) = Fields(i).Trim.Trim(""""c)
        Next
        If Fields.Length <= AgencyFields.Active OrElse Fields(AgencyFields.Name).Length = 0 Then Throw New Exception("Line " & LineNumber & " is not a bond agency line.")

        Dim Agency As FinancialEntity = Nothing
        For Each a As FinancialEntity In _Agencies
            If String.Equals(a.Name.Trim, Fields(AgencyFields.Name), StringComparison.OrdinalIgnoreCase) Then Agency = a : Exit For
        Next
        If Agency Is Nothing Then Agency = New FinancialEntityList().NewEntity
        Agency.Name = Fields(AgencyFields.Name)
        Agency.CheckPayTo = Fields(AgencyFields.CheckPayTo)
        Agency.DriversLicense = Fields(AgencyFields.VendorNumber)
        Agency.IsActive = Fields(AgencyFields.Active) <> "0"
        Agency.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
        Agency.IsBondFund = True
        If Agency.IsNew Then
            Agency.OpenEntity(GlobalSettings.Database, 0, Nothing, "", False, DateTime.Now, DateTime.Now, "", 0, 0, False)
        Else
            Agency.DBUpdate()
        End If
        Return ""
    End Function
End Class
