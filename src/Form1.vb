' Runs a 3-by-3 sliding picture puzzle on nine picture boxes, where ch maps each board position to
' the tile it holds and Black is the position of the blank box. A click on a box goes through
' check, which allows the move only when that box borders the blank; move_black then swaps the two
' entries and moves the image, and check tests for a win. new_game lays the tiles in order and
' scrambles them with random legal moves, and each Paint handler draws its tile's slice of
' Help_Picture according to ch. Game state is written to tagged text files and read back through
' Dialog1.get_val using the same begin and end markers, while a timer counts the elapsed time
' shown in Label1.
Imports System.IO

Namespace Puzzle
Public Class Form1

    ''' <summary>
    ''' check only moves tiles while this is 3, and the layout and paint code place exactly nine
    ''' boxes.
    ''' </summary>
    Public Rows As Integer = 3
    ''' <summary>
    ''' Position of the blank box, 1 to 9 in row-major order; it starts as 9 because Rows is already
    ''' 3 when this initializer runs.
    ''' </summary>
    Private Black As Integer = Rows * Rows
    ''' <summary>
    ''' Slots 1 to 9 hold the nine boxes once Load_pic has run; slot 0 and the rest stay empty.
    ''' </summary>
    Private pic(100) As PictureBox
    ''' <summary>
    ''' The blank box's picture, loaded at the first move and shared by every move after it.
    ''' </summary>
    Private imgNone As Image
    ''' <summary>
    ''' ch(p) is the tile number shown at position p, and the board is solved when every ch(p)
    ''' equals p; only slots 1 to 9 are game data.
    ''' </summary>
    Private ch(100) As Integer
    ''' <summary>
    ''' Number of legal moves new_game makes when scrambling.
    ''' </summary>
    Const shuffle_moves As Integer = 100


    ''' <summary>
    ''' Set by move_black; new_game polls it to learn that a random pick was a legal move.
    ''' </summary>
    Public moved As Boolean
    ''' <summary>
    ''' While True, check does not declare a win, so a scramble that passes through the solved order
    ''' does not end the game.
    ''' </summary>
    Public shuffleing As Boolean
    Public won As Boolean
    ''' <summary>
    ''' check only moves tiles while playing is True and won is False.
    ''' </summary>
    Public playing As Boolean

    ''' <summary>
    ''' Elapsed timer ticks, shown by Refrech_Label1 as hours, minutes and seconds and written into
    ''' save files.
    ''' </summary>
    Private time As Integer

#Region "Functions"

    ''' <summary>
    ''' playing and won are set before scrambling because check refuses to move otherwise, which
    ''' would leave the While loop below picking positions without end.
    ''' </summary>
    Private Sub new_game()

        won = False
        playing = True
        Label2.Visible = False
        time = 0

        Timer1.Start()

        ' The blank starts at the last position, matching the solved order set just below, where
        ' tile 9 sits at position 9.
        Black = Rows * Rows

        Rows = 3

        For i = 1 To Rows * Rows

            ch(i) = i

        Next

        ' Each pass keeps picking random positions until one borders the blank, so exactly 100
        ' legal moves are made; because only legal slides are used, the scrambled board can be
        ' solved, though later moves may undo earlier ones.
        For i = 1 To shuffle_moves

            shuffleing = True
            moved = False

            While moved = False

                Randomize()

                ' Int(Rnd() * 9) + 1 gives a position from 1 to 9.
                check(Int(Rnd() * Rows * Rows) + 1)

            End While

        Next

        shuffleing = False

    End Sub

    ''' <summary>
    ''' Stops the clock and shows the win message; setting won to True then blocks further moves in
    ''' check.
    ''' </summary>
    Private Sub Won_()

        Label2.Text = "You made it !"

        Timer1.Stop()

        won = True

        Label2.Visible = True

    End Sub

    ''' <summary>
    ''' Returns True only when ch(i) = i for every position; otherwise it ends without a return
    ''' value, which the caller's If treats as False.
    ''' </summary>
    Function check_win()

        Dim i As Integer = 1

        ' And evaluates both sides, so once i reaches 10, ch(10) is still read; the array's extra
        ' slots keep that index in range.
        While i <= Rows * Rows And ch(i) = i

            i += 1

        End While

        If i > Rows * Rows Then

            Return True

        End If

    End Function

    ''' <summary>
    ''' Slides the tile at position i into the blank: the blank box takes over i's image, box i
    ''' turns black with the none.png image, the two ch entries are swapped and Black moves to i.
    ''' The caller must already have checked that i borders Black.
    ''' </summary>
    Function move_black(ByVal i As Integer)

        pic(Black).Image = pic(i).Image
        pic(Black).BackColor = Color.Transparent
        pic(i).BackColor = Color.Black
        If imgNone Is Nothing Then imgNone = New Bitmap(My.Application.Info.DirectoryPath & "\Puzzle_Pictures\none.png")
        pic(i).Image = imgNone

        Dim temp As Integer

        temp = ch(i)
        ch(i) = ch(Black)
        ch(Black) = temp

        Black = i

        moved = True

    End Function

#End Region

    ''' <summary>
    ''' Handles a press on position i. The branches below list each position's neighbours on the
    ''' row-major 3-by-3 grid; for example, with the blank at 5 only 2, 4, 6 and 8 move. Any other
    ''' i, or a press while not playing or after a win, leaves the board as it is.
    ''' </summary>
    Function check(ByVal i As Integer)

        If playing = True And won = False AndAlso Rows = 3 Then

            If Black = 1 Then

                If i = 2 Or i = 4 Then

                    move_black(i)

                End If

            ElseIf Black = 2 Then

                If i = 1 Or i = 3 Or i = 5 Then

                    move_black(i)

                End If

            ElseIf Black = 3 Then

                If i = 6 Or i = 2 Then

                    move_black(i)

                End If

            ElseIf Black = 4 Then

                If i = 1 Or i = 5 Or i = 7 Then

                    move_black(i)

                End If

            ElseIf Black = 5 Then

                If i = 2 Or i = 4 Or i = 6 Or i = 8 Then

                    move_black(i)

                End If

            ElseIf Black = 6 Then

                If i = 3 Or i = 5 Or i = 9 Then

                    move_black(i)

                End If

            ElseIf Black = 7 Then

                If i = 4 Or i = 8 Then

                    move_black(i)

                End If

            ElseIf Black = 8 Then

                If i = 7 Or i = 5 Or i = 9 Then

                    move_black(i)

                End If

            ElseIf Black = 9 Then

                If i = 6 Or i = 8 Then

                    move_black(i)

                End If

            End If

        End If

        ' Writes the layout as three row groups, e.g. 123;456;789 when solved; Label2 stays hidden
        ' during play, and Won_ replaces this text on a win.
        Label2.Text = ch(1) & ch(2) & ch(3) & ";" & ch(4) & ch(5) & ch(6) & ";" & ch(7) & ch(8) & ch(9)

        ' A win is only checked outside a scramble.
        If check_win() And shuffleing = False Then

            Won_()

        End If

    End Function

#Region "buttonclick"

    ''' <summary>
    ''' Each box's click handler passes its fixed board position, 1 to 9 in reading order, to check.
    ''' </summary>
    Private Sub Picture1_Click(sender As Object, e As EventArgs) Handles Picture1.Click

        check(1)

    End Sub

    Private Sub Picture2_Click(sender As Object, e As EventArgs) Handles Picture2.Click

        check(2)

    End Sub

    Private Sub Picture3_Click(sender As Object, e As EventArgs) Handles Picture3.Click
        check(3)
    End Sub

    Private Sub Picture4_Click(sender As Object, e As EventArgs) Handles Picture4.Click
        check(4)
    End Sub

    Private Sub Picture5_Click(sender As Object, e As EventArgs) Handles Picture5.Click
        check(5)
    End Sub

    Private Sub Picture6_Click(sender As Object, e As EventArgs) Handles Picture6.Click
        check(6)
    End Sub

    Private Sub Picture7_Click(sender As Object, e As EventArgs) Handles Picture7.Click
        check(7)
    End Sub

    Private Sub Picture8_Click(sender As Object, e As EventArgs) Handles Picture8.Click
        check(8)
    End Sub

    Private Sub Picture9_Click(sender As Object, e As EventArgs) Handles Picture9.Click
        check(9)
    End Sub

#End Region

#Region "Load"

    ''' <summary>
    ''' Fills pic before anything else uses it, sets Dialog1's starting selection, then sizes and
    ''' places the boxes.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Label2.Visible = False

        playing = False

        Load_pic()

        Dialog1.i = 1

        Dialog1.Selected_Picture = Dialog1.Picture1

        ' Dialog1's Back_Picture is placed 10 pixels up and to the left of its Picture1.
        Dialog1.Back_Picture.Location = New Point(Dialog1.Picture1.Location.X - 10, Dialog1.Picture1.Location.Y - 10)

        ' Each box is 20% of the client width and height; the grid starts 20% in from the top-left
        ' corner with a 1-pixel gap between boxes, so it spans 60% plus 2 pixels each way.
        For i = 1 To Rows * Rows

            pic(i).Height = ClientSize.Height * 0.2
            pic(i).Width = ClientSize.Width * 0.2

        Next

        Picture1.Location = New Point(ClientSize.Width * 0.2, ClientSize.Height * 0.2)
        Picture2.Location = New Point(Picture1.Location.X + Picture1.Width + 1, Picture1.Location.Y)
        Picture3.Location = New Point(Picture2.Location.X + Picture2.Width + 1, Picture2.Location.Y)
        Picture4.Location = New Point(Picture1.Location.X, Picture1.Location.Y + Picture1.Height + 1)
        Picture5.Location = New Point(Picture4.Location.X + Picture4.Width + 1, Picture4.Location.Y)
        Picture6.Location = New Point(Picture5.Location.X + Picture5.Width + 1, Picture5.Location.Y)
        Picture7.Location = New Point(Picture4.Location.X, Picture4.Location.Y + Picture4.Height + 1)
        Picture8.Location = New Point(Picture7.Location.X + Picture7.Width + 1, Picture7.Location.Y)
        Picture9.Location = New Point(Picture8.Location.X + Picture8.Width + 1, Picture8.Location.Y)

    End Sub

    Private Sub Load_pic()

        pic(1) = Me.Picture1
        pic(2) = Me.Picture2
        pic(3) = Me.Picture3
        pic(4) = Me.Picture4
        pic(5) = Me.Picture5
        pic(6) = Me.Picture6
        pic(7) = Me.Picture7
        pic(8) = Me.Picture8
        pic(9) = Me.Picture9

    End Sub

    ''' <summary>
    ''' Shows the registration dialog modally once the form first appears.
    ''' </summary>
    Private Sub Form1_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        Registration_Dialog.ShowDialog()

    End Sub

#End Region

    Private Sub RegistrationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RegistrationToolStripMenuItem.Click

        Registration_Dialog.ShowDialog()

    End Sub

    ''' <summary>
    ''' A new game starts only when Dialog1 is closed with OK.
    ''' </summary>
    Private Sub NewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewToolStripMenuItem.Click

        If Dialog1.ShowDialog = DialogResult.OK Then

            new_game()

        End If

    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click

        End

    End Sub

    ''' <summary>
    ''' Formats time as HH:MM:SS with each part padded to two digits; for example, 3725 gives 1
    ''' hour, 62 Mod 60 = 2 minutes and 5 seconds, so 01:02:05. Hours are not wrapped, so 100 or
    ''' more hours show three digits.
    ''' </summary>
    Private Sub Refrech_Label1()

        If Int(time / 3600) < 10 Then

            Label1.Text = "0" & Int(time / 3600)

        Else

            Label1.Text = Int(time / 3600)

        End If


        If Int(time / 60) Mod 60 < 10 Then

            Label1.Text &= ":0" & Int(time / 60) Mod 60

        Else

            Label1.Text &= ":" & Int(time / 60) Mod 60

        End If


        If Int(time Mod 60) < 10 Then

            Label1.Text &= ":0" & Int(time Mod 60)

        Else

            Label1.Text &= ":" & Int(time Mod 60)

        End If

    End Sub

    ''' <summary>
    ''' Each tick adds one to time, which Refrech_Label1 reads as one second.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        time += 1

        Refrech_Label1()

    End Sub

    ''' <summary>
    ''' Counts SizeChanged events so that the first one can be skipped.
    ''' </summary>
    Dim size_changes As Integer = 0

    ''' <summary>
    ''' Repeats Form1_Load's sizing and placement for every SizeChanged after the first; the loop
    ''' relies on pic having been filled by Load_pic.
    ''' </summary>
    Private Sub Form1_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged

        If size_changes >= 1 Then


            For i = 1 To 9

                pic(i).Height = ClientSize.Height * 0.2
                pic(i).Width = ClientSize.Width * 0.2

            Next

            Picture1.Location = New Point(ClientSize.Width * 0.2, ClientSize.Height * 0.2)
            Picture2.Location = New Point(Picture1.Location.X + Picture1.Width + 1, Picture1.Location.Y)
            Picture3.Location = New Point(Picture2.Location.X + Picture2.Width + 1, Picture2.Location.Y)
            Picture4.Location = New Point(Picture1.Location.X, Picture1.Location.Y + Picture1.Height + 1)
            Picture5.Location = New Point(Picture4.Location.X + Picture4.Width + 1, Picture4.Location.Y)
            Picture6.Location = New Point(Picture5.Location.X + Picture5.Width + 1, Picture5.Location.Y)
            Picture7.Location = New Point(Picture4.Location.X, Picture4.Location.Y + Picture4.Height + 1)
            Picture8.Location = New Point(Picture7.Location.X + Picture7.Width + 1, Picture7.Location.Y)
            Picture9.Location = New Point(Picture8.Location.X + Picture8.Width + 1, Picture8.Location.Y)

        End If

        size_changes += 1

    End Sub

    ''' <summary>
    ''' Draws Help_Picture scaled to three boxes wide and high, shifted so the slice for tile ch(1)
    ''' falls inside this box. For ch(1) = 5, x = (4 Mod 3) * width = width and y = Int(4 / 3) *
    ''' height = height, so the centre slice shows. Every box uses Picture1's size, which the layout
    ''' keeps equal for all nine. Any drawing error, such as having no picture loaded, is ignored.
    ''' </summary>
    Private Sub Picture1_Paint(sender As Object, e As PaintEventArgs) Handles Picture1.Paint

        Dim x As Integer = ((ch(1) - 1) Mod Rows) * Picture1.Width
        Dim y As Integer = (Int((ch(1) - 1) / Rows)) * Picture1.Height

        Try

            e.Graphics.DrawImage(Help_Picture.Image, -x, -y, Picture1.Width * 3, Picture1.Height * 3)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Picture2_Paint through Picture9_Paint repeat Picture1_Paint for the tile at their own
    ''' position.
    ''' </summary>
    Private Sub Picture2_Paint(sender As Object, e As PaintEventArgs) Handles Picture2.Paint

        Dim x As Integer = ((ch(2) - 1) Mod Rows) * Picture1.Width
        Dim y As Integer = (Int((ch(2) - 1) / Rows)) * Picture1.Height

        Try


            e.Graphics.DrawImage(Help_Picture.Image, -x, -y, Picture1.Width * 3, Picture1.Height * 3)

        Catch ex As Exception

        End Try


    End Sub


    Private Sub Picture3_Paint(sender As Object, e As PaintEventArgs) Handles Picture3.Paint

        Dim x As Integer = ((ch(3) - 1) Mod Rows) * Picture1.Width
        Dim y As Integer = (Int((ch(3) - 1) / Rows)) * Picture1.Height

        Try


            e.Graphics.DrawImage(Help_Picture.Image, -x, -y, Picture1.Width * 3, Picture1.Height * 3)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Picture4_Paint(sender As Object, e As PaintEventArgs) Handles Picture4.Paint

        Dim x As Integer = ((ch(4) - 1) Mod Rows) * Picture1.Width
        Dim y As Integer = (Int((ch(4) - 1) / Rows)) * Picture1.Height

        Try


            e.Graphics.DrawImage(Help_Picture.Image, -x, -y, Picture1.Width * 3, Picture1.Height * 3)

        Catch ex As Exception

        End Try


    End Sub


    Private Sub Picture5_Paint(sender As Object, e As PaintEventArgs) Handles Picture5.Paint

        Dim x As Integer = ((ch(5) - 1) Mod Rows) * Picture1.Width
        Dim y As Integer = (Int((ch(5) - 1) / Rows)) * Picture1.Height

        Try


            e.Graphics.DrawImage(Help_Picture.Image, -x, -y, Picture1.Width * 3, Picture1.Height * 3)

        Catch ex As Exception

        End Try


    End Sub

    Private Sub Picture6_Paint(sender As Object, e As PaintEventArgs) Handles Picture6.Paint

        Dim x As Integer = ((ch(6) - 1) Mod Rows) * Picture1.Width
        Dim y As Integer = (Int((ch(6) - 1) / Rows)) * Picture1.Height

        Try


            e.Graphics.DrawImage(Help_Picture.Image, -x, -y, Picture1.Width * 3, Picture1.Height * 3)

        Catch ex As Exception

        End Try


    End Sub

    Private Sub Picture7_Paint(sender As Object, e As PaintEventArgs) Handles Picture7.Paint

        Dim x As Integer = ((ch(7) - 1) Mod Rows) * Picture1.Width
        Dim y As Integer = (Int((ch(7) - 1) / Rows)) * Picture1.Height

        Try


            e.Graphics.DrawImage(Help_Picture.Image, -x, -y, Picture1.Width * 3, Picture1.Height * 3)

        Catch ex As Exception

        End Try


    End Sub

    Private Sub Picture8_Paint(sender As Object, e As PaintEventArgs) Handles Picture8.Paint

        Dim x As Integer = ((ch(8) - 1) Mod Rows) * Picture1.Width
        Dim y As Integer = (Int((ch(8) - 1) / Rows)) * Picture1.Height

        Try


            e.Graphics.DrawImage(Help_Picture.Image, -x, -y, Picture1.Width * 3, Picture1.Height * 3)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Picture9_Paint(sender As Object, e As PaintEventArgs) Handles Picture9.Paint

        Dim x As Integer = ((ch(9) - 1) Mod Rows) * Picture1.Width
        Dim y As Integer = (Int((ch(9) - 1) / Rows)) * Picture1.Height

        Try


            e.Graphics.DrawImage(Help_Picture.Image, -x, -y, Picture1.Width * 3, Picture1.Height * 3)

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Path of the current puzzle picture; it is written into save files and loaded back as a
    ''' Bitmap path.
    ''' </summary>
    Public source As String

    ''' <summary>
    ''' Saves only during a game. Each value sits between its own begin and end markers, one per
    ''' line, in the order time, source, ch(1) to ch(9), Black. The load handler finds them by those
    ''' markers, so a marker renamed here must be renamed there too.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click

        If playing = True Then

            Dim save As String = "Begin_Time:" & time & ":End_Time" & vbCrLf

            save &= "Begin_Source:" & source & ":End_Source" & vbCrLf

            save &= "pic1_Begin:" & ch(1) & ":pic1_End" & vbCrLf
            save &= "pic2_Begin:" & ch(2) & ":pic2_End" & vbCrLf & "pic3_Begin:" & ch(3) & ":pic3_End" & vbCrLf
            save &= "pic4_Begin:" & ch(4) & ":pic4_End" & vbCrLf & "pic5_Begin:" & ch(5) & ":pic5_End" & vbCrLf
            save &= "pic6_Begin:" & ch(6) & ":pic6_End" & vbCrLf & "pic7_Begin:" & ch(7) & ":pic7_End" & vbCrLf
            save &= "pic8_Begin:" & ch(8) & ":pic8_End" & vbCrLf & "pic9_Begin:" & ch(9) & ":pic9_End" & vbCrLf

            save &= "Black_Begin:" & Black & ":Black_End" & vbCrLf

            ' The file is named after the local date and time, without zero padding. The
            ' Puzzle_Saves folder is made first where it is missing.
            Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\Puzzle_Saves")
            ' AppendAllText adds to an existing file, so two saves within the same second land in
            ' one file.
            File.AppendAllText(My.Application.Info.DirectoryPath & "\Puzzle_Saves\" & Now.Year & "_" & Now.Month & "_" & Now.Day & "_" & Now.TimeOfDay.Hours & "_" & Now.Minute & "_" & Now.Second & ".Puzzle", save)

        End If

    End Sub

    ''' <summary>
    ''' Only opens the dialog; the game is loaded in OpenFileDialog1_FileOk once a file is picked.
    ''' </summary>
    Private Sub LoadToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoadToolStripMenuItem.Click

        OpenFileDialog1.Filter = "Puzzle Files(*.Puzzle)|*.Puzzle|All files (*.*)|*.*"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.InitialDirectory = My.Application.Info.DirectoryPath & "\Puzzle_Saves\"
        OpenFileDialog1.ShowDialog()

    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

        Try

            ' A failure while loading is reported. The picture is read first, so a moved or
            ' damaged picture leaves the game as it was; fields read before a later failure stay
            ' changed.
            Dim load_file_txt As String = File.ReadAllText(OpenFileDialog1.FileName)

            ' The picture is rebuilt from the saved source path; the file holds no image data.
            Help_Picture.Image = New Bitmap(Dialog1.get_val(load_file_txt, "Begin_Source:", ":End_Source").ToString)

            time = Dialog1.get_val(load_file_txt, "Begin_Time:", ":End_Time")

            Refrech_Label1()

            For i = 1 To 9

                ch(i) = Dialog1.get_val(load_file_txt, "pic" & i & "_Begin:", ":pic" & i & "_End")

            Next

            ' Every box, the blank included, gets the whole picture, and the Paint handlers crop
            ' each one according to ch.
            For i = 1 To 9

                pic(i).Image = Help_Picture.Image

            Next

            Black = Dialog1.get_val(load_file_txt, "Black_Begin:", ":Black_End")

            ' A loaded board that is already in order counts as won at once; otherwise the clock
            ' resumes from the saved time and moves are allowed again.
            If Not (ch(1) = 1 And ch(2) = 2 And ch(3) = 3 And ch(4) = 4 And ch(5) = 5 And ch(6) = 6 And ch(7) = 7 And ch(8) = 8 And ch(9) = 9) Then

                Timer1.Start()

                playing = True

                won = False

                Label2.Visible = False

            Else

                Won_()

            End If


        Catch ex As Exception

            MsgBox("The game could not be loaded: " & ex.Message, MsgBoxStyle.Exclamation)

        End Try

    End Sub

End Class
End Namespace
