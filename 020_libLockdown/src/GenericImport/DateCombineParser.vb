' Builds a date from separate month, day and year strings: Combine pads and joins them into a
' stored MM/dd/yyyy string, and Parse reads that stored string rather than its argument, so
' Combine must run first for each record.
Imports libLockdown.GenericImport
Imports libLockdown.modMisc

Namespace GenericImport
#Region "FieldParserASHX"
    Public Class DateCombineParser
        Inherits FieldParser


        Private _UseDefaultOnParseError As Boolean
        Private _Component As String
        Private _Components() As String
        Private _CombinedDate As String

        Public ReadOnly Property Components() As String()
            Get
                Return _Components
            End Get
        End Property

        Public Sub New(ByVal Components As String, ByVal UseDefaultOnParseError As Boolean)
            _UseDefaultOnParseError = UseDefaultOnParseError
            _Component = Components
            If Components.IndexOf(" ") >= 0 Then
                _Components = Components.Split(" "c)
            Else
                ReDim _Components(0)
                _Components(0) = Components
            End If
        End Sub

        ''' <summary>
        ''' A failed parse, including an empty or never-set combined string, returns 1 January 1900
        ''' when UseDefaultOnParseError is set and rethrows otherwise.
        ''' </summary>
        Public Overrides Function Parse(ByVal Data As String) As Object
            Dim rtn As New Date(1900, 1, 1)
            If _CombinedDate IsNot Nothing Then
                _CombinedDate = _CombinedDate.Trim
            End If
            Try
                ' ParseExact with the invariant culture requires the two-digit month and day
                ' layout that Combine produces.
                rtn = Date.ParseExact(_CombinedDate, "MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
            Catch ex As Exception
                If Not _UseDefaultOnParseError Then Throw
            End Try
            Return rtn
        End Function

        ''' <summary>
        ''' Example: ('3', '7', '2021') becomes '03/07/2021'; if a part fails the emptiness check
        ''' the stored string is left empty.
        ''' </summary>
        Public Function Combine(ByVal Month As String, ByVal Day As String, ByVal Year As String) As String
            _CombinedDate = String.Empty
            If Month IsNot String.Empty AndAlso Day IsNot String.Empty AndAlso Not Year Is String.Empty Then
                If Month.Length < 2 Then Month = "0" & Month
                If Day.Length < 2 Then Day = "0" & Day

                _CombinedDate = Month & "/" & Day & "/" & Year
            End If
            Return _CombinedDate
        End Function

    End Class
#End Region

End Namespace
