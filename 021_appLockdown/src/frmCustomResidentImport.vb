' Lists the writable properties of libLockdown.FinancialEntity, loaded by reflection from
' liblockdown.dll, and lets the user map them into an ordered field list. Import then runs a
' semicolon-delimited import of a chosen file, passing that list and the same loaded assembly.
Imports System.IO
Public Class frmCustomResidentImport
    Private Fields As New ArrayList
    Private FieldNumber As Integer = 0
    Private _Assembly As Reflection.Assembly
    Private Sub lbResidentFields_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbResidentFields.SelectedIndexChanged

    End Sub

    Private Sub frmCustomResidentImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Kept in a field so cmdImport_Click can hand this same assembly to the importer.
        _Assembly = Reflection.Assembly.LoadFrom(Path.Combine(Application.StartupPath, "liblockdown.dll"))
    Dim myType As Type = _Assembly.GetType("libLockdown.FinancialEntity")

        Dim myPropertyInfo() As Reflection.PropertyInfo
    myPropertyInfo = myType.GetProperties()

        For Each myPropInfo As Reflection.PropertyInfo In myPropertyInfo
      If myPropInfo.CanWrite Then
        ' Items are PropertyInfo objects, so cmdMap_Click can add them to Fields and read Name
        ' late-bound.
        lbResidentFields.Items.Add(myPropInfo)

      End If
    Next myPropInfo

    End Sub

    Private Sub cmdMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMap.Click
        ' Contains rejects repeats, keeping Fields and lbFileFields the same length and order.
        If lbResidentFields.SelectedItem IsNot Nothing AndAlso Fields.Contains(lbResidentFields.SelectedItem) = False Then
            Fields.Add(lbResidentFields.SelectedItem)
            lbFileFields.Items.Add(lbResidentFields.SelectedItem.Name)

        End If

    End Sub

    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        Dim FName As String = OpenFileDialogPath("", "")
        ' An empty name skips the import.
        If FName <> "" Then
            Dim i As New libLockdown.CustomResidentImport
            i.FieldMappings = Me.Fields
            i.FileName = FName
            i.Delimiter = ";"
            i.Asm = Me._Assembly
            i.Import()
            MessageBox.Show("Import Complete")
        End If

    End Sub
End Class
