Namespace Puzzle
Public Class Dialog1
    
    ''' <summary>
    ''' Current picture path for each slot, indexed 1 to 9 to match Picture1 to Picture9; index 0 is
    ''' never written.
    ''' </summary>
    Dim ch As String() = New String(9) {}
    ''' <summary>
    ''' Default picture path for each slot, using the same 1 to 9 indexing as ch.
    ''' </summary>
    Dim top_pic As String() = New String(9) {}
    ''' <summary>
    ''' Slot-to-box lookup so loops can address Picture1 to Picture9 by number; it is filled at the
    ''' start of Dialog1_Load and is empty before that.
    ''' </summary>
    Dim pic As PictureBox() = New PictureBox(9) {}
    ''' <summary>
    ''' Picture1 is selected (i is 1) when the dialog loads with none chosen yet.
    ''' </summary>
    Public Selected_Picture As PictureBox
    Const x = 9
    ''' <summary>
    ''' Slot number of the selected picture, which picks the entry of ch used by Label1_Click,
    ''' OpenFileDialog1_FileOk and OK_Button_Click; it stays in step with Selected_Picture because
    ''' every click handler sets both.
    ''' </summary>
    Public i As Integer
    ''' <summary>
    ''' Settings file holding two sections of nine marker-wrapped paths: current pictures first,
    ''' then defaults after a blank line.
    ''' </summary>
    Dim text_file As String = My.Application.Info.DirectoryPath & "\Puzzle_Pictures\Puzzle.txt"
    ''' <summary>
    ''' Rewrites the settings file in full from ch (current section) and top_pic (default section).
    ''' The delete comes first because AppendAllText would otherwise add a second copy after the old
    ''' text. Since get_val only finds the first match, a duplicate would keep returning the old
    ''' value. AppendAllText creates the file when it is absent.
    ''' </summary>
    Private Sub save_pics()
        If (System.IO.File.Exists(text_file)) Then
            System.IO.File.Delete(text_file)
        End If
        ' The markers in the two sections never contain each other, so ":End_picture1" cannot
        ' match inside ":End_Default_picture1", and both sections can be searched in the same
        ' text.
        System.IO.File.AppendAllText(text_file, "Begin_picture1:" & ch(1) & ":End_picture1" & vbCrLf & "Begin_picture2:" & ch(2) & ":End_picture2" & vbCrLf & "Begin_picture3:" & ch(3) & ":End_picture3" & vbCrLf & "Begin_picture4:" & ch(4) & ":End_picture4" & vbCrLf & "Begin_picture5:" & ch(5) & ":End_picture5" & vbCrLf & "Begin_picture6:" & ch(6) & ":End_picture6" & vbCrLf & "Begin_picture7:" & ch(7) & ":End_picture7" & vbCrLf & "Begin_picture8:" & ch(8) & ":End_picture8" & vbCrLf & "Begin_picture9:" & ch(9) & ":End_picture9" & vbCrLf & vbCrLf & "Begin_Default_picture1:" & top_pic(1) & ":End_Default_picture1" & vbCrLf & "Begin_Default_picture2:" & top_pic(2) & ":End_Default_picture2" & vbCrLf & "Begin_Default_picture3:" & top_pic(3) & ":End_Default_picture3" & vbCrLf & "Begin_Default_picture4:" & top_pic(4) & ":End_Default_picture4" & vbCrLf & "Begin_Default_picture5:" & top_pic(5) & ":End_Default_picture5" & vbCrLf & "Begin_Default_picture6:" & top_pic(6) & ":End_Default_picture6" & vbCrLf & "Begin_Default_picture7:" & top_pic(7) & ":End_Default_picture7" & vbCrLf & "Begin_Default_picture8:" & top_pic(8) & ":End_Default_picture8" & vbCrLf & "Begin_Default_picture9:" & top_pic(9) & ":End_Default_picture9" & vbCrLf)

    End Sub
    Private Sub Dialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fill the lookup before anything below indexes pic(j); a NullReferenceException would
        ' follow otherwise.
        pic(1) = Picture1
        pic(2) = Picture2
        pic(3) = Picture3
        pic(4) = Picture4
        pic(5) = Picture5
        pic(6) = Picture6
        pic(7) = Picture7
        pic(8) = Picture8
        pic(9) = Picture9
        If Selected_Picture Is Nothing Then Picture1_Click(Picture1, EventArgs.Empty)

        ' With a saved file, each slot's current path, image and default path are read back from
        ' it. The file is read again on every get_val call.
        If System.IO.File.Exists(text_file) Then
            For j As Integer = 1 To 9
                ' A missing marker gives Nothing here, so ch(j) can end up Nothing for a damaged
                ' file.
                ch(j) = get_val(System.IO.File.ReadAllText(text_file), "Begin_picture" & j & ":", ":End_picture" & j)
                Try
                    ' If the path is Nothing, the ToString call throws. If the file is missing or
                    ' is not an image, the Bitmap constructor throws. The empty Catch then leaves
                    ' the box with whatever image it already had.
                    pic(j).Image = New System.Drawing.Bitmap(get_val(System.IO.File.ReadAllText(text_file), "Begin_picture" & j & ":", ":End_picture" & j).ToString())
                Catch ex As Exception
                End Try

                top_pic(j) = get_val(System.IO.File.ReadAllText(text_file), "Begin_Default_picture" & j & ":", ":End_Default_picture" & j)

            Next
        Else


            ' With no settings file yet, built-in pictures from the application's Puzzle_Pictures
            ' folder are used.
            ch(1) = My.Application.Info.DirectoryPath & "\Puzzle_Pictures\cars_1.jpg"
            ch(2) = My.Application.Info.DirectoryPath & "\Puzzle_Pictures\war_1.jpg"
            ch(3) = My.Application.Info.DirectoryPath & "\Puzzle_Pictures\game2_2.jpg"
            ch(4) = My.Application.Info.DirectoryPath & "\Puzzle_Pictures\game1_5.jpg"
            ch(5) = My.Application.Info.DirectoryPath & "\Puzzle_Pictures\game5.jpg"
            ch(6) = My.Application.Info.DirectoryPath & "\Puzzle_Pictures\1.jpg"
            ch(7) = My.Application.Info.DirectoryPath & "\Puzzle_Pictures\Naruto_2.jpg"
            ch(8) = My.Application.Info.DirectoryPath & "\Puzzle_Pictures\game4.jpg"
            ch(9) = My.Application.Info.DirectoryPath & "\Puzzle_Pictures\game1_5.jpg"

            ' On first run the defaults start out identical to the current pictures.
            For i As Integer = 1 To 9
                top_pic(i) = ch(i)
            Next
            ' The file must exist before the loop below, because the loop loads the images by
            ' reading the paths back from it.
            save_pics()

             
            For i As Integer = 1 To 9
                Try
                    pic(i).Image = New System.Drawing.Bitmap(get_val(System.IO.File.ReadAllText(text_file), "Begin_picture" & i & ":", ":End_picture" & i).ToString())
                Catch ex As Exception
                End Try
            Next

        End If
    End Sub

    ''' <summary>
    ''' Each of the nine click handlers follows the same pattern: it moves Back_Picture 10 pixels up
    ''' and to the left of the clicked box so it shows as a frame behind it, stores that box, and
    ''' sets i to its 1-based slot number.
    ''' </summary>
    Private Sub Picture1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Picture1.Click
        Back_Picture.Location = New Point(Picture1.Location.X - 10, Picture1.Location.Y - 10)
        Selected_Picture = Picture1
        i = 1
    End Sub

    Private Sub Picture2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Picture2.Click
        Back_Picture.Location = New Point(Picture2.Location.X - 10, Picture2.Location.Y - 10)
        Selected_Picture = Picture2
        i = 2
    End Sub

    Private Sub Picture3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Picture3.Click
        Back_Picture.Location = New Point(Picture3.Location.X - 10, Picture3.Location.Y - 10)
        Selected_Picture = Picture3
        i = 3
    End Sub

    Private Sub Picture4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Picture4.Click
        Back_Picture.Location = New Point(Picture4.Location.X - 10, Picture4.Location.Y - 10)
        Selected_Picture = Picture4
        i = 4
    End Sub

    Private Sub Picture5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Picture5.Click
        Back_Picture.Location = New Point(Picture5.Location.X - 10, Picture5.Location.Y - 10)
        Selected_Picture = Picture5
        i = 5

    End Sub

    Private Sub Picture6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Picture6.Click
        Back_Picture.Location = New Point(Picture6.Location.X - 10, Picture6.Location.Y - 10)
        Selected_Picture = Picture6
        i = 6
    End Sub

    Private Sub Picture7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Picture7.Click
        Back_Picture.Location = New Point(Picture7.Location.X - 10, Picture7.Location.Y - 10)
        Selected_Picture = Picture7
        i = 7
    End Sub

    Private Sub Picture8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Picture8.Click
        Back_Picture.Location = New Point(Picture8.Location.X - 10, Picture8.Location.Y - 10)
        Selected_Picture = Picture8
        i = 8
    End Sub

    Private Sub Picture9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Picture9.Click
        Back_Picture.Location = New Point(Picture9.Location.X - 10, Picture9.Location.Y - 10)
        Selected_Picture = Picture9
        i = 9
    End Sub

    ''' <summary>
    ''' Opens the picker on the Puzzle_Pictures folder with the selected slot's current path filled
    ''' in. ShowDialog's result is not checked; the choice takes effect through
    ''' OpenFileDialog1_FileOk.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        OpenFileDialog1.Filter = "Image Files(*.jpg,*.jpeg,*.bmp,*.png)|*.jpg;*.jpeg;*.bmp;*.png|All files (*.*)|*.*"
        OpenFileDialog1.InitialDirectory = My.Application.Info.DirectoryPath & "\Puzzle_Pictures"
        OpenFileDialog1.FileName = ch(i)
        OpenFileDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs before the picker closes. A file that loads as a Bitmap is shown in the selected box,
    ''' recorded as the slot's current path and saved.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        Try
            Selected_Picture.Image = New System.Drawing.Bitmap(OpenFileDialog1.FileName)
        Catch ex As Exception
            ' A file that is not a picture leaves the dialog open for another pick.
            MsgBox(OpenFileDialog1.FileName & " is not a picture.", MsgBoxStyle.Exclamation)
            e.Cancel = True
            Exit Sub
        End Try
        ' This is reached only after the image loaded, so ch never holds a path that failed to
        ' load here.
        ch(i) = OpenFileDialog1.FileName
        ' Re-reading the defaults from the file first makes save_pics write back the defaults that
        ' are actually on disk. Without it, in-memory top_pic values that are older than a
        ' Set_Default_Pictures_Click would overwrite them. If reading fails, top_pic(j) keeps its
        ' old value.
        For j As Integer = 1 To 9
            Try
                top_pic(j) = get_val(System.IO.File.ReadAllText(text_file), "Begin_Default_picture" & j & ":", ":End_Default_picture" & j)
            Catch ex As Exception
            End Try

        Next
        save_pics()
    End Sub

    ''' <summary>
    ''' Returns the text between the first fromstr and the first tostr in str. InStr is 1-based, so
    ''' the start is from_pos + fromstr.Length - 1 and the length works out to to_pos - from_pos -
    ''' fromstr.Length. With "Begin_picture1:C:\a.jpg:End_picture1", from_pos = 1 and to_pos = 24,
    ''' giving start 15 and length 8, which is "C:\a.jpg". A marker that is not found makes
    ''' Substring throw, and the function then returns Nothing.
    ''' </summary>
    Function get_val(ByVal str As String, ByVal fromstr As String, ByVal tostr As String)
        Dim from_pos, to_pos As Integer
        from_pos = InStr(str, fromstr)
        ' InStr returns 0 when tostr is absent, which makes the computed length negative.
        to_pos = InStr(str, tostr)
        Try
            ' Any exception leaves the return value unset, so the caller receives Nothing rather
            ' than an error.
            get_val = str.Substring(from_pos + fromstr.Length - 1, str.Length - (from_pos + fromstr.Length + (str.Length - to_pos)))
        Catch ex As Exception
        End Try
    End Function


    ''' <summary>
    ''' The Cancel result is set before closing, so the caller can tell this exit apart from OK.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Confirms the choice and passes the selected slot's image and path to Form1.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If (Radio1.Checked) Then
            ' Only the first option changes Form1.Rows; every other option, or none, leaves it as
            ' it was.
            Form1.Rows = 3
        ElseIf (Radio2.Checked) Then

        ElseIf (Radio3.Checked) Then

        ElseIf (Radio4.Checked) Then

        ElseIf (Radio5.Checked) Then

        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
        ' Selected_Picture and i are always set by this point, because Dialog1_Load selects slot 1
        ' when nothing is chosen yet.
        Form1.Help_Picture.Image = Selected_Picture.Image
        ' Form1 receives the path in ch(i), which is the last path saved for the slot or the one
        ' loaded at startup.
        Form1.source = ch(i)

    End Sub

    ''' <summary>
    ''' Resets every slot to the saved defaults in memory, on screen and in the file. Nothing
    ''' happens if the settings file does not exist.
    ''' </summary>
    Private Sub Restore_Default_picture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        If (System.IO.File.Exists(text_file)) Then
            For j As Integer = 1 To 9
                ' The current path and the default are both set from the default section, so the
                ' current section then matches it.
                ch(j) = get_val(System.IO.File.ReadAllText(text_file), "Begin_Default_picture" & j & ":", ":End_Default_picture" & j)
                top_pic(j) = ch(j)
                Try
                    ' A default that cannot be loaded as an image leaves that box showing its
                    ' previous picture.
                    pic(j).Image = New System.Drawing.Bitmap(get_val(System.IO.File.ReadAllText(text_file), "Begin_Default_picture" & j & ":", ":End_Default_picture" & j).ToString())
                Catch ex As Exception
                End Try
            Next

            ' Deleting first keeps the rewritten file to a single copy of each marker, as in
            ' save_pics.
            If (System.IO.File.Exists(text_file)) Then
                System.IO.File.Delete(text_file)
            End If
            ' Both sections are written from top_pic, the defaults just read from the file.
            System.IO.File.AppendAllText(text_file, "Begin_picture1:" & top_pic(1) & ":End_picture1" & vbCrLf & "Begin_picture2:" & top_pic(2) & ":End_picture2" & vbCrLf & "Begin_picture3:" & top_pic(3) & ":End_picture3" & vbCrLf & "Begin_picture4:" & top_pic(4) & ":End_picture4" & vbCrLf & "Begin_picture5:" & top_pic(5) & ":End_picture5" & vbCrLf & "Begin_picture6:" & top_pic(6) & ":End_picture6" & vbCrLf & "Begin_picture7:" & top_pic(7) & ":End_picture7" & vbCrLf & "Begin_picture8:" & top_pic(8) & ":End_picture8" & vbCrLf & "Begin_picture9:" & top_pic(9) & ":End_picture9" & vbCrLf & vbCrLf & "Begin_Default_picture1:" & top_pic(1) & ":End_Default_picture1" & vbCrLf & "Begin_Default_picture2:" & top_pic(2) & ":End_Default_picture2" & vbCrLf & "Begin_Default_picture3:" & top_pic(3) & ":End_Default_picture3" & vbCrLf & "Begin_Default_picture4:" & top_pic(4) & ":End_Default_picture4" & vbCrLf & "Begin_Default_picture5:" & top_pic(5) & ":End_Default_picture5" & vbCrLf & "Begin_Default_picture6:" & top_pic(6) & ":End_Default_picture6" & vbCrLf & "Begin_Default_picture7:" & top_pic(7) & ":End_Default_picture7" & vbCrLf & "Begin_Default_picture8:" & top_pic(8) & ":End_Default_picture8" & vbCrLf & "Begin_Default_picture9:" & top_pic(9) & ":End_Default_picture9" & vbCrLf)
        End If
    End Sub

    ''' <summary>
    ''' Makes the current pictures the new defaults by writing ch into both sections of the file.
    ''' top_pic in memory is not changed here. OpenFileDialog1_FileOk re-reads the defaults from the
    ''' file before saving, so those later saves keep the new defaults.
    ''' </summary>
    Private Sub Set_Default_Pictures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        If (System.IO.File.Exists(text_file)) Then
            ' Deleting before appending keeps only one copy of each marker in the file.
            System.IO.File.Delete(text_file)
        End If
        System.IO.File.AppendAllText(text_file, "Begin_picture1:" & ch(1) & ":End_picture1" & vbCrLf & "Begin_picture2:" & ch(2) & ":End_picture2" & vbCrLf & "Begin_picture3:" & ch(3) & ":End_picture3" & vbCrLf & "Begin_picture4:" & ch(4) & ":End_picture4" & vbCrLf & "Begin_picture5:" & ch(5) & ":End_picture5" & vbCrLf & "Begin_picture6:" & ch(6) & ":End_picture6" & vbCrLf & "Begin_picture7:" & ch(7) & ":End_picture7" & vbCrLf & "Begin_picture8:" & ch(8) & ":End_picture8" & vbCrLf & "Begin_picture9:" & ch(9) & ":End_picture9" & vbCrLf & vbCrLf & "Begin_Default_picture1:" & ch(1) & ":End_Default_picture1" & vbCrLf & "Begin_Default_picture2:" & ch(2) & ":End_Default_picture2" & vbCrLf & "Begin_Default_picture3:" & ch(3) & ":End_Default_picture3" & vbCrLf & "Begin_Default_picture4:" & ch(4) & ":End_Default_picture4" & vbCrLf & "Begin_Default_picture5:" & ch(5) & ":End_Default_picture5" & vbCrLf & "Begin_Default_picture6:" & ch(6) & ":End_Default_picture6" & vbCrLf & "Begin_Default_picture7:" & ch(7) & ":End_Default_picture7" & vbCrLf & "Begin_Default_picture8:" & ch(8) & ":End_Default_picture8" & vbCrLf & "Begin_Default_picture9:" & ch(9) & ":End_Default_picture9" & vbCrLf)
       
    End Sub
End Class
End Namespace
