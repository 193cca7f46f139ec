' Names the three SQL Server recovery models: full, bulk-logged and simple.
Imports System.Data.SqlClient
Public Enum RecoveryModelTypes
  Full
  BulkLogged
  Simple
End Enum
