' Stand-in for Topaz.SigPlusNET, the control of a Topaz signature pad (a device that is not
' here). This plain control lets 021 frmSignature run: it stands for a connected pad, takes the
' ink drawn on it with the mouse while the tablet is on, and gives that ink back as an image.
' The pad's own screen (LCD) and keypad hotspots are not there: LCD calls draw nothing and no
' hotspot is ever pressed. Only the members frmSignature calls exist.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Topaz

    Public Class SigPlusNET
        Inherits Control

        Private ReadOnly _strokes As New List(Of List(Of Point))
        Private _tabletState As Integer
        Private _imageXSize As Integer = 240
        Private _imageYSize As Integer = 40

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        ''' <summary>True: the pad this control stands for is always connected.</summary>
        Public Function TabletConnectQuery() As Boolean
            Return True
        End Function

        ''' <summary>1 turns the tablet on (ink is taken), 0 turns it off.</summary>
        Public Sub SetTabletState(ByVal state As Integer)
            _tabletState = state
        End Sub

        Public Function GetTabletState() As Integer
            Return _tabletState
        End Function

        Public Sub SetTabletComTest(ByVal state As Integer)
        End Sub

        ' The tablet's coordinate ranges: the ink here is in the control's own pixels.
        Public Sub SetTabletXStart(ByVal value As Integer)
        End Sub

        Public Sub SetTabletXStop(ByVal value As Integer)
        End Sub

        Public Sub SetTabletYStart(ByVal value As Integer)
        End Sub

        Public Sub SetTabletYStop(ByVal value As Integer)
        End Sub

        Public Sub SetTabletLogicalXSize(ByVal value As Integer)
        End Sub

        Public Sub SetTabletLogicalYSize(ByVal value As Integer)
        End Sub

        ' The pad's screen and keypad.
        Public Sub LCDRefresh(ByVal mode As Integer, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer)
        End Sub

        Public Sub LCDSendGraphic(ByVal destination As Integer, ByVal mode As Integer, ByVal x As Integer, ByVal y As Integer, ByVal graphic As Bitmap)
        End Sub

        Public Sub LCDSetWindow(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer)
        End Sub

        Public Sub SetLCDCaptureMode(ByVal mode As Integer)
        End Sub

        Public Sub SetSigWindow(ByVal coords As Integer, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer)
        End Sub

        Public Sub KeyPadAddHotSpot(ByVal keyCode As Integer, ByVal coords As Integer, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer)
        End Sub

        ''' <summary>0: the pad's hotspots are never pressed here.</summary>
        Public Function KeyPadQueryHotSpot(ByVal keyCode As Integer) As Integer
            Return 0
        End Function

        ''' <summary>Drops the ink.</summary>
        Public Sub ClearTablet()
            _strokes.Clear()
            Invalidate()
        End Sub

        Public Sub ClearSigWindow(ByVal inside As Integer)
            ClearTablet()
        End Sub

        ''' <summary>The number of ink points taken.</summary>
        Public Function NumberOfTabletPoints() As Integer
            Return _strokes.Sum(Function(s) s.Count)
        End Function

        Public Sub SetImageXSize(ByVal size As Integer)
            _imageXSize = size
        End Sub

        Public Sub SetImageYSize(ByVal size As Integer)
            _imageYSize = size
        End Sub

        ''' <summary>The ink, scaled from the control onto an image of the size set.</summary>
        Public Function GetSigImage() As Bitmap
            Dim image As New Bitmap(_imageXSize, _imageYSize)
            Using g As Graphics = Graphics.FromImage(image)
                g.Clear(Color.White)
                g.ScaleTransform(CSng(_imageXSize / Math.Max(1, Width)), CSng(_imageYSize / Math.Max(1, Height)))
                DrawInk(g)
            End Using
            Return image
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If _tabletState = 1 AndAlso e.Button = MouseButtons.Left Then
                _strokes.Add(New List(Of Point) From {e.Location})
                Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If _tabletState = 1 AndAlso e.Button = MouseButtons.Left AndAlso _strokes.Count > 0 Then
                _strokes(_strokes.Count - 1).Add(e.Location)
                Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.Clear(BackColor)
            DrawInk(e.Graphics)
        End Sub

        Private Sub DrawInk(ByVal g As Graphics)
            Using pen As New Pen(ForeColor, 2)
                For Each stroke As List(Of Point) In _strokes
                    If stroke.Count > 1 Then g.DrawLines(pen, stroke.ToArray()) Else g.FillRectangle(pen.Brush, stroke(0).X, stroke(0).Y, 2, 2)
                Next
            End Using
        End Sub
    End Class

End Namespace
