''' <summary>
''' Names three data provider kinds: SQL Server, OLE DB and ODBC.
''' </summary>
Public Enum DataProviderType
  SQLSERVER
  OLEDB
  ODBC
End Enum
