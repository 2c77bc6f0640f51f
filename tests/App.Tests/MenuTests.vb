Namespace Puzzle
Public Class MenuTests
    Public Sub New()
        ForgetSavedFiles()
    End Sub

    ''' <summary>
    ''' Returns the first-column text of each row in list order, so whole lists can be compared
    ''' against arrays.
    ''' </summary>
    Private Function Rows(ByVal lst As ListView) As IEnumerable(Of String)
        Return lst.Items.Cast(Of ListViewItem).Select(Function(lvi) lvi.Text)
    End Function

    Private Sub DoubleClickRow(ByVal lst As ListView, ByVal sText As String)
        ' FocusedItem and Selected are both set to the row before DoubleClick is raised, so the
        ' handler finds the row whichever of the two it reads.
        lst.FocusedItem = lst.Items.Cast(Of ListViewItem).First(Function(lvi) lvi.Text = sText)
        lst.FocusedItem.Selected = True
        Raise(lst, "DoubleClick", EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub TheLevelsBrowserOpensFoldersGoesUpAndPreviewsPictures()
        Dim f As frmMain = NewMainForm()
        Dim sFolder As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(sFolder, "inner"))
        MakePicture(Path.Combine(sFolder, "inner", "cat.jpg"))
        File.WriteAllText(Path.Combine(sFolder, "notes.txt"), "not a picture")
        BrowseTo(f, sFolder)
        ' The listing puts ".." first, then folders. notes.txt isn't a picture and is left out,
        ' and cat.jpg sits inside "inner", so neither shows here.
        Assert.Equal({"..", "inner"}, Rows(f.lstLevels))

        DoubleClickRow(f.lstLevels, "inner")
        Assert.Equal(Path.Combine(sFolder, "inner"), f.txtCurrentFolder.Text)
        ' Picture rows drop the extension, so cat.jpg is listed as cat.
        Assert.Equal({"..", "cat"}, Rows(f.lstLevels))

        ' A picture chosen with the keyboard shows too: Mono moves the focus after the selection.
        f.lstLevels.FocusedItem = f.lstLevels.Items(0)
        f.lstLevels.Items(1).Selected = True
        f.lstLevels.FocusedItem = f.lstLevels.Items(1)
        Raise(f.lstLevels, "KeyUp", New KeyEventArgs(Keys.Down))
        Assert.NotNull(f.picPreview.Image)

        DoubleClickRow(f.lstLevels, "..")
        Assert.Equal(sFolder, f.txtCurrentFolder.Text)

        ' From the root into a folder, and up again to the root.
        BrowseTo(f, "/")
        DoubleClickRow(f.lstLevels, "home")
        Assert.Equal("/home", f.txtCurrentFolder.Text)
        DoubleClickRow(f.lstLevels, "..")
        Assert.Equal("/", f.txtCurrentFolder.Text)
        ' Each folder shown keeps the one column it was given.
        Assert.Equal(2, f.lstLevels.Columns.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub TheLevelListIsBuiltSavedAndOpenedAgain()
        Dim f As frmMain = NewMainForm()
        UsePicturesAsLevels(f, "one.bmp", "two.gif")
        Dim sLevels() As String = Rows(f.lstGameLevels).ToArray
        ' The two pictures are listed without extensions, in an order the browser decides, so they
        ' are sorted before comparing.
        Assert.Equal({"one", "two"}, sLevels.OrderBy(Function(sLevel) sLevel))
        Dim sList As String = Path.Combine(NewFolder(), "mine.imf")
        CallAfterDialog(f, "SaveList", sList)
        ' Saving the list shows the file's full path in lblListFilename.
        Assert.Equal(sList, f.lblListFilename.Text)

        f.lstGameLevels.FocusedItem = f.lstGameLevels.Items(0)
        f.lstGameLevels.Items(0).Selected = True
        AnswerMessageBox(DialogResult.Yes)
        ' With Yes, Delete removes only the selected first row and leaves sLevels(1).
        Raise(f.lstGameLevels, "KeyDown", New KeyEventArgs(Keys.Delete))
        Assert.Equal({sLevels(1)}, Rows(f.lstGameLevels))
        ' Cancelled in the save dialog, which offers the list's file name, the list isn't saved.
        AnswerMessageBox(DialogResult.Cancel)
        f.btnSaveList.PerformClick()

        ' With Yes, a new list empties the levels and clears the file name label.
        AnswerMessageBox(DialogResult.Yes)
        f.btnNewList.PerformClick()
        Assert.Empty(f.lstGameLevels.Items)
        Assert.Equal("", f.lblListFilename.Text)

        CallAfterDialog(f, "OpenList", sList)
        ' Opening the file brings the levels back in their saved order and enables saving again.
        Assert.Equal(sLevels, Rows(f.lstGameLevels))
        Assert.Equal(sList, f.lblListFilename.Text)
        Assert.True(f.btnSaveList.Enabled)

        ' Every level selected and deleted leaves no selection to preview.
        f.lstGameLevels.FocusedItem = f.lstGameLevels.Items(0)
        For Each lvi As ListViewItem In f.lstGameLevels.Items
            lvi.Selected = True
        Next
        AnswerMessageBox(DialogResult.Yes)
        Raise(f.lstGameLevels, "KeyDown", New KeyEventArgs(Keys.Delete))
        Assert.Empty(f.lstGameLevels.Items)
        ' With no levels left, btnSaveList is disabled.
        Assert.False(f.btnSaveList.Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub APictureOverOneMegabyteIsAddedOnlyWhenTheAnswerIsYes()
        Dim f As frmMain = NewMainForm()
        Dim sFolder As String = NewFolder()
        ' A 700 by 500 bitmap at four bytes a pixel takes 1,400,000 bytes of pixel data, over one
        ' megabyte.
        Using bmp As New Bitmap(700, 500)
            bmp.Save(Path.Combine(sFolder, "big.bmp"), Imaging.ImageFormat.Bmp)
        End Using
        Directory.CreateDirectory(Path.Combine(sFolder, "inner"))
        BrowseTo(f, sFolder)
        ' The folder row selected with the picture is passed over.
        Assert.Equal({"..", "inner", "big"}, Rows(f.lstLevels))
        ' Row 1 is the folder "inner" and row 2 the picture, and both end up selected.
        f.lstLevels.FocusedItem = f.lstLevels.Items(1)
        f.lstLevels.Items(1).Selected = True
        f.lstLevels.Items(2).Selected = True

        AnswerMessageBox(DialogResult.Cancel)
        f.btnAddFileToList.PerformClick()
        ' Cancel keeps the list as the new form had it, holding only Blank.gif.
        Assert.Equal({"Blank.gif"}, Rows(f.lstGameLevels))

        AnswerMessageBox(DialogResult.Yes)
        f.btnAddFileToList.PerformClick()
        ' Yes adds the picture, named without its extension; the folder row adds nothing.
        Assert.Equal({"Blank.gif", "big"}, Rows(f.lstGameLevels))
        f.Close()
    End Sub

    <Fact>
    Public Sub RemovedTracksLeaveThePlaylistAndTheTrackMenu()
        Dim f As frmMain = NewMainForm()
        AddTwoTracks(f)
        ' Ctrl+A selects both tracks. The second is deselected so that Delete removes only the
        ' first.
        Raise(f.lstPlaylist, "KeyDown", New KeyEventArgs(Keys.Control Or Keys.A))
        Assert.Equal(2, f.lstPlaylist.SelectedItems.Count)
        f.lstPlaylist.Items(1).Selected = False

        AnswerMessageBox(DialogResult.Yes)
        Raise(f.lstPlaylist, "KeyDown", New KeyEventArgs(Keys.Delete))
        Assert.Equal({"long.wav"}, Rows(f.lstPlaylist))
        ' Single throws unless exactly one menu item is left. Clicking it loads the remaining
        ' track into the player.
        f.conmnuMusicTrack.MenuItems.Cast(Of MenuItem).Single().PerformClick()
        Assert.Equal("long.wav", f.lblPlayerTitle.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub TheSettingsSavedOnCloseComeBackAtTheNextStart()
        Dim f As frmMain = NewMainForm()
        UsePicturesAsLevels(f, "one.bmp", "two.bmp")
        Dim sLevels() As String = Rows(f.lstGameLevels).ToArray
        Dim sList As String = Path.Combine(NewFolder(), "saved.imf")
        CallAfterDialog(f, "SaveList", sList)
        AddTwoTracks(f)
        ' Index 0 of the difficulty list reads back as Hard.
        f.cmbGameDifficultLevel.SelectedIndex = 0
        f.rdbtnLevelsOrderRandom.Checked = True
        f.chkInGameMusic.Checked = False
        f.chkMusicRandom.Checked = True
        f.chkSoundOn.Checked = False
        ' Closing the form writes the settings, and the new form below must read them back.
        f.Close()

        f = NewMainForm()
        Assert.Equal("Hard", f.cmbGameDifficultLevel.Text)
        Assert.True(f.rdbtnLevelsOrderRandom.Checked)
        Assert.False(f.rdbtnLevelsOrderNormal.Checked)
        Assert.False(f.chkInGameMusic.Checked)
        Assert.True(f.chkMusicRandom.Checked)
        Assert.False(f.chkSoundOn.Checked)
        Assert.Equal({"short.wav", "long.wav"}, Rows(f.lstPlaylist))
        Assert.Equal(2, f.conmnuMusicTrack.MenuItems.Count)
        Assert.Equal(sList, f.lblListFilename.Text)
        Assert.Equal(sLevels, Rows(f.lstGameLevels))
        f.Close()
    End Sub

    <Fact>
    Public Sub ExitAsksFirstWhileAGameRuns()
        Dim f As frmMain = NewMainForm()
        ' With a game running, answering No to the exit question keeps the board on screen.
        f.btnStart.PerformClick()

        AnswerMessageBox(DialogResult.No)
        f.btnExit.PerformClick()
        Assert.True(f.pBoard.Visible)
        f.Close()
    End Sub
End Class
End Namespace
