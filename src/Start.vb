Namespace Puzzle
    ''' <summary>
    ''' The main window, made by the start below; frmMain reads it to place its panels.
    ''' </summary>
    Module Start
        Public objfrmMain As frmMain
    End Module
End Namespace

Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Puzzle.objfrmMain = New Puzzle.frmMain
            ' frmMain_Load lays the menu out on the maximized size, which Mono gives only after Load.
            Puzzle.objfrmMain.Bounds = Screen.PrimaryScreen.WorkingArea
            Me.MainForm = Puzzle.objfrmMain
        End Sub
    End Class
End Namespace
