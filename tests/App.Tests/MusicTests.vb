Namespace Puzzle
''' <summary>
''' Checks music playback on the main form: in-order play that wraps around, random order,
''' timer-driven track changes, stopping, and picking a track from the playlist. Each test first
''' clears saved files and builds a fresh form. AddTwoTracks then puts short.wav (1 s) ahead of
''' long.wav (3 s). Assertions read the player labels, the played flags and the player object.
''' </summary>
Public Class MusicTests
    Public Sub New()
        ForgetSavedFiles()
    End Sub

    Private Function NewGameWithTwoTracks(ByVal bRandom As Boolean) As frmMain
        Dim f As frmMain = NewMainForm()
        UsePicturesAsLevels(f, "one.bmp")
        AddTwoTracks(f)
        ' The checkbox is set before Start is clicked, so music begins in the chosen order.
        f.chkMusicRandom.Checked = bRandom
        f.btnStart.PerformClick()
        Return f
    End Function

    Private Function PlayedFlags(ByVal f As frmMain) As IEnumerable(Of String)
        ' Column 2 holds each row's played flag, in playlist order: short.wav first, then
        ' long.wav.
        Return f.lstPlaylist.Items.Cast(Of ListViewItem).Select(Function(lvi) lvi.SubItems(2).Text)
    End Function

    <Fact>
    Public Sub AGamePlaysThePlaylistInTurnAndStartsItOver()
        Dim f As frmMain = NewGameWithTwoTracks(False)
        Assert.True(f.btnSkipMusicTrack.Enabled)
        Assert.Equal("short.wav", f.lblPlayerTitle.Text)
        Assert.Equal("0:01", f.lblPlayerDuration.Text)
        Assert.Equal({"Yes", "No"}, PlayedFlags(f))

        f.btnSkipMusicTrack.PerformClick()
        Assert.Equal("long.wav", f.lblPlayerTitle.Text)
        Assert.Equal("0:03", f.lblPlayerDuration.Text)

        f.btnSkipMusicTrack.PerformClick()
        Assert.Equal("short.wav", f.lblPlayerTitle.Text)
        ' Skipping past the last track starts over, so the played flags return to one Yes and one
        ' No.
        Assert.Equal({"Yes", "No"}, PlayedFlags(f))

        ' The timer hands the volume on and, at the end of the track, starts the next one.
        f.trkVolume.Value = 250
        ' 2.5 s outlasts the 1 s track, so the timer must move on to long.wav.
        Pump(2500)
        Assert.Equal("long.wav", f.lblPlayerTitle.Text)
        Assert.Equal(250, f.MyApiVideo.Volume)
        Pump(1200)
        ' 1.2 s into the 3 s track, the clock has moved but the track has not ended.
        Assert.NotEqual("0:00", f.lblPlayerTime.Text)

        f.btnStopMusic.PerformClick()
        Assert.False(f.tmrMusicTimer.Enabled)
        Assert.False(f.MyApiVideo.IsPlaying)
        f.Close()
    End Sub

    <Fact>
    Public Sub RandomOrderPlaysEveryTrackBeforeOneAgain()
        Dim f As frmMain = NewGameWithTwoTracks(True)
        Dim sFirst As String = f.lblPlayerTitle.Text

        f.btnSkipMusicTrack.PerformClick()
        Assert.NotEqual(sFirst, f.lblPlayerTitle.Text)
        ' With two tracks, the second random pick has to be the other one, so both are flagged.
        Assert.Equal({"Yes", "Yes"}, PlayedFlags(f))
        f.Close()
    End Sub

    <Fact>
    Public Sub TheTrackMenuAndADoubleClickedRowPlayThatTrack()
        Dim f As frmMain = NewMainForm()
        AddTwoTracks(f)
        Dim lviLong As ListViewItem = f.lstPlaylist.Items(1)

        f.lstPlaylist.FocusedItem = lviLong
        Raise(f.lstPlaylist, "DoubleClick", EventArgs.Empty)
        Assert.Equal("long.wav", f.lblPlayerTitle.Text)
        ' Column 1 holds the folder, so the player's file name is that folder plus the title.
        Assert.Equal(lviLong.SubItems(1).Text & "long.wav", f.MyApiVideo.FileName)
        Assert.True(f.MyApiVideo.IsPlaying)

        f.conmnuMusicTrack.MenuItems(0).PerformClick()
        Assert.Equal("short.wav", f.lblPlayerTitle.Text)
        f.Close()
    End Sub
End Class
End Namespace
