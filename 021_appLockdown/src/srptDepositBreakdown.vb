''' <summary>
''' Subreport that prints money-order and check deposit details side by side, one pair per detail
''' row, with alternating row shading. Setting either list property creates the enumerator that
''' FetchData later advances, so both properties must be set before the report runs. FetchData moves
''' both enumerators together and stores the current strings in fields. Detail_Format then copies
''' those fields into the labels and flips the shade.
''' </summary>
Public Class srptDepositBreakdown
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Starts False, so the first printed row is white and later rows alternate with Gainsboro.
    ''' </summary>
    Dim _Shade As Boolean
    Dim _iPageNumber As Long = 0
    Dim _MODepositDetails As New List(Of String)
    Dim _MODepositListEnumerator As IEnumerator
    Dim _CheckDepositDetails As New List(Of String)
    Dim _CheckListEnumerator As IEnumerator
    Dim _MODetail As String
    Dim _CheckDetail As String

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Property MODepositDetails() As List(Of String)
        Get
            Return _MODepositDetails
        End Get
        Set(ByVal value As List(Of String))
            _MODepositDetails = value
            ' Each assignment restarts enumeration from the start of the new list.
            _MODepositListEnumerator = _MODepositDetails.GetEnumerator
        End Set
    End Property

    Public Property CheckDepositDetails() As List(Of String)
        Get
            Return _CheckDepositDetails
        End Get
        Set(ByVal value As List(Of String))
            _CheckDepositDetails = value
            _CheckListEnumerator = _CheckDepositDetails.GetEnumerator
        End Set
    End Property

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format

        'Print the info only if name is not nothing
        If IsNothing(_MODetail) = False AndAlso IsNothing(_CheckDetail) = False Then
            lblMoneyOrder.Text = _MODetail
            lblCheck.Text = _CheckDetail
            'Set the back color
            If _Shade Then
                Detail.BackColor = Color.Gainsboro
            Else
                Detail.BackColor = Color.White
            End If
            ' Toggling only for printed rows keeps the alternation unbroken.
            _Shade = Not _Shade
        End If
    End Sub

    Private Sub rptDetails_FetchData(sender As Object, eArgs As FetchEventArgs) Handles MyBase.FetchData
        ' Or does not short-circuit, so both enumerators advance on every fetch, and rows continue
        ' until both lists run out; for example, 3 money orders and 1 check give 3 rows.
        If _MODepositListEnumerator.MoveNext() Or
            _CheckListEnumerator.MoveNext() Then
            eArgs.EOF = False

            Try
                ' Once the shorter list is past its end, reading Current fails and the catch
                ' leaves that cell empty.
                _MODetail = CStr(_MODepositListEnumerator.Current)
            Catch ex As Exception
                _MODetail = String.Empty
            End Try

            Try
                _CheckDetail = CStr(_CheckListEnumerator.Current)
            Catch ex As Exception
                _CheckDetail = String.Empty
            End Try
        Else
            eArgs.EOF = True
        End If
    End Sub
End Class
