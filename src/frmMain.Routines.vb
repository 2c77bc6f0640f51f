' Runs the routines of a picture puzzle game whose board is cut from an image into tiles. The
' routines also persist settings, level lists, the playlist and the hall of fame as line-by-line
' text files. NextLevel marks an unused level in lstGameLevels and calls InitBoard, which fills
' BoardMatrix with shuffled tiles, until CheckForLevelFinished sees an unsolved board.
' ShowGameOver scores the level and CloseLevelFinished adds that score to the running total.
' LoadConfig must fill the playlist before OpenList or LoadDefaultLevels fills the levels. In
' lstGameLevels and lstPlaylist, the third column marks used items as "NO"/"YES" and played tracks
' as "No"/"Yes", and both comparisons depend on that case.
Option Strict Off
Option Explicit On
Imports System
Imports Microsoft.VisualBasic
Imports System.IO
Imports System.Media
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.Xml
Imports Gambler.videoAPI

Namespace Puzzle
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '************************************
    Private Sub CloseLevelFinished(ByVal iTotalScore As Integer)
        panLevelFinished.Visible = False
        ' Option Strict Off lets the status text be converted and added to directly, so a shown
        ' "120" plus a level total of 35 becomes "155". The per-level counters below are then
        ' zeroed for the next level.
        stpanPlayerScore.Text = CDbl(stpanPlayerScore.Text) + iTotalScore
        pBoard.Controls.Clear()
        stpanBadPoints.Text = 0
        stpanClicksCount.Text = 0
        stpanGoodPoints.Text = 0
        stpanHelpTimer.Text = 0
        iHelpUsedTimer = 0
    End Sub
    ''' <summary>
    ''' Walks the folder tree depth first and adds each file whose lower-cased name ends in wav, mid
    ''' or mp3. Each match becomes a context-menu entry and a playlist row holding the name, the
    ''' folder and a "No" played flag.
    ''' </summary>
    Private Sub openAllFolders(ByVal sFolder As String)
        Dim dirInfo As DirectoryInfo = New DirectoryInfo(sFolder)
        Dim iNameIndex As Integer
        Dim lviTrackFile As ListViewItem

        ' Each subfolder is scanned recursively, which adds its files. The current folder's own
        ' files follow after this loop.
        For Each x As DirectoryInfo In dirInfo.GetDirectories ' Recursive calling to scan all drives folders.
            Call openAllFolders(x.FullName)
        Next

        For Each x As FileInfo In dirInfo.GetFiles ' Adding all files with wav,mid & mp3 extentions to list on current folder.
            If LCase(x.Name).EndsWith("wav") Or LCase(x.Name).EndsWith("mid") Or LCase(x.Name).EndsWith("mp3") Then
                ' InStrRev gives the 1-based position of the last separator, which as a 0-based
                ' Substring start is the first character after it. For "C:\m\a.wav" the position
                ' is 4, so the name is "a.wav" and the folder is "C:\m\" with its trailing
                ' separator. StartMusic joins these two parts back into the full path.
                iNameIndex = InStrRev(x.FullName, Path.DirectorySeparatorChar)
                conmnuMusicTrack.MenuItems.Add(x.FullName.Substring(iNameIndex), AddressOf conmnuitmTrackClick)
                lviTrackFile = New ListViewItem(x.FullName.Substring(iNameIndex))
                lviTrackFile.SubItems.Add(x.FullName.Substring(0, iNameIndex))
                lviTrackFile.SubItems.Add("No")
                lstPlaylist.Items.Add(lviTrackFile)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Removes the single-line border from any tile that has one and leaves the other tiles as they
    ''' are.
    ''' </summary>
    Private Sub ResetBorderStyles()
        For m As Integer = 0 To iNormalGameSize - 1
            For n As Integer = 0 To iNormalGameSize - 1
                If BoardMatrix(m, n).BorderStyle = BorderStyle.FixedSingle Then
                    BoardMatrix(m, n).BorderStyle = BorderStyle.None
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Returns the form to its menu state. It restores the preview size, stops the level timer,
    ''' hides the game panels and removes the tiles from the board.
    ''' </summary>
    Public Sub StopGame()
        Me.BackColor = SystemColors.Control
        picPreview.Width = 272
        picPreview.Height = 216
        panMenu.Visible = True
        tmrLevel.Enabled = False
        panInGameButtons.Visible = False
        picPreview.Visible = True
        bInGame = False
        panTitles.Visible = False
        pBoard.Visible = False
        panInGameButtons.Visible = False
        lblGamePausedT.Visible = False
        panLevelFinished.Visible = False
        pBoard.Controls.Clear()

        ' The help overlay and its timer are turned off only when the overlay is showing.
        If picHelpPicture.Visible = True Then
            picHelpPicture.Visible = False
            tmrUsingHelp.Enabled = False
        End If

        ToolTip1.SetToolTip(btnStart, "Start a new game")

        ' Controls.Clear removes the tile controls without disposing them, so a collection is
        ' requested here once they are detached.
        System.GC.Collect()

        objfrmMain.BringToFront()
    End Sub

    ''' <summary>
    ''' Writes a count line and then four lines for each entry: the item text and sub-items 1 to 3.
    ''' An empty list returns before the file is opened, so any existing file stays as it was.
    ''' </summary>
    Public Sub SaveHallOfFame()
        If lstHallOfFame.Items.Count = 0 Then Exit Sub
        Dim swr As New StreamWriter(Application.StartupPath & Path.DirectorySeparatorChar & "Puzzle.hof")

        swr.WriteLine(lstHallOfFame.Items.Count)
        For Each lvi As ListViewItem In lstHallOfFame.Items
            swr.WriteLine(lvi.Text)
            swr.WriteLine(lvi.SubItems.Item(1).Text)
            swr.WriteLine(lvi.SubItems.Item(2).Text)
            swr.WriteLine(lvi.SubItems.Item(3).Text)
        Next
        swr.Close()
    End Sub

    ''' <summary>
    ''' Reads the layout that SaveHallOfFame writes and appends the entries to the items already in
    ''' the list. A first line that is not a number makes CInt throw.
    ''' </summary>
    Private Sub LoadHallOfFame()
        If Not System.IO.File.Exists(Application.StartupPath & Path.DirectorySeparatorChar & "Puzzle.hof") Then Exit Sub
        Dim sr As New StreamReader(Application.StartupPath & Path.DirectorySeparatorChar & "Puzzle.hof")
        Dim iFileRows As Integer = CInt(sr.ReadLine)
        Dim iCounter As Integer
        Dim lvi As ListViewItem

        For iCounter = 1 To iFileRows
            lvi = New ListViewItem(sr.ReadLine)
            lvi.SubItems.Add(sr.ReadLine)
            lvi.SubItems.Add(sr.ReadLine)
            lvi.SubItems.Add(sr.ReadLine)
            lstHallOfFame.Items.Add(lvi)
        Next

        sr.Close()
    End Sub


    ''' <summary>
    ''' Line order here is the contract that LoadConfig reads back: list file, difficulty text, four
    ''' check states written as True/False, the track count, and then the name and folder of each
    ''' track. Played flags are not saved.
    ''' </summary>
    Private Sub SaveConfig()
        Dim swr As New StreamWriter(Application.StartupPath & Path.DirectorySeparatorChar & "config.axi")

        swr.WriteLine(lblListFilename.Text)
        swr.WriteLine(cmbGameDifficultLevel.Text)
        swr.WriteLine(rdbtnLevelsOrderNormal.Checked)
        swr.WriteLine(chkInGameMusic.Checked)
        swr.WriteLine(chkMusicRandom.Checked)
        swr.WriteLine(chkSoundOn.Checked)
        swr.WriteLine(lstPlaylist.Items.Count)

        For Each lviTrack As ListViewItem In lstPlaylist.Items
            swr.WriteLine(lviTrack.Text)
            swr.WriteLine(lviTrack.SubItems(1).Text)
        Next
        swr.Close()
    End Sub

    ''' <summary>
    ''' Adds every file in the Pictures folder, with no extension filter, as an unused level. The
    ''' rows are appended to the current list.
    ''' </summary>
    Private Sub LoadDefaultLevels()
        Dim di As New DirectoryInfo(Application.StartupPath & Path.DirectorySeparatorChar & "Pictures")
        If Not di.Exists Then Exit Sub
        Dim lvi As ListViewItem

        For Each fi As FileInfo In di.GetFiles
            lvi = New ListViewItem(fi.Name)
            lvi.SubItems.Add(fi.FullName)
            lvi.SubItems.Add("NO")
            lstGameLevels.Items.Add(lvi)
        Next

    End Sub

    Private Sub LoadConfig()
        If Not System.IO.File.Exists(Application.StartupPath & Path.DirectorySeparatorChar & "config.axi") Then
            LoadDefaultLevels()
            Exit Sub
        End If

        Dim lvi As ListViewItem
        Dim iFileRows, iCounter As Integer
        Dim fi As New System.IO.FileInfo(Application.StartupPath & Path.DirectorySeparatorChar & "config.axi")
        ' An empty file returns here without loading default levels, so the level list stays
        ' empty.
        If fi.Length = 0 Then Exit Sub

        Dim sr As New StreamReader(Application.StartupPath & Path.DirectorySeparatorChar & "config.axi")

        lblListFilename.Text = sr.ReadLine
        cmbGameDifficultLevel.Text = sr.ReadLine
        rdbtnLevelsOrderNormal.Checked = Convert.ToBoolean(sr.ReadLine)
        ' When the saved flag is False, the other order button is checked explicitly so that one
        ' of the two is always selected.
        If Not rdbtnLevelsOrderNormal.Checked Then
            rdbtnLevelsOrderRandom.Checked = True
        End If
        chkInGameMusic.Checked = CBool(sr.ReadLine)
        chkMusicRandom.Checked = CBool(sr.ReadLine)
        chkSoundOn.Checked = CBool(sr.ReadLine)

        iFileRows = CInt(sr.ReadLine)
        For iCounter = 0 To iFileRows - 1
            lvi = New ListViewItem(sr.ReadLine)
            conmnuMusicTrack.MenuItems.Add(lvi.Text)
            ' The handler goes on the item just added, which is always the last one in the
            ' collection.
            AddHandler conmnuMusicTrack.MenuItems(conmnuMusicTrack.MenuItems.Count - 1).Click, AddressOf conmnuitmTrackClick
            lvi.SubItems.Add(sr.ReadLine)
            lvi.SubItems.Add("No")
            lstPlaylist.Items.Add(lvi)
        Next
        sr.Close()
        ' The saved list path is reopened only if that file still exists. Otherwise the bundled
        ' pictures are used.
        If System.IO.File.Exists(lblListFilename.Text) Then
            OpenList(lblListFilename.Text)
        Else
            LoadDefaultLevels()
        End If
    End Sub

    ''' <summary>
    ''' Toggles the help overlay. A second call hides it and stops its timer, and the first call
    ''' builds it and shows it. The two icons are swapped in both branches, so the button always
    ''' shows the opposite state.
    ''' </summary>
    Private Sub ShowPreviewImage()
        ' check picHelpPicture status
        If picHelpPicture.Visible = True Then
            tmrUsingHelp.Enabled = False
            picHelpPicture.Visible = False
            ' Swap content of btnShowPreview & picHelpIcon
            Dim imgSwap As Image = btnShowPreview.Image
            btnShowPreview.Image = picHelpIcon.Image
            picHelpIcon.Image = imgSwap
        Else
            Dim bmp As Bitmap
            Dim grp As Graphics
            Dim iRow, iColumn As Integer

            ' Swap content of btnShowPreview & picHelpIcon
            Dim imgSwap As Image = btnShowPreview.Image
            btnShowPreview.Image = picHelpIcon.Image
            picHelpIcon.Image = imgSwap

            ' The overlay is moved and resized to cover the board only when its width differs from
            ' the board's width.
            If picHelpPicture.Width <> pBoard.Width Then
                picHelpPicture.Width = pBoard.Width
                picHelpPicture.Height = pBoard.Height
                picHelpPicture.Top = pBoard.Top
                picHelpPicture.Left = pBoard.Left
            End If
            If chkSoundOn.Checked = True Then myWav.WinWav.PlayWavResource("openhelp.wav")

            ' Scales the preview picture to picPreview's size, then draws a black outline on it
            ' for each tile's current position and size. This shows how the board is divided.
            bmp = New Bitmap(picPreview.Image, picPreview.Width, picPreview.Height)
            grp = Graphics.FromImage(bmp)

            Dim myPen As New Pen(System.Drawing.Color.Black, 1)

            For iRow = 0 To iNormalGameSize - 1
                For iColumn = 0 To iNormalGameSize - 1
                    grp.DrawLine(myPen, BoardMatrix(iRow, iColumn).Left, BoardMatrix(iRow, iColumn).Top, BoardMatrix(iRow, iColumn).Left + BoardMatrix(iRow, iColumn).Width, BoardMatrix(iRow, iColumn).Top)
                    grp.DrawLine(myPen, BoardMatrix(iRow, iColumn).Left + BoardMatrix(iRow, iColumn).Width, BoardMatrix(iRow, iColumn).Top, BoardMatrix(iRow, iColumn).Left + BoardMatrix(iRow, iColumn).Width, BoardMatrix(iRow, iColumn).Top + BoardMatrix(iRow, iColumn).Height)
                    grp.DrawLine(myPen, BoardMatrix(iRow, iColumn).Left + BoardMatrix(iRow, iColumn).Width, BoardMatrix(iRow, iColumn).Top + BoardMatrix(iRow, iColumn).Height, BoardMatrix(iRow, iColumn).Left, BoardMatrix(iRow, iColumn).Top + BoardMatrix(iRow, iColumn).Height)
                    grp.DrawLine(myPen, BoardMatrix(iRow, iColumn).Left, BoardMatrix(iRow, iColumn).Top + BoardMatrix(iRow, iColumn).Height, BoardMatrix(iRow, iColumn).Left, BoardMatrix(iRow, iColumn).Top)
                Next
            Next
            grp.Dispose()
            myPen.Dispose()
            ' The previous overlay bitmap is disposed before it is replaced, because a new one is
            ' made on each showing.
            If picHelpPicture.Image IsNot Nothing Then picHelpPicture.Image.Dispose()
            picHelpPicture.Image = bmp

            With picHelpPicture
                .BringToFront()
                .Visible = True
                tmrUsingHelp.Enabled = True
            End With


        End If
    End Sub

    ''' <summary>
    ''' VB's "/" divides as floating point, so Floor gives whole minutes. For example, 125 seconds
    ''' gives 2 and 5 and shows as "2:05", while 600 seconds shows as "10:00".
    ''' </summary>
    Private Sub RefreshLevelTimer()
        Dim iMinutes, iSeconds As Integer

        iMinutes = CInt(Math.Floor(iLevelTimer / 60))
        iSeconds = iLevelTimer Mod 60
        If iSeconds < 10 Then
            stpanTimeLeft.Text = iMinutes & ":0" & iSeconds
        Else
            stpanTimeLeft.Text = iMinutes & ":" & iSeconds
        End If
    End Sub

    ''' <summary>
    ''' Writes a count line and then the name and path of each level. The used flag is not written,
    ''' and OpenList resets it to "NO". The file name is recorded so that SaveConfig stores it.
    ''' </summary>
    Private Sub SaveList(ByVal sFilename As String)
        Dim swr As New StreamWriter(sFilename)
        swr.WriteLine(lstGameLevels.Items.Count)

        For Each lvi As ListViewItem In lstGameLevels.Items
            swr.WriteLine(lvi.Text)
            swr.WriteLine(lvi.SubItems(1).Text)
        Next

        lblListFilename.Text = sFilename
        swr.Close()
    End Sub

    Private Sub OpenList(ByVal sFilename As String)
        Dim lvi As ListViewItem
        Dim iFileRows, i As Integer

        Using sr As New StreamReader(sFilename)
            iFileRows = CInt(sr.ReadLine)
            ' The count is read before clearing, so a file whose first line is not a number throws,
            ' is closed and leaves the current list intact.
            lstGameLevels.Items.Clear()
            For i = 1 To iFileRows
                lvi = New ListViewItem(sr.ReadLine)
                lvi.SubItems.Add(sr.ReadLine)
                ' Every loaded level starts as unused for NextLevel.
                lvi.SubItems.Add("NO")
                lstGameLevels.Items.Add(lvi)
            Next

            ' A list is now open, so the list-editing buttons are enabled.
            btnNewList.Enabled = True
            btnRemoveFileFromList.Enabled = True
            btnSaveList.Enabled = True
            lblListFilename.Text = sFilename

        End Using
    End Sub

    ''' <summary>
    ''' Normal order takes the first level still marked "NO". If none is left, sImageFilename stays
    ''' Nothing.
    ''' </summary>
    Public Sub NextLevel()
        Dim sImageFilename As String

        If rdbtnLevelsOrderNormal.Checked Then
            For Each lviLevel As ListViewItem In lstGameLevels.Items
                If lviLevel.SubItems(2).Text = "NO" Then
                    lviLevel.SubItems(2).Text = "YES"
                    sImageFilename = lviLevel.SubItems(1).Text
                    Exit For
                End If
            Next
        Else
            ' Rnd returns a value in [0,1), so the index falls in 0 to Count-1. With 5 levels and
            ' Rnd at 0.93, the index is 4. Draws repeat until an unused level is found.
            Dim iSelectedLevel As Integer = CInt(Math.Floor(Rnd() * (lstGameLevels.Items.Count)))
            While lstGameLevels.Items(iSelectedLevel).SubItems(2).Text <> "NO"
                iSelectedLevel = CInt(Math.Floor(Rnd() * (lstGameLevels.Items.Count)))
            End While
            lstGameLevels.Items(iSelectedLevel).SubItems(2).Text = "YES"
            sImageFilename = lstGameLevels.Items(iSelectedLevel).SubItems(1).Text
        End If

        If tabGameStyle.SelectedIndex = 0 Then
            ' On the timed tab each difficulty step adds five minutes. Difficulty index 2 gives
            ' 900 seconds, which shows as "15:00".
            iLevelTimer = 300 * (cmbGameDifficultLevel.SelectedIndex + 1)
            tmrLevel.Enabled = True
            RefreshLevelTimer()
        End If

        Call InitBoard(iNormalGameSize, iNormalGameSize, sImageFilename)
        ' A shuffle that happens to come out already solved is thrown away and the board is dealt
        ' again.
        While CheckForLevelFinished() = True
            Call InitBoard(iNormalGameSize, iNormalGameSize, sImageFilename)
        End While
    End Sub

    ''' <summary>
    ''' State is "levelfinished", "finish" (the last level) or "gameover" (the time ran out).
    ''' </summary>
    Private Sub ShowGameOver(ByVal sState As String)
        ' Option Strict Off converts the counter texts to numbers. For example, 8 good, 3 bad and
        ' 12 help seconds with 95 seconds left score 80 - 15 - 12 + 95 = 148.
        Dim iGood As Integer = stpanGoodPoints.Text * 10
        Dim iBad As Integer = stpanBadPoints.Text * -5
        Dim iHelp As Integer = stpanHelpTimer.Text * -1
        Dim iTimeBonus As Integer = 0

        ResetLevelFinishedTitles()
        ' Only a timed level finished in time earns the seconds left.
        If tabGameStyle.SelectedIndex = 0 And sState <> "gameover" Then iTimeBonus = iLevelTimer
        iLevelScore = iGood + iBad + iTimeBonus + iHelp

        lblLevelFinishedGood.Text = "Good: " & stpanGoodPoints.Text & " x 10 = " & iGood
        lblLevelFinishedBad.Text = "Bad: " & stpanBadPoints.Text & " x -5 = " & iBad
        lblLevelFinishedClicks.Text = "Clicks: " & stpanClicksCount.Text
        lblLevelFinishedTimeBonus.Text = "Time bonus: " & iTimeBonus
        lblLevelFinishedHelp.Text = "Help: " & stpanHelpTimer.Text & " x -1 = " & iHelp
        lblLevelFinishedTotalScore.Text = "Total: " & iLevelScore

        Select Case sState
            Case "levelfinished"
                lblLevelFinishedTitle.Text = "Level Finished !"
            Case "finish"
                lblLevelFinishedTitle.Text = "Game Finished !"
            Case "gameover"
                lblLevelFinishedTitle.Text = "Game Over !"
        End Select

        ' The name entry ends the game, and its score counts this level too.
        lblScore.Text = stpanPlayerScore.Text + iLevelScore
        ' The player-name panel appears only when the game ends, either as "finish" or "gameover".
        panPlyerName.Visible = sState <> "levelfinished"
        panLevelFinished.Visible = True
        panLevelFinished.BringToFront()
    End Sub

    ''' <summary>
    ''' With "" it plays the next track of the playlist: the first not yet played, or a random one of
    ''' those, starting over when all were played.
    ''' </summary>
    Private Sub StartMusic(ByVal sFile As String)
        If sFile = "" Then
            Dim lstNotPlayed As New List(Of ListViewItem)
            For Each lviTrack As ListViewItem In lstPlaylist.Items
                If lviTrack.SubItems(2).Text = "No" Then lstNotPlayed.Add(lviTrack)
            Next
            If lstNotPlayed.Count = 0 Then
                For Each lviTrack As ListViewItem In lstPlaylist.Items
                    lviTrack.SubItems(2).Text = "No"
                    lstNotPlayed.Add(lviTrack)
                Next
            End If

            Dim lviNext As ListViewItem = lstNotPlayed(0)
            ' In random mode the track is drawn uniformly from the not-yet-played tracks instead
            ' of taking the first one.
            If chkMusicRandom.Checked Then lviNext = lstNotPlayed(CInt(Math.Floor(Rnd() * lstNotPlayed.Count)))
            lviNext.SubItems(2).Text = "Yes"
            ' The folder is stored with its trailing separator, so plain concatenation gives the
            ' full path.
            sFile = lviNext.SubItems(1).Text & lviNext.Text
        End If

        MyApiVideo.OpenFile(sFile)
        MyApiVideo.Volume = trkVolume.Value
        MyApiVideo.Play()
        lblPlayerTitle.Text = Path.GetFileName(sFile)
        ' Int drops the fraction of the duration in seconds, so 185.7 seconds shows as "3:05".
        lblPlayerDuration.Text = TimeSpan.FromSeconds(Int(MyApiVideo.Duration)).ToString("m\:ss")
        lblPlayerTime.Text = "0:00"
        tmrMusicTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Only these four labels are blanked here. ShowGameOver overwrites the time-bonus and help
    ''' labels itself.
    ''' </summary>
    Private Sub ResetLevelFinishedTitles()
        lblLevelFinishedBad.Text = ""
        lblLevelFinishedClicks.Text = ""
        lblLevelFinishedGood.Text = ""
        lblLevelFinishedTotalScore.Text = ""
    End Sub

    Private Sub InitBoard(ByVal iRows As Integer, ByVal iColumns As Integer, ByVal sFilename As String)
        ' Any statement that fails is skipped and the next one runs, so errors from loading,
        ' cropping or adding tiles do not reach the caller.
        On Error Resume Next
        Dim newBitmap2, newBitmap As Bitmap
        Dim iRow, iColumn, iBoardCTR As Integer
        Dim rectImage, rectControl As System.Drawing.RectangleF

        picPreview.Image = Image.FromFile(sFilename)
        ' The first index of a cell is horizontal, so the width is divided by iRows. A 400x300
        ' board with 4x4 tiles gives tiles of 100x75.
        sngRecWidth = pBoard.Width / iRows
        sngRecHeight = pBoard.Height / iColumns

        ReDim iPuzzleIndexs(iRows * iColumns)
        newBitmap = New Bitmap(picPreview.Image, pBoard.Size)
        newBitmap.SetResolution(pBoard.Width, pBoard.Height)
        iBoardCTR = 0
        Dim piformat As PixelFormat
        piformat = newBitmap.PixelFormat
        Using grpBoard As Graphics = pBoard.CreateGraphics()
            grpBoard.Clear(pBoard.BackColor)
        End Using
        pBoard.Controls.Clear()

        ' The upper bounds are iRows and iColumns, so the array has one extra row and column. The
        ' placeholders below fill every cell, so the bImported test never meets Nothing.
        ReDim BoardMatrix(iRows, iColumns)

        For iRow = 0 To iRows
            For iColumn = 0 To iColumns
                BoardMatrix(iRow, iColumn) = New BoardItem(False)
            Next
        Next

        ' Each pass takes piece number iBoardCTR and puts it in a random cell that is still empty.
        ' The cell is placed at iRow times the tile width across and iColumn times the tile height
        ' down.
        While iBoardCTR < iRows * iColumns
            iRow = Math.Floor(Rnd() * iRows)
            iColumn = Math.Floor(Rnd() * iColumns)

            While BoardMatrix(iRow, iColumn).bImported = True
                iRow = Math.Floor(Rnd() * iRows)
                iColumn = Math.Floor(Rnd() * iColumns)
            End While

            BoardMatrix(iRow, iColumn) = New BoardItem(False)
            BoardMatrix(iRow, iColumn).bImported = True
            BoardMatrix(iRow, iColumn).Left = CSng(iRow * sngRecWidth)
            BoardMatrix(iRow, iColumn).Top = CSng(iColumn * sngRecHeight)

            ' The last tile across is trimmed to the bitmap's remaining width minus 10 pixels, and
            ' the last tile down to the remaining height.
            If ((sngRecWidth * (iRow + 1)) >= newBitmap.Width) Then
                BoardMatrix(iRow, iColumn).Width = newBitmap.Width - (sngRecWidth * iRow) - 10
            Else
                BoardMatrix(iRow, iColumn).Width = sngRecWidth
            End If

            If ((sngRecHeight * (iColumn + 1)) >= newBitmap.Height) Then
                BoardMatrix(iRow, iColumn).Height = newBitmap.Height - (sngRecHeight * iColumn)
            Else
                BoardMatrix(iRow, iColumn).Height = sngRecHeight
            End If

            BoardMatrix(iRow, iColumn).BorderStyle = BorderStyle.None
            ' On an n x n board, piece k gets index floor(k/n)*n + (k mod n) + 1, which is k+1. On
            ' a 4x4 board, k=6 gives 4 + 2 + 1 = 7.
            BoardMatrix(iRow, iColumn).iIndex = Math.Floor(iBoardCTR / iRows) * iRows + (Math.Floor(iBoardCTR Mod iColumns) + 1)

            ' Piece k's image comes from column floor(k/n) and row k mod n of the scaled picture.
            ' With 100x75 tiles, k=6 is cut from x=100, y=150, which is where cell (1,2) sits on
            ' the board.
            rectImage = New Drawing.RectangleF(Math.Floor((iBoardCTR) / iRows) * sngRecWidth, Math.Floor(iBoardCTR Mod iColumns) * sngRecHeight, 0, 0)
            rectControl = rectImage

            If rectControl.X + sngRecWidth >= newBitmap.Width Then
                rectControl.Width = newBitmap.Width - rectControl.X - 10
            Else
                rectControl.Width = sngRecWidth
            End If

            If rectControl.Y + sngRecHeight >= newBitmap.Height Then
                rectControl.Height = newBitmap.Height - rectControl.Y - 10
            Else
                rectControl.Height = sngRecHeight
            End If

            ' Crops that piece from the board-sized bitmap and keeps its pixel format.
            newBitmap2 = newBitmap.Clone(rectControl, piformat)
            BoardMatrix(iRow, iColumn).Image = newBitmap2
            pBoard.Controls.Add(BoardMatrix(iRow, iColumn))

            AddHandler BoardMatrix(iRow, iColumn).Click, AddressOf ButtonClick
            iBoardCTR += 1
        End While
    End Sub

    ''' <summary>
    ''' Walks cells with the first index as the outer loop and expects indexes 1, 2, 3 and so on.
    ''' The board is solved when cell (a,b) holds index a*n+b+1. Its image then comes from the
    ''' picture region at that cell's own position. On a 3x3 board, cell (1,2) must hold 6. The
    ''' first mismatch returns False.
    ''' </summary>
    Private Function CheckForLevelFinished() As Boolean
        Dim iRow, iColumn, iCounter As Integer

        iCounter = 0
        For iColumn = 0 To iNormalGameSize - 1
            For iRow = 0 To iNormalGameSize - 1
                If BoardMatrix(iColumn, iRow).iIndex <> iCounter + 1 Then Return False
                iCounter += 1
            Next
        Next

        Return True
    End Function

    Private Function CountLevelsInXML(ByVal sXMLFile As String) As Integer
        Dim myXmlDoc As New XmlDocument
        Dim xnLevel As XmlNode
        Dim iLevelsCount As Integer = 0

        ' With no resolver, external resources such as DTDs are not fetched while the file loads.
        myXmlDoc.XmlResolver = Nothing
        myXmlDoc.Load(sXMLFile)
        ' Counts the Level elements directly under the ShapesLevels root element.
        For Each xnLevel In myXmlDoc.SelectNodes("ShapesLevels/Level")
            iLevelsCount += 1
        Next

        Return iLevelsCount
    End Function

    ''' <summary>
    ''' Lists the current folder in lstLevels. It shows an up entry, then subfolders tagged
    ''' "FOLDER", then jpg, bmp and gif files with their full paths.
    ''' </summary>
    Private Sub InitLevelsPacks()
        Dim myDirInfo As New DirectoryInfo(sCurrentFolder)

        Dim cHeader As New ColumnHeader
        cHeader.Text = "Levels Count"
        cHeader.Width = lstLevels.Width - colTitle.Width - 20
        ' The count column is added only while just the title column exists, so repeated calls do
        ' not add it again.
        If lstLevels.Columns.Count = 1 Then lstLevels.Columns.Add(cHeader)

        lstLevels.Items.Clear()
        ' Root paths such as "C:\" or "/" get no ".." entry.
        If Len(sCurrentFolder) > Len(Path.GetPathRoot(sCurrentFolder)) Then
            Dim lviitem As New ListViewItem("..")
            lviitem.SubItems.Add("..")
            lstLevels.Items.Add(lviitem)
        End If

        For Each dirInfo As DirectoryInfo In myDirInfo.GetDirectories
            Dim lviitem As New ListViewItem
            lviitem.Text = dirInfo.Name
            lviitem.SubItems.Add("FOLDER")
            lstLevels.Items.Add(lviitem)
        Next

        For Each fiLevel As FileInfo In myDirInfo.GetFiles
            If LCase(fiLevel.Name).EndsWith("jpg") Or LCase(fiLevel.Name).EndsWith("bmp") Or LCase(fiLevel.Name).EndsWith("gif") Then
                Dim lviitem As New ListViewItem
                ' The last four characters are dropped to hide the extension, so "cat.jpg" is
                ' shown as "cat".
                lviitem.Text = fiLevel.Name.Substring(0, (Len(fiLevel.Name) - 4))
                lviitem.SubItems.Add(fiLevel.FullName)
                lstLevels.Items.Add(lviitem)
            End If
        Next

        txtCurrentFolder.Text = sCurrentFolder
    End Sub

    '************************************

    Private Sub conmnuitmDriveClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The clicked menu item's text is read late-bound and used as the new folder path, and the
        ' list is then rebuilt.
        sCurrentFolder = sender.text
        txtCurrentFolder.Text = sCurrentFolder
        InitLevelsPacks()
    End Sub

End Class
End Namespace
