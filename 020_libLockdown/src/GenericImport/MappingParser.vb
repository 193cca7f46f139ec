' Translates raw field values through a lookup table, with unmatched values either passed through
' unchanged or replaced by one fixed value. MapData does the lookup and returns a string;
' MappingStringParser returns it as is and MappingIntParser converts it with CInt.
Namespace GenericImport
    Public Class MappingIntParser
        Inherits MappingParser

        Sub New(ByVal Mappings As Hashtable, ByVal UnmappedOption As UnmappedOptions, ByVal UnmappedValue As Integer)
            MyBase.New(Mappings, UnmappedOption, UnmappedValue)
        End Sub

        Public Overrides Function Parse(ByVal Data As String) As Object
            ' Example: mappings {"M" to "1"} with SpecificValue 0 give 1 for "M" and 0 for "X",
            ' via CStr(0) then CInt.
            Return CInt(MapData(Data))
        End Function
    End Class

    Public Class MappingStringParser
        Inherits MappingParser

        Sub New(ByVal Mappings As Hashtable, ByVal UnmappedOption As UnmappedOptions, ByVal UnmappedValue As String)
            MyBase.New(Mappings, UnmappedOption, UnmappedValue)
        End Sub

        Public Overrides Function Parse(ByVal Data As String) As Object
            Return MapData(Data)
        End Function
    End Class

    Public MustInherit Class MappingParser
        Inherits FieldParser

        Protected _Mappings As Hashtable
        Protected _UnmappedOption As UnmappedOptions
        Protected _UnmappedValue As Object

        Public Enum UnmappedOptions
            UseSource = 0
            SpecificValue = 1
        End Enum

        Sub New(ByVal Mappings As Hashtable, ByVal UnmappedOption As UnmappedOptions, ByVal UnmappedValue As Object)
            _Mappings = Mappings
            _UnmappedOption = UnmappedOption
            _UnmappedValue = UnmappedValue
            If _Mappings Is Nothing Then Throw New Exception("No mappings specified")
        End Sub

        Protected Function MapData(ByVal Data As String) As String
            ' The lookup is an exact Hashtable key match, so with string keys "m" does not find
            ' "M", and Nothing data throws from ContainsKey.
            If _Mappings.ContainsKey(Data) Then
                Return CStr(_Mappings(Data))
            Else
                Select Case _UnmappedOption
                    Case UnmappedOptions.SpecificValue
                        Return CStr(_UnmappedValue)
                    Case UnmappedOptions.UseSource
                        Return Data
                End Select
            End If
            ' Reached only when the option holds a value outside both enum members.
            Return Nothing
        End Function
    End Class
End Namespace
