Namespace Puzzle
Public Class GameOverTests
    Public Sub New()
        ForgetSavedFiles()
    End Sub

    <Fact>
    Public Sub ASolvedLevelShowsItsScoreAndNextStartsTheNextLevel()
        Dim f As frmMain = NewGame("one.bmp", "two.bmp")
        Dim dicTiles As Dictionary(Of Integer, Object) = TilesBySlot(f)
        ' The level is set up with one bad move and about two seconds of help before it is solved,
        ' so every score line has a nonzero value.
        Dim tileOff As Object = dicTiles.First(Function(kv) kv.Value.iIndex <> kv.Key).Value
        ClickOn(tileOff)
        ClickOn(dicTiles.First(Function(kv) kv.Key <> tileOff.iIndex).Value)
        f.btnShowPreview.PerformClick()
        Pump(2300)
        f.btnShowPreview.PerformClick()
        SolveBoard(f)

        Assert.True(f.panLevelFinished.Visible)
        Assert.False(f.panPlyerName.Visible)
        Assert.Equal("Level Finished !", f.lblLevelFinishedTitle.Text)
        Dim iGood As Integer = f.stpanGoodPoints.Text
        Dim iHelp As Integer = f.stpanHelpTimer.Text
        ' The total is good times 10, minus 5 for the one bad move, plus the seconds left, minus
        ' the help seconds. For example, 8 good, 595 left and 2 help give 80 - 5 + 595 - 2 = 668.
        Dim iTotal As Integer = iGood * 10 - 5 + f.iLevelTimer - iHelp
        Assert.Equal("Good: " & iGood & " x 10 = " & iGood * 10, f.lblLevelFinishedGood.Text)
        Assert.Equal("Bad: 1 x -5 = -5", f.lblLevelFinishedBad.Text)
        Assert.Equal("Clicks: " & f.stpanClicksCount.Text, f.lblLevelFinishedClicks.Text)
        Assert.Equal("Time bonus: " & f.iLevelTimer, f.lblLevelFinishedTimeBonus.Text)
        Assert.Equal("Help: " & iHelp & " x -1 = " & -iHelp, f.lblLevelFinishedHelp.Text)
        Assert.Equal("Total: " & iTotal, f.lblLevelFinishedTotalScore.Text)

        ' Closing the panel moves the total into the player score and clears the per-level
        ' counters. The next level's 9-tile board is dealt.
        ClickOn(f.picCloseLevelFinished)
        Assert.False(f.panLevelFinished.Visible)
        Assert.Equal(CStr(iTotal), f.stpanPlayerScore.Text)
        Assert.Equal("0", f.stpanGoodPoints.Text)
        Assert.Equal("0", f.stpanHelpTimer.Text)
        Assert.Equal(0, f.iHelpUsedTimer)
        Assert.Equal(9, f.pBoard.Controls.Count)
        ' With both levels played, the third column of every level row reads YES.
        Assert.All(f.lstGameLevels.Items.Cast(Of ListViewItem), Sub(lvi) Assert.Equal("YES", lvi.SubItems(2).Text))
        f.Close()
    End Sub

    <Fact>
    Public Sub TheLastLevelAsksTheNameForTheHallOfFameThatTheNextStartLoads()
        ' With a single level, solving it ends the whole game, so the title changes and the name
        ' panel shows.
        Dim f As frmMain = NewGame("one.bmp")
        SolveBoard(f)

        Assert.Equal("Game Finished !", f.lblLevelFinishedTitle.Text)
        Assert.True(f.panPlyerName.Visible)
        ' The score label holds the same number as the total line.
        Assert.Equal(f.lblLevelFinishedTotalScore.Text, "Total: " & f.lblScore.Text)
        Dim sScore As String = f.lblScore.Text
        f.txtPlayerName.Text = "Alice"
        ClickOn(f.picCloseLevelFinished)
        Assert.True(f.panMenu.Visible)
        Assert.False(f.pBoard.Visible)
        ' After the name is taken, the form goes back to the menu at the size of the primary
        ' screen's working area.
        Assert.Equal(Screen.PrimaryScreen.WorkingArea.Size, f.Size)
        f.Close()

        ' The hall of fame is read by a new form. Its single row holds the score, the name, 1 and
        ' today's short date.
        f = NewMainForm()
        Dim lviRow As ListViewItem = Assert.Single(f.lstHallOfFame.Items.Cast(Of ListViewItem))
        Assert.Equal({sScore, "Alice", "1", Today.ToShortDateString}, lviRow.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(si) si.Text))
        f.Close()
    End Sub

    <Fact>
    Public Sub TheLevelTimeRunningOutEndsTheGameWithoutTimeBonus()
        Dim f As frmMain = NewGame("one.bmp", "two.bmp")
        ' With one second left, 1.6 seconds of events let tmrLevel run out before any tile is
        ' moved.
        f.iLevelTimer = 1
        Pump(1600)

        Assert.True(f.panLevelFinished.Visible)
        Assert.Equal("Game Over !", f.lblLevelFinishedTitle.Text)
        Assert.Equal("Time bonus: 0", f.lblLevelFinishedTimeBonus.Text)
        Assert.True(f.panPlyerName.Visible)
        Assert.False(f.tmrLevel.Enabled)

        ClickOn(f.picCloseLevelFinished)
        ' The row added after the timeout has 0 in the column that held 1 after the solved
        ' one-level game.
        Assert.Equal("0", f.lstHallOfFame.Items(0).SubItems(2).Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub ClearingTheHallOfFameAsksFirstAndForgetsTheSavedFile()
        Dim f As frmMain = NewMainForm()
        f.lstHallOfFame.Items.Add(New ListViewItem({"120", "Bob", "2", "1/2/2026"}))
        ' The row is saved first so that clearing has a Puzzle.hof file to delete.
        f.SaveHallOfFame()

        AnswerMessageBox(DialogResult.No)
        ' Answering No leaves both the row and the file.
        f.btnClearHOF.PerformClick()
        Assert.Equal(1, f.lstHallOfFame.Items.Count)

        AnswerMessageBox(DialogResult.Yes)
        f.btnClearHOF.PerformClick()
        Assert.Empty(f.lstHallOfFame.Items)
        Assert.False(File.Exists(Path.Combine(StartupFolder, "Puzzle.hof")))
        f.Close()
    End Sub
End Class
End Namespace
