' A PrintDocument that also carries an array of receipt text lines, a page number and an offset
' for the code that prints it.
Imports System.Drawing.Printing

Public Class Receipt

    Inherits System.Drawing.Printing.PrintDocument
    Private _Text() As String
    Public Property Text() As String()
        Get
            Return _Text
        End Get
        Set(ByVal value As String())
            _Text = value
        End Set
    End Property

    Private _PageNumber As Integer
    Public Property PageNumber() As Integer
        Get
            Return _PageNumber
        End Get
        Set(ByVal value As Integer)
            _PageNumber = value
        End Set
    End Property

    Private _Offset As Integer
    Public Property offset() As Integer
        Get
            Return _Offset
        End Get
        Set(ByVal value As Integer)
            _Offset = value
        End Set
    End Property

    ''' <summary>
    ''' Stores the given array as Text; PageNumber and offset keep the Integer default of 0.
    ''' </summary>
    Sub New(ByVal textLines() As String)

        '   Set Default Values
        Me.Text = textLines

    End Sub

End Class
