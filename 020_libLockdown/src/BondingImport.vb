' Imports every file matching a pattern in one folder through the supplied TFFileFromString
' importer, which takes a file name and then runs Import with file locking. After a successful
' import, the file is copied into an Archive subfolder under a timestamped name and the original
' is deleted. On failure, the error goes to the event log and the file is moved into a Failures
' subfolder under a timestamped name. Errors while logging or moving a failed file are swallowed,
' so one bad file never stops the loop. Errors outside the per-file loop are logged with the full
' exception text.
#Region " Option Statements "

Option Explicit On
Option Strict On

#End Region

#Region " Using Statements "

Imports System.Transactions
Imports ICSharpCode.SharpZipLib.Zip
Imports Xceed.Ftp
Imports System.DirectoryServices
Imports libDebitCards.Bank
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Security.Cryptography
Imports System.Web
Imports Newtonsoft.Json

#End Region

#Region " BondingImport "

Public Class BondingImport

#Region " Constructors "

    Public Sub New()

    End Sub

#End Region

#Region " Public Methods "
    Public Shared Sub PerformBondingImport(ByVal BondingInterface As TFFileFromString, ByVal ImportFolder As String, ByVal FilesToGet As String, ByVal BondingInterfaceLoggingName As String)
        Try
            Dim importdir As New IO.DirectoryInfo(ImportFolder)
            ' A missing import folder is skipped with nothing logged.
            If importdir.Exists() Then
                For Each file As IO.FileInfo In importdir.GetFiles(FilesToGet)
                    Try
                        With BondingInterface
                            .FileName = file.FullName
                            .Import(TFFileIOBase.FileLockParameters.Lock)

                            'make sure it gets archived after processing. 
                            'Can add additional logic to delete aged files from archive if any significant amount of data
                            If file.Exists Then
                                If Not IO.Directory.Exists(IO.Path.Combine(importdir.FullName, "Archive")) Then
                                    IO.Directory.CreateDirectory(IO.Path.Combine(importdir.FullName, "Archive"))
                                End If
                                ' The MMddyyyyHHmmss stamp is appended after the full name,
                                ' extension included. Overwrite is on, so a second archive of the
                                ' same name within one second replaces the first.
                                file.CopyTo(IO.Path.Combine(importdir.FullName, "Archive/" & file.Name & System.DateTime.Now.ToString("MMddyyyyHHmmss")), True)
                                file.Delete()
                            End If
                        End With
                    Catch ex As Exception
                        Try
                            modMisc.EventLogEntry(GetType(BondingImport), BondingInterfaceLoggingName & " Error in file " & file.FullName & Microsoft.VisualBasic.ControlChars.NewLine & ex.Message, EventLogType.Error)
                            If file.Exists() Then 'move the file to a fail directory. Upon review, we can copy the data to the Processed folder and re-import
                                If Not IO.Directory.Exists(IO.Path.Combine(importdir.FullName, "Failures")) Then
                                    IO.Directory.CreateDirectory(IO.Path.Combine(importdir.FullName, "Failures"))
                                End If
                                ' MoveTo does not overwrite, so a name clash within the same
                                ' second throws. That error is swallowed, and the file stays in
                                ' the import folder for the next run.
                                file.MoveTo(IO.Path.Combine(importdir.FullName, "Failures/" & file.Name & System.DateTime.Now.ToString("MMddyyyyHHmmss")))
                            End If
                        Catch
                        End Try
                    End Try
                Next
            End If
        Catch ex As Exception
            modMisc.EventLogEntry(GetType(BondingImport), BondingInterfaceLoggingName & " Error: " & Microsoft.VisualBasic.ControlChars.NewLine & ex.ToString(), EventLogType.Error)
        End Try


    End Sub

#End Region

End Class

#End Region
