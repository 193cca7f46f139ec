Imports clDatabase
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.FileIO
Imports libLockdown.Update
Imports libDebitCards

Partial Public Class DatabaseUpgrade
  'This routine keeps the program and database version compatible.  If the
  '   database is less than the required version for this software, the database
  '   is upgraded to the required version.
  'If the database version number is greater than the application version number,
  '   then this routine protects the database from being upgraded by raising an error.

#Region "Variable declaration"
#Region "Public variables"
  Public Event UpgradeMessage As UpgradeMessageEventHandler
  Public Event UpgradeRestart As UpgradeRestartEventHandler
#End Region

#Region "Private variables"
  Private Const _iRequiredVersion As Int64 = 906

#End Region
#End Region

#Region "Properties"
  Public ReadOnly Property RequiredVersion() As Int64
    Get
      RequiredVersion = _iRequiredVersion
    End Get
  End Property
#End Region

#Region "Public functions"

  ''' <summary>
  ''' Returns True when an upgrade was run and False when the database already matches.
  ''' </summary>
  Public Function CheckDatabaseVersion(ByRef Database As Database, ByVal Registry As Registry, ByVal ProcessType As ProcessTypes) As Boolean
    'Description: This procedure checks the version of the database against
    '              the version that the code requires.  If the database is not at the
    '              required version the database will be updated to the new version.
    'Parameters: The opened database

    'This code will stop the database from being upgraded if an older version
    '    of the software is run.

    Dim sVersion As String
    Dim lVersion As Int64

    ' A missing DBVersion setting reads as "0", so the upgrade runs from version 0. A non-numeric
    ' value makes CLng throw.
    sVersion = Registry.GetSettingDBSafe("DBVersion", "0", Database)

    lVersion = CLng(sVersion)

    ' A negative version does nothing here and then reaches the Select below, where it raises the
    ' incompatibility error just as a newer database does.
    If lVersion < 0 Then
    ElseIf lVersion < _iRequiredVersion Then
      If ProcessType = ProcessTypes.Lockdown Then
        Select Case MsgBox("The version of Lockdown you are running is newer than the database version. By clicking yes you will be upgrading the Lockdown database to a newer version.", MsgBoxStyle.YesNoCancel, "Confirm Upgrade")
          Case MsgBoxResult.Yes
            Call Upgrade(lVersion, Database, Registry, False)
            Return True
          ' No, Cancel or closing the box all end the process with exit code 1, so this function
          ' never returns for them.
          Case Else
            MsgBox("The Lockdown Database must be upgraded to work with this version of the Lockdown Software.", MsgBoxStyle.OkOnly, "Lockdown Upgrade")
            Environment.Exit(1)
        End Select
      Else
        Call Upgrade(lVersion, Database, Registry, False)
        Return True
      End If
    End If

    Select Case lVersion
      Case _iRequiredVersion
        Return False
      Case Else
        Throw New ApplicationException("The software version is incompatible with the database version.  The software must be upgraded.")
    End Select
  End Function

#End Region


End Class
