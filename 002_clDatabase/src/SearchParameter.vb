' Describes one piece of a SQL query, built from a column or table name, a value and enum
' settings, and renders that piece as text for a WHERE, ORDER BY or FROM clause. The Is…
' predicates tell a caller which clause a parameter contributes to, and the matching …String
' method returns its fragment. Comparison and LIKE tests emit a named placeholder built from
' SafeParamName and Index, so ParamValue is supplied separately under that name. JoinField, InList
' and NotInList instead splice ParamValue straight into the text.
Imports System.Data.SqlClient

Public Class SearchParameter
    ''' <summary>
    ''' Values are explicit, so each member keeps its number if members are reordered.
    ''' </summary>
    Public Enum ParamTestEnum
        NoTest = 0
        Equal = 1
        NotEqual = 2
        GreaterThan = 3
        LessThan = 4
        NotNull = 5
        Null = 6
        Passthrough = 7
        GreaterThanOrEqual = 8
        LessThanOrEqual = 9
        LikeString = 10
        JoinField = 11
        InList = 12
        NotInList = 13
        NotLikeString = 14
    End Enum
    Public Enum OrderCriteriaEnum
        None = 0
        Ascending = 1
        Descending = 2
        TextAsNumericAscending = 3
    End Enum
    Public Enum JoinCriteriaEnum
        None = 0
        AddTable = 1
    End Enum
    Public ParamName As String
    ''' <summary>
    ''' For comparison and LIKE tests this is supplied under the placeholder name; for JoinField,
    ''' InList and NotInList it is concatenated into the SQL text.
    ''' </summary>
    Public ParamValue As Object
    Public WhereTest As ParamTestEnum
    Public TestPriority As Long
    Public OrderCriteria As OrderCriteriaEnum
    Public JoinCriteria As JoinCriteriaEnum
    Public GroupID As Long
    ''' <summary>
    ''' Appended to the placeholder name, so two parameters on the same column get distinct
    ''' placeholders when their Index values differ.
    ''' </summary>
    Public Index As Long

    Public Function SafeParamName() As String
        ' Dots, as in a table-qualified column, are replaced so the name can form a placeholder;
        ' e.g. "t.Col" with Index 3 gives "@t782Col3" in WhereString.
        Return ParamName.Replace(".", "782")
    End Function
    Public Function IsParameter() As Boolean
        Dim returnresult As Boolean = False
        ' The result starts False, so any WhereTest value not listed here also reports no
        ' parameter. InList and NotInList report True even though WhereString inlines their value
        ' rather than giving it a placeholder.
        Select Case WhereTest
            Case ParamTestEnum.NoTest
                returnresult = False
            Case ParamTestEnum.Equal
                returnresult = True
            Case ParamTestEnum.NotEqual
                returnresult = True
            Case ParamTestEnum.GreaterThan
                returnresult = True
            Case ParamTestEnum.GreaterThanOrEqual
                returnresult = True
            Case ParamTestEnum.LessThan
                returnresult = True
            Case ParamTestEnum.LessThanOrEqual
                returnresult = True
            Case ParamTestEnum.NotNull
                returnresult = False
            Case ParamTestEnum.Null
                returnresult = False
            Case ParamTestEnum.Passthrough
                returnresult = False
            Case ParamTestEnum.LikeString
                returnresult = True
            Case ParamTestEnum.JoinField
                returnresult = False
            Case ParamTestEnum.InList
                returnresult = True
            Case ParamTestEnum.NotInList
                returnresult = True
            Case ParamTestEnum.NotLikeString
                returnresult = True
        End Select
        Return returnresult
    End Function
    Public Function IsWhereClause() As Boolean
        ' Any test other than NoTest contributes a WHERE fragment, including Null and Passthrough.
        If WhereTest = ParamTestEnum.NoTest Then
            Return False
        Else
            Return True
        End If
    End Function
    Public Function IsOrderBy() As Boolean
        If OrderCriteria = OrderCriteriaEnum.None Then
            Return False
        Else
            Return True
        End If
    End Function
    Public Function IsJoin() As Boolean
        If JoinCriteria = JoinCriteriaEnum.AddTable Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function FromString() As String
        ' Only AddTable produces text, using ParamName as the table source padded with spaces so
        ' fragments can be concatenated.
        Select Case JoinCriteria
            Case JoinCriteriaEnum.AddTable
                Return " " & ParamName & " "
        End Select
        Return ""
    End Function

    Public Function WhereString() As String
        Dim returnresult As String
        ' Each fragment is wrapped in parentheses with surrounding spaces, so fragments can be
        ' joined without extra grouping. An unlisted WhereTest leaves the result Nothing.
        Select Case WhereTest
            Case ParamTestEnum.NoTest
                returnresult = ""
            Case ParamTestEnum.Equal
                returnresult = " (" & ParamName & " = @" & SafeParamName() & Index.ToString & ") "
            Case ParamTestEnum.NotEqual
                returnresult = " (" & ParamName & " <> @" & SafeParamName() & Index.ToString & ") "
            Case ParamTestEnum.GreaterThan
                returnresult = " (" & ParamName & " > @" & SafeParamName() & Index.ToString & ") "
            Case ParamTestEnum.GreaterThanOrEqual
                returnresult = " (" & ParamName & " >= @" & SafeParamName() & Index.ToString & ") "
            Case ParamTestEnum.LessThan
                returnresult = " (" & ParamName & " < @" & SafeParamName() & Index.ToString & ") "
            Case ParamTestEnum.LessThanOrEqual
                returnresult = " (" & ParamName & " <= @" & SafeParamName() & Index.ToString & ") "
            Case ParamTestEnum.NotNull
                returnresult = " (" & ParamName & " IS NOT NULL ) "
            Case ParamTestEnum.Null
                returnresult = " (" & ParamName & " IS NULL ) "
            Case ParamTestEnum.Passthrough
                ' Passthrough inserts ParamName as a raw condition and uses no value.
                returnresult = " (" & ParamName & ") "
            Case ParamTestEnum.LikeString
                returnresult = " (" & ParamName & " LIKE @" & SafeParamName() & Index.ToString & ") "
            Case ParamTestEnum.JoinField
                returnresult = " ( " & ParamName & " = " & ParamValue & " )"
            Case ParamTestEnum.InList
                ' ParamValue has to supply the parenthesised list itself; e.g. "(1,2,3)" gives " (
                ' Col IN (1,2,3))".
                returnresult = " ( " & ParamName & " IN " & ParamValue & ")"
            Case ParamTestEnum.NotInList
                returnresult = " ( " & ParamName & " NOT IN " & ParamValue & ")"
            Case ParamTestEnum.NotLikeString
                returnresult = " (" & ParamName & " NOT LIKE @" & SafeParamName() & Index.ToString & ") "
        End Select
        Return returnresult
    End Function
    Public Function OrderString() As String
        Select Case OrderCriteria
            Case OrderCriteriaEnum.None
                Return ""
            Case OrderCriteriaEnum.Ascending
                Return " " & ParamName & " ASC "
            Case OrderCriteriaEnum.Descending
                Return " " & ParamName & " DESC "
            Case OrderCriteriaEnum.TextAsNumericAscending
                ' Numeric text is left-padded with zeros to 50 characters so that string order
                ' matches numeric order. For example, "7" and "12" become 49 zeros plus "7" and 48
                ' zeros plus "12", which puts 7 first. Non-numeric values sort as they are.
                Return " case IsNumeric(" & ParamName & ") when 1 then Replicate('0', 50 - Len(" & ParamName & ")) + " & ParamName & " else " & ParamName & " end ASC"
        End Select
        Return ""
    End Function
End Class
