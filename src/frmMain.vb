' Declares the game form's BitBlt import, its designer controls and the fields that hold puzzle,
' timer and score state. It also holds a constructor that refuses to start on small screens. The
' screen check runs before InitializeComponent, so when the game quits no controls have been
' built. Dispose releases the designer's component container and then always hands off to the base
' form's cleanup. Board tiles are BoardItem picture boxes held in BoardMatrix, a two-dimensional
' array that stays Nothing until it is sized.
Option Strict On
Option Explicit On

Imports System.IO.File
Imports System.IO.Directory
Imports System.Drawing.Rectangle
Imports MyDlls.PlayerDLL
Imports System.ComponentModel
Imports System.Math
Imports Microsoft.Win32
Namespace Puzzle
Partial Public Class frmMain
    'Form is used for normal game or free game
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' BitBlt copies a rectangle of pixels from the source device context at (nXSrc, nYSrc) to the
    ''' destination at (nXDest, nYDest), using nWidth by nHeight pixels; dwRop picks the raster
    ''' operation. It returns False on failure, and SetLastError lets Marshal.GetLastWin32Error read
    ''' the cause right after the call.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("GDI32.DLL", EntryPoint:="BitBlt", SetLastError:=True, CharSet:=System.Runtime.InteropServices.CharSet.Auto)> _
    Public Shared Function BitBlt(ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Boolean
    End Function


#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' MyBase.New must come first; VB then runs the field initializers, such as the one creating
    ''' MyApiVideo, before the screen check below.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        ' WorkingArea leaves out the taskbar, so the usable height counts, not the display's full
        ' height. For example, a 1280x800 display with a 40 pixel taskbar gives a height of 760,
        ' which is under 800, so the game refuses to start.
        If Screen.PrimaryScreen.WorkingArea.Width < 1024 Or Screen.PrimaryScreen.WorkingArea.Height < 800 Then
            ' The message box blocks until it is dismissed; the End statement after it then stops
            ' the whole application at once, so InitializeComponent never runs and no form is
            ' shown.
            MsgBox("This game required minimun screen resulotion of 1024x800 !", MsgBoxStyle.Critical, "Uable to start game")
            End
        End If

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The code lays the panels out in fixed pixels, so a wider system font must not scale the
        ' controls inside them.
        Me.AutoScale = False
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call, so the component container is
        ' released only then and never from a finalizer.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths so the base form always frees its own window resources.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Declaring the controls WithEvents lets handlers elsewhere in the class bind to their events
    ''' with Handles clauses.
    ''' </summary>
    Friend WithEvents txtPlayerName As System.Windows.Forms.TextBox
    Friend WithEvents panPlyerName As System.Windows.Forms.Panel
    Friend WithEvents panLevelFinished As System.Windows.Forms.Panel
    Friend WithEvents colHOFLevel As System.Windows.Forms.ColumnHeader
    Friend WithEvents colHOFName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colHOFScore As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnSetVolume As System.Windows.Forms.Button
    Friend WithEvents trkVolume As System.Windows.Forms.TrackBar
    Friend WithEvents conmnuMusicTrack As System.Windows.Forms.ContextMenu
    Friend WithEvents btnSelectMusicTrack As System.Windows.Forms.Button
    Friend WithEvents btnStopMusic As System.Windows.Forms.Button
    Friend WithEvents btnSkipMusicTrack As System.Windows.Forms.Button
    Friend WithEvents lblPlayerTitle As System.Windows.Forms.Label
    Friend WithEvents lblT19 As System.Windows.Forms.Label
    Friend WithEvents lblPlayerDuration As System.Windows.Forms.Label
    Friend WithEvents lblPlayerTime As System.Windows.Forms.Label
    Friend WithEvents tmrMusicTimer As System.Windows.Forms.Timer
    Friend WithEvents chkMusicRandom As System.Windows.Forms.CheckBox
    Friend WithEvents chkInGameMusic As System.Windows.Forms.CheckBox
    Friend WithEvents colPlaylistTitle As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents panInGameButtons As System.Windows.Forms.Panel
    Friend WithEvents btnStopGame As System.Windows.Forms.Button
    Friend WithEvents lblMainTitle As System.Windows.Forms.Label
    Friend WithEvents colHOFDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstHallOfFame As System.Windows.Forms.ListView
    Friend WithEvents lstPlaylist As System.Windows.Forms.ListView
    Friend WithEvents conmnuitmAddFolder As System.Windows.Forms.MenuItem
    Friend WithEvents conmnuitmAddTracks As System.Windows.Forms.MenuItem
    Friend WithEvents conmnuAddSongs As System.Windows.Forms.ContextMenu
    Friend WithEvents btnRemoveSongFromPlaylist As System.Windows.Forms.Button
    Friend WithEvents btnAddSongToPlaylist As System.Windows.Forms.Button
    Friend WithEvents lblListFilename As System.Windows.Forms.Label
    Friend WithEvents lblGamePausedT As System.Windows.Forms.Label
    Friend WithEvents btnPauseGame As System.Windows.Forms.Button
    Friend WithEvents lblT15 As System.Windows.Forms.Label
    Friend WithEvents stpanHelpTimer As System.Windows.Forms.StatusBarPanel
    Friend WithEvents stsp3 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents picPreview As System.Windows.Forms.PictureBox
    Friend WithEvents pBoard As System.Windows.Forms.Panel
    Friend WithEvents numRows As System.Windows.Forms.NumericUpDown
    Friend WithEvents numColumns As System.Windows.Forms.NumericUpDown
    Friend WithEvents lstLevels As System.Windows.Forms.ListView
    Friend WithEvents colTitle As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lblT3 As System.Windows.Forms.Label
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents stbarStatistics As System.Windows.Forms.StatusBar
    Friend WithEvents stpanClicksCount As System.Windows.Forms.StatusBarPanel
    Friend WithEvents stpanGoodPoints As System.Windows.Forms.StatusBarPanel
    Friend WithEvents stpanBadPoints As System.Windows.Forms.StatusBarPanel
    Friend WithEvents stsp1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents stpanPlayerScore As System.Windows.Forms.StatusBarPanel
    Friend WithEvents lblT5 As System.Windows.Forms.Label
    Friend WithEvents lblT6 As System.Windows.Forms.Label
    Friend WithEvents lblT7 As System.Windows.Forms.Label
    Friend WithEvents lblT8 As System.Windows.Forms.Label
    Friend WithEvents panTitles As System.Windows.Forms.Panel
    Friend WithEvents lstGameLevels As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Unlike the designer controls, this object is built by its own field initializer rather than
    ''' by InitializeComponent, so it already exists even when the screen check ends the program.
    ''' </summary>
    Public WithEvents MyApiVideo As New ApiVideo
    Friend WithEvents conmnuLevelsBrowser As System.Windows.Forms.ContextMenu
    Friend WithEvents conmnuitmDrives As System.Windows.Forms.MenuItem
    Friend WithEvents btnOpenList As System.Windows.Forms.Button
    Friend WithEvents btnSaveList As System.Windows.Forms.Button
    Friend WithEvents btnAddFileToList As System.Windows.Forms.Button
    Friend WithEvents btnRemoveFileFromList As System.Windows.Forms.Button
    Friend WithEvents txtCurrentFolder As System.Windows.Forms.TextBox
    Friend WithEvents stsp2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents stpanTimeLeft As System.Windows.Forms.StatusBarPanel
    Friend WithEvents lblT12 As System.Windows.Forms.Label
    Friend WithEvents cmbGameDifficultLevel As System.Windows.Forms.ComboBox
    Friend WithEvents lblT13 As System.Windows.Forms.Label
    Friend WithEvents tmrLevel As System.Windows.Forms.Timer
    Friend WithEvents lblT14 As System.Windows.Forms.Label
    Friend WithEvents rdbtnLevelsOrderNormal As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnLevelsOrderRandom As System.Windows.Forms.RadioButton
    Friend WithEvents btnNewList As System.Windows.Forms.Button
    Friend WithEvents btnShowPreview As System.Windows.Forms.Button
    Friend WithEvents tmrUsingHelp As System.Windows.Forms.Timer
    Friend WithEvents picHelpPicture As System.Windows.Forms.PictureBox
    Friend WithEvents picHelpIcon As PictureBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#End Region

    'Sub dealing with normal game settings
    Private iClickedX As Integer, iClickedY As Integer, iClickedItem As Integer 'Track where the last item was clicked
    ''' <summary>
    ''' Starts False, so no cell counts as selected until a click sets it.
    ''' </summary>
    Public bItemIsChecked As Boolean = False 'The current rect selection state
    ''' <summary>
    ''' Single keeps fractional cell sizes when the picture does not divide evenly; for example, 500
    ''' pixels over 3 columns gives 166.67 per cell rather than a truncated 166.
    ''' </summary>
    Private sngRecWidth As Single, sngRecHeight As Single  'Stores picture cells width/height
    ''' <summary>
    ''' Declared without bounds, so it stays Nothing until it is sized with ReDim.
    ''' </summary>
    Private iPuzzleIndexs() As Integer 'Stores the random indexs answer
    Private bInGame As Boolean = False
    Private bPlayMusic As Boolean = True
    Public sCurrentFolder As String
    Public iGameLevel As Integer 'Actual puzzle game level

    ''' <summary>
    ''' Counts seconds for the chosen difficulty level.
    ''' </summary>
    Public iLevelTimer As Integer 'Stores the diffuclt level seconds timer
    Public iHelpUsedTimer As Integer 'Dermine when help is used how long use it
    Private iLevelScore As Integer 'Total of the level shown in the level finished panel

    Private iNormalGameSize As Integer
    'Sub dealing the free play game settings
    Private Class BoardItem 'A tile on the board
        Inherits PictureBox
        ''' <summary>
        ''' Each tile derives from PictureBox, so it is a control in its own right that can show an
        ''' image and be placed on a panel. Fields declared with Dim inside a class are Private, so
        ''' only BoardItem's own code can reach sLocation, bSolved and the two positions.
        ''' </summary>
        Dim sLocation As String 'Item Path
        Dim bSolved As Boolean 'Item Solved State
        Dim sngXPosition As Single 'Item XPos
        Dim sngYPosition As Single 'Item YPos
        ''' <summary>
        ''' Public so the form can compare a tile's slot with its current place when checking the
        ''' answer.
        ''' </summary>
        Public iIndex As Integer 'Slot whose slice of the picture the tile shows
        Public bImported As Boolean 'Placed on the board
        ''' <summary>
        ''' The parameter shares the field's name, so Me is needed to reach the field; without it
        ''' the line would assign the parameter to itself. Fields not set here keep their defaults:
        ''' Nothing for the string, False for bSolved and 0 for the positions and iIndex.
        ''' </summary>
        Public Sub New(ByVal bImported As Boolean)
            Me.bImported = bImported
        End Sub
    End Class
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until it is sized with ReDim, and each slot
    ''' stays Nothing until a tile is assigned to it.
    ''' </summary>
    Private BoardMatrix(,) As BoardItem 'Matrix used to deal with rectangles

End Class
End Namespace
