''' <summary>
''' The libraries as the sample uses them: the Windows Forms wrapper AxcVideoPlayer, placed as the
''' designer places it, and the interop's event model, reached through cVideoPlayer.
''' </summary>
Public Class LibraryTests
    ''' <summary>
    ''' Tallies of Play and Pause raised to this test's handlers; the Disposing test's lambda and
    ''' the interop test's OnPlay and OnPause all count into them.
    ''' </summary>
    Private plays, pauses As Integer

    ''' <summary>
    ''' Brackets the new control in BeginInit and EndInit, as the designer does, which attaches it;
    ''' calls made before this throw, as the first test shows.
    ''' </summary>
    Private Shared Function Attached() As AxVideo_Player_ActiveX.AxcVideoPlayer
        Dim player As New AxVideo_Player_ActiveX.AxcVideoPlayer()
        CType(player, ComponentModel.ISupportInitialize).BeginInit()
        CType(player, ComponentModel.ISupportInitialize).EndInit()
        Return player
    End Function

    Private Sub OnPlay()
        plays += 1
    End Sub

    Private Sub OnPause()
        pauses += 1
    End Sub

    ''' <summary>
    ''' Never added as a handler, so removing it must leave the Play handlers as they are.
    ''' </summary>
    Private Sub OnOther()
    End Sub

    <Fact>
    Public Sub AxcVideoPlayer_BeforeTheControlIsAttachedCallsThrow()
        Dim player As New AxVideo_Player_ActiveX.AxcVideoPlayer()
        ' Before attachment, both a method call and a property set throw
        ' InvalidActiveXStateException.
        Assert.Throws(Of AxVideo_Player_ActiveX.AxHost.InvalidActiveXStateException)(Function() player.PlayMovie())
        Assert.Throws(Of AxVideo_Player_ActiveX.AxHost.InvalidActiveXStateException)(Sub() player.Filename = "x.avi")
    End Sub

    <Fact>
    Public Sub AxcVideoPlayer_OpenMovieOpensFilenameAndAnOpenMediaHandlerMayChangeIt()
        Dim player = Attached()
        Dim movie As String = MakeAvi(5, 10)
        ' OpenMovie takes no name and opens whatever Filename holds, so the length is the 3-second
        ' movie's.
        player.Filename = MakeAvi(3, 10)
        Assert.Equal(0, player.OpenMovie())
        Assert.Equal(3, player.GetLengthInSec())
        Dim seen As String = Nothing
        AddHandler player.OpenMedia, Sub(sender, e)
                                         seen = e.sMediaFile
                                         e.sMediaFile = movie
                                     End Sub
        ' The handler sees "missing.avi" and rewrites e.sMediaFile to the 5-second movie, so the
        ' open succeeds with 0 and the length becomes 5.
        Assert.Equal(0, player.OpenMovieWindow("missing.avi", False))
        Assert.Equal("missing.avi", seen)
        Assert.Equal(5, player.GetLengthInSec())
    End Sub

    <Fact>
    Public Sub AxcVideoPlayer_AFailureReachesTheErrorEventErrorAndBothCheckErrorOverloads()
        Dim player = Attached()
        Dim number As Integer
        Dim message As String = Nothing
        AddHandler player.ErrorEvent, Sub(sender, e)
                                          number = e.lErrNumber
                                          message = e.sErrMessage
                                      End Sub
        Assert.Equal(0, player.Init())
        ' One nonzero code must show up in ErrorEvent, in the Error property and in both
        ' CheckError overloads, and all of them must give the same text.
        Dim code As Integer = player.OpenMovieWindow(NotAMovie(), False)
        Assert.NotEqual(0, code)
        Assert.Equal(code, number)
        Assert.Equal(code, player.Error)
        Assert.Equal("The file is not a playable AVI movie.", message)
        Assert.Equal(message, player.CheckError(code))
        Assert.Equal(message, player.CheckError())
    End Sub

    <Fact>
    Public Sub AxcVideoPlayer_DisposingDetachesItsEvents()
        Dim player = Attached()
        AddHandler player.Play, Sub(sender, e) plays += 1
        player.OpenMovieWindow(MakeAvi(5, 10), False)
        player.PlayMovie()
        player.Dispose()
        player.PlayMovie()
        ' Only the Play raised before Dispose counts; the PlayMovie after Dispose must not reach
        ' the handler.
        Assert.Equal(1, plays)
    End Sub

    <Fact>
    Public Sub Interop_EachAddAdvisesItsOwnSinkAndRemoveTakesOffOnlyTheFirstEqualHandler()
        Dim player = CType(CreateObject("Video_Player_ActiveX.cVideoPlayer"), Video_Player_ActiveX.cVideoPlayer)
        player.add_Play(AddressOf OnPlay)
        ' The same delegate is added twice, so one PlayMovie counts 2.
        player.add_Play(AddressOf OnPlay)
        player.add_Pause(AddressOf OnPause)
        player.OpenMovieWindow(MakeAvi(5, 10), False)
        player.PlayMovie()
        Assert.Equal(2, plays)
        Assert.Equal(0, pauses)
        player.remove_Play(AddressOf OnPlay)
        ' The first remove takes off one of the two OnPlay handlers, and the second matches
        ' nothing, so RestartMovie adds exactly one Play: 2 + 1 = 3.
        player.remove_Play(AddressOf OnOther)
        player.RestartMovie()
        Assert.Equal(3, plays)
        player.PauseMovie()
        Assert.Equal(1, pauses)
    End Sub

    <Fact>
    Public Sub Interop_OpenMediaPassesTheNameByReferenceAndErrorsCarryTheirText()
        Dim player = CType(CreateObject("Video_Player_ActiveX.cVideoPlayer"), Video_Player_ActiveX.cVideoPlayer)
        Dim message As String = Nothing
        ' The Error delegate gets the number and the text apart; this joins them as "code:text".
        player.add_Error(Sub(number, text) message = number & ":" & text)
        Dim code As Integer = player.OpenMovieWindow("missing.avi", False)
        Assert.Equal(code & ":The file was not found.", message)
        Dim movie As String = MakeAvi(5, 10)
        ' The handler takes the name ByRef, so assigning to it redirects the open.
        player.add_OpenMedia(Sub(ByRef file As String) file = movie)
        Assert.Equal(0, player.OpenMovieWindow("missing.avi", False))
        Assert.Equal(5, player.GetLengthInSec())
    End Sub
End Class
