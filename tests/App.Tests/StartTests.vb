Namespace Puzzle
''' <summary>
''' Checks that a fresh main form opens on its menu, browsing the Pictures folder beside the
''' program, with Blank listed and Blank.gif as the first game level.
''' </summary>
Public Class StartTests
    Public Sub New()
        ForgetSavedFiles()
    End Sub

    <Fact>
    Public Sub StartLoadsTheMenuWithThePicturesFolder()
        Dim f As frmMain = NewMainForm()

        Assert.True(f.panMenu.Visible)
        Assert.Equal(Path.Combine(StartupFolder, "Pictures"), f.txtCurrentFolder.Text)
        Assert.Contains("Blank", f.lstLevels.Items.Cast(Of ListViewItem).Select(Function(lvi) lvi.Text))
        Assert.Equal("Blank.gif", f.lstGameLevels.Items(0).Text)
        f.Close()
    End Sub
End Class
End Namespace
