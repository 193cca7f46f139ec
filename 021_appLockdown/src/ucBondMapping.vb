' Binds a grid to the bond mappings dictionary from the user options and lets the user add or
' remove entries. Each edit re-reads the dictionary, changes it, rebinds the grid and assigns it
' back to the user options.
Imports libLockdown.Globals

Public Class ucBondMapping
    Private Sub ucBondMapping_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Skipped in the designer, so the settings are read only at run time.
        If Not DesignMode Then gridBonds.DataSource = GlobalSettings.UserOptions.BondMappings()
    End Sub

    Private Sub cmdNewBond_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewBond.Click
        Dim result As Object
        Dim bonds As Dictionary(Of String, String)

        bonds = GlobalSettings.UserOptions.BondMappings()
        Using frmNewBond As New frmNewBondMapping
            result = frmNewBond.ShowDialog()
            If result = DialogResult.OK Then
                Dim bondKey As Object
                Dim bondName As Object

                bondKey = frmNewBond.Key
                bondName = frmNewBond.BondName

                Try
                    ' Add throws on a key that already exists, so a duplicate jumps to the catch
                    ' before the grid or the options are touched.
                    bonds.Add(bondKey, bondName)
                    gridBonds.DataSource = bonds

                    GlobalSettings.UserOptions.BondMappings() = bonds
                Catch ex As Exception
                    MsgBox("The key you entered already exists.")
                End Try

            End If
        End Using
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim bonds As Dictionary(Of String, String)
        Dim selRow As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim key As Object

        Try
            bonds = GlobalSettings.UserOptions.BondMappings()

            ' With no selected row this throws and the catch shows the message; with several
            ' selected, only the first is deleted.
            selRow = gridBonds.Selected.Rows(0)
            ' The key is read from the text of the row's first cell.
            key = selRow.Cells(0).Text
            ' A key that is not in the dictionary leaves the grid and the options unchanged.
            If bonds.ContainsKey(key) Then
                bonds.Remove(key)

                gridBonds.DataSource = bonds

                GlobalSettings.UserOptions.BondMappings = bonds
            End If
        Catch ex As Exception
            MsgBox("Must select a value to delete.")
        End Try
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
End Class
