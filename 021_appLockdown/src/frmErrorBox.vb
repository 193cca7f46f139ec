Imports System.Drawing.Drawing2D

Public Class frmErrorBox

#Region " Member Variables "

    ''' <summary>
    ''' Defaults to ErrorMsg, so until MsgType is assigned the paint handler draws the error
    ''' gradient and ReasonMsg logs its text, while the caption and icons keep whatever the designer
    ''' set.
    ''' </summary>
    Private _iMsgType As ErrorMsgType = ErrorMsgType.ErrorMsg
    Public Enum ErrorMsgType
        ErrorMsg = 0
        WarningMsg = 1
        InformationMsg = 2
    End Enum

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Methods and Events"

    ''' <summary>
    ''' Setting the type stores it, then copies the matching image from the picError, picWarning or
    ''' picInfo controls into both picMsg1 and picMsg2, sets the caption and repaints so the
    ''' gradient colour follows. Any exception is swallowed.
    ''' </summary>
    Public Property MsgType() As ErrorMsgType
        Get
            Return _iMsgType
        End Get
        Set(ByVal Value As ErrorMsgType)
            Try
                _iMsgType = Value
                Select Case Value
                    Case ErrorMsgType.ErrorMsg
                        Me.Text = "ERROR MESSAGE"
                        picMsg1.Image = picError.Image
                        picMsg2.Image = picError.Image

                    Case ErrorMsgType.WarningMsg
                        Me.Text = "WARNING MESSAGE"
                        picMsg1.Image = picWarning.Image
                        picMsg2.Image = picWarning.Image

                    Case ErrorMsgType.InformationMsg
                        Me.Text = "MESSAGE"
                        picMsg1.Image = picInfo.Image
                        picMsg2.Image = picInfo.Image

                    ' Integer values outside the enum, such as CType(5, ErrorMsgType), fall back
                    ' to the information look.
                    Case Else
                        Me.Text = "MESSAGE"
                        picMsg1.Image = picInfo.Image
                        picMsg2.Image = picInfo.Image
                End Select
                Me.Invalidate()
            Catch ex As Exception

            End Try
        End Set
    End Property

    Public Property UserActionMsg() As String
        Get
            Return txtUserAction.Text
        End Get
        Set(ByVal Value As String)
            txtUserAction.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter shows the text and, unless the current type is InformationMsg, also passes it to
    ''' the station's LogError. Set MsgType first: assigning ReasonMsg while the type is still the
    ''' ErrorMsg default logs the message. A logging failure is swallowed and the text stays shown.
    ''' </summary>
    Public Property ReasonMsg() As String
        Get
            Return txtReason.Text
        End Get
        Set(ByVal Value As String)
            txtReason.Text = Value
            Try

                If (_iMsgType <> ErrorMsgType.InformationMsg) Then
                    'try and log this to our error log file
                    libLockdown.Globals.GlobalSettings.Station.LogError(Value)
                End If
            Catch ex As Exception

            End Try
        End Set
    End Property

    Public Property ErrorTitle() As String
        Get
            Return lblMsgType.Text
        End Get
        Set(ByVal Value As String)
            lblMsgType.Text = Value
        End Set
    End Property

    Public Property ButtonText() As String
        Get
            Return cmdClose.Text
        End Get
        Set(ByVal Value As String)
            cmdClose.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Read only in the Load handler, so it must be set before the form is shown to take effect.
    ''' </summary>
    Public Property AlwaysShowScrollBar As Boolean = False

    ''' <summary>
    ''' Fills the whole client area with a 45-degree gradient from white to a colour chosen by the
    ''' current type: LightCoral for errors, Yellow for warnings, LightSteelBlue otherwise.
    ''' </summary>
    Private Sub frmErrorBox_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Try
            Dim myBrush As LinearGradientBrush
            Dim myGradientRect As Rectangle = New Rectangle(0, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height)
            Select Case _iMsgType
                Case ErrorMsgType.ErrorMsg
                    myBrush = New LinearGradientBrush(myGradientRect, Color.White, Color.LightCoral, 45)

                Case ErrorMsgType.WarningMsg
                    myBrush = New LinearGradientBrush(myGradientRect, Color.White, Color.Yellow, 45)

                Case ErrorMsgType.InformationMsg
                    myBrush = New LinearGradientBrush(myGradientRect, Color.White, Color.LightSteelBlue, 45)

                Case Else
                    myBrush = New LinearGradientBrush(myGradientRect, Color.White, Color.LightSteelBlue, 45)
            End Select
            e.Graphics.FillRectangle(myBrush, myGradientRect)
            myBrush.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Forces a full repaint so the gradient is stretched across the new size.
    ''' </summary>
    Private Sub frmErrorBox_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            Me.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the scroll-bar option into the user-action box once, when the form loads.
    ''' </summary>
    Private Sub frmErrorBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtUserAction.AlwaysInEditMode = Me.AlwaysShowScrollBar
    End Sub

#End Region

End Class
