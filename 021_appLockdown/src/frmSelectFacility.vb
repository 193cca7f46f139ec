' Shows a dialog listing every facility, preselecting the one whose ID matches the global current
' facility. Each selection change stores the chosen Facility object, which callers read through
' SelectedFacility once the dialog closes with OK.
Imports libLockdown

Public Class frmSelectFacility

    Public Sub New()
        InitializeComponent()
        Icon = My.Resources.FactoryIcon
    End Sub
    Private _SelectedFacility As Facility
    Public ReadOnly Property SelectedFacility As Facility
        Get
            Return _SelectedFacility
        End Get
    End Property

    Public Event FacilitySelected(ByVal Facility As Facility)


    Private Sub LoadFacilityCombo()
        Dim [oF] As New FacilityList
        [oF].DBFind(FacilityList.DBFindEnum.All, 0)

        Dim vli As New Infragistics.Win.ValueListItem
        Dim i As Integer
        ' i counts items already added, so it equals each new item's combo index; for example the
        ' third facility gets index 2.
        For Each oItem As Facility In [oF]
            vli = New Infragistics.Win.ValueListItem
            vli.DisplayText = oItem.Name
            ' Storing the whole Facility lets the selection handler cast it back without another
            ' lookup.
            vli.DataValue = oItem
            cmbDefaultFacility.Items.Add(vli)

            'Select Current Facility
            If oItem.FacilityID = Globals.GlobalSettings.CurrentFacility.FacilityID Then
                cmbDefaultFacility.SelectedIndex = i
            End If

            i = i + 1
        Next
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' Closes a modally shown dialog, returning OK to the caller.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmbDefaultFacility_SelectionChanged(sender As Object, e As EventArgs) Handles cmbDefaultFacility.SelectionChanged
        _SelectedFacility = CType(cmbDefaultFacility.SelectedItem.DataValue, Facility)
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        ' SelectedFacility keeps the last selection even on Cancel, so callers must check the
        ' result first.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub frmSelectFacility_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadFacilityCombo()
    End Sub
End Class
