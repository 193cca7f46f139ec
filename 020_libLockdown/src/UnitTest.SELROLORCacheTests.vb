' Test-command handlers that hand parsed tokens to SELROLORUnitTest cache operations and report
' failures through LogSuccess(False, ...). Every handler wraps its call in Try/Catch, so any
' exception, including one from a short token array, is logged with its full text instead of
' reaching the caller.
Option Explicit On
Option Strict On

Imports System.Windows.Forms
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.DirectoryServices
Imports System.Data.SqlClient


Partial Public Class UnitTest
    Implements IDisposable
#Region "SELROLOR Sycon cache Tests"

    ''' <summary>
    ''' Passes the second token and also the whole array, so the callee can read further fields; a
    ''' missing second token throws before the update runs and is logged.
    ''' </summary>
    Public Sub ParseUpdateResidentInSELROLORBratevioResponse(ByVal sTokens() As String)
        Try
            Call SELROLORUnitTest.UpdateResidentInSELROLORBratevioResponse(sTokens(1), sTokens)
        Catch ex As Exception
            Call LogSuccess(False, ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Uses only the second token; an array with fewer than two elements raises
    ''' IndexOutOfRangeException, so the remove is skipped.
    ''' </summary>
    Public Sub ParseRemoveEntityFromSELROLORBratevioResponse(ByVal sTokens() As String)
        Try
            Call SELROLORUnitTest.RemoveEntityFromSELROLORBratevioResponse(sTokens(1))
            Call LogSuccess(True, "")
        Catch ex As Exception
            Call LogSuccess(False, ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The clear handlers ignore sTokens, so any token count is accepted; success is logged with an
    ''' empty message.
    ''' </summary>
    Public Sub ParseClearSELROLORBratevioResponse(ByVal sTokens() As String)
        Try
            Call SELROLORUnitTest.ClearSELROLORBratevioResponse()
            Call LogSuccess(True, "")
        Catch ex As Exception
            Call LogSuccess(False, ex.ToString)
        End Try
    End Sub
    Public Sub ParseClearSELROLORBratevioResidentUpdate(ByVal sTokens() As String)
        Try
            Call SELROLORUnitTest.ClearSELROLORBratevioResidentUpdated()
            Call LogSuccess(True, "")
        Catch ex As Exception
            Call LogSuccess(False, ex.ToString)
        End Try
    End Sub
    Public Sub ParseClearSELROLORPostCodeDictionary(ByVal sTokens() As String)
        Try
            Call SELROLORUnitTest.ClearPostCodeDictionary()
            Call LogSuccess(True, "")
        Catch ex As Exception
            Call LogSuccess(False, ex.ToString)
        End Try
    End Sub
    Public Sub ParseClearSELROLORBratevioRequestDictionary(ByVal sTokens() As String)
        Try
            Call SELROLORUnitTest.ClearSELROLORBratevioRequest()
            Call LogSuccess(True, "")
        Catch ex As Exception
            Call LogSuccess(False, ex.ToString)
        End Try
    End Sub

#End Region

End Class
