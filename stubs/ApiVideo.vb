' Stand-in for the media player ApiVideo of MyDlls.PlayerDLL, an outside DLL that can't be had
' here. It plays no sound: it keeps the open file, its length (read from the header of a WAV file;
' 0 where it can't tell), a position that runs on a clock while it plays, and the volume.
Namespace MyDlls.PlayerDLL
    Public Class ApiVideo
        Private swClock As New Diagnostics.Stopwatch
        Public FileName As String
        Public Volume As Integer
        ''' <summary>Length of the open file in seconds, 0 where it can't tell.</summary>
        Public Duration As Double

        Public Sub OpenFile(ByVal sFile As String)
            StopPlay()
            FileName = sFile
            Duration = 0
            Try
                Using br As New IO.BinaryReader(IO.File.OpenRead(sFile))
                    If New String(br.ReadChars(4)) <> "RIFF" Then Exit Sub
                    br.ReadInt32()
                    If New String(br.ReadChars(4)) <> "WAVE" Then Exit Sub
                    Dim iBytesPerSecond As Integer
                    ' Chunks follow one another, each a tag and a size: "fmt " gives the bytes
                    ' per second (after format, channels and sample rate), "data" the bytes.
                    Do While br.BaseStream.Position + 8 <= br.BaseStream.Length
                        Dim sChunk As String = New String(br.ReadChars(4))
                        Dim iSize As Integer = br.ReadInt32()
                        If sChunk = "data" Then
                            If iBytesPerSecond > 0 Then Duration = iSize / iBytesPerSecond
                            Exit Sub
                        End If
                        Dim lNext As Long = br.BaseStream.Position + iSize + (iSize And 1)
                        If sChunk = "fmt " Then
                            br.ReadInt64()
                            iBytesPerSecond = br.ReadInt32()
                        End If
                        br.BaseStream.Position = lNext
                    Loop
                End Using
            Catch ex As IO.IOException
            End Try
        End Sub

        Public Sub Play()
            swClock.Restart()
        End Sub

        Public Sub StopPlay()
            swClock.Reset()
        End Sub

        ''' <summary>Seconds played; it stops at the length where the length is known.</summary>
        Public ReadOnly Property Position() As Double
            Get
                If Duration > 0 Then Return Math.Min(swClock.Elapsed.TotalSeconds, Duration)
                Return swClock.Elapsed.TotalSeconds
            End Get
        End Property

        Public ReadOnly Property IsPlaying() As Boolean
            Get
                Return swClock.IsRunning And (Duration = 0 Or Position < Duration)
            End Get
        End Property
    End Class
End Namespace
