' Presents a dialog where the user picks up to four location values, one per level. On load, a
' count read from the user options decides how many combo/label pairs are shown, and the combos
' for those levels are filled from the dataset returned by FinancialEntityList.DBLoadDS. Clicking
' OK copies each combo's selected text into a private field and closes the form. Callers read the
' choices afterwards through the DormLocation properties.
Imports libLockdown

Imports Infragistics
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl

Imports GrapeCity.ActiveReports
Imports Infragistics.Win.UltraWinEditors

Partial Public Class frmBalanceLocation

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

#Region "public Properties"
    ''' <summary>
    ''' Returns Nothing until OK has been clicked with a selection in the first combo; the other
    ''' three properties behave the same way for their own levels.
    ''' </summary>
    Public ReadOnly Property DormLocation1() As String
        Get
            Return _Location1
        End Get
    End Property
    Public ReadOnly Property DormLocation2() As String
        Get
            Return _Location2
        End Get
    End Property
    Public ReadOnly Property DormLocation3() As String
        Get
            Return _Location3
        End Get
    End Property
    Public ReadOnly Property DormLocation4() As String
        Get
            Return _Location4
        End Get
    End Property
#End Region

#Region "form events"

    Private Sub frmBalanceLocation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Showing and repainting the form before the database loads below lets the dialog appear
        ' while the combos are still being filled.
        Me.Visible = True
        Me.Update()
        ' The count is converted once here for the visibility checks; UpdateLocationCombos reads
        ' the option again on its own.
        Dim LocationFields As Integer
        LocationFields = CInt(GlobalSettings.UserOptions.ResidentLocationFields(""))

        ' Every pair starts hidden, so a count of zero or less leaves all four hidden.
        cmbLocation1.Visible = False
        cmbLocation2.Visible = False
        cmbLocation3.Visible = False
        cmbLocation4.Visible = False

        lbl1.Visible = False
        lbl2.Visible = False
        lbl3.Visible = False
        lbl4.Visible = False

        ' The nesting shows levels cumulatively; for example, a count of 2 shows pairs 1 and 2 and
        ' leaves 3 and 4 hidden.
        If LocationFields >= 1 Then
            cmbLocation1.Visible = True
            lbl1.Visible = True

            If LocationFields >= 2 Then
                cmbLocation2.Visible = True
                lbl2.Visible = True

                If LocationFields >= 3 Then
                    cmbLocation3.Visible = True
                    lbl3.Visible = True

                    If LocationFields >= 4 Then
                        cmbLocation4.Visible = True
                        lbl4.Visible = True

                    End If
                End If
            End If
        End If

        UpdateLocationCombos()

    End Sub

    Private Sub UpdateLocationCombos()
        ' The first combo is filled even when the count hides it. Later levels load only when the
        ' count is above the previous level, matching the visibility rules in Load.
        UpdateLocation1Combo()

        If GlobalSettings.UserOptions.ResidentLocationFields("") > 1 Then
            UpdateLocation2Combo()

            If GlobalSettings.UserOptions.ResidentLocationFields("") > 2 Then
                UpdateLocation3Combo()

                If GlobalSettings.UserOptions.ResidentLocationFields("") > 3 Then
                    UpdateLocation4Combo()

                End If
            End If
        End If
    End Sub

    Private Sub UpdateLocation1Combo()
        Dim ds As DataSet
        Dim Row As DataRow
        Dim lstL1 As ValueListItem
        ' Each level uses its own DBLoadEnum value with zero for the other three arguments, and
        ' reads its list from the first table of the returned dataset.
        ds = libLockdown.FinancialEntityList.DBLoadDS(FinancialEntityList.DBLoadEnum.Location1, 0, 0, 0)

        ' Clearing first keeps repeated calls from adding duplicate entries.
        cmbLocation1.Items.Clear()
        For Each Row In ds.Tables(0).Rows
            lstL1 = New ValueListItem
            ' The column value serves as both display text and data value, so reading DisplayText
            ' in cmdOk_Click yields the stored location.
            lstL1.DisplayText = Row("Location1")
            lstL1.DataValue = Row("Location1")
            cmbLocation1.Items.Add(lstL1)

        Next

    End Sub

    Private Sub UpdateLocation2Combo()
        Dim ds As DataSet
        Dim Row As DataRow
        Dim lstL2 As ValueListItem

        cmbLocation2.Items.Clear()
        ds = libLockdown.FinancialEntityList.DBLoadDS(FinancialEntityList.DBLoadEnum.Location2, 0, 0, 0)
        For Each Row In ds.Tables(0).Rows
            lstL2 = New ValueListItem
            lstL2.DisplayText = Row("Location2")
            lstL2.DataValue = Row("Location2")
            cmbLocation2.Items.Add(lstL2)
        Next

    End Sub

    Private Sub UpdateLocation3Combo()
        Dim ds As DataSet
        Dim Row As DataRow
        Dim lstL3 As ValueListItem

        cmbLocation3.Items.Clear()
        ds = libLockdown.FinancialEntityList.DBLoadDS(FinancialEntityList.DBLoadEnum.Location3, 0, 0, 0)
        For Each Row In ds.Tables(0).Rows
            lstL3 = New ValueListItem
            lstL3.DisplayText = Row("Location3")
            lstL3.DataValue = Row("Location3")
            cmbLocation3.Items.Add(lstL3)
        Next
    End Sub

    Private Sub UpdateLocation4Combo()
        Dim ds As DataSet
        Dim Row As DataRow
        Dim lstL4 As ValueListItem

        cmbLocation4.Items.Clear()
        ds = libLockdown.FinancialEntityList.DBLoadDS(FinancialEntityList.DBLoadEnum.Location4, 0, 0, 0)
        For Each Row In ds.Tables(0).Rows
            lstL4 = New ValueListItem
            lstL4.DisplayText = Row("Location4")
            lstL4.DataValue = Row("Location4")
            cmbLocation4.Items.Add(lstL4)
        Next
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' A combo with no selection gives Nothing, including combos left hidden and unfilled
        ' because the count is lower than their level.
        If cmbLocation1.SelectedItem Is Nothing Then
            _Location1 = Nothing
        Else
            _Location1 = cmbLocation1.SelectedItem.DisplayText
        End If
        If cmbLocation2.SelectedItem Is Nothing Then
            _Location2 = Nothing
        Else
            _Location2 = cmbLocation2.SelectedItem.DisplayText
        End If

        If cmbLocation3.SelectedItem Is Nothing Then
            _Location3 = Nothing
        Else
            _Location3 = cmbLocation3.SelectedItem.DisplayText
        End If
        If cmbLocation4.SelectedItem Is Nothing Then
            _Location4 = Nothing
        Else
            _Location4 = cmbLocation4.SelectedItem.DisplayText
        End If

        ' Closing happens only after all four fields are set, so the properties are complete by
        ' the time the caller regains control.
        Me.Close()
    End Sub

    Private Sub UltraLabel4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl3.Click

    End Sub

#End Region

#Region "Private Fields"
    ''' <summary>
    ''' These fields hold the last values confirmed with OK. They stay Nothing if the form is closed
    ''' any other way.
    ''' </summary>
    Private _Location1 As String
    Private _Location2 As String
    Private _Location3 As String
    Private _Location4 As String
#End Region

End Class
