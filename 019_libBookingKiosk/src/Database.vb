' Wraps one shared SqlConnection that is opened lazily and kept alive by a join counter: each
' operation calls JoinConnection to bump the count and open the connection, and CloseConnection to
' lower it, closing the connection only when the count reaches zero. The query helpers build a
' text SqlCommand under a single lock object. GetReader is the exception: it leaves the count
' raised, so the caller must close the reader and call CloseConnection, as the DBLoad methods do.
' DBSavePendingCashLoad logs the row, checks whether its GUID is already stored, and inserts only
' when it is not.
Imports System.Text
Imports System.Data.SqlClient

Public Class Database

   Private _ConnectString As String
   Private _Connection As SqlConnection 'the connection to the database
   ''' <summary>
   ''' Number of operations currently using _Connection; must go back to zero for the connection to
   ''' close.
   ''' </summary>
   Private _JoinConnections As Integer
   ''' <summary>
   ''' Shared by every query helper, so only one command runs on the single connection at a time.
   ''' </summary>
   Private _objLock As New Object

   Public Sub New(ByVal ConnectString As String)
      Me._ConnectString = ConnectString
   End Sub

   ''' <summary>
   ''' Each call must be paired with exactly one CloseConnection, or the connection stays open.
   ''' </summary>
   Public Function JoinConnection() As SqlConnection

      _JoinConnections += 1
      Return Connection

   End Function

   ''' <summary>
   ''' With two joiners, the first call drops the count to 1 and leaves the connection open; the
   ''' second drops it to 0 and closes it.
   ''' </summary>
   Public Sub CloseConnection()

      _JoinConnections -= 1
      If _JoinConnections = 0 Then Me._Connection.Close()

   End Sub

   ''' <summary>
   ''' Creates and opens the connection on first use, and reopens it after CloseConnection has
   ''' closed it; in any other state the existing object is returned as is.
   ''' </summary>
   Private ReadOnly Property Connection() As SqlConnection
      Get
         If Me._Connection Is Nothing Then
            Me._Connection = New SqlConnection(Me._ConnectString)'make the new connection global to this module level so that the db info is only polled once
            Me._Connection.Open()
         ElseIf Me._Connection.State = ConnectionState.Closed Then
            Me._Connection.Open()'reopen if closed
         End If
         Return Me._Connection
      End Get
   End Property

   ''' <summary>
   ''' Returns the rows-affected count from ExecuteNonQuery; the Finally releases the join even when
   ''' the command throws.
   ''' </summary>
   Public Function SQLNonQuery(ByVal SQLStatement As String) As Integer

      Dim result As Integer

      SyncLock (_objLock)

         Dim Command As SqlCommand = New SqlCommand()
         Command.Connection = Me.JoinConnection

         Command.CommandType = CommandType.Text
         Command.CommandText = SQLStatement
         Try
         result = Command.ExecuteNonQuery()
         Finally
         Me.CloseConnection()
         End Try

         Return result

      End SyncLock

   End Function

   ''' <summary>
   ''' Returns the first column of the first row, or Nothing when the query returns no rows.
   ''' </summary>
   Public Function SQLScalar(ByVal SQLStatement As String) As Object

      SyncLock (_objLock)

         Dim Command As SqlCommand = New SqlCommand()
         Command.Connection = Me.JoinConnection

         Command.CommandType = CommandType.Text
         Command.CommandText = SQLStatement
         Try
            Return Command.ExecuteScalar()
         Finally
            Me.CloseConnection()
         End Try

      End SyncLock

   End Function

   Public Function SQLScalar(ByVal SQLStatement As String, ByVal ParamArray Parameters() As SqlParameter) As Object

      SyncLock (_objLock)

         Dim Command As SqlCommand = New SqlCommand()
         Command.Connection = Me.JoinConnection

         Command.CommandType = CommandType.Text
         Command.CommandText = SQLStatement
         Try
            ' AddRange sits inside the Try so the join is still released if adding the parameters
            ' fails.
            Command.Parameters.AddRange(Parameters)
            Return Command.ExecuteScalar()
         Finally
            Me.CloseConnection()
         End Try

      End SyncLock

   End Function

   ''' <summary>
   ''' The connection is joined but not released here, because the reader needs it open after this
   ''' returns; the caller owns the matching CloseConnection.
   ''' </summary>
   Public Function GetReader(ByVal SelectCommand As String) As IDataReader

      SyncLock (_objLock)

         Dim Command As SqlCommand = New SqlCommand()
         Command.Connection = Me.JoinConnection

         Command.CommandType = CommandType.Text
         Command.CommandText = SelectCommand
         ' The lock is released on return, so another thread can take the lock while this reader
         ' is still open.
         Return Command.ExecuteReader()

      End SyncLock

   End Function

   ''' <summary>
   ''' Reads every row of Sites by column ordinal; a DBNull in any column makes the conversion
   ''' throw, and the Finally still cleans up.
   ''' </summary>
   Public Function DBLoadSites() As List(Of Site)

      Dim result As New List(Of Site)
      Dim Reader As SqlDataReader = Nothing

      Try
         Reader = Me.GetReader("SELECT SiteID, Name, Code, IsActive, IsTraining FROM Sites")
         Dim newSite As Site
         While Reader.Read
            ' IsActive and IsTraining are passed to Site as strings, not as Booleans.
            newSite = New Site(CLng(Reader(0)), CStr(Reader(1)), CStr(Reader(2)), CStr(Reader(3)), CStr(Reader(4)))
            result.Add(newSite)
         End While
      Finally
         ' The reader is closed before the join is released, because the connection allows only
         ' one open reader, and the next command would fail while this one is still open.
         If Not Reader Is Nothing Then
            If Not Reader.IsClosed Then Reader.Close()
         End If
         Me.CloseConnection()
      End Try

      Return result

   End Function

   ''' <summary>
   ''' Same pattern as DBLoadSites: read all stations, then close the reader and release the join
   ''' that GetReader took.
   ''' </summary>
   Public Function DBLoadStations() As List(Of Station)

      Dim result As New List(Of Station)
      Dim Reader As SqlDataReader = Nothing

      Try
         Reader = Me.GetReader("Select StationID, ComputerName FROM Stations")
         Dim newStation As Station
         While Reader.Read
            newStation = New Station(CLng(Reader(0)), CStr(Reader(1)))
            result.Add(newStation)
         End While
      Finally
         If Not Reader Is Nothing Then
            If Not Reader.IsClosed Then Reader.Close()
         End If
         Me.CloseConnection()
      End Try

      Return result

   End Function

   ''' <summary>
   ''' A Nothing GUID becomes an empty string, so the parameter always carries a value.
   ''' </summary>
   Public Function DBCountPendingCashLoadsByGUID(ByVal ItemGuid As String) As Integer

      Dim SQLStatement As String = "Select COUNT(*) from PendingCashLoads where [ItemGuid] = @ItemGuid"
      Return CInt(SQLScalar(SQLStatement, New SqlParameter("@ItemGuid", If(ItemGuid, String.Empty))))

   End Function

    Public Function DBValidEntityID(ByVal EntityID As String) As Boolean

        ' If an Entity is of entitityGroup 4 (YPT or Administrator) the Terminal will accept to load the memory object
        ' The problem is  that this entity will never exist in the Terminal Table
        ' Several errors happen: Can not Insert entity in Terminal Table (Not Found)
        ' When the commands are issued, he will not find the Entity(FIND), since it is not on the Terminal Table 
        ' This query will now include all terminal in the Entities table that have the EntityGroup = 4.

        Dim result As Boolean = False

        Dim SQLStatement As String = "Select COUNT(*) from Entities where [EntityID] = @EntityID and [EntityGroup] = '4'"
        ' True only when exactly one matching row exists; a count of 0 or 2 both give False.
        If SQLScalar(SQLStatement, New SqlParameter("@EntityID", If(EntityID, String.Empty))) = 1 Then result = True
        Return result

    End Function

    ''' <summary>
    ''' Returns the existing row count when the GUID is already stored, for example 1 with no
    ''' insert; otherwise it returns the rows affected by the INSERT.
    ''' </summary>
    Public Function DBSavePendingCashLoad(ByVal PCL As PendingCashLoad) As Integer

        SyncLock (_objLock)

            Dim result As Integer = 0

            ' Values are added in the same order as the column list; AddDate, Processed and
            ' ItemGuid are wrapped in single quotes and the others are added bare.
            Dim SQLStatement As New StringBuilder()
            SQLStatement.Append("INSERT INTO PendingCashLoads (EntityID, StationID, Qty1, Qty2, Qty5, Qty10, Qty20, Qty50, Qty100, Qty1Cent, Qty5Cent, Qty10Cent, Qty25Cent, Qty100Cent, CashDrawerID, Qty50Cent, AddDate, Processed, ItemGuid) VALUES (")
            SQLStatement.Append(PCL.EntityID)
            SQLStatement.Append(", ")
            SQLStatement.Append(PCL.StationID)
            SQLStatement.Append(", ")
            SQLStatement.Append(PCL.Qty1)
            SQLStatement.Append(", ")
            SQLStatement.Append(PCL.Qty2)
            SQLStatement.Append(", ")
            SQLStatement.Append(PCL.Qty5)
            SQLStatement.Append(", ")
            SQLStatement.Append(PCL.Qty10)
            SQLStatement.Append(", ")
            SQLStatement.Append(PCL.Qty20)
            SQLStatement.Append(", ")
            SQLStatement.Append(PCL.Qty50)
            SQLStatement.Append(", ")
            SQLStatement.Append(PCL.Qty100)
            SQLStatement.Append(", ")
            SQLStatement.Append(PCL.Qty1Cent)
            SQLStatement.Append(", ")
            SQLStatement.Append(PCL.Qty5Cent)
            SQLStatement.Append(", ")
            SQLStatement.Append(PCL.Qty10Cent)
            SQLStatement.Append(", ")
            SQLStatement.Append(PCL.Qty25Cent)
            SQLStatement.Append(", ")
            SQLStatement.Append(PCL.Qty100Cent)
            SQLStatement.Append(", ")
            SQLStatement.Append(PCL.CashDrawerID)
            SQLStatement.Append(", ")
            SQLStatement.Append(PCL.Qty50Cent)
            SQLStatement.Append(", '")
            SQLStatement.Append(PCL.AddDate)
            SQLStatement.Append("', '")
            SQLStatement.Append(PCL.Processed)
            SQLStatement.Append("', '")
            SQLStatement.Append(PCL.ItemGuid)
            SQLStatement.Append("')")

            Try
                ' Builds a pipe-separated copy of the same values in the same order and writes it
                ' to the log before the insert runs, so the attempt is recorded even if the insert
                ' fails.
                Dim LogInsertStatement As New StringBuilder()
                LogInsertStatement.Append(PCL.EntityID)
                LogInsertStatement.Append("|")
                LogInsertStatement.Append(PCL.StationID)
                LogInsertStatement.Append("|")
                LogInsertStatement.Append(PCL.Qty1)
                LogInsertStatement.Append("|")
                LogInsertStatement.Append(PCL.Qty2)
                LogInsertStatement.Append("|")
                LogInsertStatement.Append(PCL.Qty5)
                LogInsertStatement.Append("|")
                LogInsertStatement.Append(PCL.Qty10)
                LogInsertStatement.Append("|")
                LogInsertStatement.Append(PCL.Qty20)
                LogInsertStatement.Append("|")
                LogInsertStatement.Append(PCL.Qty50)
                LogInsertStatement.Append("|")
                LogInsertStatement.Append(PCL.Qty100)
                LogInsertStatement.Append("|")
                LogInsertStatement.Append(PCL.Qty1Cent)
                LogInsertStatement.Append("|")
                LogInsertStatement.Append(PCL.Qty5Cent)
                LogInsertStatement.Append("|")
                LogInsertStatement.Append(PCL.Qty10Cent)
                LogInsertStatement.Append("|")
                LogInsertStatement.Append(PCL.Qty25Cent)
                LogInsertStatement.Append("|")
                LogInsertStatement.Append(PCL.Qty100Cent)
                LogInsertStatement.Append("|")
                LogInsertStatement.Append(PCL.CashDrawerID)
                LogInsertStatement.Append("|")
                LogInsertStatement.Append(PCL.Qty50Cent)
                LogInsertStatement.Append("|")
                LogInsertStatement.Append(PCL.AddDate)
                LogInsertStatement.Append("|")
                LogInsertStatement.Append(PCL.Processed)
                LogInsertStatement.Append("|")
                LogInsertStatement.Append(PCL.ItemGuid)
                GlobalSettings.Log.AddEntry(BookingLog.LogSource.Database, LogInsertStatement.ToString)
                ' Avoid duplicated Items on the Db
                result = GlobalSettings.Database.DBCountPendingCashLoadsByGUID(PCL.ItemGuid.ToString())

                ' The call to Me.SQLNonQuery takes _objLock again on the same thread, which
                ' SyncLock allows.
                If result < 1 Then
                    result = Me.SQLNonQuery(SQLStatement.ToString)
                End If
            Catch ex As Exception
                GlobalSettings.Log.AddEntry(BookingLog.LogSource.Database, ex.ToString)
                Throw
            End Try

            ' Exceptions are logged and rethrown unchanged, so callers still see the failure.
            Return result

        End SyncLock

    End Function

End Class
