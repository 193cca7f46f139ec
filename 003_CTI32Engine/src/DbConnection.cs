using System;
using System.Data.Odbc;

namespace CTI32Engine
{
  /// <summary>
  /// The engine's database connection, opened in StartSystem from DatabaseConnectString and
  /// closed in StopSystem. Connect returns 0 on success and -1 on failure, as the log line
  /// "Connect rc" expects.
  /// </summary>
  public class DbConnection
  {
    private Log log;
    public string connectionType;
    public OdbcConnection connection;

    public DbConnection(Log log)
    {
      this.log = log;
    }

    public int Connect(string connectString)
    {
      try
      {
        connection = new OdbcConnection(connectString);
        connection.Open();
        return 0;
      }
      catch (Exception ex)
      {
        log.Write("Database connect failed ({0}): {1}", connectionType, ex.Message);
        connection = null;
        return -1;
      }
    }

    public void Disconnect()
    {
      if (connection != null) connection.Close();
      connection = null;
    }
  }
}
