' WinForms under Mono wants one form at a time: the tests run one after another.
<Assembly: CollectionBehavior(CollectionBehavior.CollectionPerAssembly)>

Namespace Puzzle
''' <summary>
''' Helpers that drive frmMain as a user would: the program keeps its files beside the
''' executable, which for the tests is the test program.
''' </summary>
Module TestHelpers
    Public ReadOnly StartupFolder As String = Application.StartupPath
    Private ReadOnly TestFolders As String = Path.Combine(Path.GetTempPath, "puzzle-tests")

    ''' <summary>Removes what an earlier test saved beside the program, and its folders.</summary>
    Public Sub ForgetSavedFiles()
        File.Delete(Path.Combine(StartupFolder, "config.axi"))
        File.Delete(Path.Combine(StartupFolder, "Puzzle.hof"))
        If Directory.Exists(TestFolders) Then Directory.Delete(TestFolders, True)
    End Sub

    ''' <summary>Makes frmMain as the start does and shows it.</summary>
    Public Function NewMainForm() As frmMain
        objfrmMain = New frmMain
        objfrmMain.Bounds = Screen.PrimaryScreen.WorkingArea
        objfrmMain.Show()
        Application.DoEvents()
        Return objfrmMain
    End Function

    Public Sub Pump(ByVal iMilliseconds As Integer)
        Dim swWait As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While swWait.ElapsedMilliseconds < iMilliseconds
    End Sub

    ''' <summary>Raises a control's event as the user's click or key would.</summary>
    Public Sub Raise(ByVal ctl As Control, ByVal sEvent As String, ByVal e As EventArgs)
        GetType(Control).GetMethod("On" & sEvent, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, New Type() {e.GetType}, Nothing).Invoke(ctl, New Object() {e})
    End Sub

    ''' <summary>Calls what a dialog of frmMain hands its answer to.</summary>
    Public Sub CallAfterDialog(ByVal f As frmMain, ByVal sMethod As String, ByVal sPath As String)
        GetType(frmMain).GetMethod(sMethod, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, New Object() {sPath})
    End Sub

    Public Sub ClickOn(ByVal ctl As Control)
        Raise(ctl, "Click", EventArgs.Empty)
    End Sub

    ''' <summary>Answers the next message box with the given button.</summary>
    Public Sub AnswerMessageBox(ByVal drAnswer As DialogResult)
        Dim tmrAnswer As New Timer With {.Interval = 200}
        AddHandler tmrAnswer.Tick, Sub()
                                       For Each frmOpen As Form In Application.OpenForms
                                           If TypeOf frmOpen Is frmMain Then Continue For
                                           tmrAnswer.Stop()
                                           frmOpen.DialogResult = drAnswer
                                           Exit Sub
                                       Next
                                   End Sub
        tmrAnswer.Start()
    End Sub

    ''' <summary>A new empty folder under the temporary folder.</summary>
    Public Function NewFolder() As String
        Dim sFolder As String = Path.Combine(TestFolders, Path.GetRandomFileName)
        Directory.CreateDirectory(sFolder)
        Return sFolder
    End Function

    Public Sub MakePicture(ByVal sFile As String)
        Using bmp As New Bitmap(120, 90)
            Graphics.FromImage(bmp).Clear(Color.SteelBlue)
            bmp.Save(sFile)
        End Using
    End Sub

    ''' <summary>A silent wave: 8000 two-byte samples a second, so its byte rate is not its sample rate.</summary>
    Public Sub MakeWave(ByVal sFile As String, ByVal iSeconds As Integer)
        Dim iBytes As Integer = 16000 * iSeconds
        Using bw As New BinaryWriter(File.Create(sFile))
            bw.Write("RIFF".ToCharArray) : bw.Write(36 + iBytes) : bw.Write("WAVEfmt ".ToCharArray) : bw.Write(16)
            bw.Write(CShort(1)) : bw.Write(CShort(1)) : bw.Write(8000) : bw.Write(16000) : bw.Write(CShort(2)) : bw.Write(CShort(16))
            bw.Write("data".ToCharArray) : bw.Write(iBytes) : bw.Write(New Byte(iBytes - 1) {})
        End Using
    End Sub

    ''' <summary>Adds a folder to the playlist: long.wav (3 s), and short.wav (1 s) in a subfolder,
    ''' which comes first.</summary>
    Public Sub AddTwoTracks(ByVal f As frmMain)
        Dim sFolder As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(sFolder, "sub"))
        MakeWave(Path.Combine(sFolder, "sub", "short.wav"), 1)
        MakeWave(Path.Combine(sFolder, "long.wav"), 3)
        CallAfterDialog(f, "openAllFolders", sFolder)
    End Sub

    ''' <summary>Types a folder into the levels browser's box and presses Enter.</summary>
    Public Sub BrowseTo(ByVal f As frmMain, ByVal sFolder As String)
        f.txtCurrentFolder.Text = sFolder
        Raise(f.txtCurrentFolder, "KeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>Browses the levels browser to a folder of pictures and adds them as the levels.</summary>
    Public Sub UsePicturesAsLevels(ByVal f As frmMain, ByVal ParamArray sNames() As String)
        Dim sFolder As String = NewFolder()
        For Each sName As String In sNames
            MakePicture(Path.Combine(sFolder, sName))
        Next
        f.lstGameLevels.Items.Clear()
        BrowseTo(f, sFolder)
        For Each lvi As ListViewItem In f.lstLevels.Items
            If lvi.Text = ".." Then Continue For
            f.lstLevels.FocusedItem = lvi
            lvi.Selected = True
        Next
        f.btnAddFileToList.PerformClick()
    End Sub

    ''' <summary>Starts a game on levels made of new pictures of the given names.</summary>
    Public Function NewGame(ByVal ParamArray sNames() As String) As frmMain
        Dim f As frmMain = NewMainForm()
        UsePicturesAsLevels(f, sNames)
        f.btnStart.PerformClick()
        Return f
    End Function

    ''' <summary>The board's tiles, by the slot (column * size + row + 1) each one stands on.</summary>
    Public Function TilesBySlot(ByVal f As frmMain) As Dictionary(Of Integer, Object)
        Dim iSize As Integer = CInt(Math.Sqrt(f.pBoard.Controls.Count))
        Dim dicTiles As New Dictionary(Of Integer, Object)
        For Each tile As Object In f.pBoard.Controls
            dicTiles(CInt(tile.Left / (f.pBoard.Width / iSize)) * iSize + CInt(tile.Top / (f.pBoard.Height / iSize)) + 1) = tile
        Next
        Return dicTiles
    End Function

    ''' <summary>Moves each tile to its own slot, one good move at a time.</summary>
    Public Sub SolveBoard(ByVal f As frmMain)
        Dim dicTiles As Dictionary(Of Integer, Object) = TilesBySlot(f)
        For iSlot As Integer = 1 To dicTiles.Count
            If dicTiles(iSlot).iIndex = iSlot Then Continue For
            ClickOn(dicTiles.Values.First(Function(tile) tile.iIndex = iSlot))
            ClickOn(dicTiles(iSlot))
        Next
    End Sub
End Module
End Namespace
