Namespace GenericImport

    ''' <summary>
    ''' An import action that is described by name in the release action list: its type, name and two
    ''' data values.
    ''' </summary>
    Public Interface IEntityReleaseAction
        ReadOnly Property ActionType() As String
        ReadOnly Property ActionName() As String
        ReadOnly Property DataValue1() As String
        ReadOnly Property DataValue2() As String
    End Interface

End Namespace
