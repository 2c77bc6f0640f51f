' Handles the puzzle form's user events: tile clicks, starting, pausing and stopping a game,
' editing the level list, browsing folders, controlling the playlist and keeping the Hall of Fame.
' A tile click either marks a first tile or, when one is already marked, tries to swap the two.
' Each move is scored, and the level ends when CheckForLevelFinished agrees. Game state lives in
' shared form fields such as BoardMatrix, bItemIsChecked, iClickedX, iClickedY, iGameLevel and the
' timer counters. btnStart_Click sizes the board, sets iNormalGameSize and then calls NextLevel.
' The level and track lists keep a path or folder in their second column, and the track menu
' mirrors the playlist row for row.
Imports System.IO
Imports Puzzle.myWav

Namespace Puzzle
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Receives a board tile as sender and reads its Left, Top, BorderStyle and iIndex late-bound.
    ''' The first click marks a tile. The second click is a good move only if the marked tile's
    ''' iIndex equals the number derived from the second tile's cell; the two tiles then trade
    ''' images and indexes.
    ''' </summary>
    Private Sub ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i, j As Integer

        'First clear the border
        For j = 0 To iNormalGameSize
            ' The bounds are inclusive, so iNormalGameSize 3 clears a 4 by 4 grid, and BoardMatrix
            ' needs at least iNormalGameSize + 1 entries in each dimension.
            For i = 0 To iNormalGameSize
                BoardMatrix(j, i).BorderStyle = BorderStyle.None
            Next i
        Next j

        'Then if nothing was previously selected, select it
        stpanClicksCount.Text = stpanClicksCount.Text + 1
        ' bItemIsChecked means a tile is already marked, so this branch handles the second click
        ' of a pair.
        If bItemIsChecked = True Then
            ' The Double quotients of the tile's position are rounded into the Integers, giving
            ' the column j and row i of the clicked cell.
            j = sender.left / sngRecWidth
            i = sender.top / sngRecHeight
            ' The target number is j times the number of columns across the preview, plus i, plus
            ' 1. With 4 columns, a click at j 2, i 1 gives 2*4 + 2 = 10, so only a marked tile
            ' whose iIndex is 10 may move there.
            If iClickedItem = j * CInt(picPreview.Width / sngRecWidth) + (i + 1) Then
                Dim imgTmp As Image
                Dim iIndex As Integer

                ' Image and iIndex are swapped together, so each cell's iIndex keeps matching the
                ' picture it shows.
                imgTmp = BoardMatrix(iClickedX, iClickedY).Image
                BoardMatrix(iClickedX, iClickedY).Image = BoardMatrix(j, i).Image
                BoardMatrix(j, i).Image = imgTmp

                iIndex = BoardMatrix(iClickedX, iClickedY).iIndex
                BoardMatrix(iClickedX, iClickedY).iIndex = BoardMatrix(j, i).iIndex
                BoardMatrix(j, i).iIndex = iIndex

                ' Status texts are counted by adding to their text. With Option Strict off, "4" +
                ' 1 becomes 5 and is stored back as text.
                stpanGoodPoints.Text = stpanGoodPoints.Text + 1
                If chkSoundOn.Checked = True Then
                    WinWav.PlayWavResource("good.wav")
                End If
            Else
                ' A mismatch only scores a bad point; the tiles stay where they are.
                stpanBadPoints.Text = stpanBadPoints.Text + 1
                If chkSoundOn.Checked = True Then
                    WinWav.PlayWavResource("bad.wav")
                End If


            End If

            ' Both borders are cleared and the mark is dropped in every case, so the next click
            ' starts a new pair.
            BoardMatrix(j, i).BorderStyle = BorderStyle.None
            BoardMatrix(iClickedX, iClickedY).BorderStyle = BorderStyle.None

            bItemIsChecked = False

            ' The level clock stops first. iGameLevel is advanced before the comparison, so after
            ' the last level it equals Items.Count: with 3 levels, finishing the level at index 2
            ' gives 3 and shows "finish".
            If CheckForLevelFinished() = True Then
                tmrLevel.Enabled = False

                iGameLevel = iGameLevel + 1
                If (iGameLevel = lstGameLevels.Items.Count) Then
                    ShowGameOver("finish")
                    Exit Sub
                Else
                    ShowGameOver("levelfinished")
                    Exit Sub
                End If

            End If
        Else
            If sender.BorderStyle = BorderStyle.FixedSingle Then
                sender.BorderStyle = BorderStyle.None
            End If

            sender.BorderStyle = BorderStyle.FixedSingle

            ' The marked cell and its tile's iIndex are kept in form fields for the second click.
            ' iClickedItem holds the tile's current index, not its position.
            iClickedX = sender.left / sngRecWidth
            iClickedY = sender.top / sngRecHeight
            iClickedItem = sender.iIndex
            
            bItemIsChecked = True

            If chkSoundOn.Checked = True Then
                WinWav.PlayWavResource("select.wav")
            End If
        End If
    End Sub


    ''' <summary>
    ''' Resets the counters, lays out the board and panels, chooses the grid size and marks every
    ''' level as not done. NextLevel is called last, once the board size, iNormalGameSize and
    ''' iGameLevel 0 are in place.
    ''' </summary>
    Public Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        ' With no levels in the game list, nothing starts and no state changes.
        If lstGameLevels.Items.Count < 1 Then
            MsgBox("You must select a level before stating a new game !", MsgBoxStyle.Information + MsgBoxStyle.OKOnly)
            Exit Sub
        End If


        ' The music controls are enabled only when in-game music is on and the playlist holds a
        ' track; otherwise they are disabled and the title label is cleared.
        If chkInGameMusic.Checked = True And lstPlaylist.Items.Count >= 1 Then
            btnSkipMusicTrack.Enabled = True
            btnStopMusic.Enabled = True
            btnSelectMusicTrack.Enabled = True
            btnSetVolume.Enabled = True

            StartMusic("")
        Else
            btnSkipMusicTrack.Enabled = False
            btnStopMusic.Enabled = False
            btnSelectMusicTrack.Enabled = False
            btnSetVolume.Enabled = False
            lblPlayerTitle.Text = ""
        End If

        stpanBadPoints.Text = 0
        stpanClicksCount.Text = 0
        stpanGoodPoints.Text = 0
        stpanPlayerScore.Text = 0
        stpanHelpTimer.Text = 0

        iGameLevel = 0
        iHelpUsedTimer = 0

        ' The board is reset to 344 by 256 and then scaled by 2.5, giving 860 by 640 pixels.
        ' Because of the reset, repeated starts do not keep growing it.
        pBoard.Width = 344
        pBoard.Height = 256

        pBoard.Width *= 2.5
        pBoard.Height *= 2.5

        ' Tab 0 fixes iNormalGameSize at 3, and the other tab takes numRows. Since the board loops
        ' run 0 To iNormalGameSize, a value of 3 means four cells per side.
        If tabGameStyle.SelectedIndex = 0 Then
            'Easy game
            iNormalGameSize = 3
        Else
            'Ok it's not easy, let's see what he chose :-)
            iNormalGameSize = System.Convert.ToInt32(numRows.Value)
        End If

        picPreview.Visible = False
        ' The hidden preview takes the board's size.
        picPreview.Width = pBoard.Width
        picPreview.Height = pBoard.Height

        Me.BackColor = Color.Black

        lblT8.Width = stpanPlayerScore.Width
        ' Centers the board and lifts it 48 pixels. An 860 pixel board on a 1280 pixel wide form
        ' gets Left 640 - 430 = 210.
        pBoard.Left = Me.Width / 2 - pBoard.Width / 2
        pBoard.Top = Me.Height / 2 - pBoard.Height / 2 - 48

        ' The statistics and the in-game buttons stack below the board, 8 and 16 pixels apart,
        ' each as wide as the board.
        panTitles.Top = pBoard.Top + pBoard.Height + 8
        panTitles.Width = pBoard.Width
        panTitles.Left = pBoard.Left
        stbarStatistics.Width = panTitles.Width
        lblT8.Width = stpanPlayerScore.Width
        lblGamePausedT.Left = pBoard.Left

        panInGameButtons.Top = panTitles.Top + panTitles.Height + 16
        panInGameButtons.Left = panTitles.Left
        panInGameButtons.Width = pBoard.Width

        lblPlayerTitle.Width = panInGameButtons.Width - lblPlayerTitle.Left - 8

        panMenu.Visible = False
        panTitles.Visible = True
        pBoard.Visible = True
        panInGameButtons.Visible = True
        picPreview.Visible = False

        bInGame = True

        Dim obj As ListViewItem

        ' Every level's third column is set back to "NO" at the start of a game.
        For Each obj In lstGameLevels.Items
            obj.SubItems.Item(2).Text = "NO"
        Next

        ToolTip1.SetToolTip(btnStart, "Stop current game")

        NextLevel()
    End Sub

    ''' <summary>
    ''' Only a running game asks for confirmation. End stops the program at once, so the
    ''' configuration is saved just before it.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If bInGame = True Then
            If MsgBox("Are you sure you want to stop current game and exit ?", MsgBoxStyle.YesNo, "Exit game") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        SaveConfig()

        End
    End Sub

    ''' <summary>
    ''' Copies the selected picture rows of the folder list into the game list, each with an extra
    ''' "NO" column.
    ''' </summary>
    Private Sub btnAddFileToList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFileToList.Click
        If lstLevels.SelectedItems.Count < 1 Then
            Exit Sub
        End If

        ' Only the focused row is checked here; a ".." among other selected rows is dropped by the
        ' File.Exists test below.
        If lstLevels.FocusedItem.Text = ".." Then
            Exit Sub
        End If

        Dim objItem, objItem2 As ListViewItem
        Dim fiInfo As FileInfo
        Dim iResult


        For Each objItem In lstLevels.SelectedItems
            ' Folder rows and ".." carry no file to add.
            If Not File.Exists(objItem.SubItems.Item(1).Text) Then Continue For
            objItem2 = objItem.Clone()
            ' Mono's clone keeps the selection, which would raise lstGameLevels' SelectedIndexChanged
            ' on Add with no focused level.
            objItem2.Selected = False
            objItem2.SubItems.Add("NO")
            fiInfo = New FileInfo(objItem.SubItems.Item(1).Text)
            ' Files over 1,000,000 bytes need confirmation; 2,500,000 bytes shows as 2500Kb. Yes
            ' adds the file and No stops adding the rest. Cancel has no case, so it skips only
            ' this file.
            If fiInfo.Length > 1000000 Then
                iResult = MsgBox(fiInfo.Name & " is bigger than 1Mb (" & CInt(fiInfo.Length / 1000) & "Kb), this might effect the game's performances, continue ?", MsgBoxStyle.YesNoCancel, "File size is bigger than 1MB")

                Select Case iResult
                    Case MsgBoxResult.No
                        Exit For
                    Case MsgBoxResult.Yes
                        lstGameLevels.Items.Add(objItem2)
                End Select

            Else
                lstGameLevels.Items.Add(objItem2)
            End If
        Next

        ' The list buttons are enabled once the loop ends.
        btnNewList.Enabled = True
        btnRemoveFileFromList.Enabled = True
        btnSaveList.Enabled = True
    End Sub

    ''' <summary>
    ''' Suggests the last list name, writes the list with SaveList and disables Save until adding a
    ''' level enables it again.
    ''' </summary>
    Private Sub btnSaveList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveList.Click
        Dim sfdSaveList As New SaveFileDialog

        sfdSaveList.OverwritePrompt = True
        sfdSaveList.Filter = "Image list files (*.imf)|*.imf"
        sfdSaveList.Title = "Save list as file"

        If lblListFilename.Text <> "" Then
            sfdSaveList.FileName = lblListFilename.Text
        End If

        If sfdSaveList.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

        If sfdSaveList.FileName = "" Then
            Exit Sub
        End If

        SaveList(sfdSaveList.FileName)
        btnSaveList.Enabled = False
    End Sub

    ''' <summary>
    ''' The dialog result is not read. A cancelled dialog leaves FileName empty, and any name not
    ''' ending in lowercase "imf" is also turned away before OpenList runs.
    ''' </summary>
    Private Sub btnOpenList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenList.Click
        Dim ofdOpenList As New OpenFileDialog

        ofdOpenList.Filter = "Image list files (*.imf)|*.imf"
        ofdOpenList.Title = "Open image list file"
        ofdOpenList.ShowDialog()

        If ofdOpenList.FileName = "" Or Not ofdOpenList.FileName.EndsWith("imf") Then
            Exit Sub
        End If

        OpenList(ofdOpenList.FileName)
    End Sub

    ''' <summary>
    ''' Removes every selected level after one confirmation. An emptied list clears the preview and
    ''' disables the list buttons, as btnNewList_Click does.
    ''' </summary>
    Private Sub btnRemoveFileFromList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveFileFromList.Click
        If lstGameLevels.SelectedItems.Count < 1 Then
            Exit Sub
        End If


        If MsgBox("Are you sure you want to delete " & lstGameLevels.SelectedItems.Count & " levels from the list ?", MsgBoxStyle.YesNo, "Delete level/s") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim objItem As ListViewItem

        For Each objItem In lstGameLevels.SelectedItems
            objItem.Remove()
        Next

        If lstGameLevels.Items.Count < 1 Then
            picPreview.Image = Nothing
            btnNewList.Enabled = False
            btnRemoveFileFromList.Enabled = False
            btnSaveList.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Clears the whole game list and forgets its file name, so the next save starts with no
    ''' suggested name.
    ''' </summary>
    Private Sub btnNewList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewList.Click
        If lstGameLevels.Items.Count < 1 Then
            Exit Sub
        End If

        If MsgBox("Are you sure you want to clear the list and start a new one ?", MsgBoxStyle.YesNo, "New list") = MsgBoxResult.No Then
            Exit Sub
        End If

        lstGameLevels.Items.Clear()

        picPreview.Image = Nothing
        btnNewList.Enabled = False
        btnRemoveFileFromList.Enabled = False
        btnSaveList.Enabled = False
        lblListFilename.Text = ""
    End Sub

    Private Sub btnShowPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowPreview.Click
        ShowPreviewImage()
    End Sub

    ''' <summary>
    ''' lblGamePausedT's visibility holds the pause state. Pausing stops both timers and hides the
    ''' help picture and the board. Resuming restarts only tmrLevel and shows the board, leaving the
    ''' help timer and picture off.
    ''' </summary>
    Private Sub btnPauseGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPauseGame.Click
        If lblGamePausedT.Visible = True Then
            tmrLevel.Enabled = True
            lblGamePausedT.Visible = False
            pBoard.Visible = True
        Else
            tmrLevel.Enabled = False
            tmrUsingHelp.Enabled = False
            picHelpPicture.Visible = False
            pBoard.Visible = False
            ' Centers the pause label on the board: with a 640 pixel board and a 40 pixel label,
            ' Top is the board's top + 300.
            lblGamePausedT.Top = pBoard.Top + (pBoard.Height / 2 - lblGamePausedT.Height / 2)
            lblGamePausedT.Width = pBoard.Width
            lblGamePausedT.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' StopGame runs only after the player confirms.
    ''' </summary>
    Private Sub btnStopGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopGame.Click
        Dim iResult As Integer

        iResult = MsgBox("Are you sure you want to stop playing ?", MsgBoxStyle.YesNo, "Stop playing")

        If iResult = MsgBoxResult.No Then
            Exit Sub
        End If

        StopGame()
    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strDrive As String
        Dim mnuTemp As MenuItem

        ' Randomize seeds the Rnd generator once per run.
        Randomize()

        panMenu.Width = 880
        panMenu.Height = 648
        panMenu.Left = objfrmMain.Width / 2 - panMenu.Width / 2
        panMenu.Top = objfrmMain.Height / 2 - panMenu.Height / 2 - 48

        btnExit.Left = Me.Width - btnExit.Width - 8
        btnExit.Top = 8
        panMenu.Visible = True

        panLevelFinished.Left = objfrmMain.Width / 2 - panLevelFinished.Width / 2
        panLevelFinished.Top = objfrmMain.Height / 2 - panLevelFinished.Height / 2

        lblCopyrights.Left = panMenu.Left
        lblCopyrights.Top = panMenu.Top + panMenu.Height + 8
        lblCopyrights.Width = panMenu.Width
        lblCopyrights.Text = "Made by Dan from JALRENIA 2006 TM"

        ' Each logical drive gets a context menu item wired to conmnuitmDriveClick.
        Dim strLogicalDrives() As String = Directory.GetLogicalDrives()

        For Each strDrive In strLogicalDrives
            mnuTemp = New MenuItem(strDrive)
            AddHandler mnuTemp.Click, AddressOf conmnuitmDriveClick
            conmnuitmDrives.MenuItems.Add(mnuTemp)
        Next

        ' Browsing starts in the Pictures folder beside the executable. InitLevelsPacks runs last,
        ' after the configuration and the Hall of Fame have loaded.
        sCurrentFolder = Application.StartupPath & Path.DirectorySeparatorChar & "Pictures"
        txtCurrentFolder.Text = sCurrentFolder

        ' The add and remove level buttons reuse the playlist buttons' images.
        btnAddFileToList.Image = btnAddSongToPlaylist.Image
        btnRemoveFileFromList.Image = btnRemoveSongFromPlaylist.Image

        LoadConfig()
        LoadHallOfFame()


        InitLevelsPacks()
    End Sub

    ''' <summary>
    ''' Closing the window saves the configuration as well; btnExit_Click saves on its own before
    ''' End.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        SaveConfig()
    End Sub

    ''' <summary>
    ''' Counts the level clock down by one per tick. At 0 or below the timer stops and the game
    ''' ends, so iLevelTimer 1 reaches 0 on the next tick and shows "gameover".
    ''' </summary>
    Private Sub tmrLevel_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrLevel.Tick
        iLevelTimer = iLevelTimer - 1
        RefreshLevelTimer()

        If iLevelTimer <= 0 Then
            tmrLevel.Enabled = False
            ShowGameOver("gameover")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Shows the count before increasing it, so the display lags by one: the first tick shows 0 and
    ''' leaves iHelpUsedTimer at 1.
    ''' </summary>
    Private Sub tmrUsingHelp_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUsingHelp.Tick
        stpanHelpTimer.Text = iHelpUsedTimer

        iHelpUsedTimer = iHelpUsedTimer + 1
    End Sub

    ''' <summary>
    ''' Click, selection and key release all refresh the preview. An image loads only when the first
    ''' row is not "FOLDER", the focused row is not "..", and its second column names an existing
    ''' file.
    ''' </summary>
    Private Sub lstLevels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstLevels.Click, lstLevels.SelectedIndexChanged, lstLevels.KeyUp
        If lstLevels.SelectedItems.Count < 1 Then
            Exit Sub
        End If

        If Not lstLevels.Items.Item(0).Text = "FOLDER" And Not lstLevels.FocusedItem.Text = ".." And File.Exists(lstLevels.FocusedItem.SubItems.Item(1).Text) Then
            ' The old image is disposed before the new one replaces it, which releases the file
            ' that Image.FromFile held.
            If picPreview.Image IsNot Nothing Then picPreview.Image.Dispose()
            picPreview.Image = Image.FromFile(lstLevels.FocusedItem.SubItems.Item(1).Text)
        End If
    End Sub

    ''' <summary>
    ''' Double clicking ".." moves up one folder, and a row whose second column is "FOLDER" moves
    ''' into it. A picture row leaves the folder unchanged but still refreshes the list.
    ''' </summary>
    Private Sub lstLevels_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstLevels.DoubleClick
        Dim iTemp As Integer

        If lstLevels.SelectedItems.Count < 1 Then
            Exit Sub
        End If

        If lstLevels.FocusedItem.Text = ".." Then
            ' InStrRev is 1-based, so Substring(0, iTemp - 1) drops the last "\" and the name
            ' after it. "C:\Pics\Cats" gives iTemp 8 and becomes "C:\Pics"; "/Pics" keeps its "/".
            iTemp = InStrRev(sCurrentFolder, Path.DirectorySeparatorChar)
            sCurrentFolder = sCurrentFolder.Substring(0, Math.Max(iTemp - 1, 1))
        ElseIf lstLevels.FocusedItem.SubItems.Item(1).Text = "FOLDER" Then
            sCurrentFolder = Path.Combine(sCurrentFolder, lstLevels.FocusedItem.Text)
        End If

        txtCurrentFolder.Text = sCurrentFolder

        InitLevelsPacks()
    End Sub

    Private Sub lstGameLevels_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstGameLevels.SelectedIndexChanged
        ' The preview changes only when one level is selected.
        If lstGameLevels.SelectedItems.Count <> 1 Then
            Exit Sub
        End If

        picPreview.Image = Image.FromFile(lstGameLevels.FocusedItem.SubItems.Item(1).Text)
    End Sub

    ''' <summary>
    ''' Only Enter on an existing folder switches browsing; otherwise the typed text stays and
    ''' sCurrentFolder keeps its old value.
    ''' </summary>
    Private Sub txtCurrentFolder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCurrentFolder.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Directory.Exists(txtCurrentFolder.Text) = True Then
                sCurrentFolder = txtCurrentFolder.Text
                InitLevelsPacks()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Delete reuses the remove button's handler, confirmation included.
    ''' </summary>
    Private Sub lstGameLevels_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstGameLevels.KeyDown
        If e.KeyCode = Keys.Delete Then
            btnRemoveFileFromList_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Adds the picked tracks to the playlist and to the track menu in the same order. Extensions
    ''' are compared in lower case.
    ''' </summary>
    Private Sub conmnuitmAddTracks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles conmnuitmAddTracks.Click
        Dim ofdOpenMusicList As New OpenFileDialog, strTempStr As String
        Dim iTemp As Integer
        Dim liThisTrack As ListViewItem

        ofdOpenMusicList.Filter = "Media files (*.mp3,*.wav,*.mid)|*.mp3;*.wav;*.mid"
        ofdOpenMusicList.Multiselect = True

        ofdOpenMusicList.Title = "Add track/s to playlist"
        ofdOpenMusicList.ShowDialog()

        ' A cancelled dialog leaves FileName empty.
        If ofdOpenMusicList.FileName = "" Then
            Exit Sub
        End If

        For Each strTempStr In ofdOpenMusicList.FileNames
            If LCase(strTempStr).EndsWith("wav") = True Or LCase(strTempStr).EndsWith("mid") = True Or LCase(strTempStr).EndsWith("mp3") = True Then
                ' InStrRev gives the 1-based position of the last separator, so Substring(iTemp)
                ' is the name and Substring(0, iTemp) is the folder with its trailing separator.
                ' "C:\Music\a.mp3" gives 9, "a.mp3" and "C:\Music\", and joining folder and name
                ' rebuilds the path when the track is played.
                iTemp = InStrRev(strTempStr, Path.DirectorySeparatorChar)
                conmnuMusicTrack.MenuItems.Add(strTempStr.Substring(iTemp), AddressOf conmnuitmTrackClick)

                liThisTrack = New ListViewItem(strTempStr.Substring(iTemp))
                liThisTrack.SubItems.Add(strTempStr.Substring(0, iTemp))
                liThisTrack.SubItems.Add("No")

                lstPlaylist.Items.Add(liThisTrack)
            End If

        Next


    End Sub

    ''' <summary>
    ''' A cancelled folder dialog leaves SelectedPath empty; otherwise openAllFolders imports from
    ''' the chosen folder.
    ''' </summary>
    Private Sub conmnuitmAddFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles conmnuitmAddFolder.Click
        Dim fldPlaylist As New FolderBrowserDialog

        fldPlaylist.Description = "Select media folder to import"
        fldPlaylist.ShowDialog()

        If fldPlaylist.SelectedPath = "" Then Exit Sub

        openAllFolders(fldPlaylist.SelectedPath)
    End Sub

    ''' <summary>
    ''' Delete goes through the remove handler and its confirmation, and Ctrl+A selects every track.
    ''' </summary>
    Private Sub lstPlaylist_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstPlaylist.KeyDown
        Dim liItem As ListViewItem

        If e.KeyCode = Keys.Delete Then
            btnRemoveSongFromPlaylist_Click(Nothing, Nothing)
        End If

        If e.KeyCode = Keys.A And e.Control = True Then
            For Each liItem In lstPlaylist.Items
                liItem.Selected = True
            Next
        End If
    End Sub

    Private Sub btnRemoveSongFromPlaylist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveSongFromPlaylist.Click
        Dim iKillerItem As ListViewItem

        If lstPlaylist.SelectedItems.Count < 1 Then
            Exit Sub
        End If

        If MsgBox("Are you sure you want to remove " & lstPlaylist.SelectedItems.Count & " songs ?", MsgBoxStyle.YesNo, "Remove a mediafile from list") = MsgBoxResult.No Then
            Exit Sub
        End If

        For Each iKillerItem In lstPlaylist.SelectedItems
            ' The track menu's entries stand in the playlist's order.
            conmnuMusicTrack.MenuItems.RemoveAt(iKillerItem.Index)
            ' The menu entry is removed first because the row's Index becomes -1 once it has left
            ' the list.
            iKillerItem.Remove()
        Next
    End Sub

    ''' <summary>
    ''' The add menu opens on mouse down, 8 pixels into the button.
    ''' </summary>
    Private Sub btnAddSongToPlaylist_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAddSongToPlaylist.MouseDown
        conmnuAddSongs.Show(btnAddSongToPlaylist, New Point(8, 8))
    End Sub

    ''' <summary>
    ''' Any key on the button opens the track menu, just as a click does.
    ''' </summary>
    Private Sub btnSelectMusicTrack_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnSelectMusicTrack.KeyDown
        conmnuMusicTrack.Show(sender, New Point(8, 8))
    End Sub

    ''' <summary>
    ''' The menu item's Index picks the playlist row at the same position, and that row's folder
    ''' column joined to its name gives the path to play.
    ''' </summary>
    Private Sub conmnuitmTrackClick(ByVal sender As Object, ByVal e As System.EventArgs)
        StartMusic(lstPlaylist.Items.Item(sender.index).SubItems.Item(1).Text & lstPlaylist.Items.Item(sender.index).Text)
    End Sub

    Private Sub btnSelectMusicTrack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectMusicTrack.Click
        conmnuMusicTrack.Show(sender, New Point(8, 8))
    End Sub

    ''' <summary>
    ''' A hidden name panel means the level was won: the level panel closes with iLevelScore and the
    ''' next level starts.
    ''' </summary>
    Private Sub picCloseLevelFinished_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCloseLevelFinished.Click
        If panPlyerName.Visible = False Then
            CloseLevelFinished(iLevelScore)
            NextLevel()
            Exit Sub
        End If

        ' The game is over: its score goes to the Hall of Fame.
        Dim lviPlayer As New ListViewItem(lblScore.Text)
        ' The row stores the score, the name, the iGameLevel reached and today's date. The whole
        ' list is saved before the game stops.
        lviPlayer.SubItems.Add(txtPlayerName.Text)
        lviPlayer.SubItems.Add(iGameLevel)
        lviPlayer.SubItems.Add(Today.ToShortDateString)
        lstHallOfFame.Items.Add(lviPlayer)
        SaveHallOfFame()

        StopGame()
    End Sub

    Private Sub btnClearHOF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearHOF.Click
        If MsgBox("Are you sure you want to clear the Hall of Fame ?", MsgBoxStyle.YesNo, "Clear Hall of Fame") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' SaveHallOfFame writes nothing for an empty list, so the saved file goes too.
        lstHallOfFame.Items.Clear()
        File.Delete(Application.StartupPath & Path.DirectorySeparatorChar & "Puzzle.hof")
    End Sub

    ''' <summary>
    ''' Shows the play position in whole seconds as m:ss, so 75.8 gives 1:15. Each tick also applies
    ''' the trackbar volume. Once playback has stopped, it calls StartMusic with an empty name, as
    ''' the skip button does.
    ''' </summary>
    Private Sub tmrMusicTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMusicTimer.Tick
        lblPlayerTime.Text = TimeSpan.FromSeconds(Int(MyApiVideo.Position)).ToString("m\:ss")
        MyApiVideo.Volume = trkVolume.Value

        If Not MyApiVideo.IsPlaying Then StartMusic("")
    End Sub

    Private Sub btnSkipMusicTrack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkipMusicTrack.Click
        StartMusic("")
    End Sub

    ''' <summary>
    ''' The timer is disabled too, since its tick would otherwise see nothing playing and start the
    ''' music again.
    ''' </summary>
    Private Sub btnStopMusic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopMusic.Click
        MyApiVideo.StopPlay()
        tmrMusicTimer.Enabled = False
    End Sub

    ''' <summary>
    ''' Plays the focused track's folder joined to its name.
    ''' </summary>
    Private Sub lstPlaylist_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPlaylist.DoubleClick
        StartMusic(lstPlaylist.FocusedItem.SubItems.Item(1).Text & lstPlaylist.FocusedItem.Text)
    End Sub

    ''' <summary>
    ''' Places the volume trackbar 4 pixels to the right of the button, level with the in-game
    ''' panel, and gives it focus.
    ''' </summary>
    Private Sub btnSetVolume_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetVolume.Click
        trkVolume.Left = panInGameButtons.Left + btnSetVolume.Left + btnSetVolume.Width + 4
        trkVolume.Top = panInGameButtons.Top
        trkVolume.Visible = True
        trkVolume.Focus()
    End Sub

End Class
End Namespace
