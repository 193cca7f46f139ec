' Wraps one row of the Stations table as a station record and exposes its columns as properties,
' with the string setters passing values through modMisc helpers. DBSave writes changed rows back
' through the site database's Stations adapter. Each constructor runs NewPrep, attaches a row,
' then runs NewPost. The row is stored in both _row and _Baserow so base-class code works on the
' same row. LogError reloads the station by ID through StationList and saves the error text on
' that fresh copy, while LPSClient builds and caches a proxy service client from the user options.
Imports System.Windows.Forms
Imports clDatabase

Public Class Station
    Inherits TableBase

    Protected _row As dsStations.StationsRow

    Sub New()
        MyBase.New()
        NewPrep()

        ' Builds a private dataset so the new row has a table to belong to.
        Dim ds As New dsStations
        NewData(ds)
        NewPost()
    End Sub

    Sub New(ByRef row As dsStations.StationsRow)
        MyBase.New()
        NewPrep()
        Me._row = row
        Me._Baserow = Me._row
        NewPost()
    End Sub

    Sub New(ByRef ds As dsStations)
        MyBase.New()
        NewPrep()
        Me.NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Defaults are filled in before AddStationsRow, so the row enters the table with the machine
    ''' name, version text, empty error and non-server flag already set.
    ''' </summary>
    Sub NewData(ByRef ds As dsStations)
        Me._row = ds.Stations.NewStationsRow
        Me._Baserow = Me._row      'For Entension Property Access

        Me._row.ComputerName = Environment.MachineName
        Me._row.Version = "1.0.0.0"
        Me._row.LastError = String.Empty
        Me._row.MachineIsServer = False

        ds.Stations.AddStationsRow(Me._row)
    End Sub


    ReadOnly Property StationID() As Long
        Get
            Return Me._row.StationID
        End Get
    End Property

    Property Name() As String
        Get
            Return Me._row.ComputerName
        End Get
        Set(ByVal value As String)
            Me._row.ComputerName = modMisc.TruncateStringForDB(Me._row, "ComputerName", value, False)
        End Set
    End Property

    Property Version() As String
        Get
            Return Me._row.Version
        End Get
        Set(ByVal value As String)
            Me._row.Version = modMisc.TruncateStringForDB(Me._row, "Version", value)
        End Set
    End Property

    Property LastError As String
        Get
            Return Me._row.LastError
        End Get
        Set(value As String)
            ' Passes an explicit limit of 1000 instead of the row and column name that the other
            ' string setters use.
            Me._row.LastError = modMisc.TruncateStringForDBExplicit(value, True, 1000)
        End Set
    End Property

    Property MachineIsServer As Boolean
        Get
            Return Me._row.MachineIsServer
        End Get
        Set(value As Boolean)
            Me._row.MachineIsServer = value
        End Set
    End Property

    Dim _LPSClient As LockdownProxy.LockdownProxyServiceClient
    Public ReadOnly Property LPSClient() As LockdownProxy.LockdownProxyServiceClient
        Get
            ' The client is created on first access only, so address, port and HTTPS options
            ' changed later are not picked up by this instance. The endpoint is built from scheme,
            ' address, port and the path /proxy. Transport security with no client credential is
            ' set only when HTTPS is chosen.
            If IsNothing(_LPSClient) Then
                Dim binding = New System.ServiceModel.BasicHttpBinding
                Dim desiredHTTPS As Boolean = GlobalSettings.UserOptions.LockdownProxyServerUsesHttps
                If desiredHTTPS Then
                    binding.Security.Mode = ServiceModel.BasicHttpSecurityMode.Transport
                    binding.Security.Transport.ClientCredentialType = ServiceModel.HttpClientCredentialType.None
                End If
                Dim endpoint = New System.ServiceModel.EndpointAddress($"http{If(desiredHTTPS, "s", "")}://{GlobalSettings.UserOptions.LockdownProxyServerAddress}:{GlobalSettings.UserOptions.LockdownProxyServerPort}/proxy")
                _LPSClient = New LockdownProxy.LockdownProxyServiceClient(binding, endpoint)
            End If
            Return _LPSClient
        End Get
    End Property

    Protected Overrides Sub Validate()
        If Me._row.ComputerName.Length < 1 Then
            Throw New ArgumentException("Station Name must be specified.")
        End If
    End Sub


    Protected Overrides Sub DBNewPrep()
    End Sub

    Protected Overrides Sub DBNewPost()
    End Sub

    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        GlobalSettings.SiteDatabase.TableAdapters.Stations.Update(rows)
    End Sub

    Public Sub LogUpdateError( ProcessType as UPDATE.ProcessTypes,ErrorMessage As String )
      ' Produces the process type name, a colon, two spaces, then the message.
      LogError(processtype.tostring & ":  " & errormessage)
    End Sub

    Public Sub LogError(strError As String)
        ' Queries the database by this station's ID instead of writing to _row, so this object's
        ' own LastError is not changed, and nothing is saved if the ID is not found. Non-empty
        ' text is prefixed with the current time in month-day-year, 12-hour AM/PM form and a dash,
        ' while empty text is stored as is, which is how ClearLastError works.
        Dim List As New StationList
        List.DBFind(StationList.DBFindEnum.ByID, Me.StationID)
        If List.Count > 0 Then
            Dim foundStation = List.Item(0)
            If String.IsNullOrEmpty(strError) Then
              foundStation.LastError = strError
            Else   
              foundStation.LastError = DateTime.Now.ToString("MM-dd-yyyy hh:mm tt") & " - " & strError
            End If  
            foundStation.DBUpdate
        End If
    End Sub

    Public Sub ClearLastError()
        LogError(String.Empty)
    End Sub
  
End Class
