' Defines the kinds of disbursement, turns each into the text shown to a user, and supplies an
' enumerator that steps through a fixed number of positions. The enumerator keeps only a row
' counter: it starts at -1, MoveNext raises it and reports True while it is at most MaxType, and
' Reset returns it to -1. DisplayDisbursementTypeSelect and the enumerator share no state.
#Region "Disbursement Type"

Public Class DisbursementType
    Public Enum DisbursementTypeEnum
        None
        CashFromDrawer
        Check
        CashFromDrawerCheck
        ACH
        DueToCounty
    End Enum

    ''' <summary>
    ''' MoveNext compares its counter with this bound, so one pass covers counter values 0 through
    ''' 4.
    ''' </summary>
    Public Const MaxType As Integer = 4

    ''' <summary>
    ''' Any enum value without its own case falls through to "UNKNOWN".
    ''' </summary>
    Public Function DisplayDisbursementTypeSelect(ByVal Type As DisbursementTypeEnum) As String
        Select Case Type
            Case DisbursementTypeEnum.CashFromDrawer
                Return "Cash taken from the Cash Drawer"
            Case DisbursementTypeEnum.Check
                Return "Check"
            Case DisbursementTypeEnum.CashFromDrawerCheck
                Return "Check plus Cash taken from the Cash Drawer"
            Case DisbursementTypeEnum.None
                Return "No distribution.  Leave the money in the account."
            Case DisbursementTypeEnum.ACH
                Return "ACH"
            Case Else
                Return "UNKNOWN"
        End Select
    End Function

    Public Function GetEnumerator() As System.Collections.IEnumerator
        Return New DisbursementTypeEnumerator
    End Function

    Public Class DisbursementTypeEnumerator
        Implements Collections.Generic.IEnumerator(Of DisbursementType)

        ''' <summary>
        ''' -1 stands for before the first position, so the first MoveNext lands on 0.
        ''' </summary>
        Private _iCurrentRow As Integer = -1

        Public Sub Dispose() Implements System.IDisposable.Dispose
        End Sub

        Private ReadOnly Property IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        ReadOnly Property Current() As DisbursementType Implements System.Collections.Generic.IEnumerator(Of DisbursementType).Current
            Get
                Return Nothing
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            ' From -1, successive calls return True at 0, 1, 2, 3 and 4, then False at 5. The
            ' counter keeps rising on later calls, so it stays False until Reset.
            _iCurrentRow += 1

            If _iCurrentRow > DisbursementType.MaxType Then
                Return False
            Else
                Return True
            End If
        End Function

        ''' <summary>
        ''' Puts the counter back before the first position, so the next MoveNext starts a fresh
        ''' pass of five steps.
        ''' </summary>
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub
    End Class

End Class
#End Region
