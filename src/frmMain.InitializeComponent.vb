Namespace Puzzle
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.picPreview = New System.Windows.Forms.PictureBox
        Me.btnStart = New System.Windows.Forms.Button
        Me.pBoard = New System.Windows.Forms.Panel
        Me.numRows = New System.Windows.Forms.NumericUpDown
        Me.numColumns = New System.Windows.Forms.NumericUpDown
        Me.lstLevels = New System.Windows.Forms.ListView
        Me.colTitle = New System.Windows.Forms.ColumnHeader
        Me.conmnuLevelsBrowser = New System.Windows.Forms.ContextMenu
        Me.conmnuitmDrives = New System.Windows.Forms.MenuItem
        Me.btnExit = New System.Windows.Forms.Button
        Me.chkInGameMusic = New System.Windows.Forms.CheckBox
        Me.rdbtnLevelsOrderNormal = New System.Windows.Forms.RadioButton
        Me.lblT3 = New System.Windows.Forms.Label
        Me.cmbGameDifficultLevel = New System.Windows.Forms.ComboBox
        Me.lblT13 = New System.Windows.Forms.Label
        Me.lblT14 = New System.Windows.Forms.Label
        Me.rdbtnLevelsOrderRandom = New System.Windows.Forms.RadioButton
        Me.chkMusicRandom = New System.Windows.Forms.CheckBox
        Me.lstHallOfFame = New System.Windows.Forms.ListView
        Me.colHOFScore = New System.Windows.Forms.ColumnHeader
        Me.colHOFName = New System.Windows.Forms.ColumnHeader
        Me.colHOFLevel = New System.Windows.Forms.ColumnHeader
        Me.colHOFDate = New System.Windows.Forms.ColumnHeader
        Me.lblListFilename = New System.Windows.Forms.Label
        Me.txtCurrentFolder = New System.Windows.Forms.TextBox
        Me.btnRemoveFileFromList = New System.Windows.Forms.Button
        Me.btnAddFileToList = New System.Windows.Forms.Button
        Me.lstGameLevels = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.btnOpenList = New System.Windows.Forms.Button
        Me.btnSaveList = New System.Windows.Forms.Button
        Me.btnNewList = New System.Windows.Forms.Button
        Me.btnRemoveSongFromPlaylist = New System.Windows.Forms.Button
        Me.lstPlaylist = New System.Windows.Forms.ListView
        Me.colPlaylistTitle = New System.Windows.Forms.ColumnHeader
        Me.btnAddSongToPlaylist = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnShowPreview = New System.Windows.Forms.Button
        Me.btnPauseGame = New System.Windows.Forms.Button
        Me.btnStopGame = New System.Windows.Forms.Button
        Me.btnSkipMusicTrack = New System.Windows.Forms.Button
        Me.btnStopMusic = New System.Windows.Forms.Button
        Me.btnSelectMusicTrack = New System.Windows.Forms.Button
        Me.btnSetVolume = New System.Windows.Forms.Button
        Me.picCloseLevelFinished = New System.Windows.Forms.PictureBox
        Me.btnClearHOF = New System.Windows.Forms.Button
        Me.chkSoundOn = New System.Windows.Forms.CheckBox
        Me.panMenu = New System.Windows.Forms.Panel
        Me.grpSettings = New System.Windows.Forms.Panel
        Me.tabGameStyle = New System.Windows.Forms.TabControl
        Me.tabNormalGame = New System.Windows.Forms.TabPage
        Me.tabFreeGame = New System.Windows.Forms.TabPage
        Me.lblT20 = New System.Windows.Forms.Label
        Me.lblT21 = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblMainTitle = New System.Windows.Forms.Label
        Me.picHelpIcon = New System.Windows.Forms.PictureBox
        Me.conmnuAddSongs = New System.Windows.Forms.ContextMenu
        Me.conmnuitmAddTracks = New System.Windows.Forms.MenuItem
        Me.conmnuitmAddFolder = New System.Windows.Forms.MenuItem
        Me.stbarStatistics = New System.Windows.Forms.StatusBar
        Me.stpanClicksCount = New System.Windows.Forms.StatusBarPanel
        Me.stpanGoodPoints = New System.Windows.Forms.StatusBarPanel
        Me.stpanBadPoints = New System.Windows.Forms.StatusBarPanel
        Me.stsp3 = New System.Windows.Forms.StatusBarPanel
        Me.stpanHelpTimer = New System.Windows.Forms.StatusBarPanel
        Me.stsp1 = New System.Windows.Forms.StatusBarPanel
        Me.stpanTimeLeft = New System.Windows.Forms.StatusBarPanel
        Me.stsp2 = New System.Windows.Forms.StatusBarPanel
        Me.stpanPlayerScore = New System.Windows.Forms.StatusBarPanel
        Me.lblT5 = New System.Windows.Forms.Label
        Me.lblT6 = New System.Windows.Forms.Label
        Me.lblT7 = New System.Windows.Forms.Label
        Me.lblT8 = New System.Windows.Forms.Label
        Me.panTitles = New System.Windows.Forms.Panel
        Me.lblT12 = New System.Windows.Forms.Label
        Me.lblT15 = New System.Windows.Forms.Label
        Me.tmrLevel = New System.Windows.Forms.Timer(Me.components)
        Me.tmrUsingHelp = New System.Windows.Forms.Timer(Me.components)
        Me.picHelpPicture = New System.Windows.Forms.PictureBox
        Me.lblGamePausedT = New System.Windows.Forms.Label
        Me.panInGameButtons = New System.Windows.Forms.Panel
        Me.lblPlayerTitle = New System.Windows.Forms.Label
        Me.lblPlayerTime = New System.Windows.Forms.Label
        Me.lblPlayerDuration = New System.Windows.Forms.Label
        Me.lblT19 = New System.Windows.Forms.Label
        Me.tmrMusicTimer = New System.Windows.Forms.Timer(Me.components)
        Me.conmnuMusicTrack = New System.Windows.Forms.ContextMenu
        Me.trkVolume = New System.Windows.Forms.TrackBar
        Me.panLevelFinished = New System.Windows.Forms.Panel
        Me.lblLevelFinishedTotalScore = New System.Windows.Forms.Label
        Me.panPlyerName = New System.Windows.Forms.Panel
        Me.txtPlayerName = New System.Windows.Forms.TextBox
        Me.lblT1 = New System.Windows.Forms.Label
        Me.lblScore = New System.Windows.Forms.Label
        Me.lblLevelFinishedHelp = New System.Windows.Forms.Label
        Me.lblLevelFinishedBad = New System.Windows.Forms.Label
        Me.lblLevelFinishedClicks = New System.Windows.Forms.Label
        Me.lblLevelFinishedTimeBonus = New System.Windows.Forms.Label
        Me.lblLevelFinishedGood = New System.Windows.Forms.Label
        Me.lblLevelFinishedTitle = New System.Windows.Forms.Label
        Me.lblCopyrights = New System.Windows.Forms.Label
        CType(Me.numRows, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numColumns, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMenu.SuspendLayout()
        Me.grpSettings.SuspendLayout()
        Me.tabGameStyle.SuspendLayout()
        Me.tabNormalGame.SuspendLayout()
        Me.tabFreeGame.SuspendLayout()
        CType(Me.stpanClicksCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stpanGoodPoints, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stpanBadPoints, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stsp3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stpanHelpTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stsp1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stpanTimeLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stsp2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stpanPlayerScore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panTitles.SuspendLayout()
        Me.panInGameButtons.SuspendLayout()
        CType(Me.trkVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panLevelFinished.SuspendLayout()
        Me.panPlyerName.SuspendLayout()
        Me.SuspendLayout()
        '
        'picPreview
        '
        Me.picPreview.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPreview.Location = New System.Drawing.Point(19, 90)
        Me.picPreview.Name = "picPreview"
        Me.picPreview.Size = New System.Drawing.Size(272, 216)
        Me.picPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPreview.TabIndex = 0
        Me.picPreview.TabStop = False
        '
        'btnStart
        '
        Me.btnStart.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnStart.Image = CType(resources.GetObject("btnStart.Image"), System.Drawing.Image)
        Me.btnStart.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnStart.Location = New System.Drawing.Point(16, 592)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(40, 40)
        Me.btnStart.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnStart, "Start a new game")
        '
        'pBoard
        '
        Me.pBoard.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pBoard.Location = New System.Drawing.Point(688, 136)
        Me.pBoard.Name = "pBoard"
        Me.pBoard.Size = New System.Drawing.Size(344, 256)
        Me.pBoard.TabIndex = 4
        Me.pBoard.Visible = False
        '
        'numRows
        '
        Me.numRows.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.numRows.Location = New System.Drawing.Point(96, 32)
        Me.numRows.Maximum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.numRows.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.numRows.Name = "numRows"
        Me.numRows.Size = New System.Drawing.Size(48, 20)
        Me.numRows.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.numRows, "Columns")
        Me.numRows.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'numColumns
        '
        Me.numColumns.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.numColumns.Location = New System.Drawing.Point(24, 32)
        Me.numColumns.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.numColumns.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.numColumns.Name = "numColumns"
        Me.numColumns.Size = New System.Drawing.Size(48, 20)
        Me.numColumns.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.numColumns, "Rows")
        Me.numColumns.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'lstLevels
        '
        Me.lstLevels.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colTitle})
        Me.lstLevels.ContextMenu = Me.conmnuLevelsBrowser
        Me.lstLevels.Location = New System.Drawing.Point(307, 90)
        Me.lstLevels.Name = "lstLevels"
        Me.lstLevels.Size = New System.Drawing.Size(280, 160)
        Me.lstLevels.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.lstLevels, "Levels Browser")
        Me.lstLevels.View = System.Windows.Forms.View.List
        '
        'colTitle
        '
        Me.colTitle.Text = "Title"
        Me.colTitle.Width = 167
        '
        'conmnuLevelsBrowser
        '
        Me.conmnuLevelsBrowser.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.conmnuitmDrives})
        '
        'conmnuitmDrives
        '
        Me.conmnuitmDrives.Index = 0
        Me.conmnuitmDrives.Text = "Drives"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnExit.Location = New System.Drawing.Point(840, 624)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(40, 40)
        Me.btnExit.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnExit, "Exit the game")
        '
        'chkInGameMusic
        '
        Me.chkInGameMusic.Checked = True
        Me.chkInGameMusic.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInGameMusic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.chkInGameMusic.Location = New System.Drawing.Point(16, 184)
        Me.chkInGameMusic.Name = "chkInGameMusic"
        Me.chkInGameMusic.Size = New System.Drawing.Size(80, 16)
        Me.chkInGameMusic.TabIndex = 9
        Me.chkInGameMusic.Text = "Play Music"
        Me.ToolTip1.SetToolTip(Me.chkInGameMusic, "Set music engine to ON")
        '
        'rdbtnLevelsOrderNormal
        '
        Me.rdbtnLevelsOrderNormal.Checked = True
        Me.rdbtnLevelsOrderNormal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.rdbtnLevelsOrderNormal.Location = New System.Drawing.Point(16, 128)
        Me.rdbtnLevelsOrderNormal.Name = "rdbtnLevelsOrderNormal"
        Me.rdbtnLevelsOrderNormal.Size = New System.Drawing.Size(64, 16)
        Me.rdbtnLevelsOrderNormal.TabIndex = 8
        Me.rdbtnLevelsOrderNormal.TabStop = True
        Me.rdbtnLevelsOrderNormal.Text = "Normal"
        Me.ToolTip1.SetToolTip(Me.rdbtnLevelsOrderNormal, "Normal level order")
        '
        'lblT3
        '
        Me.lblT3.Location = New System.Drawing.Point(8, 8)
        Me.lblT3.Name = "lblT3"
        Me.lblT3.Size = New System.Drawing.Size(64, 16)
        Me.lblT3.TabIndex = 6
        Me.lblT3.Text = "Puzzle Size"
        Me.lblT3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbGameDifficultLevel
        '
        Me.cmbGameDifficultLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmbGameDifficultLevel.Items.AddRange(New Object() {"Hard", "Normal", "Easy"})
        Me.cmbGameDifficultLevel.Location = New System.Drawing.Point(88, 24)
        Me.cmbGameDifficultLevel.Name = "cmbGameDifficultLevel"
        Me.cmbGameDifficultLevel.Size = New System.Drawing.Size(80, 21)
        Me.cmbGameDifficultLevel.TabIndex = 7
        Me.cmbGameDifficultLevel.Text = "Normal"
        Me.ToolTip1.SetToolTip(Me.cmbGameDifficultLevel, "Select game level (will effect the level timer)")
        '
        'lblT13
        '
        Me.lblT13.Location = New System.Drawing.Point(8, 16)
        Me.lblT13.Name = "lblT13"
        Me.lblT13.Size = New System.Drawing.Size(80, 32)
        Me.lblT13.TabIndex = 6
        Me.lblT13.Text = "Game Level"
        Me.lblT13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblT14
        '
        Me.lblT14.Location = New System.Drawing.Point(32, 104)
        Me.lblT14.Name = "lblT14"
        Me.lblT14.Size = New System.Drawing.Size(88, 16)
        Me.lblT14.TabIndex = 6
        Me.lblT14.Text = "Levels Order"
        Me.lblT14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rdbtnLevelsOrderRandom
        '
        Me.rdbtnLevelsOrderRandom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.rdbtnLevelsOrderRandom.Location = New System.Drawing.Point(104, 128)
        Me.rdbtnLevelsOrderRandom.Name = "rdbtnLevelsOrderRandom"
        Me.rdbtnLevelsOrderRandom.Size = New System.Drawing.Size(72, 16)
        Me.rdbtnLevelsOrderRandom.TabIndex = 8
        Me.rdbtnLevelsOrderRandom.Text = "Random"
        Me.ToolTip1.SetToolTip(Me.rdbtnLevelsOrderRandom, "Random levels order")
        '
        'chkMusicRandom
        '
        Me.chkMusicRandom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.chkMusicRandom.Location = New System.Drawing.Point(104, 184)
        Me.chkMusicRandom.Name = "chkMusicRandom"
        Me.chkMusicRandom.Size = New System.Drawing.Size(152, 16)
        Me.chkMusicRandom.TabIndex = 9
        Me.chkMusicRandom.Text = "Random Track Selection"
        Me.ToolTip1.SetToolTip(Me.chkMusicRandom, "Turn random music track selection ON")
        '
        'lstHallOfFame
        '
        Me.lstHallOfFame.AutoArrange = False
        Me.lstHallOfFame.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lstHallOfFame.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colHOFScore, Me.colHOFName, Me.colHOFLevel, Me.colHOFDate})
        Me.lstHallOfFame.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lstHallOfFame.FullRowSelect = True
        Me.lstHallOfFame.GridLines = True
        Me.lstHallOfFame.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstHallOfFame.LabelWrap = False
        Me.lstHallOfFame.Location = New System.Drawing.Point(602, 363)
        Me.lstHallOfFame.MultiSelect = False
        Me.lstHallOfFame.Name = "lstHallOfFame"
        Me.lstHallOfFame.Scrollable = False
        Me.lstHallOfFame.Size = New System.Drawing.Size(256, 206)
        Me.lstHallOfFame.Sorting = System.Windows.Forms.SortOrder.Descending
        Me.lstHallOfFame.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.lstHallOfFame, "Hall of Fame")
        Me.lstHallOfFame.View = System.Windows.Forms.View.Details
        '
        'colHOFScore
        '
        Me.colHOFScore.Text = "Score"
        Me.colHOFScore.Width = 55
        '
        'colHOFName
        '
        Me.colHOFName.Text = "Name"
        Me.colHOFName.Width = 90
        '
        'colHOFLevel
        '
        Me.colHOFLevel.Text = "Level"
        Me.colHOFLevel.Width = 38
        '
        'colHOFDate
        '
        Me.colHOFDate.Text = "Date"
        Me.colHOFDate.Width = 86
        '
        'lblListFilename
        '
        Me.lblListFilename.Location = New System.Drawing.Point(308, 556)
        Me.lblListFilename.Name = "lblListFilename"
        Me.lblListFilename.Size = New System.Drawing.Size(279, 14)
        Me.lblListFilename.TabIndex = 11
        '
        'txtCurrentFolder
        '
        Me.txtCurrentFolder.Location = New System.Drawing.Point(307, 264)
        Me.txtCurrentFolder.Name = "txtCurrentFolder"
        Me.txtCurrentFolder.Size = New System.Drawing.Size(280, 20)
        Me.txtCurrentFolder.TabIndex = 10
        Me.txtCurrentFolder.Text = "TextBox1"
        '
        'btnRemoveFileFromList
        '
        Me.btnRemoveFileFromList.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnRemoveFileFromList.Enabled = False
        Me.btnRemoveFileFromList.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnRemoveFileFromList.Location = New System.Drawing.Point(560, 296)
        Me.btnRemoveFileFromList.Name = "btnRemoveFileFromList"
        Me.btnRemoveFileFromList.Size = New System.Drawing.Size(24, 24)
        Me.btnRemoveFileFromList.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnRemoveFileFromList, "Remove select picture/s to levels list")
        '
        'btnAddFileToList
        '
        Me.btnAddFileToList.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAddFileToList.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnAddFileToList.Location = New System.Drawing.Point(528, 296)
        Me.btnAddFileToList.Name = "btnAddFileToList"
        Me.btnAddFileToList.Size = New System.Drawing.Size(24, 24)
        Me.btnAddFileToList.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnAddFileToList, "Add select picture/s to levels list")
        '
        'lstGameLevels
        '
        Me.lstGameLevels.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lstGameLevels.Location = New System.Drawing.Point(308, 363)
        Me.lstGameLevels.Name = "lstGameLevels"
        Me.lstGameLevels.Size = New System.Drawing.Size(279, 193)
        Me.lstGameLevels.TabIndex = 8
        Me.lstGameLevels.View = System.Windows.Forms.View.List
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 167
        '
        'btnOpenList
        '
        Me.btnOpenList.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnOpenList.Image = CType(resources.GetObject("btnOpenList.Image"), System.Drawing.Image)
        Me.btnOpenList.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnOpenList.Location = New System.Drawing.Point(544, 592)
        Me.btnOpenList.Name = "btnOpenList"
        Me.btnOpenList.Size = New System.Drawing.Size(40, 40)
        Me.btnOpenList.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnOpenList, "Open list from file")
        '
        'btnSaveList
        '
        Me.btnSaveList.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnSaveList.Enabled = False
        Me.btnSaveList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnSaveList.Image = CType(resources.GetObject("btnSaveList.Image"), System.Drawing.Image)
        Me.btnSaveList.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnSaveList.Location = New System.Drawing.Point(488, 592)
        Me.btnSaveList.Name = "btnSaveList"
        Me.btnSaveList.Size = New System.Drawing.Size(40, 40)
        Me.btnSaveList.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnSaveList, "Save list to file")
        '
        'btnNewList
        '
        Me.btnNewList.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnNewList.Enabled = False
        Me.btnNewList.Image = CType(resources.GetObject("btnNewList.Image"), System.Drawing.Image)
        Me.btnNewList.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnNewList.Location = New System.Drawing.Point(432, 592)
        Me.btnNewList.Name = "btnNewList"
        Me.btnNewList.Size = New System.Drawing.Size(40, 40)
        Me.btnNewList.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnNewList, "New list")
        '
        'btnRemoveSongFromPlaylist
        '
        Me.btnRemoveSongFromPlaylist.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnRemoveSongFromPlaylist.Image = CType(resources.GetObject("btnRemoveSongFromPlaylist.Image"), System.Drawing.Image)
        Me.btnRemoveSongFromPlaylist.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnRemoveSongFromPlaylist.Location = New System.Drawing.Point(800, 296)
        Me.btnRemoveSongFromPlaylist.Name = "btnRemoveSongFromPlaylist"
        Me.btnRemoveSongFromPlaylist.Size = New System.Drawing.Size(24, 24)
        Me.btnRemoveSongFromPlaylist.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnRemoveSongFromPlaylist, "Remove track/s to playlist")
        '
        'lstPlaylist
        '
        Me.lstPlaylist.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colPlaylistTitle})
        Me.lstPlaylist.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstPlaylist.Location = New System.Drawing.Point(603, 90)
        Me.lstPlaylist.Name = "lstPlaylist"
        Me.lstPlaylist.Size = New System.Drawing.Size(256, 192)
        Me.lstPlaylist.TabIndex = 18
        Me.lstPlaylist.View = System.Windows.Forms.View.Details
        '
        'colPlaylistTitle
        '
        Me.colPlaylistTitle.Width = 235
        '
        'btnAddSongToPlaylist
        '
        Me.btnAddSongToPlaylist.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnAddSongToPlaylist.Image = CType(resources.GetObject("btnAddSongToPlaylist.Image"), System.Drawing.Image)
        Me.btnAddSongToPlaylist.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnAddSongToPlaylist.Location = New System.Drawing.Point(832, 296)
        Me.btnAddSongToPlaylist.Name = "btnAddSongToPlaylist"
        Me.btnAddSongToPlaylist.Size = New System.Drawing.Size(24, 24)
        Me.btnAddSongToPlaylist.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnAddSongToPlaylist, "Add track/s to playlist")
        '
        'btnShowPreview
        '
        Me.btnShowPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnShowPreview.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnShowPreview.Image = CType(resources.GetObject("btnShowPreview.Image"), System.Drawing.Image)
        Me.btnShowPreview.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnShowPreview.Location = New System.Drawing.Point(144, 0)
        Me.btnShowPreview.Name = "btnShowPreview"
        Me.btnShowPreview.Size = New System.Drawing.Size(40, 40)
        Me.btnShowPreview.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnShowPreview, "Use game help")
        '
        'btnPauseGame
        '
        Me.btnPauseGame.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnPauseGame.Image = CType(resources.GetObject("btnPauseGame.Image"), System.Drawing.Image)
        Me.btnPauseGame.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnPauseGame.Location = New System.Drawing.Point(48, 0)
        Me.btnPauseGame.Name = "btnPauseGame"
        Me.btnPauseGame.Size = New System.Drawing.Size(40, 40)
        Me.btnPauseGame.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnPauseGame, "Pause Game (will pause game timer)")
        '
        'btnStopGame
        '
        Me.btnStopGame.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnStopGame.Image = CType(resources.GetObject("btnStopGame.Image"), System.Drawing.Image)
        Me.btnStopGame.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnStopGame.Location = New System.Drawing.Point(0, 0)
        Me.btnStopGame.Name = "btnStopGame"
        Me.btnStopGame.Size = New System.Drawing.Size(40, 40)
        Me.btnStopGame.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnStopGame, "Start a new game")
        '
        'btnSkipMusicTrack
        '
        Me.btnSkipMusicTrack.BackColor = System.Drawing.Color.LightGray
        Me.btnSkipMusicTrack.Image = CType(resources.GetObject("btnSkipMusicTrack.Image"), System.Drawing.Image)
        Me.btnSkipMusicTrack.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnSkipMusicTrack.Location = New System.Drawing.Point(392, 0)
        Me.btnSkipMusicTrack.Name = "btnSkipMusicTrack"
        Me.btnSkipMusicTrack.Size = New System.Drawing.Size(24, 23)
        Me.btnSkipMusicTrack.TabIndex = 5
        Me.btnSkipMusicTrack.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip1.SetToolTip(Me.btnSkipMusicTrack, "Skip music track")
        '
        'btnStopMusic
        '
        Me.btnStopMusic.BackColor = System.Drawing.Color.LightGray
        Me.btnStopMusic.Image = CType(resources.GetObject("btnStopMusic.Image"), System.Drawing.Image)
        Me.btnStopMusic.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnStopMusic.Location = New System.Drawing.Point(360, 0)
        Me.btnStopMusic.Name = "btnStopMusic"
        Me.btnStopMusic.Size = New System.Drawing.Size(24, 23)
        Me.btnStopMusic.TabIndex = 5
        Me.btnStopMusic.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip1.SetToolTip(Me.btnStopMusic, "Stop music track")
        '
        'btnSelectMusicTrack
        '
        Me.btnSelectMusicTrack.BackColor = System.Drawing.Color.LightGray
        Me.btnSelectMusicTrack.Image = CType(resources.GetObject("btnSelectMusicTrack.Image"), System.Drawing.Image)
        Me.btnSelectMusicTrack.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnSelectMusicTrack.Location = New System.Drawing.Point(424, 0)
        Me.btnSelectMusicTrack.Name = "btnSelectMusicTrack"
        Me.btnSelectMusicTrack.Size = New System.Drawing.Size(24, 23)
        Me.btnSelectMusicTrack.TabIndex = 5
        Me.btnSelectMusicTrack.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip1.SetToolTip(Me.btnSelectMusicTrack, "Select music track")
        '
        'btnSetVolume
        '
        Me.btnSetVolume.BackColor = System.Drawing.Color.LightGray
        Me.btnSetVolume.Image = CType(resources.GetObject("btnSetVolume.Image"), System.Drawing.Image)
        Me.btnSetVolume.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnSetVolume.Location = New System.Drawing.Point(456, 0)
        Me.btnSetVolume.Name = "btnSetVolume"
        Me.btnSetVolume.Size = New System.Drawing.Size(24, 23)
        Me.btnSetVolume.TabIndex = 5
        Me.btnSetVolume.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip1.SetToolTip(Me.btnSetVolume, "Set music volume")
        '
        'picCloseLevelFinished
        '
        Me.picCloseLevelFinished.BackColor = System.Drawing.Color.Transparent
        Me.picCloseLevelFinished.Image = CType(resources.GetObject("picCloseLevelFinished.Image"), System.Drawing.Image)
        Me.picCloseLevelFinished.Location = New System.Drawing.Point(304, 256)
        Me.picCloseLevelFinished.Name = "picCloseLevelFinished"
        Me.picCloseLevelFinished.Size = New System.Drawing.Size(32, 32)
        Me.picCloseLevelFinished.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCloseLevelFinished.TabIndex = 13
        Me.picCloseLevelFinished.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picCloseLevelFinished, "Next Level")
        '
        'btnClearHOF
        '
        Me.btnClearHOF.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.btnClearHOF.Image = CType(resources.GetObject("btnClearHOF.Image"), System.Drawing.Image)
        Me.btnClearHOF.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnClearHOF.Location = New System.Drawing.Point(816, 592)
        Me.btnClearHOF.Name = "btnClearHOF"
        Me.btnClearHOF.Size = New System.Drawing.Size(40, 40)
        Me.btnClearHOF.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnClearHOF, "New list")
        '
        'chkSoundOn
        '
        Me.chkSoundOn.Checked = True
        Me.chkSoundOn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSoundOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.chkSoundOn.Location = New System.Drawing.Point(16, 160)
        Me.chkSoundOn.Name = "chkSoundOn"
        Me.chkSoundOn.Size = New System.Drawing.Size(112, 16)
        Me.chkSoundOn.TabIndex = 9
        Me.chkSoundOn.Text = "Play Sounds"
        Me.ToolTip1.SetToolTip(Me.chkSoundOn, "Set music engine to ON")
        '
        'panMenu
        '
        Me.panMenu.BackgroundImage = CType(resources.GetObject("panMenu.BackgroundImage"), System.Drawing.Image)
        Me.panMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panMenu.Controls.Add(Me.grpSettings)
        Me.panMenu.Controls.Add(Me.lblVersion)
        Me.panMenu.Controls.Add(Me.lblMainTitle)
        Me.panMenu.Controls.Add(Me.picHelpIcon)
        Me.panMenu.Controls.Add(Me.picPreview)
        Me.panMenu.Controls.Add(Me.btnStart)
        Me.panMenu.Controls.Add(Me.lstHallOfFame)
        Me.panMenu.Controls.Add(Me.lblListFilename)
        Me.panMenu.Controls.Add(Me.txtCurrentFolder)
        Me.panMenu.Controls.Add(Me.btnRemoveFileFromList)
        Me.panMenu.Controls.Add(Me.btnAddFileToList)
        Me.panMenu.Controls.Add(Me.lstGameLevels)
        Me.panMenu.Controls.Add(Me.btnOpenList)
        Me.panMenu.Controls.Add(Me.btnSaveList)
        Me.panMenu.Controls.Add(Me.btnNewList)
        Me.panMenu.Controls.Add(Me.btnRemoveSongFromPlaylist)
        Me.panMenu.Controls.Add(Me.lstPlaylist)
        Me.panMenu.Controls.Add(Me.btnAddSongToPlaylist)
        Me.panMenu.Controls.Add(Me.lstLevels)
        Me.panMenu.Controls.Add(Me.btnClearHOF)
        Me.panMenu.Location = New System.Drawing.Point(0, 0)
        Me.panMenu.Name = "panMenu"
        Me.panMenu.Size = New System.Drawing.Size(880, 648)
        Me.panMenu.TabIndex = 18
        Me.panMenu.Visible = False
        '
        'grpSettings
        '
        Me.grpSettings.Controls.Add(Me.rdbtnLevelsOrderRandom)
        Me.grpSettings.Controls.Add(Me.lblT14)
        Me.grpSettings.Controls.Add(Me.rdbtnLevelsOrderNormal)
        Me.grpSettings.Controls.Add(Me.chkInGameMusic)
        Me.grpSettings.Controls.Add(Me.chkMusicRandom)
        Me.grpSettings.Controls.Add(Me.chkSoundOn)
        Me.grpSettings.Controls.Add(Me.tabGameStyle)
        Me.grpSettings.Location = New System.Drawing.Point(19, 361)
        Me.grpSettings.Name = "grpSettings"
        Me.grpSettings.Size = New System.Drawing.Size(269, 208)
        Me.grpSettings.TabIndex = 22
        '
        'tabGameStyle
        '
        Me.tabGameStyle.Controls.Add(Me.tabNormalGame)
        Me.tabGameStyle.Controls.Add(Me.tabFreeGame)
        Me.tabGameStyle.HotTrack = True
        Me.tabGameStyle.Location = New System.Drawing.Point(8, 8)
        Me.tabGameStyle.Multiline = True
        Me.tabGameStyle.Name = "tabGameStyle"
        Me.tabGameStyle.SelectedIndex = 0
        Me.tabGameStyle.Size = New System.Drawing.Size(256, 88)
        Me.tabGameStyle.TabIndex = 10
        '
        'tabNormalGame
        '
        Me.tabNormalGame.Controls.Add(Me.lblT13)
        Me.tabNormalGame.Controls.Add(Me.cmbGameDifficultLevel)
        Me.tabNormalGame.Location = New System.Drawing.Point(4, 22)
        Me.tabNormalGame.Name = "tabNormalGame"
        Me.tabNormalGame.Size = New System.Drawing.Size(248, 62)
        Me.tabNormalGame.TabIndex = 0
        Me.tabNormalGame.Text = "Normal"
        '
        'tabFreeGame
        '
        Me.tabFreeGame.Controls.Add(Me.lblT20)
        Me.tabFreeGame.Controls.Add(Me.numColumns)
        Me.tabFreeGame.Controls.Add(Me.lblT21)
        Me.tabFreeGame.Controls.Add(Me.lblT3)
        Me.tabFreeGame.Controls.Add(Me.numRows)
        Me.tabFreeGame.Location = New System.Drawing.Point(4, 22)
        Me.tabFreeGame.Name = "tabFreeGame"
        Me.tabFreeGame.Size = New System.Drawing.Size(248, 62)
        Me.tabFreeGame.TabIndex = 1
        Me.tabFreeGame.Text = "Free Game"
        '
        'lblT20
        '
        Me.lblT20.Location = New System.Drawing.Point(8, 32)
        Me.lblT20.Name = "lblT20"
        Me.lblT20.Size = New System.Drawing.Size(16, 24)
        Me.lblT20.TabIndex = 6
        Me.lblT20.Text = "R"
        Me.lblT20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblT21
        '
        Me.lblT21.Location = New System.Drawing.Point(80, 32)
        Me.lblT21.Name = "lblT21"
        Me.lblT21.Size = New System.Drawing.Size(16, 24)
        Me.lblT21.TabIndex = 6
        Me.lblT21.Text = "C"
        Me.lblT21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.Black
        Me.lblVersion.Location = New System.Drawing.Point(608, 40)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(104, 16)
        Me.lblVersion.TabIndex = 21
        Me.lblVersion.Text = "V1 (April 2006)"
        '
        'lblMainTitle
        '
        Me.lblMainTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblMainTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMainTitle.Location = New System.Drawing.Point(264, 8)
        Me.lblMainTitle.Name = "lblMainTitle"
        Me.lblMainTitle.Size = New System.Drawing.Size(360, 48)
        Me.lblMainTitle.TabIndex = 20
        Me.lblMainTitle.Text = "Puzzle It ! 2006"
        Me.lblMainTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picHelpIcon
        '
        Me.picHelpIcon.Image = CType(resources.GetObject("picHelpIcon.Image"), System.Drawing.Image)
        Me.picHelpIcon.Location = New System.Drawing.Point(192, 584)
        Me.picHelpIcon.Name = "picHelpIcon"
        Me.picHelpIcon.Size = New System.Drawing.Size(40, 40)
        Me.picHelpIcon.TabIndex = 14
        Me.picHelpIcon.TabStop = False
        Me.picHelpIcon.Visible = False
        '
        'conmnuAddSongs
        '
        Me.conmnuAddSongs.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.conmnuitmAddTracks, Me.conmnuitmAddFolder})
        '
        'conmnuitmAddTracks
        '
        Me.conmnuitmAddTracks.Index = 0
        Me.conmnuitmAddTracks.Text = "Add track/s"
        '
        'conmnuitmAddFolder
        '
        Me.conmnuitmAddFolder.Index = 1
        Me.conmnuitmAddFolder.Text = "Add tracks folder"
        '
        'stbarStatistics
        '
        Me.stbarStatistics.Dock = System.Windows.Forms.DockStyle.None
        Me.stbarStatistics.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.stbarStatistics.Location = New System.Drawing.Point(0, 16)
        Me.stbarStatistics.Name = "stbarStatistics"
        Me.stbarStatistics.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.stpanClicksCount, Me.stpanGoodPoints, Me.stpanBadPoints, Me.stsp3, Me.stpanHelpTimer, Me.stsp1, Me.stpanTimeLeft, Me.stsp2, Me.stpanPlayerScore})
        Me.stbarStatistics.ShowPanels = True
        Me.stbarStatistics.Size = New System.Drawing.Size(344, 32)
        Me.stbarStatistics.SizingGrip = False
        Me.stbarStatistics.TabIndex = 11
        '
        'stpanClicksCount
        '
        Me.stpanClicksCount.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.stpanClicksCount.Text = "0"
        Me.stpanClicksCount.Width = 45
        '
        'stpanGoodPoints
        '
        Me.stpanGoodPoints.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.stpanGoodPoints.Text = "0"
        Me.stpanGoodPoints.Width = 45
        '
        'stpanBadPoints
        '
        Me.stpanBadPoints.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.stpanBadPoints.Text = "0"
        Me.stpanBadPoints.Width = 45
        '
        'stsp3
        '
        Me.stsp3.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.stsp3.Width = 10
        '
        'stpanHelpTimer
        '
        Me.stpanHelpTimer.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.stpanHelpTimer.Text = "0"
        Me.stpanHelpTimer.Width = 45
        '
        'stsp1
        '
        Me.stsp1.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.stsp1.Width = 10
        '
        'stpanTimeLeft
        '
        Me.stpanTimeLeft.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.stpanTimeLeft.Text = "0:00"
        Me.stpanTimeLeft.Width = 80
        '
        'stsp2
        '
        Me.stsp2.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.stsp2.Width = 10
        '
        'stpanPlayerScore
        '
        Me.stpanPlayerScore.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.stpanPlayerScore.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.stpanPlayerScore.Text = "0"
        Me.stpanPlayerScore.Width = 54
        '
        'lblT5
        '
        Me.lblT5.Location = New System.Drawing.Point(0, 0)
        Me.lblT5.Name = "lblT5"
        Me.lblT5.Size = New System.Drawing.Size(48, 16)
        Me.lblT5.TabIndex = 12
        Me.lblT5.Text = "Clicks"
        Me.lblT5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblT6
        '
        Me.lblT6.Location = New System.Drawing.Point(48, 0)
        Me.lblT6.Name = "lblT6"
        Me.lblT6.Size = New System.Drawing.Size(40, 16)
        Me.lblT6.TabIndex = 12
        Me.lblT6.Text = "Good"
        Me.lblT6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblT7
        '
        Me.lblT7.Location = New System.Drawing.Point(96, 0)
        Me.lblT7.Name = "lblT7"
        Me.lblT7.Size = New System.Drawing.Size(40, 16)
        Me.lblT7.TabIndex = 12
        Me.lblT7.Text = "Bad"
        Me.lblT7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblT8
        '
        Me.lblT8.Location = New System.Drawing.Point(296, 0)
        Me.lblT8.Name = "lblT8"
        Me.lblT8.Size = New System.Drawing.Size(48, 16)
        Me.lblT8.TabIndex = 12
        Me.lblT8.Text = "Score"
        Me.lblT8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'panTitles
        '
        Me.panTitles.BackColor = System.Drawing.SystemColors.Control
        Me.panTitles.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panTitles.Controls.Add(Me.lblT8)
        Me.panTitles.Controls.Add(Me.lblT6)
        Me.panTitles.Controls.Add(Me.lblT5)
        Me.panTitles.Controls.Add(Me.lblT7)
        Me.panTitles.Controls.Add(Me.stbarStatistics)
        Me.panTitles.Controls.Add(Me.lblT12)
        Me.panTitles.Controls.Add(Me.lblT15)
        Me.panTitles.Location = New System.Drawing.Point(824, 88)
        Me.panTitles.Name = "panTitles"
        Me.panTitles.Size = New System.Drawing.Size(352, 48)
        Me.panTitles.TabIndex = 13
        Me.panTitles.Visible = False
        '
        'lblT12
        '
        Me.lblT12.Location = New System.Drawing.Point(208, 0)
        Me.lblT12.Name = "lblT12"
        Me.lblT12.Size = New System.Drawing.Size(72, 16)
        Me.lblT12.TabIndex = 12
        Me.lblT12.Text = "Time left"
        Me.lblT12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblT15
        '
        Me.lblT15.Location = New System.Drawing.Point(144, 0)
        Me.lblT15.Name = "lblT15"
        Me.lblT15.Size = New System.Drawing.Size(48, 16)
        Me.lblT15.TabIndex = 12
        Me.lblT15.Text = "Help"
        Me.lblT15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tmrLevel
        '
        Me.tmrLevel.Interval = 1000
        '
        'tmrUsingHelp
        '
        Me.tmrUsingHelp.Interval = 1000
        '
        'picHelpPicture
        '
        Me.picHelpPicture.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picHelpPicture.Location = New System.Drawing.Point(16, 24)
        Me.picHelpPicture.Name = "picHelpPicture"
        Me.picHelpPicture.Size = New System.Drawing.Size(16, 16)
        Me.picHelpPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picHelpPicture.TabIndex = 15
        Me.picHelpPicture.TabStop = False
        Me.picHelpPicture.Visible = False
        '
        'lblGamePausedT
        '
        Me.lblGamePausedT.BackColor = System.Drawing.Color.LightGray
        Me.lblGamePausedT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGamePausedT.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblGamePausedT.ForeColor = System.Drawing.Color.Black
        Me.lblGamePausedT.Location = New System.Drawing.Point(816, 128)
        Me.lblGamePausedT.Name = "lblGamePausedT"
        Me.lblGamePausedT.Size = New System.Drawing.Size(184, 96)
        Me.lblGamePausedT.TabIndex = 16
        Me.lblGamePausedT.Text = "Game Paused"
        Me.lblGamePausedT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGamePausedT.Visible = False
        '
        'panInGameButtons
        '
        Me.panInGameButtons.Controls.Add(Me.btnSkipMusicTrack)
        Me.panInGameButtons.Controls.Add(Me.lblPlayerTitle)
        Me.panInGameButtons.Controls.Add(Me.lblPlayerTime)
        Me.panInGameButtons.Controls.Add(Me.btnStopGame)
        Me.panInGameButtons.Controls.Add(Me.btnPauseGame)
        Me.panInGameButtons.Controls.Add(Me.btnShowPreview)
        Me.panInGameButtons.Controls.Add(Me.lblPlayerDuration)
        Me.panInGameButtons.Controls.Add(Me.lblT19)
        Me.panInGameButtons.Controls.Add(Me.btnStopMusic)
        Me.panInGameButtons.Controls.Add(Me.btnSelectMusicTrack)
        Me.panInGameButtons.Controls.Add(Me.btnSetVolume)
        Me.panInGameButtons.Location = New System.Drawing.Point(96, 640)
        Me.panInGameButtons.Name = "panInGameButtons"
        Me.panInGameButtons.Size = New System.Drawing.Size(536, 48)
        Me.panInGameButtons.TabIndex = 21
        Me.panInGameButtons.Visible = False
        '
        'lblPlayerTitle
        '
        Me.lblPlayerTitle.ForeColor = System.Drawing.Color.White
        Me.lblPlayerTitle.Location = New System.Drawing.Point(232, 24)
        Me.lblPlayerTitle.Name = "lblPlayerTitle"
        Me.lblPlayerTitle.Size = New System.Drawing.Size(176, 16)
        Me.lblPlayerTitle.TabIndex = 4
        '
        'lblPlayerTime
        '
        Me.lblPlayerTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblPlayerTime.ForeColor = System.Drawing.Color.White
        Me.lblPlayerTime.Location = New System.Drawing.Point(232, 2)
        Me.lblPlayerTime.Name = "lblPlayerTime"
        Me.lblPlayerTime.Size = New System.Drawing.Size(56, 23)
        Me.lblPlayerTime.TabIndex = 3
        Me.lblPlayerTime.Text = "0:00"
        Me.lblPlayerTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPlayerDuration
        '
        Me.lblPlayerDuration.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblPlayerDuration.ForeColor = System.Drawing.Color.White
        Me.lblPlayerDuration.Location = New System.Drawing.Point(304, 2)
        Me.lblPlayerDuration.Name = "lblPlayerDuration"
        Me.lblPlayerDuration.Size = New System.Drawing.Size(56, 23)
        Me.lblPlayerDuration.TabIndex = 3
        Me.lblPlayerDuration.Text = "0:00"
        Me.lblPlayerDuration.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblT19
        '
        Me.lblT19.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblT19.ForeColor = System.Drawing.Color.White
        Me.lblT19.Location = New System.Drawing.Point(288, 2)
        Me.lblT19.Name = "lblT19"
        Me.lblT19.Size = New System.Drawing.Size(16, 23)
        Me.lblT19.TabIndex = 3
        Me.lblT19.Text = "/"
        Me.lblT19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tmrMusicTimer
        '
        Me.tmrMusicTimer.Interval = 1000
        '
        'trkVolume
        '
        Me.trkVolume.AutoSize = False
        Me.trkVolume.Location = New System.Drawing.Point(832, 488)
        Me.trkVolume.Maximum = 600
        Me.trkVolume.Name = "trkVolume"
        Me.trkVolume.Size = New System.Drawing.Size(88, 24)
        Me.trkVolume.TabIndex = 22
        Me.trkVolume.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trkVolume.Value = 500
        Me.trkVolume.Visible = False
        '
        'panLevelFinished
        '
        Me.panLevelFinished.BackColor = System.Drawing.Color.Tan
        Me.panLevelFinished.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panLevelFinished.Controls.Add(Me.lblLevelFinishedTotalScore)
        Me.panLevelFinished.Controls.Add(Me.panPlyerName)
        Me.panLevelFinished.Controls.Add(Me.lblLevelFinishedHelp)
        Me.panLevelFinished.Controls.Add(Me.lblLevelFinishedBad)
        Me.panLevelFinished.Controls.Add(Me.lblLevelFinishedClicks)
        Me.panLevelFinished.Controls.Add(Me.lblLevelFinishedTimeBonus)
        Me.panLevelFinished.Controls.Add(Me.lblLevelFinishedGood)
        Me.panLevelFinished.Controls.Add(Me.picCloseLevelFinished)
        Me.panLevelFinished.Controls.Add(Me.lblLevelFinishedTitle)
        Me.panLevelFinished.Location = New System.Drawing.Point(920, 240)
        Me.panLevelFinished.Name = "panLevelFinished"
        Me.panLevelFinished.Size = New System.Drawing.Size(344, 296)
        Me.panLevelFinished.TabIndex = 23
        Me.panLevelFinished.Visible = False
        '
        'lblLevelFinishedTotalScore
        '
        Me.lblLevelFinishedTotalScore.BackColor = System.Drawing.Color.Tan
        Me.lblLevelFinishedTotalScore.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblLevelFinishedTotalScore.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblLevelFinishedTotalScore.ForeColor = System.Drawing.Color.Black
        Me.lblLevelFinishedTotalScore.Location = New System.Drawing.Point(0, 208)
        Me.lblLevelFinishedTotalScore.Name = "lblLevelFinishedTotalScore"
        Me.lblLevelFinishedTotalScore.Size = New System.Drawing.Size(340, 32)
        Me.lblLevelFinishedTotalScore.TabIndex = 10
        Me.lblLevelFinishedTotalScore.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panPlyerName
        '
        Me.panPlyerName.Controls.Add(Me.txtPlayerName)
        Me.panPlyerName.Controls.Add(Me.lblT1)
        Me.panPlyerName.Controls.Add(Me.lblScore)
        Me.panPlyerName.Location = New System.Drawing.Point(0, 248)
        Me.panPlyerName.Name = "panPlyerName"
        Me.panPlyerName.Size = New System.Drawing.Size(296, 48)
        Me.panPlyerName.TabIndex = 14
        Me.panPlyerName.Visible = False
        '
        'txtPlayerName
        '
        Me.txtPlayerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtPlayerName.Location = New System.Drawing.Point(64, 8)
        Me.txtPlayerName.Name = "txtPlayerName"
        Me.txtPlayerName.Size = New System.Drawing.Size(120, 29)
        Me.txtPlayerName.TabIndex = 3
        Me.txtPlayerName.Text = "Player"
        '
        'lblT1
        '
        Me.lblT1.BackColor = System.Drawing.Color.Tan
        Me.lblT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblT1.ForeColor = System.Drawing.Color.Black
        Me.lblT1.Location = New System.Drawing.Point(0, 16)
        Me.lblT1.Name = "lblT1"
        Me.lblT1.Size = New System.Drawing.Size(72, 23)
        Me.lblT1.TabIndex = 4
        Me.lblT1.Text = "Name:"
        '
        'lblScore
        '
        Me.lblScore.BackColor = System.Drawing.Color.Tan
        Me.lblScore.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblScore.ForeColor = System.Drawing.Color.Black
        Me.lblScore.Location = New System.Drawing.Point(192, 16)
        Me.lblScore.Name = "lblScore"
        Me.lblScore.Size = New System.Drawing.Size(96, 23)
        Me.lblScore.TabIndex = 4
        Me.lblScore.Text = "0000"
        Me.lblScore.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLevelFinishedHelp
        '
        Me.lblLevelFinishedHelp.BackColor = System.Drawing.Color.Tan
        Me.lblLevelFinishedHelp.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblLevelFinishedHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblLevelFinishedHelp.ForeColor = System.Drawing.Color.Black
        Me.lblLevelFinishedHelp.Location = New System.Drawing.Point(0, 176)
        Me.lblLevelFinishedHelp.Name = "lblLevelFinishedHelp"
        Me.lblLevelFinishedHelp.Size = New System.Drawing.Size(340, 32)
        Me.lblLevelFinishedHelp.TabIndex = 11
        Me.lblLevelFinishedHelp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLevelFinishedBad
        '
        Me.lblLevelFinishedBad.BackColor = System.Drawing.Color.Tan
        Me.lblLevelFinishedBad.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblLevelFinishedBad.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblLevelFinishedBad.ForeColor = System.Drawing.Color.Black
        Me.lblLevelFinishedBad.Location = New System.Drawing.Point(0, 144)
        Me.lblLevelFinishedBad.Name = "lblLevelFinishedBad"
        Me.lblLevelFinishedBad.Size = New System.Drawing.Size(340, 32)
        Me.lblLevelFinishedBad.TabIndex = 12
        Me.lblLevelFinishedBad.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLevelFinishedClicks
        '
        Me.lblLevelFinishedClicks.BackColor = System.Drawing.Color.Tan
        Me.lblLevelFinishedClicks.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblLevelFinishedClicks.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblLevelFinishedClicks.ForeColor = System.Drawing.Color.Black
        Me.lblLevelFinishedClicks.Location = New System.Drawing.Point(0, 112)
        Me.lblLevelFinishedClicks.Name = "lblLevelFinishedClicks"
        Me.lblLevelFinishedClicks.Size = New System.Drawing.Size(340, 32)
        Me.lblLevelFinishedClicks.TabIndex = 7
        Me.lblLevelFinishedClicks.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLevelFinishedTimeBonus
        '
        Me.lblLevelFinishedTimeBonus.BackColor = System.Drawing.Color.Tan
        Me.lblLevelFinishedTimeBonus.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblLevelFinishedTimeBonus.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblLevelFinishedTimeBonus.ForeColor = System.Drawing.Color.Black
        Me.lblLevelFinishedTimeBonus.Location = New System.Drawing.Point(0, 80)
        Me.lblLevelFinishedTimeBonus.Name = "lblLevelFinishedTimeBonus"
        Me.lblLevelFinishedTimeBonus.Size = New System.Drawing.Size(340, 32)
        Me.lblLevelFinishedTimeBonus.TabIndex = 6
        Me.lblLevelFinishedTimeBonus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLevelFinishedGood
        '
        Me.lblLevelFinishedGood.BackColor = System.Drawing.Color.Tan
        Me.lblLevelFinishedGood.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblLevelFinishedGood.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblLevelFinishedGood.ForeColor = System.Drawing.Color.Black
        Me.lblLevelFinishedGood.Location = New System.Drawing.Point(0, 48)
        Me.lblLevelFinishedGood.Name = "lblLevelFinishedGood"
        Me.lblLevelFinishedGood.Size = New System.Drawing.Size(340, 32)
        Me.lblLevelFinishedGood.TabIndex = 9
        Me.lblLevelFinishedGood.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLevelFinishedTitle
        '
        Me.lblLevelFinishedTitle.BackColor = System.Drawing.Color.Tan
        Me.lblLevelFinishedTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblLevelFinishedTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblLevelFinishedTitle.ForeColor = System.Drawing.Color.Black
        Me.lblLevelFinishedTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblLevelFinishedTitle.Name = "lblLevelFinishedTitle"
        Me.lblLevelFinishedTitle.Size = New System.Drawing.Size(340, 48)
        Me.lblLevelFinishedTitle.TabIndex = 8
        Me.lblLevelFinishedTitle.Text = "Level Finished !"
        Me.lblLevelFinishedTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCopyrights
        '
        Me.lblCopyrights.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblCopyrights.Location = New System.Drawing.Point(720, 648)
        Me.lblCopyrights.Name = "lblCopyrights"
        Me.lblCopyrights.Size = New System.Drawing.Size(248, 23)
        Me.lblCopyrights.TabIndex = 24
        Me.lblCopyrights.Text = "Copyrights"
        Me.lblCopyrights.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(960, 664)
        Me.Controls.Add(Me.panTitles)
        Me.Controls.Add(Me.lblCopyrights)
        Me.Controls.Add(Me.trkVolume)
        Me.Controls.Add(Me.panLevelFinished)
        Me.Controls.Add(Me.panInGameButtons)
        Me.Controls.Add(Me.lblGamePausedT)
        Me.Controls.Add(Me.picHelpPicture)
        Me.Controls.Add(Me.panMenu)
        Me.Controls.Add(Me.pBoard)
        Me.Controls.Add(Me.btnExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Puzzle V0.1"
        Me.TransparencyKey = System.Drawing.Color.IndianRed
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.numRows, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numColumns, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMenu.ResumeLayout(False)
        Me.grpSettings.ResumeLayout(False)
        Me.tabGameStyle.ResumeLayout(False)
        Me.tabNormalGame.ResumeLayout(False)
        Me.tabFreeGame.ResumeLayout(False)
        CType(Me.stpanClicksCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stpanGoodPoints, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stpanBadPoints, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stsp3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stpanHelpTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stsp1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stpanTimeLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stsp2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stpanPlayerScore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panTitles.ResumeLayout(False)
        Me.panInGameButtons.ResumeLayout(False)
        CType(Me.trkVolume, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panLevelFinished.ResumeLayout(False)
        Me.panPlyerName.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
