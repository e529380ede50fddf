' A form that drives a video player ActiveX control. A file is chosen through an open dialog, and
' Play opens it in the control's window, sizes the picture to the control, starts playback and
' logs device details. Timer1 then copies the playback position into a slider and label. The form
' keeps its state in controls: the file path in lblMovieFile's text, the pause state in cmdPause's
' caption, and full-screen mode in bFullScreenFlag. The player is initialized on load and released
' on close, and its events append timestamped lines to txtStatus.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmMain
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Set by the full-screen button and cleared by Stop. While it is true, each timer tick that
	''' finds the status "Stopped" calls ResumeMovie, so full-screen playback restarts.
	''' </summary>
	Public bFullScreenFlag As Boolean
	
	
	Private Sub cmdBack_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBack.Click
		' Steps back by the jump box's count of frames; the box must hold an integer or CInt throws.
		Call cVideoPlayer1.StepFrames(-CInt(txtJumpFrame.Text))
	End Sub
	
	Private Sub cmdFullScreen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFullScreen.Click
		Call cVideoPlayer1.PlayFullScreen()
		bFullScreenFlag = True
	End Sub
	
	Private Sub cmdOriginalSize_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOriginalSize.Click
		' Reuses the resize handler, so the picture fills the player control again and any custom
		' size set by cmdResize is undone.
		frmMain_Resize(Me, New System.EventArgs())
	End Sub
	
	Private Sub cmdResize_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdResize.Click
		' The movie is always placed at the top-left corner. Non-numeric text in either box makes
		' CInt throw.
		Call cVideoPlayer1.SizeLocateMovie(0, 0, CInt(txtWidth.Text), CInt(txtHeight.Text))
	End Sub
	
	Private Sub cmdSelect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSelect.Click
		CommonDialog1Open.ShowDialog()
		If Err.Number = 0 Then
			' Only a non-blank file name replaces the label, so a blank result keeps the earlier
			' selection. cmdPlay relies on the label being empty to know nothing was chosen.
			If Trim(CommonDialog1Open.FileName) <> "" Then
				lblMovieFile.Text = CommonDialog1Open.FileName
			Else
				Exit Sub
			End If
		End If
	End Sub
	
	Private Sub cmdPause_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPause.Click
		' The button caption doubles as the pause state; the player's Play, UnPause and StopPlay
		' events reset it, whichever button started or stopped the movie.
		If cmdPause.Text = "Pause" Then
			Call cVideoPlayer1.PauseMovie()
			cmdPause.Text = "UnPause"
		Else
			Call cVideoPlayer1.ResumeMovie()
			cmdPause.Text = "Pause"
		End If
	End Sub
	
	Private Sub cmdPlay_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPlay.Click
		Dim nRet As Integer
		Dim sDebug As String
		' A paused movie is resumed here. Because it is then playing, the next check exits without
		' reopening the file.
		If cVideoPlayer1.IsMoviePaused Then
			Call cVideoPlayer1.ResumeMovie()
			cmdPause.Text = "Pause"
		End If
		If cVideoPlayer1.IsMoviePlaying Then Exit Sub
		' If no file has been chosen, the dialog opens. If the label is still empty afterwards,
		' the Else branch exits.
		If lblMovieFile.Text = "" Then cmdSelect_Click(cmdSelect, New System.EventArgs())
		
		If lblMovieFile.Text <> "" Then
			' A nonzero return is an error code, which CheckError turns into text for the message
			' below.
			nRet = cVideoPlayer1.OpenMovieWindow(lblMovieFile.Text, False)
			picLogo.Visible = False
		Else
			Exit Sub
		End If
		If nRet <> 0 Then
			Call MsgBox("Cannot open the video file:" & vbCrLf & cVideoPlayer1.CheckError(nRet) & vbCrLf & vbCrLf & "Please make sure the codec installed correctly, and the video file is correct.", MsgBoxStyle.Information)
			Exit Sub
		End If
		
		lblTotal.Text = cVideoPlayer1.SecondsAsTimeString(cVideoPlayer1.GetLengthInSec())
		
		' The slider works in seconds. For example, a 600-second movie gives Max 600 and a tick
		' and page step of 6.
		sldPosition.Max = cVideoPlayer1.GetLengthInSec
		sldPosition.TickFrequency = cVideoPlayer1.GetLengthInSec / 100
		sldPosition.LargeChange = cVideoPlayer1.GetLengthInSec / 100
		' Converting pixels to twips and dividing by twips per pixel gives back the pixel size.
		' For example, 320 px becomes 4800 twips at 15 per pixel, then 320 again. The picture
		' therefore fills the control.
		Call cVideoPlayer1.SizeLocateMovie(0, 0, VB6.PixelsToTwipsX(cVideoPlayer1.Width) / VB6.TwipsPerPixelX, VB6.PixelsToTwipsY(cVideoPlayer1.Height) / VB6.TwipsPerPixelY)
		' If playback fails, the movie is closed so the next Play opens it fresh.
		If cVideoPlayer1.PlayMovie <> 0 Then
			Call MsgBox("Cannot play this movie", MsgBoxStyle.Information)
			Call cVideoPlayer1.CloseMovie()
		Else
			sDebug = sDebug & "*****************************" & vbCrLf
			sDebug = sDebug & "GetCurrentSize:" & cVideoPlayer1.GetCurrentSize & vbCrLf
			sDebug = sDebug & "GetDefaultSize:" & cVideoPlayer1.GetDefaultSize & vbCrLf
			sDebug = sDebug & "GetDeviceName:" & cVideoPlayer1.GetDeviceName & vbCrLf
			sDebug = sDebug & "GetDeviceVersion:" & cVideoPlayer1.GetDeviceVersion & vbCrLf
			sDebug = sDebug & "GetFormatLength:" & cVideoPlayer1.GetFormatLength & vbCrLf
			sDebug = sDebug & "GetFramePerSecRate:" & cVideoPlayer1.GetFramePerSecRate & "fps" & vbCrLf
			sDebug = sDebug & "GetRate:" & cVideoPlayer1.GetRate & vbCrLf
			sDebug = sDebug & "GetVideoStatus:" & cVideoPlayer1.GetVideoStatus & vbCrLf
			sDebug = sDebug & "GetAudioStatus:" & cVideoPlayer1.GetAudioStatus & vbCrLf
			sDebug = sDebug & "*****************************" & vbCrLf
			txtStatus.Text = txtStatus.Text & sDebug
			' Polling starts only after playback has started successfully.
			Timer1.Enabled = True
		End If
	End Sub
	
	Private Sub cmdStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStop.Click
		' Rewinds, stops and closes the movie. The slider is reset and the timer turned off so the
		' position is not read from a closed movie.
		Call cVideoPlayer1.SetPositionTo(0)
		Call cVideoPlayer1.StopMovie()
		Call cVideoPlayer1.CloseMovie()
		sldPosition.Value = 0
		Timer1.Enabled = False
		bFullScreenFlag = False
	End Sub
	
	Private Sub cmdGotoNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGotoNext.Click
		Call cVideoPlayer1.StepFrames(CInt(txtJumpFrame.Text))
	End Sub
	
	Private Sub cmdReplay_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReplay.Click
		' Replay resumes playback. The timer also calls this handler to restart a stopped movie in
		' full-screen mode.
		Call cVideoPlayer1.ResumeMovie()
	End Sub
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Call cVideoPlayer1.ResumeMovie()
	End Sub
	
	Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Init has to run before any other player call. DeInit on close pairs with it.
		Call cVideoPlayer1.Init("Trial Mode.")
		
	End Sub

    Private Sub frmMain_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' The picture fills the player control again, as after Play. Resize also comes while the
        ' designer builds the form, before the player is attached.
        On Error Resume Next
        Call cVideoPlayer1.SizeLocateMovie(0, 0, VB6.PixelsToTwipsX(cVideoPlayer1.Width) / VB6.TwipsPerPixelX, VB6.PixelsToTwipsY(cVideoPlayer1.Height) / VB6.TwipsPerPixelY)
    End Sub

    Private Sub frmMain_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Call cVideoPlayer1.DeInit()
    End Sub

	
	Private Sub sldPosition_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles sldPosition.ClickEvent
		' The slider value is in seconds because Max was set to the movie length in seconds, so it
		' can be passed straight to SetPositionTo.
		Call cVideoPlayer1.SetPositionTo(sldPosition.Value)
	End Sub
	
	Private Sub sldPosition_MouseDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComctlLib.ISliderEvents_MouseDownEvent) Handles sldPosition.MouseDownEvent
		' Stops the timer while the user holds the thumb, so ticks cannot move it before the click
		' seeks.
		Timer1.Enabled = False
	End Sub
	
	Private Sub sldPosition_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComctlLib.ISliderEvents_MouseUpEvent) Handles sldPosition.MouseUpEvent
		Timer1.Enabled = True
	End Sub
	
	Private Sub Slider1_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Slider1.Scroll
		' Slider1's value is passed unchanged as the volume, so its range decides the volume
		' range.
		Call cVideoPlayer1.SetVolume(Slider1.Value)
	End Sub
	
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		' Both the slider and the label show seconds, matching the range set in cmdPlay.
		sldPosition.Value = cVideoPlayer1.GetPositionInSec
		lblPos.Text = cVideoPlayer1.SecondsAsTimeString(cVideoPlayer1.GetPositionInSec)
		Debug.Print(Trim(cVideoPlayer1.GetStatus()) & " ->" & bFullScreenFlag)
		' The status string is trimmed before it is compared with "Stopped".
		If bFullScreenFlag And (Trim(cVideoPlayer1.GetStatus()) = "Stopped") Then
			cmdReplay_Click(cmdReplay, New System.EventArgs())
		End If
	End Sub
	
	Private Sub cVideoPlayer1_OpenMedia(ByVal eventSender As System.Object, ByVal eventArgs As AxVideo_Player_ActiveX.__cVideoPlayer_OpenMediaEvent) Handles cVideoPlayer1.OpenMedia
		txtStatus.Text = txtStatus.Text & TimeOfDay & ":Open Media:" & eventArgs.sMediaFile & vbCrLf
	End Sub
	
	Private Sub cVideoPlayer1_Pause(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cVideoPlayer1.Pause
		txtStatus.Text = txtStatus.Text & TimeOfDay & ":Pause" & vbCrLf
	End Sub
	
	Private Sub cVideoPlayer1_Play(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cVideoPlayer1.Play
		txtStatus.Text = txtStatus.Text & TimeOfDay & ":Play" & vbCrLf
		cmdPause.Text = "Pause"
	End Sub
	
	Private Sub cVideoPlayer1_StopPlay(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cVideoPlayer1.StopPlay
		txtStatus.Text = txtStatus.Text & TimeOfDay & ":Stop Play" & vbCrLf
		cmdPause.Text = "Pause"
	End Sub
	
	Private Sub cVideoPlayer1_UnPause(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cVideoPlayer1.UnPause
		txtStatus.Text = txtStatus.Text & TimeOfDay & ":UnPause" & vbCrLf
		cmdPause.Text = "Pause"
	End Sub
	
	Private Sub cVideoPlayer1_ErrorEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxVideo_Player_ActiveX.__cVideoPlayer_ErrorEvent) Handles cVideoPlayer1.ErrorEvent
		' The message is followed by the error number in parentheses.
		txtStatus.Text = txtStatus.Text & TimeOfDay & ":Error." & eventArgs.sErrMessage & "(" & eventArgs.lErrNumber & ")" & vbCrLf
	End Sub
End Class
