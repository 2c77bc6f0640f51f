Namespace Puzzle.myWav
''' <summary>
''' Plays the waves embedded in the program under their file names (select.wav, good.wav...).
''' </summary>
Public Class WinWav
    Public Shared Sub PlayWavResource(ByVal sWavName As String)
        Dim strmWav As IO.Stream = Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(sWavName)
        Dim bWav(CInt(strmWav.Length) - 1) As Byte

        strmWav.Read(bWav, 0, bWav.Length)
        strmWav.Close()
        WinRes.PlaySound(bWav, IntPtr.Zero, WinRes.SND_MEMORY)
    End Sub
End Class
End Namespace
