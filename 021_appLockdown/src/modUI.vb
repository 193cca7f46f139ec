Imports Infragistics.Win.BestFitManagement
Imports System.Drawing.Drawing2D
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid

Module modUI

	Public CopyrightEndYear As String = "2022"

	Private LockdownCopyrightMsg As String = "© 2004-" & CopyrightEndYear & " Example Software Corp.  All Rights Reserved."
	Private UnionCopyrightMsg As String = "© 2004-" & CopyrightEndYear & " All Rights Reserved."
	Public Copyright As String = LockdownCopyrightMsg

	Public Enum DirectionOptions
		Left
		Up
		Right
		Down
	End Enum

	''' <summary>
	''' Values are animation durations in milliseconds.
	''' </summary>
	Public Enum Speed
		Slow = 500
		Fast = 100
	End Enum

	Public Const ShowSplashTitle As Boolean = True
	Public Const SplashSoftwareName As String = "Resident Banking System"
	Public Const Form1Name As String = "Lockdown Resident Banking"
	Public Const AboutScreenName As String = "Lockdown Resident Banking"
	Public Const Form1AboutMenu As String = "About Lockdown"
	Public Const MsgBoxTitle As String = "Lockdown"
	Public Const EventLogSource As String = "Lockdown"
	Public Const UpgradeTitle As String = "Lockdown"
	Public Const AssemblyTitle As String = "Lockdown"
	Public Const AssemblyDescription As String = "Lockdown Resident Banking System"
	Public Const HelpCenterSoftwareName As String = "Lockdown"
	Public Const FixTransactionSoftwarename As String = "Lockdown"
	Public Const NotifyIconText As String = "Lockdown"
	Public Const LoginTitle As String = "Lockdown Login"

	Public Const ShowMainStatusWatermark As Boolean = True

	''' <summary>
	''' Pixels added or removed per animation step.
	''' </summary>
	Private Const SlideStep As Integer = 25

	' Slide a control into view
	' Slides from top-left corner as it is appearing
    Public Sub SlideOpen(ByVal Control As Control, ByVal Direction As DirectionOptions)
        SlideOpen(Control, Direction, modUI.Speed.Fast)
    End Sub

	' Slide a control into view
	' Slides from top-left corner as it is appearing
    Public Sub SlideOpen(ByVal Control As Control, ByVal Direction As DirectionOptions, ByVal Speed As Speed)

		Dim TS As TimeSpan = TimeSpan.FromMilliseconds(Speed)
		SlideOpen(Control, Direction, TS)

	End Sub

	' Slide a control into view
	' Slides from top-left corner as it is appearing
	Public Sub SlideOpen(ByVal Control As Control, ByVal Direction As DirectionOptions, ByVal Duration As TimeSpan)

		Dim FullValue As Integer
		Dim FullTop As Integer = Control.Top
		Dim FullLeft As Integer = Control.Left
		Dim FullWidth As Integer = Control.Width
		Dim FullHeight As Integer = Control.Height
		' The animation blocks the calling thread with Thread.Sleep, so the UI does not respond
		' until it finishes.
		Dim TotalMilliseconds As Integer = CInt(Duration.TotalMilliseconds)
		Dim DelayFraction As TimeSpan

		' Set the location to the top left
		' Focus on either height or width depending on whether we're
		' sliding up/down or left/right
		Select Case Direction
			Case DirectionOptions.Down
				FullValue = Control.Height
				Control.Height = 0
			Case DirectionOptions.Up
				Control.Top += Control.Height
				FullValue = Control.Height
				Control.Height = 0
			Case DirectionOptions.Right
				FullValue = Control.Width
				Control.Width = 0
			Case DirectionOptions.Left
				Control.Left += Control.Width
				FullValue = Control.Width
				Control.Width = 0
		End Select

		Control.Visible = True

		' If we aren't changing anything, skip the animation
		If FullValue > 0 Then
			' Delay per step is the duration divided by the step count: height 200 at Fast gives 8
			' steps of 12.5 ms.
			DelayFraction = TimeSpan.FromMilliseconds(TotalMilliseconds / (FullValue / SlideStep))
		Else
			DelayFraction = TimeSpan.Zero
		End If

		' For a size of 200 this runs 7 times, reaching 175; the reset below supplies the rest,
		' and also covers sizes that are not a multiple of 25. A size of 0 runs no steps.
		For I As Integer = 0 To FullValue - SlideStep - 1 Step SlideStep
			Select Case Direction
				Case DirectionOptions.Down
					' We're going down, so just expand the height
					Control.Height += SlideStep
				Case DirectionOptions.Up
					' We're going up, so move the top up while
					' expanding the height
					Control.Top -= SlideStep
					Control.Height += SlideStep
				Case DirectionOptions.Right
					Control.Width += SlideStep
				Case DirectionOptions.Left
					Control.Left -= SlideStep
					Control.Width += SlideStep
			End Select
			If DelayFraction <> TimeSpan.Zero Then
				' Refresh repaints at once, since the message loop cannot paint while this thread
				' sleeps.
				Control.Refresh()
				Threading.Thread.Sleep(DelayFraction)
			End If
		Next

		' Reset in case something screwed around
		Control.Left = FullLeft
		Control.Top = FullTop
		Control.Width = FullWidth
		Control.Height = FullHeight

	End Sub

	' Slide a control out of view
	' Slides toward the top-left corner as it is disappearing
	Public Sub SlideClosed(ByVal Control As Control, ByVal Direction As DirectionOptions)
		SlideClosed(Control, Direction, modUI.Speed.Fast)
	End Sub

	' Slide a control out of view
	' Slides toward the top-left corner as it is disappearing
	Public Sub SlideClosed(ByVal Control As Control, ByVal Direction As DirectionOptions, ByVal Speed As Speed)

		Dim TS As TimeSpan = TimeSpan.FromMilliseconds(Speed)
		SlideClosed(Control, Direction, TS)

	End Sub

	' Slide a control out of view
	' Slides toward the top-left corner as it is disappearing
	Public Sub SlideClosed(ByVal Control As Control, ByVal Direction As DirectionOptions, ByVal Duration As TimeSpan)

		Dim FullValue As Integer
		Dim TotalMilliseconds As Integer = CInt(Duration.TotalMilliseconds)
		Dim DelayFraction As TimeSpan

		' Determine how far we need to slide, and how big the
		' slide steps are
		Select Case Direction
			Case DirectionOptions.Up, DirectionOptions.Down
				FullValue = Control.Height
			Case DirectionOptions.Left, DirectionOptions.Right
				FullValue = Control.Width
		End Select

		' If we aren't changing anything, skip the animation
		If FullValue > 0 Then
			DelayFraction = TimeSpan.FromMilliseconds(TotalMilliseconds / (FullValue / SlideStep))
		Else
			DelayFraction = TimeSpan.Zero
		End If

		' Slide toward the top left, decreasing the appropriate dimension
		' (height for up/down, width for left/right)
		For I As Integer = FullValue To SlideStep + 1 Step -SlideStep
			Select Case Direction
				Case DirectionOptions.Up
					Control.Height -= SlideStep
				Case DirectionOptions.Down
					Control.Height -= SlideStep
					Control.Top += SlideStep
				Case DirectionOptions.Left
					Control.Width -= SlideStep
					Control.Left += SlideStep
				Case DirectionOptions.Right
					Control.Width -= SlideStep
			End Select
			If DelayFraction <> TimeSpan.Zero Then
				' The parent is repainted so the area the control gives up is redrawn; a control
				' with no parent is only resized.
				If Not Control.Parent Is Nothing Then Control.Parent.Refresh()
				Threading.Thread.Sleep(DelayFraction)
			End If
		Next

		' Reset things to the way they were so we can re-display it as needed
		' Set it back to its original size it if was collapsed
		Control.Visible = False
		Select Case Direction
			Case DirectionOptions.Up, DirectionOptions.Down
				Control.Height = FullValue
			Case DirectionOptions.Left, DirectionOptions.Right
				Control.Width = FullValue
		End Select

	End Sub

	''' <summary>
	''' Focused labels use 11 pt bold and unfocused ones 10 pt bold; any error while setting the
	''' font is ignored.
	''' </summary>
	Public Sub LabelFocus(ByVal lbl As UltraLabel)
		Try

			lbl.Appearance.FontData.SizeInPoints = 11
			lbl.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.[True]

		Catch ex As Exception
		End Try

	End Sub
	Public Sub LabelUnFocus(ByVal lbl As UltraLabel)
		Try

			lbl.Appearance.FontData.SizeInPoints = 10
			lbl.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.[True]

		Catch ex As Exception
		End Try

	End Sub


End Module
