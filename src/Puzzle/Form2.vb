' Shows a picture cut into an Nm by Nm grid of squares and lets the user swap squares with two
' mouse clicks, with all board state kept in one MyPuzzle instance. Menu handlers pick the source
' image, grid size, flip mode and grid color. Most of them set Im and the shared fields first,
' then call Dai_Puzzle and then Redraw on a Graphics made from the form, and dispose it at the
' end. EmbImage keeps the last chosen source, so grid-size and flip changes start again from that
' picture. Pen color and width only affect the outline drawn on a first click, and printing goes
' through one PrintDocument whose PrintPage handler places the board with Ante_prima.
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Color
Namespace Puzzle.Puzzle
Public Class Form2

    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

    End Sub

    Dim PuzzleBoard As New MyPuzzle
    Dim Im As Image
    Dim M_color As Color = Color.MediumSeaGreen
    ''' <summary>
    ''' Grid side length, 3 at start. Square indices are row * Nm + column, so it must match the
    ''' size the board was last cut with; every handler that changes it does so before calling
    ''' Dai_Puzzle.
    ''' </summary>
    Dim Nm As Integer = 3
    ''' <summary>
    ''' Last source picture chosen from the file dialog or a PictureBox. Grid-size and flip menus
    ''' copy it back into Im before recutting.
    ''' </summary>
    Dim EmbImage As Image
    ''' <summary>
    ''' Color and width of the pen that outlines the square picked by a first click.
    ''' </summary>
    Dim PenColor As System.Drawing.Color = System.Drawing.Color.Yellow
    Dim SpessPen As Integer = 6
    Private OldImage As Image
    ''' <summary>
    ''' Declared WithEvents so pdoc_PrintPage can handle its PrintPage event for both preview and
    ''' printing.
    ''' </summary>
    Private WithEvents pdoc As New System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Two-click swap. The first click on a square outlines it and stores its index and value. The
    ''' second click on any square exchanges the two values in MyArray and calls scambio.
    ''' PuzzleBoard.primo carries which click comes next between events, and a click outside every
    ''' rectangle changes nothing.
    ''' </summary>
    Private Sub Pic_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        ' Always True here. It is compared with the board flag to tell a first click from a second
        ' one.
        Dim Primo As Boolean = True
        Dim GrMouse As System.Drawing.Graphics = Me.CreateGraphics()
        Dim lp, cp As Integer
        Dim TmpPoint As New Point(e.X, e.Y)
        Dim nuovaPen As Pen
        'Individuazione quadrato su cui è stato effettuato il click
        For lp = 0 To Nm - 1
            For cp = 0 To Nm - 1
                If (PuzzleBoard.rec(lp, cp).Contains(TmpPoint)) Then
                    'Scambio puzzle
                    If PuzzleBoard.primo = Primo Then
                        'Primo clic
                        nuovaPen = New Pen(PenColor)
                        nuovaPen.Width = SpessPen
                        GrMouse.DrawRectangle(nuovaPen, PuzzleBoard.rec(lp, cp))
                        'aggiorno indice del ”seleziona” 
                        PuzzleBoard.QuadroScelto = lp * Nm + cp
                        PuzzleBoard.QuadroSceltoVal = PuzzleBoard.MyArray(lp * Nm + cp)
                        'imposto la pic. come ”da Attivare”
                        PuzzleBoard.primo = False
                        nuovaPen.Dispose()
                        GrMouse.Dispose()
                        ' Returning skips the rest of the scan. The outline stays on screen until
                        ' something redraws that area.
                        Return
                    Else
                        'Secondo Clic
                        'Scambio
                        PuzzleBoard.QuadroScambio = lp * Nm + cp
                        PuzzleBoard.QuadroScambioVal = PuzzleBoard.MyArray(lp * Nm + cp)
                        ' Swap through QuadroTemp. If square 5 held 7 and square 0 held 2, these
                        ' lines leave MyArray(5)=2 and MyArray(0)=7. Clicking the same square
                        ' twice writes its own value back unchanged.
                        PuzzleBoard.QuadroTemp = PuzzleBoard.QuadroSceltoVal
                        PuzzleBoard.QuadroSceltoVal = PuzzleBoard.QuadroScambioVal
                        PuzzleBoard.QuadroScambioVal = PuzzleBoard.QuadroTemp
                        PuzzleBoard.MyArray(PuzzleBoard.QuadroScelto) = PuzzleBoard.QuadroSceltoVal
                        PuzzleBoard.MyArray(PuzzleBoard.QuadroScambio) = PuzzleBoard.QuadroScambioVal
                        ' The flag is reset before scambio, so the next click counts as a first
                        ' click again.
                        PuzzleBoard.primo = Primo
                        PuzzleBoard.scambio(GrMouse, Im, M_color, Nm)
                        ' Exit For leaves only the column loop. The row loop runs through its
                        ' remaining rows before the Graphics is disposed.
                        Exit For
                    End If
                End If
            Next
        Next
        GrMouse.Dispose()
    End Sub

    ''' <summary>
    ''' Draws nothing until the board holds its first piece bitmap, so a paint that comes before any
    ''' Dai_Puzzle call is skipped.
    ''' </summary>
    Private Sub Form2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim g As Graphics
        If Not PuzzleBoard.MyBitmap(0) Is Nothing Then
            g = Me.CreateGraphics
            PuzzleBoard.Redraw(g, Im, M_color, Nm)
            g.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Nm is set before the cut, as in Menu2_Click, so the board and later clicks, cuts and prints
    ''' all use 2.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        Dim g As Graphics
        g = Me.CreateGraphics
        Nm = 2
        PuzzleBoard.Dai_Puzzle(g, Im, M_color, Nm)
        PuzzleBoard.Redraw(g, Im, M_color, Nm)
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Loads a JPG, BMP or PNG chosen by the user, and Cancel leaves the board as it was. EmbImage
    ''' is updated too, so later grid-size and flip menus start from the new picture.
    ''' </summary>
    Private Sub MnuNuovaImmagine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        Dim G As Graphics
        G = Me.CreateGraphics
        Dim Open As New OpenFileDialog
        Open.Filter = "File JPG|*.jpg|Bitmap BMP|*.bmp|Portable PNG|*.png"
        If Open.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Passing True asks the loader to use the color management data embedded in the file.
            Im = Image.FromFile(Open.FileName, True)
            EmbImage = Im
            PuzzleBoard.Dai_Puzzle(G, Im, M_color, Nm)
            PuzzleBoard.Redraw(G, Im, M_color, Nm)
        End If
        G.Dispose()
    End Sub

    ''' <summary>
    ''' Any exception while the preview dialog builds or shows its pages is caught and reported in a
    ''' message box instead of ending the program.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        Dim ppvw As PrintPreviewDialog = New PrintPreviewDialog
        Try
            ppvw.Document = pdoc
            ppvw.ShowDialog()
        Catch ex As Exception
            MessageBox.Show("An error occurred while trying to load the document for Print Preview. Make sure you currently have access to a printer. A printer must be connected and accessible for Print Preview to work.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Print raises pdoc's PrintPage event only after the user confirms the dialog.
    ''' </summary>
    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        Dim ppd As PrintDialog = New PrintDialog
        ppd.Document = pdoc
        If ppd.ShowDialog = Windows.Forms.DialogResult.OK Then
            ppd.Document.Print()
        End If
    End Sub

    ''' <summary>
    ''' Cuts the first picture at start-up without drawing it. The Paint handler draws the board
    ''' once its first bitmap exists. The board uses the default Nm of 3.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim g As Graphics
        g = Me.CreateGraphics
        Im = PictureBox1.Image
        EmbImage = Im
        PuzzleBoard.Dai_Puzzle(g, Im, M_color, Nm)
        g.Dispose()
        Me.AllowDrop = True
    End Sub

    ''' <summary>
    ''' Grid-size handlers for 2 to 5 all follow the same order: restore Im from EmbImage, set Nm,
    ''' cut, then redraw. This keeps rec and MyArray sized for the Nm that MouseDown loops over.
    ''' </summary>
    Private Sub Menu2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Dim g As Graphics
        g = Me.CreateGraphics
        Im = EmbImage
        Nm = 2
        PuzzleBoard.Dai_Puzzle(g, Im, M_color, Nm)
        PuzzleBoard.Redraw(g, Im, M_color, Nm)
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Same steps as Menu2_Click with a 3 by 3 grid.
    ''' </summary>
    Private Sub Menu3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Dim g As Graphics
        g = Me.CreateGraphics
        Im = EmbImage
        Nm = 3
        PuzzleBoard.Dai_Puzzle(g, Im, M_color, Nm)
        PuzzleBoard.Redraw(g, Im, M_color, Nm)
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Same steps with a 4 by 4 grid.
    ''' </summary>
    Private Sub Menu4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Dim g As Graphics
        g = Me.CreateGraphics
        Im = EmbImage
        Nm = 4
        PuzzleBoard.Dai_Puzzle(g, Im, M_color, Nm)
        PuzzleBoard.Redraw(g, Im, M_color, Nm)
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Same steps with a 5 by 5 grid.
    ''' </summary>
    Private Sub Menu5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Dim g As Graphics
        g = Me.CreateGraphics
        Im = EmbImage
        Nm = 5
        PuzzleBoard.Dai_Puzzle(g, Im, M_color, Nm)
        PuzzleBoard.Redraw(g, Im, M_color, Nm)
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Guarded like Paint, so it does nothing before a cut. Only Ridisegna is called, with the
    ''' current image and grid size.
    ''' </summary>
    Private Sub Mnu_Rimescola(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim G As Graphics
        If Not PuzzleBoard.MyBitmap(0) Is Nothing Then
            G = Me.CreateGraphics
            PuzzleBoard.Ridisegna(G, Im, M_color, Nm)
            G.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Places the board on the page from NormIm's size. An image wider than tall is treated as
    ''' landscape, with PaperSize.Height as the horizontal extent: on 850 by 1100 paper, a 600 by
    ''' 400 image gets x = 550 - 300 = 250 and y = 425 - 200 = 225. Otherwise x centers on the paper
    ''' width and y is the top margin, so a 400 by 600 image gets x = 425 - 200 = 225.
    ''' </summary>
    Private Sub pdoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdoc.PrintPage
        Randomize()
        Dim ps As PageSettings = pdoc.DefaultPageSettings
        Dim y As Integer = ps.Margins.Top
        Dim Center_x As Integer
        Dim Center_y As Integer
        ps.Landscape = True

        Dim lu As Integer = PuzzleBoard.NormIm.Width
        Dim ha As Integer = PuzzleBoard.NormIm.Height
        If (lu > (ha)) Then
            ' The divisions give Double values, which are rounded when assigned to Integer.
            Center_x = ((pdoc.DefaultPageSettings.PaperSize.Height / 2) - (lu / 2))
            Center_y = ((pdoc.DefaultPageSettings.PaperSize.Width) / 2 - (ha / 2))
            PuzzleBoard.Ante_prima(e.Graphics, Me.Nm, Center_x, Center_y)
        Else
            pdoc.DefaultPageSettings.Landscape = False
            Center_x = ((pdoc.DefaultPageSettings.PaperSize.Width / 2) - (lu / 2))
            Center_y = y
            PuzzleBoard.Ante_prima(e.Graphics, Me.Nm, Center_x, Center_y)

        End If
    End Sub

    ''' <summary>
    ''' Brings back the picture in PictureBox1 and makes it the source again. The current Nm and
    ''' flip flags are kept.
    ''' </summary>
    Private Sub MenuImmagineIniziale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        Dim g As Graphics
        g = Me.CreateGraphics
        Im = PictureBox1.Image ' Leggo Immagine dalla PictureBox
        EmbImage = Im
        PuzzleBoard.Dai_Puzzle(g, Im, M_color, Nm)
        PuzzleBoard.Redraw(g, Im, M_color, Nm)
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Same as the initial-image menu, with the picture from PictureBox2 as the new source.
    ''' </summary>
    Private Sub MenuCerchio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        Dim g As Graphics
        g = Me.CreateGraphics
        Im = PictureBox2.Image
        EmbImage = PictureBox2.Image
        PuzzleBoard.Dai_Puzzle(g, Im, M_color, Nm)
        PuzzleBoard.Redraw(g, Im, M_color, Nm)
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Same steps, with PictureBox4 as the source.
    ''' </summary>
    Private Sub MnuQuadrato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        Dim g As Graphics
        g = Me.CreateGraphics
        Im = PictureBox4.Image
        EmbImage = PictureBox4.Image
        PuzzleBoard.Dai_Puzzle(g, Im, M_color, Nm)
        PuzzleBoard.Redraw(g, Im, M_color, Nm)
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Same steps, with PictureBox3 as the source.
    ''' </summary>
    Private Sub MnuTriangolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        Dim g As Graphics
        g = Me.CreateGraphics
        Im = PictureBox3.Image
        EmbImage = PictureBox3.Image
        PuzzleBoard.Dai_Puzzle(g, Im, M_color, Nm)
        PuzzleBoard.Redraw(g, Im, M_color, Nm)
        g.Dispose()
    End Sub

    ''' <summary>
    ''' The four orientation menus keep one check mark among MenuItem19, 20, 21 and 25, and one flag
    ''' among FlipOriz, FlipVert, FlipXY and Normal set to True. The flags are set before
    ''' Dai_Puzzle, so the recut from EmbImage sees them.
    ''' </summary>
    Private Sub MenuFlipOrizzontal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        MenuItem19.Checked = True
        MenuItem20.Checked = False
        MenuItem21.Checked = False
        MenuItem25.Checked = False
        PuzzleBoard.FlipOriz = True
        PuzzleBoard.FlipVert = False
        PuzzleBoard.FlipXY = False
        PuzzleBoard.Normal = False
        Dim g As Graphics
        Im = EmbImage
        g = Me.CreateGraphics
        PuzzleBoard.Dai_Puzzle(g, Im, M_color, Nm)
        PuzzleBoard.Redraw(g, Im, M_color, Nm)
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Vertical choice, with the same order of steps as the horizontal one.
    ''' </summary>
    Private Sub MenuFlipVert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        MenuItem19.Checked = False
        MenuItem20.Checked = True
        MenuItem21.Checked = False
        MenuItem25.Checked = False
        PuzzleBoard.FlipVert = True
        PuzzleBoard.FlipXY = False
        PuzzleBoard.FlipOriz = False
        PuzzleBoard.Normal = False
        Dim g As Graphics
        g = Me.CreateGraphics
        Im = EmbImage
        PuzzleBoard.Dai_Puzzle(g, Im, M_color, Nm)
        PuzzleBoard.Redraw(g, Im, M_color, Nm)
        g.Dispose()
    End Sub

    ''' <summary>
    ''' FlipXY choice, with the same order of steps.
    ''' </summary>
    Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
        MenuItem19.Checked = False
        MenuItem20.Checked = False
        MenuItem21.Checked = True
        MenuItem25.Checked = False
        PuzzleBoard.FlipXY = True
        PuzzleBoard.FlipOriz = False
        PuzzleBoard.FlipVert = False
        PuzzleBoard.Normal = False
        Dim g As Graphics
        g = Me.CreateGraphics
        Im = EmbImage
        PuzzleBoard.Dai_Puzzle(g, Im, M_color, Nm)
        PuzzleBoard.Redraw(g, Im, M_color, Nm)
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Shows the About form modally, with the form's Owner passed as its owner.
    ''' </summary>
    Private Sub MenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem23.Click
        Dim About As FrmAbout = New FrmAbout
        About.ShowDialog(Me.Owner)
    End Sub

    ''' <summary>
    ''' Normal choice: clears the three flip flags and recuts in the same order as the flip menus.
    ''' </summary>
    Private Sub MenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem25.Click
        MenuItem25.Checked = True
        MenuItem19.Checked = False
        MenuItem20.Checked = False
        MenuItem21.Checked = False
        PuzzleBoard.FlipXY = False
        PuzzleBoard.FlipOriz = False
        PuzzleBoard.FlipVert = False
        PuzzleBoard.Normal = True
        Dim g As Graphics
        g = Me.CreateGraphics
        Im = EmbImage
        PuzzleBoard.Dai_Puzzle(g, Im, M_color, Nm)
        PuzzleBoard.Redraw(g, Im, M_color, Nm)
        g.Dispose()
    End Sub

    Private Sub MenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem24.Click
        ' The relative path is resolved against the process's current working directory, not the
        ' executable's folder.
        System.Diagnostics.Process.Start(".\files\leggimi.htm")
    End Sub

    Private Sub MenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PenColor = Color.Green
    End Sub

    Private Sub MenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PenColor = Color.Black
    End Sub

    Private Sub MenuItem32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PenColor = Color.White
    End Sub

    Private Sub MenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PenColor = Color.Red
    End Sub

    Private Sub MenuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SpessPen = 2
    End Sub

    Private Sub MenuItem37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SpessPen = 4
    End Sub

    Private Sub MenuItem39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SpessPen = 6
    End Sub

    Private Sub MenuItem36_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SpessPen = 8
    End Sub

    Private Sub MenuItem38_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SpessPen = 10
    End Sub

    ''' <summary>
    ''' Grid-color menus change only GrigliaColor and then call Redraw. Dai_Puzzle is not called, so
    ''' the board is not cut again.
    ''' </summary>
    Private Sub MenuItem41_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem41.Click
        PuzzleBoard.GrigliaColor = Color.Blue
        Dim g As Graphics
        g = Me.CreateGraphics
        PuzzleBoard.Redraw(g, Im, M_color, Nm)
        g.Dispose()
    End Sub

    Private Sub MenuItem43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem43.Click
        PuzzleBoard.GrigliaColor = Color.Red
        Dim g As Graphics
        g = Me.CreateGraphics
        PuzzleBoard.Redraw(g, Im, M_color, Nm)
        g.Dispose()
    End Sub

    Private Sub MenuItem44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem44.Click
        PuzzleBoard.GrigliaColor = Color.Yellow
        Dim g As Graphics
        g = Me.CreateGraphics
        PuzzleBoard.Redraw(g, Im, M_color, Nm)
        g.Dispose()
    End Sub

    Private Sub MenuItem45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem45.Click
        PuzzleBoard.GrigliaColor = Color.Green
        Dim g As Graphics
        g = Me.CreateGraphics
        PuzzleBoard.Redraw(g, Im, M_color, Nm)
        g.Dispose()
    End Sub

    Private Sub MenuItem46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem46.Click
        PuzzleBoard.GrigliaColor = Color.Fuchsia
        Dim g As Graphics
        g = Me.CreateGraphics
        PuzzleBoard.Redraw(g, Im, M_color, Nm)
        g.Dispose()
    End Sub

    Private Sub MenuItem47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem47.Click
        PuzzleBoard.GrigliaColor = Color.Black
        Dim g As Graphics
        g = Me.CreateGraphics
        PuzzleBoard.Redraw(g, Im, M_color, Nm)
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Pen-color menus only change the outline drawn on the next first click. An outline already on
    ''' screen keeps its color.
    ''' </summary>
    Private Sub MenuItem29_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem29.Click
        PenColor = Color.Yellow
    End Sub

    Private Sub MenuItem30_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem30.Click
        PenColor = Color.Green
    End Sub

    Private Sub MenuItem31_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem31.Click
        PenColor = Color.Red
    End Sub

    Private Sub MenuItem32_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem32.Click
        PenColor = Color.Black
    End Sub

    Private Sub MenuItem33_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem33.Click
        PenColor = Color.White
    End Sub

    Private Sub MenuItem48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem48.Click
        PenColor = Color.Blue
    End Sub

    Private Sub MenuItem49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem49.Click
        PenColor = Color.Fuchsia
    End Sub

    ''' <summary>
    ''' Sets the grid color to blue, the same as MenuItem41_Click.
    ''' </summary>
    Private Sub MenuItem42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem42.Click
        PuzzleBoard.GrigliaColor = Color.Blue
        Dim g As Graphics
        g = Me.CreateGraphics
        PuzzleBoard.Redraw(g, Im, M_color, Nm)
        g.Dispose()
    End Sub

End Class
End Namespace
