' Stand-in for the Infragistics WinForms controls: the in-memory data source (Infragistics.Win.UltraWinDataSource), kept in a DataTable.
Imports System.Data
Imports Infragistics.Win

Namespace Global.Infragistics.Win.UltraWinDataSource

    Public Class UltraDataColumn
        Public Sub New(key As String)
            Me.Key = key
        End Sub
        Public ReadOnly Property Key As String
        Public Property DataType As Type = GetType(String)
        Public Property DefaultValue As Object
        ''' <summary>
        ''' ReadOnly is only stored here, and the table column it feeds stays writable, whereas
        ''' Infragistics' data source makes a read-only column uneditable in a bound grid.
        ''' </summary>
        Public Property [ReadOnly] As DefaultableBoolean
    End Class

    Public Class UltraDataColumnsCollection
        Private ReadOnly _band As UltraDataBand
        Friend Sub New(band As UltraDataBand)
            _band = band
        End Sub
        Public Sub AddRange(columns As Object())
            For Each c In columns
                _band.ColumnAdded(DirectCast(c, UltraDataColumn))
            Next
        End Sub
    End Class

    ''' <summary>Child bands the designer lists; the source keeps one table.</summary>
    Public Class UltraDataBandsCollection
        Private ReadOnly _bands As New List(Of UltraDataBand)
        ''' <summary>
        ''' Child bands are only collected here, and no table, relation or child rows come of them,
        ''' unlike Infragistics' data source, where each child band gives every row child rows.
        ''' </summary>
        Public Sub AddRange(bands As Object())
            For Each b In bands
                _bands.Add(DirectCast(b, UltraDataBand))
            Next
        End Sub
    End Class

    ''' <summary>A band: the columns of the source's table.</summary>
    Public Class UltraDataBand
        Friend ReadOnly Table As DataTable
        Public Sub New(key As String)
            Table = New DataTable(key)
            Columns = New UltraDataColumnsCollection(Me)
        End Sub
        Public Property Key As String
            Get
                Return Table.TableName
            End Get
            Set(value As String)
                Table.TableName = value
            End Set
        End Property
        Public ReadOnly Property Columns As UltraDataColumnsCollection
        Public ReadOnly Property ChildBands As New UltraDataBandsCollection
        Public Property [ReadOnly] As DefaultableBoolean
        Public Property AllowAdd As DefaultableBoolean
        Public Property AllowDelete As DefaultableBoolean
        Friend Sub ColumnAdded(c As UltraDataColumn)
            If Table.Columns.Contains(c.Key) Then Return
            Dim dc As DataColumn = Table.Columns.Add(c.Key, If(c.DataType, GetType(String)))
            If c.DefaultValue IsNot Nothing Then dc.DefaultValue = c.DefaultValue
        End Sub
    End Class

    ''' <summary>A row of the source; values by column key.</summary>
    Public Class UltraDataRow
        Friend ReadOnly Row As DataRow
        Friend Sub New(row As DataRow)
            Me.Row = row
        End Sub
        Default Public Property Item(key As String) As Object
            Get
                Return Row(key)
            End Get
            Set(value As Object)
                Row(key) = If(value, DBNull.Value)
            End Set
        End Property
    End Class

    Public Class UltraDataRowsCollection
        Private ReadOnly _source As UltraDataSource
        Friend Sub New(source As UltraDataSource)
            _source = source
        End Sub
        Public Function Add() As UltraDataRow
            Dim r As DataRow = _source.Band.Table.NewRow()
            _source.Band.Table.Rows.Add(r)
            Return New UltraDataRow(r)
        End Function
        Public Sub Clear()
            _source.Band.Table.Rows.Clear()
        End Sub
    End Class

    ''' <summary>An in-memory table a grid binds to; its rows are added by code.</summary>
    Public Class UltraDataSource
        Inherits Component
        Implements IListSource, ISupportInitialize

        Public Sub New()
            Band = New UltraDataBand("Band 0")
            Rows = New UltraDataRowsCollection(Me)
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            container?.Add(Me)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Public ReadOnly Property Band As UltraDataBand
        Public ReadOnly Property Rows As UltraDataRowsCollection
        Public ReadOnly Property ContainsListCollection As Boolean Implements IListSource.ContainsListCollection
            Get
                Return False
            End Get
        End Property
        Public Function GetList() As IList Implements IListSource.GetList
            Return Band.Table.DefaultView
        End Function
    End Class
End Namespace
