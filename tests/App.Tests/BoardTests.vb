Namespace Puzzle
Public Class BoardTests
    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so ForgetSavedFiles runs before
    ''' every test here.
    ''' </summary>
    Public Sub New()
        ForgetSavedFiles()
    End Sub

    <Fact>
    Public Sub NormalGameStartsAShuffledTimedThreeByThreeBoard()
        Dim f As frmMain = NewGame("one.bmp", "two.bmp")
        Dim dicTiles As Dictionary(Of Integer, Object) = TilesBySlot(f)

        Assert.Equal(9, dicTiles.Count)
        ' The dictionary is keyed by slot, so a shuffled board needs at least one tile whose
        ' iIndex differs from its key; a board in order would fail this Contains.
        Assert.Contains(dicTiles, Function(kv) kv.Value.iIndex <> kv.Key)
        Assert.False(f.panMenu.Visible)
        ' The level clock starts at 10:00, and tmrLevel is already running so that the clock
        ' counts down.
        Assert.Equal("10:00", f.stpanTimeLeft.Text)
        Assert.True(f.tmrLevel.Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub ATileClickedOnItsOwnSlotIsAGoodMoveAndAnyOtherSlotABadOne()
        Dim f As frmMain = NewGame("one.bmp", "two.bmp")
        Dim dicTiles As Dictionary(Of Integer, Object) = TilesBySlot(f)
        ' First throws if every tile sat in its own slot. The image is kept so that the move can
        ' be checked by reference afterwards.
        Dim tileOff As Object = dicTiles.First(Function(kv) kv.Value.iIndex <> kv.Key).Value
        Dim iOwnSlot As Integer = tileOff.iIndex
        Dim imgTile As Image = tileOff.Image

        ClickOn(tileOff)
        ' The second click names the slot equal to the tile's iIndex. Afterwards that slot holds
        ' the same iIndex and the very same Image object, which makes it a good move.
        ClickOn(dicTiles(iOwnSlot))
        Assert.Equal("1", f.stpanGoodPoints.Text)
        Assert.Equal(iOwnSlot, dicTiles(iOwnSlot).iIndex)
        Assert.Same(imgTile, dicTiles(iOwnSlot).Image)

        ' The tile picked first is now in place, so another misplaced tile is looked up.
        tileOff = dicTiles.First(Function(kv) kv.Value.iIndex <> kv.Key).Value
        ClickOn(tileOff)
        ' Any slot but the tile's own makes a bad move.
        ClickOn(dicTiles.First(Function(kv) kv.Key <> tileOff.iIndex).Value)
        Assert.Equal("1", f.stpanBadPoints.Text)
        ' Two moves of two clicks each give 4, so every click is counted, not every move.
        Assert.Equal("4", f.stpanClicksCount.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub HelpCoversTheBoardWhileItsTimerCounts()
        Dim f As frmMain = NewGame("one.bmp", "two.bmp")

        f.btnShowPreview.PerformClick()
        Assert.True(f.picHelpPicture.Visible)
        ' The help picture has the board's exact bounds and child index 0, which puts it in front
        ' of every other control.
        Assert.Equal(f.pBoard.Bounds, f.picHelpPicture.Bounds)
        Assert.Equal(0, f.Controls.GetChildIndex(f.picHelpPicture))
        ' About 2.3 seconds of events let the help timer tick at least twice. The status bar shows
        ' one less than iHelpUsedTimer, so 3 ticks read "2".
        Pump(2300)
        Assert.True(f.iHelpUsedTimer >= 2)
        Assert.Equal(CStr(f.iHelpUsedTimer - 1), f.stpanHelpTimer.Text)

        f.btnShowPreview.PerformClick()
        Assert.False(f.picHelpPicture.Visible)
        Assert.False(f.tmrUsingHelp.Enabled)

        ' Stopping the game with the help open stops its timer too.
        f.btnShowPreview.PerformClick()
        f.StopGame()
        Assert.False(f.tmrUsingHelp.Enabled)

        ' The next game's level, solved without help, pays nothing for the last game's help.
        f.btnStart.PerformClick()
        SolveBoard(f)
        ' Help at 0 proves that starting the game cleared the help seconds used in the game
        ' before.
        Assert.Equal("Help: 0 x -1 = 0", f.lblLevelFinishedHelp.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub PauseHidesTheBoardAndStopsTheClock()
        Dim f As frmMain = NewGame("one.bmp", "two.bmp")

        f.btnPauseGame.PerformClick()
        Assert.False(f.pBoard.Visible)
        Assert.True(f.lblGamePausedT.Visible)
        Assert.False(f.tmrLevel.Enabled)

        f.btnPauseGame.PerformClick()
        Assert.True(f.pBoard.Visible)
        Assert.True(f.tmrLevel.Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub TheBoardFollowsTheGameStyleNotTheRowsAndColumns()
        Dim f As frmMain = NewMainForm()
        UsePicturesAsLevels(f, "one.bmp", "two.bmp")
        ' Style tab 1 with 4 rows gives a 4 by 4 board of 16 tiles.
        f.tabGameStyle.SelectedIndex = 1
        f.numRows.Value = 4
        f.btnStart.PerformClick()
        Assert.Equal(16, f.pBoard.Controls.Count)

        ' The help grid outlines every tile, the last row too.
        f.btnShowPreview.PerformClick()
        Dim tileCorner As Control = TilesBySlot(f)(16)
        ' Slot 16 is the last tile. A black pixel 20 below its top-left corner shows that the grid
        ' line also runs down the left edge of the bottom row.
        Assert.Equal(Color.Black.ToArgb, CType(f.picHelpPicture.Image, Bitmap).GetPixel(tileCorner.Left, tileCorner.Top + 20).ToArgb)

        f.StopGame()
        f.tabGameStyle.SelectedIndex = 0
        f.btnStart.PerformClick()
        Dim dicTiles As Dictionary(Of Integer, Object) = TilesBySlot(f)
        Dim tileOff As Object = dicTiles.First(Function(kv) kv.Value.iIndex <> kv.Key).Value
        ClickOn(tileOff)
        ClickOn(dicTiles(tileOff.iIndex))
        ' Back on style tab 0, numRows is still 4, yet the board has 9 tiles.
        Assert.Equal(9, dicTiles.Count)
        Assert.Equal("1", f.stpanGoodPoints.Text)
        f.Close()
    End Sub
End Class
End Namespace
