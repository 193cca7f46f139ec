' Declares members exposing a SQL Server connection, transaction and data adapter.
Imports System.Data.SqlClient
Public Interface ITableAdapter
  Property Connection() As SqlConnection
  Property Transaction() As SqlTransaction
  ReadOnly Property DataAdapter() As SqlDataAdapter
End Interface
