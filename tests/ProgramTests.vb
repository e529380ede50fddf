''' <summary>
''' The program's jobs, each run as a user runs it: through frmMain's buttons and sliders, with the
''' player control that the form places.
''' </summary>
Public Class ProgramTests
    Implements IDisposable

    ''' <summary>
    ''' A new instance runs each test, so each test gets a freshly shown form, and Dispose closes it
    ''' afterwards.
    ''' </summary>
    Private ReadOnly form As frmMain = OpenForm()
    Private ReadOnly player As AxVideo_Player_ActiveX.AxcVideoPlayer = form.cVideoPlayer1

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    ''' <summary>
    ''' Filling lblMovieFile first keeps cmdPlay from asking for a file; every movie runs at 10 fps.
    ''' </summary>
    Private Sub Play(ByVal seconds As Integer)
        form.lblMovieFile.Text = MakeAvi(seconds, 10)
        form.cmdPlay.PerformClick()
    End Sub

    ''' <summary>
    ''' Counts occurrences from the length the text loses when they are removed. For example, "ab"
    ''' in "abab": (4 - 0) \ 2 = 2. text must not be empty.
    ''' </summary>
    Private Function Count(ByVal text As String) As Integer
        Return (form.txtStatus.Text.Length - form.txtStatus.Text.Replace(text, "").Length) \ text.Length
    End Function

    <Fact>
    Public Sub Start_OpensTheWindowWithThePlayerAndClosingDeInitialisesIt()
        Assert.True(form.Visible)
        Assert.Equal("avivideo", player.GetDeviceName())
        Play(5)
        form.Close()
        ' Closing the form de-initialises the player, which leaves it Stopped with zero length.
        Assert.Equal("Stopped", player.GetStatus())
        Assert.Equal(0, player.GetLengthInMS())
    End Sub

    <Fact>
    Public Sub SelectVideo_ShowsTheChosenPathAndKeepsThePreviousOnCancel()
        Dim movie As String = MakeAvi(5, 10)
        ' Cancel before any choice leaves the label empty, and a later Cancel keeps the path
        ' chosen before it.
        AnswerModal(AddressOf form.cmdSelect.PerformClick, Sub(d) AnswerFileDialog(d, Nothing, "Cancel"))
        Assert.Equal("", form.lblMovieFile.Text)
        AnswerModal(AddressOf form.cmdSelect.PerformClick, Sub(d) AnswerFileDialog(d, movie, "Open"))
        Assert.Equal(movie, form.lblMovieFile.Text)
        AnswerModal(AddressOf form.cmdSelect.PerformClick, Sub(d) AnswerFileDialog(d, Nothing, "Cancel"))
        Assert.Equal(movie, form.lblMovieFile.Text)
    End Sub

    <Fact>
    Public Sub Play_WithNoFileChosenAsksForOneThenOpensLogsAndShowsTheLength()
        Dim movie As String = MakeAvi(5, 10)
        ' No file is chosen, so cmdPlay opens the file dialog first, and the path typed there is
        ' opened and logged.
        AnswerModal(AddressOf form.cmdPlay.PerformClick, Sub(d) AnswerFileDialog(d, movie, "Open"))
        Assert.Contains(":Open Media:" & movie & vbCrLf, form.txtStatus.Text)
        Assert.Contains(":Play" & vbCrLf, form.txtStatus.Text)
        Assert.Contains("GetDefaultSize:320x240" & vbCrLf & "GetDeviceName:avivideo", form.txtStatus.Text)
        Assert.Contains("GetFramePerSecRate:10fps", form.txtStatus.Text)
        ' The 5-second length is shown as H:MM:SS, and the position slider's Max is set in
        ' seconds.
        Assert.Equal("0:00:05", form.lblTotal.Text)
        Assert.Equal(5, form.sldPosition.Max)
        Assert.True(form.Timer1.Enabled)
        Assert.False(form.picLogo.Visible)
        Assert.Equal("Playing", player.GetStatus())
    End Sub

    <Fact>
    Public Sub Play_ABadFileShowsCheckErrorsTextAndLogsTheError()
        form.lblMovieFile.Text = NotAMovie()
        Dim message As String = Nothing
        ' The error opens a message box, whose text is read before it is closed; nothing is
        ' played, and the timer stays off.
        AnswerModal(AddressOf form.cmdPlay.PerformClick, Sub(box) message = ReadAndClose(box))
        Assert.Contains("Cannot open the video file:" & vbCrLf & "The file is not a playable AVI movie." & vbCrLf, message)
        Assert.Contains(":Error.The file is not a playable AVI movie.(2)", form.txtStatus.Text)
        Assert.DoesNotContain(":Play", form.txtStatus.Text)
        Assert.False(form.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub Position_FollowsPlaybackOnceASecond()
        Play(5)
        ' Pumping messages for 2.5 s lets the once-a-second timer tick twice, so both the label
        ' and the slider read 2 seconds.
        Pump(2500)
        Assert.Equal("0:00:02", form.lblPos.Text)
        Assert.Equal(2, form.sldPosition.Value)
    End Sub

    <Fact>
    Public Sub Pause_TogglesWithItsCaptionAndWhatResumesOrStopsThePausedMovieResetsIt()
        Play(5)
        form.cmdPause.PerformClick()
        Assert.Equal("UnPause", form.cmdPause.Text)
        Assert.True(player.IsMoviePaused())
        form.cmdPause.PerformClick()
        Assert.Equal("Pause", form.cmdPause.Text)
        Assert.True(player.IsMoviePlaying())
        ' Pause, UnPause, Pause, then Play on the paused movie logs a second UnPause instead of
        ' reopening, which gives 2 of each and only one Open Media.
        form.cmdPause.PerformClick()
        form.cmdPlay.PerformClick()
        Assert.Equal("Pause", form.cmdPause.Text)
        Assert.True(player.IsMoviePlaying())
        Assert.Equal(2, Count(":Pause" & vbCrLf))
        Assert.Equal(2, Count(":UnPause" & vbCrLf))
        Assert.Equal(1, Count(":Open Media:"))
        ' After each pause, Replay, Full Screen and Stop must each put the caption back to
        ' "Pause".
        For Each button As Button In {form.cmdReplay, form.cmdFullScreen, form.cmdStop}
            form.cmdPause.PerformClick()
            button.PerformClick()
            Assert.Equal("Pause", form.cmdPause.Text)
        Next
    End Sub

    <Fact>
    Public Sub Stop_RewindsStopsClosesAndStopsTheTimer()
        Play(5)
        ' Playback runs for a while first, so that rewinding the slider to 0 shows.
        Pump(1200)
        form.cmdStop.PerformClick()
        Assert.Contains(":Stop Play" & vbCrLf, form.txtStatus.Text)
        Assert.Equal(0, form.sldPosition.Value)
        Assert.False(form.Timer1.Enabled)
        Assert.Equal("Stopped", player.GetStatus())
        Assert.Equal(0, player.GetLengthInMS())
    End Sub

    <Fact>
    Public Sub FullScreen_ReplaysAtEachEndUntilStop()
        Play(1)
        form.cmdFullScreen.PerformClick()
        Assert.True(form.bFullScreenFlag)
        ' The 1-second movie ends several times in 3.3 s, and in full screen each end replays it,
        ' which logs an UnPause.
        Pump(3300)
        Assert.True(Count(":UnPause") >= 1)
        form.cmdStop.PerformClick()
        Assert.False(form.bFullScreenFlag)
    End Sub

    <Fact>
    Public Sub BackAndNext_StepByTheFrameBoxsCountOfFrames()
        Play(10)
        form.cmdPause.PerformClick()
        ' Paused at 5 s. At 10 fps, Next by 10 frames is 1 s (5000 to 6000 ms), and Back by 20
        ' frames is 2 s (6000 to 4000 ms).
        player.SetPositionTo(5)
        Pump(1100)
        form.txtJumpFrame.Text = "10"
        form.cmdGotoNext.PerformClick()
        Assert.Equal(6000, player.GetPositionInMS())
        form.txtJumpFrame.Text = "20"
        form.cmdBack.PerformClick()
        Assert.Equal(4000, player.GetPositionInMS())
    End Sub

    <Fact>
    Public Sub ResizeAndOriginal_SizeThePictureToTheBoxesAndBackToThePlayer()
        Play(5)
        form.cmdResize.PerformClick()
        ' Resize sizes the picture to the form's size boxes, 260x340 here, and Original Size
        ' returns it to the player control's own width and height.
        Assert.Equal("260x340", player.GetCurrentSize())
        form.cmdOriginalSize.PerformClick()
        Assert.Equal(player.Width & "x" & player.Height, player.GetCurrentSize())
    End Sub

    <Fact>
    Public Sub ReplayAndAbout_ResumeAndStartAgainAfterTheEnd()
        Play(1)
        ' After 1.2 s the 1-second movie has ended and stopped; Replay starts it again from near
        ' the beginning.
        Pump(1200)
        Assert.Equal("Stopped", player.GetStatus())
        form.cmdReplay.PerformClick()
        Assert.Equal("Playing", player.GetStatus())
        Assert.True(player.GetPositionInMS() < 500)
        form.cmdPause.PerformClick()
        ' Command1 must resume the movie that was just paused.
        form.Command1.PerformClick()
        Assert.Equal("Playing", player.GetStatus())
    End Sub

    <Fact>
    Public Sub Seek_HoldingThePositionSliderPausesTheTimerAndReleasingMovesTheMovie()
        Play(10)
        Dim press As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
        ' OnMouseDown makes the slider raise MouseDownEvent, which stops the timer; OnMouseUp
        ' raises MouseUpEvent and ClickEvent, which seek to the slider's 7 s and restart the
        ' timer.
        UserInput(form.sldPosition, "OnMouseDown", press)
        Assert.False(form.Timer1.Enabled)
        form.sldPosition.Value = 7
        UserInput(form.sldPosition, "OnMouseUp", press)
        Assert.True(form.Timer1.Enabled)
        Assert.Equal(7, player.GetPositionInSec())
    End Sub

    <Fact>
    Public Sub Volume_TheSliderSetsThePlayersVolume()
        ' Each Right key moves the TrackBar by its SmallChange of 1, so two presses reach 2, and
        ' the player's volume follows.
        UserInput(form.Slider1, "OnKeyDown", New KeyEventArgs(Keys.Right))
        UserInput(form.Slider1, "OnKeyDown", New KeyEventArgs(Keys.Right))
        Assert.Equal(2, form.Slider1.Value)
        Assert.Equal(2, player.GetVolume())
    End Sub
End Class
