' Prints one detail row per resident property item, pulling items from an enumerator that is
' created when ResidentPropertyList is assigned. FetchData advances that enumerator and stores the
' current item, then Detail_Format fills the labels from it and looks up the owning resident by
' entity ID. ResidentPropertyList must be assigned before the report runs.
Imports libLockdown

Partial Public Class rptPropertyLocations

    Private _ResidentPropertyList As New ResidentPropertyList
    ''' <summary>
    ''' The current item: set by FetchData, read by Detail_Format, and Nothing until the first
    ''' fetch.
    ''' </summary>
    Private _ResidentProperty As ResidentProperty
    Private _PropertyEnumerator As ResidentPropertyList.ResidentPropertyEnumerator
    Private _PropertyGroups As New PropertyGroupList
    Private _PropertyGroup As PropertyGroup
    Private _Residents As New FinancialEntityList
    Private _Resident As FinancialEntity

    Public Property Resident As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(value As FinancialEntity)
            _Resident = value
        End Set
    End Property
    Public Property ResidentPropertyList As ResidentPropertyList
        Get
            Return _ResidentPropertyList
        End Get
        Set(value As ResidentPropertyList)
            _ResidentPropertyList = value
            ' Assigning a new list restarts iteration from its first item.
            _PropertyEnumerator = value.GetEnumerator
        End Set
    End Property

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' The engine formats the detail once when there is no item: it is left out then.
        Detail.Visible = _ResidentProperty IsNot Nothing
        If _ResidentProperty IsNot Nothing Then
            ' This loads the matching entity into _Residents so that the Find on the next line can
            ' return it.
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _ResidentProperty.EntityID)
            Dim residentEntity As FinancialEntity = _Residents.Find(_ResidentProperty.EntityID)
            ' Empty location parts still add their separating space.
            lblLocation.Text = _ResidentProperty.Location1 & " " & _ResidentProperty.Location2 & " " & _ResidentProperty.Location3
            lblProperty.Text = _ResidentProperty.ItemDescription
            lblResident.Text = residentEntity.Name
            lblBookDate.Text = _ResidentProperty.DateReceived.ToString
        End If

    End Sub

    Private Sub rptPropertyLocations_FetchData(sender As Object, e As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        ' Setting EOF to True once the items run out ends the report.
        If _PropertyEnumerator.MoveNext Then
            _ResidentProperty = _PropertyEnumerator.Current
            e.EOF = False
        Else
            e.EOF = True
        End If
    End Sub

    Private Sub rptPropertyLocations_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart

        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)
    End Sub
End Class
