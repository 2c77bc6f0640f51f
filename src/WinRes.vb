Imports System.Runtime.InteropServices

' PlaySound si trova in winmm.dll; di seguito le dichiarazioni per accedervi

Namespace Puzzle

''' <summary>
''' Declarations for PlaySound in winmm.dll. Auto lets the runtime pick the ANSI or Unicode entry
''' point.
''' </summary>
Public Class WinRes

  ''' <summary>
  ''' This overload takes waveform bytes, meant to be used with SND_MEMORY.
  ''' </summary>
  Public Declare Auto Function PlaySound Lib "winmm.dll" Alias "PlaySound" _
(ByVal resource() As Byte, ByVal hModule As IntPtr, ByVal dwFlags As Integer) _
As Integer
  ''' <summary>
  ''' VBByRefStr passes the string as a writable buffer. This overload takes a file name or an
  ''' alias, according to the flags.
  ''' </summary>
  Public Declare Auto Function PlaySound Lib "winmm.dll" Alias "PlaySound" _
(<MarshalAs(UnmanagedType.VBByRefStr)> _
ByRef soundName As String, ByVal hModule As IntPtr, _
ByVal dwFlags As Integer) As Integer
  'Sound files may be identified by name, filename, or registry entry,
  ' depending on the specified flags. The maximum length, including the 
  ' null terminator, is 256 characters.
  Public Const SND_FILENAME As Integer = &H20000
  'The sound is a pointer to an in-memory waveform sound.
  Public Const SND_MEMORY As Integer = &H4
  'Stops currently playing waveform sounds.
  Public Const SND_PURGE As Integer = &H40
  'If the specified sound cannot be found, the function returns
  ' immediately without playing a default sound.
  Public Const SND_NODEFAULT As Integer = &H2
  'The sound event specified by the identifier is an alias for a sound
  ' event. Specifically, the function searches the registry for a 
  ' string value with this alias name. If it finds a string value with 
  ' this name, it plays the specified sound. If it does not find a string
  ' value with this name, it uses the name as a filename and plays the 
  ' specified file.
  Public Const SND_ALIAS As Integer = &H10000
  'The sound is played asynchronously and the function returns immediately
  ' after beginning the sound.
  Public Const SND_ASYNC As Integer = &H1
  'The application must specify an hmodule handle of the module whose 
  'executable file contains the resource.
  Public Const SND_RESOURCE As Integer = &H40004

End Class

End Namespace
