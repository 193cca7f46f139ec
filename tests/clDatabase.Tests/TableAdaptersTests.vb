Imports System.Data.SqlClient

''' <summary>
''' The adapters that the program registers in Database.TableAdapters take the Database's
''' connection, so every command they run (select, insert, update, delete) goes through it.
''' </summary>
Public Class TableAdaptersTests

    <Fact>
    Public Sub UpdateConnectionsPointsEveryCommandOfEveryRegisteredAdapterAtTheConnection()
        Dim adapters As New clDatabase.TableAdapters
        ' One adapter written by the designer and one that declares only its table.
        adapters.Add("VendingLocations", New clDatabase.dsVendingLocationsTableAdapters.VendingLocationsTableAdapter)
        adapters.Add("Products", New clDatabase.dsProductsTableAdapters.ProductsTableAdapter)
        Dim cn As New SqlConnection("Data Source=127.0.0.1;Initial Catalog=PelnoLioDB1;User ID=sa;Password=x")

        adapters.UpdateConnections(cn)

        For Each name As String In New String() {"VendingLocations", "Products"}
            Dim da As SqlDataAdapter = adapters(name).DataAdapter
            Assert.Same(cn, da.SelectCommand.Connection)
            Assert.Same(cn, da.InsertCommand.Connection)
            Assert.Same(cn, da.UpdateCommand.Connection)
            Assert.Same(cn, da.DeleteCommand.Connection)
        Next
    End Sub

End Class
