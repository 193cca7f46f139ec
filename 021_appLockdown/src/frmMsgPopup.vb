''' <summary>
''' Popup that fades in to 0.8 opacity, waits, then fades out and closes itself. Set Title, Message
''' and MsgType before showing it, because painting reads them and the fade-in timer starts enabled.
''' </summary>
Public Class frmMsgPopup
   Private _iMsgType As ErrorMsgType
   Private _sMessage As String
   Private _sTitle As String

   Public Sub New()
      MyBase.New()

      'This call is required by the Windows Form Designer.
      InitializeComponent()

      'Add any initialization after the InitializeComponent() call
   End Sub

#Region "CONTROL PROPERTIES"
   'Holds the message
   Public Property Message() As String
      Get
         Return _sMessage
      End Get
      Set(ByVal Value As String)
         ' The message is only stored here and appears on the next paint, so set it before Show.
         _sMessage = Value
      End Set
   End Property

   'Holds the title
   Public Property Title() As String
      Get
         Return _sTitle
      End Get
      Set(ByVal Value As String)
         _sTitle = Value
         ' Unlike Message, the title label updates at once.
         lblTitle.Text = Value
      End Set
   End Property

   'Holds the message type
   Friend Property MsgType() As ErrorMsgType
      Get
         Return _iMsgType
      End Get
      Set(ByVal Value As ErrorMsgType)
         _iMsgType = Value
      End Set
   End Property

#End Region

#Region "PAINT"
   Private Sub frmMsgPopup_Paint( _
                  ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
      Try
         ' Paint background of title and of footer
         Dim rectangleTitle As New Rectangle(0, 0, Me.ClientRectangle.Width, CType(Me.ClientRectangle.Height \ 2, Int32))
         ' Each half is Height \ 2 pixels tall. With the 238-pixel client area that is 119 and
         ' 119; an odd height leaves the last row unpainted.
         Dim rectangleFooter As New Rectangle(0, CType(Me.ClientRectangle.Height \ 2, Int32), Me.ClientRectangle.Width, CType(Me.ClientRectangle.Height \ 2, Int32))

         ' Create brush for title
         Dim brushTitle As Drawing2D.LinearGradientBrush
         ' Create brush for bottom
         Dim brushFooter As Drawing2D.LinearGradientBrush

         Select Case _iMsgType
            Case ErrorMsgType.ErrorMsg
               brushTitle = New Drawing2D.LinearGradientBrush(rectangleTitle, Color.Pink, _
               Color.Red, 90)
               brushFooter = New Drawing2D.LinearGradientBrush(rectangleFooter, Color.Red, _
               Color.Pink, 90)
            Case ErrorMsgType.WarningMsg
               brushTitle = New Drawing2D.LinearGradientBrush(rectangleTitle, Color.White, _
                         Color.Yellow, 90)
               brushFooter = New Drawing2D.LinearGradientBrush(rectangleFooter, Color.Yellow, _
                        Color.White, 90)
            Case ErrorMsgType.InformationMsg
               brushTitle = New Drawing2D.LinearGradientBrush(rectangleTitle, Color.White, _
                       Color.LightSteelBlue, 90)
               brushFooter = New Drawing2D.LinearGradientBrush(rectangleFooter, Color.LightSteelBlue, _
                      Color.White, 90)
            ' PopupError and any unlisted type fall here and get the error colours.
            Case Else
               brushTitle = New Drawing2D.LinearGradientBrush(rectangleTitle, Color.Pink, _
               Color.Red, 90)
               brushFooter = New Drawing2D.LinearGradientBrush(rectangleFooter, Color.Red, _
               Color.Pink, 90)
         End Select


         ' Draw the rectangle
         e.Graphics.FillRectangle(brushTitle, rectangleTitle)
         e.Graphics.FillRectangle(brushFooter, rectangleFooter)
         ' Brushes hold GDI+ resources, so they are released on every paint.
         brushTitle.Dispose()
         brushFooter.Dispose()

         ' Draw a red border
         Dim borderPen As New Pen(Color.Red)
         borderPen.Width = 2
         e.Graphics.DrawRectangle(borderPen, New Rectangle(1, 1, Me.ClientRectangle.Width - 2, Me.ClientRectangle.Height - 2))
         borderPen.Dispose()

         ' Create font
         Dim fontMsg As New Font("Arial", 12)

         ' Create a rectangle to contain the message text
         Dim rectText As New RectangleF(Me.Width \ 8, Me.Height \ 3, _
                Me.Width - Me.Width \ 8, Me.Height - Me.Height \ 3)

         ' Print message
         Select Case _iMsgType
            Case ErrorMsgType.WarningMsg
               e.Graphics.DrawString(_sMessage, fontMsg, Brushes.Black, rectText, _
                      StringFormat.GenericDefault)
               ' Warning colours are white and yellow, so the title and message switch to black
               ' for contrast.
               lblTitle.ForeColor = Color.Black
            Case Else
               e.Graphics.DrawString(_sMessage, fontMsg, Brushes.White, rectText, _
                      StringFormat.GenericDefault)
         End Select
         fontMsg.Dispose()


      Catch ex As Exception

         ' Do not display an error message :
         ' It's currently painting - If any error is generated
         ' it's because it is currently drawing ... stop drawing
         ' so we avoid displaying some unusable errors ...
      End Try
   End Sub

   Private Sub frmMsgPopup_Resize( _
                ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
      Try
         ' For the auto resize display of the message and the title
         Me.Invalidate()
      Catch ex As Exception

         ' Do not display an error message :
         ' It's currently painting - If any error is generated
         ' it's because it is currently drawing ... stop drawing
         ' so we avoid displaying some unusable errors ...
      End Try
   End Sub
#End Region

#Region "EVENT HANDLER"
   Private Sub TimerFadeIn_Tick( _
         ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerFadeIn.Tick
      Try
         ' Opacity starts at 0 and rises 0.1 every 50 ms. The ">=" matters because repeated 0.1
         ' additions need not land exactly on 0.8, so this takes about 8 or 9 ticks (around 0.45
         ' s).
         If Me.Opacity >= 0.8 Then

            ' Fade in effect maximum reached ...
            TimerFadeIn.Enabled = False
            TimerWait.Enabled = True

            ' Beeps once, when the popup is fully shown, not on every tick.
            If _iMsgType = ErrorMsgType.PopupError Then
               Beep()
            End If
         Else

            ' Fade in effect maximum not reached ...
            ' So we increment opacity
            Me.Opacity += 0.1
         End If
      Catch ex As Exception

         ' If an error occurred, set opacity to 1 and don't check
         ' if there is an error because the result is the same ...
         Me.Opacity = 1
      End Try
   End Sub

   Private Sub frmMsgPopup_Load( _
         ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
      Try
         ' Places the popup at the bottom-right of the primary screen's working area, which
         ' excludes the taskbar.
         Me.Location = New Drawing.Point(Screen.PrimaryScreen.WorkingArea.Right - Me.Width, _
                                         Screen.PrimaryScreen.WorkingArea.Bottom - Me.Height)

      Catch ex As Exception

         ' Do not display an error message
      End Try
   End Sub

   Private Sub TimerWait_Tick( _
          ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerWait.Tick
      ' The 10 s wait runs once before fade-out begins.
      TimerWait.Enabled = False
      TimerFadOut.Enabled = True
   End Sub

   Private Sub TimerFadOut_Tick( _
         ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerFadOut.Tick
      Try
         ' From about 0.8 this takes roughly six 50 ms steps. The timer is stopped before Close so
         ' no later tick runs again.
         If Me.Opacity <= 0.2 Then

            ' If fade out effect is at its end, kill the timer
            TimerFadOut.Enabled = False

            ' Then close the form
            Me.Close()
         Else

            ' Fade out effect isn't at its end, so we decrement the
            ' opacity value
            Me.Opacity -= 0.1
         End If
      Catch ex As Exception

         ' If an error is generated, close the form
         Me.Close()
      End Try
   End Sub

   Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
      ' Close the popup when the user clicks on the Close button
      Me.Close()
   End Sub

#End Region

End Class
